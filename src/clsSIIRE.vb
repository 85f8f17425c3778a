Imports WelreNo.clsCommDB

Namespace clsSIIRE

    ''' <summary>The 仕入先 master (SIIRE).</summary>
    Public Class mclsSIIRE
        Inherits mclsCodeNameTable

        ''' <summary>
        ''' Passes SIIRE to mclsCodeNameTable as the table name; nothing else is set here.
        ''' </summary>
        Public Sub New()
            MyBase.New("SIIRE")
        End Sub

    End Class

End Namespace
