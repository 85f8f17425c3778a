Imports WelreNo.clsCommDB

Namespace ProductMaster

    ''' <summary>The product master (SYOHN).</summary>
    Public Class ProductMasterRecord
        Inherits mclsCommTable

        Public Structure Data
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mintCLASS As Integer
            ''' <summary>The product's tax number in TAXMF.</summary>
            Public EffectiveTaxNo1 As Integer
            ''' <summary>The product's sales tax kind; 2 = no tax.</summary>
            Public EffectiveUriTax As Integer
        End Structure

        Public mudtSYOHN(0) As Data
        ''' <summary>0: a product serves every store; otherwise only its own store's products are read.</summary>
        Public mintSyohnTenpoLock As Integer

        Public Sub sub商品_Clear_All()
            ReDim mudtSYOHN(0)
        End Sub

        ''' <summary>Reads the product mudtSYOHN(0).mlngCD; True when it exists.</summary>
        Public Function fnc商品_get() As Boolean
            With mudtSYOHN(0)
                Dim strSQL As String = "select CLASS, TAXNO1, URITAX from SYOHN where KAISYA = @p0 and CD = @p1 and DELDATE = 0"
                If mintSyohnTenpoLock <> 0 Then strSQL &= " and TENPO = @p2"
                Dim row As DataRow = Me.QueryRow(strSQL, .mintKAISYA, .mlngCD, .mintTENPO)
                If row Is Nothing Then Return False
                .mintCLASS = CInt(row("CLASS"))
                .EffectiveTaxNo1 = CInt(row("TAXNO1"))
                .EffectiveUriTax = CInt(row("URITAX"))
            End With
            Return True
        End Function

    End Class

End Namespace
