Imports System.Data.Common
Imports WelreNo.clsCommDB

Namespace FrmMT2_SYOHN_GET

    ''' <summary>
    ''' The product search form. This program only hands it the connection and its display settings and
    ''' never shows it.
    ''' </summary>
    Public Class mFrmMT2_SYOHN_GET
        Inherits Form
        Implements ICommConnection

        Public Property CommConnection As DbConnection Implements ICommConnection.CommConnection
        Public mobjCmn As mclsCommDB
        Public mblnInColorNameType As Boolean
        Public mblnInSizeNameType As Boolean
        Public mbln初期表示 As Boolean = True

    End Class

End Namespace
