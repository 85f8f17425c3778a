Imports WelreNo.clsCommDB

Namespace clsSYSTM

    ''' <summary>The system master (SYSTM), one row a company.</summary>
    Public Class mclsSYSTM
        Inherits mclsCommTable

        Public Structure Data
            Public mintKAISYA As Integer
            ''' <summary>端数処理: 1 切り捨て, 2 切り上げ, 4 四捨五入.</summary>
            Public mintHASU As Integer
        End Structure

        Public mudtSYSTM(0) As Data

        Public Sub subシステム_Clear_All()
            ReDim mudtSYSTM(0)
        End Sub

        ''' <summary>Reads the row of mudtSYSTM(0).mintKAISYA; True when found.</summary>
        Public Function fncシステム_get() As Boolean
            Dim row As DataRow = Me.QueryRow("select HASU from SYSTM where KAISYA = @p0", mudtSYSTM(0).mintKAISYA)
            If row Is Nothing Then Return False
            mudtSYSTM(0).mintHASU = CInt(row("HASU"))
            Return True
        End Function

    End Class

End Namespace
