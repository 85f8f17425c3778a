Imports WelreNo.clsCommDB

Namespace clsMAKER

    ''' <summary>The メーカー master (MAKER).</summary>
    Public Class mclsMAKER
        Inherits mclsCodeNameTable

        ''' <summary>
        ''' Hands the table name MAKER to mclsCodeNameTable; the class adds nothing else.
        ''' </summary>
        Public Sub New()
            MyBase.New("MAKER")
        End Sub

    End Class

End Namespace
