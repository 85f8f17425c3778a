Imports WelreNo.clsCommDB

Namespace clsBUMON

    ''' <summary>The department master (BUMON); MakeBunri reads its table itself.</summary>
    Public Class mclsBUMON
        Inherits mclsCommTable

        ''' <summary>This class keeps no department record, so there is nothing to clear.</summary>
        Public Sub sub部門_Clear_All()
        End Sub

    End Class

End Namespace
