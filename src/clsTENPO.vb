Imports WelreNo.clsCommDB

Namespace clsTENPO

    ''' <summary>The 店舗 master (TENPO).</summary>
    Public Class mclsTENPO
        Inherits mclsCodeNameTable

        ''' <summary>
        ''' Gives mclsCodeNameTable the table name TENPO; this class adds no members of its own.
        ''' </summary>
        Public Sub New()
            MyBase.New("TENPO")
        End Sub

    End Class

End Namespace
