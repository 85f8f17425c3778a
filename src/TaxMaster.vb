Imports WelreNo.clsCommDB

Namespace TaxMaster

    ''' <summary>The rate of one tax number on one date.</summary>
    Public Class TaxInfo
        Public RITU As Decimal
    End Class

    ''' <summary>The tax master (TAXMF): RITU1 until the change date ZDATE, RITU2 from it on.</summary>
    Public Class mclsTAXMF
        Inherits mclsCommTable

        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mintZDATE As Integer
        Public mdecRITU1 As Decimal
        Public mdecRITU2 As Decimal

        ''' <summary>Reads ZDATE, RITU1 and RITU2 of mintKAISYA / mintCD; True when found.</summary>
        Public Function fncTAXMF_Check() As Boolean
            Dim row As DataRow = Me.QueryRow("select ZDATE, RITU1, RITU2 from TAXMF where KAISYA = @p0 and CD = @p1", mintKAISYA, mintCD)
            If row Is Nothing Then Return False
            mintZDATE = CInt(row("ZDATE"))
            mdecRITU1 = CDec(row("RITU1"))
            mdecRITU2 = CDec(row("RITU2"))
            Return True
        End Function

        ''' <summary>The rate of tax number intTaxNo in force on intDate (yyyyMMdd); Nothing when the number has no row.</summary>
        Public Function GetTaxInfo(ByVal intTaxNo As Integer, ByVal intDate As Integer) As TaxInfo
            mintCD = intTaxNo
            If Not fncTAXMF_Check() Then Return Nothing
            If mintZDATE = 0 Or mintZDATE > intDate Then
                Return New TaxInfo With {.RITU = mdecRITU1}
            End If
            Return New TaxInfo With {.RITU = mdecRITU2}
        End Function

    End Class

End Namespace
