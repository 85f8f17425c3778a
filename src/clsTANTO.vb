Imports WelreNo.clsCommDB

Namespace clsTANTO

    ''' <summary>The staff master (TANTO).</summary>
    Public Class mclsTANTO
        Inherits mclsCommTable

        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String = ""
        Public mintPassWord As Integer
        Public mintLevel As Integer

        ''' <summary>True when the staff member mlngCD of mintKAISYA exists; then name, password and level.</summary>
        Public Function fncTANTO_Check() As Boolean
            Dim row As DataRow = Me.QueryRow("select NM, PASSWORD, TLEVEL from TANTO where KAISYA = @p0 and CD = @p1", mintKAISYA, mlngCD)
            If row Is Nothing Then Return False
            mstrTANTO_Name = row("NM").ToString
            mintPassWord = CInt(row("PASSWORD"))
            mintLevel = CInt(row("TLEVEL"))
            Return True
        End Function

    End Class

End Namespace
