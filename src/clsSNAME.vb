Imports WelreNo.clsCommDB

Namespace clsSNAME

    ''' <summary>The その他名 master (SNAME): names and switches keyed by company, MAIN and SUB.</summary>
    Public Class mclsSNAME
        Inherits mclsCommTable

        Public Structure Data
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mstrNM As String
            Public mdecVALUE1 As Decimal
            Public mdecVALUE2 As Decimal
        End Structure

        Private Const C_SELECT As String = "select KAISYA, MAIN, SUB, coalesce(NM, '') as NM, coalesce(VALUE1, 0) as VALUE1, coalesce(VALUE2, 0) as VALUE2 from SNAME "

        Public mudtSNAME(0) As Data

        Public mintKAISYA As Integer
        Public mintMAIN As Integer
        Public mlngSUB As Long
        Public mstrSname_Name As String = ""
        Public mintFromMain As Integer
        Public mintToMain As Integer
        Public mlngFromSub As Long
        Public mlngToSub As Long

        ''' <summary>Reads the row named by mudtSNAME(0)'s keys into mudtSNAME(0); True when found.</summary>
        Public Function fncその他名_get() As Boolean
            With mudtSNAME(0)
                Dim row As DataRow = Me.QueryRow(C_SELECT & "where KAISYA = @p0 and MAIN = @p1 and SUB = @p2", .mintKAISYA, .mintMAIN, .mlngSUB)
                If row Is Nothing Then Return False
                mudtSNAME(0) = ToData(row)
            End With
            Return True
        End Function

        ''' <summary>Reads the company's rows of MAIN mintFromMain..mintToMain and SUB mlngFromSub..mlngToSub into mudtSNAME; True when any.</summary>
        Public Function fncその他名複数_get() As Boolean
            Dim table As DataTable = Me.QueryTable(C_SELECT & "where KAISYA = @p0 and MAIN between @p1 and @p2 and SUB between @p3 and @p4 order by MAIN, SUB",
                                                   mintKAISYA, mintFromMain, mintToMain, mlngFromSub, mlngToSub)
            If table.Rows.Count = 0 Then Return False
            ReDim mudtSNAME(table.Rows.Count - 1)
            For i As Integer = 0 To table.Rows.Count - 1
                mudtSNAME(i) = ToData(table.Rows(i))
            Next
            Return True
        End Function

        ''' <summary>Fills a CD/NM table with the names of one MAIN (CD being SUB); lngCount gets their number (lngIndex is not used).</summary>
        Public Function fncMainDBTable(ByVal dtb As DataTable, ByVal intMain As Integer, ByRef lngCount As Long, ByRef lngIndex As Long) As Boolean
            If Not Me.FillCodeNameTable(dtb, "select SUB as CD, coalesce(NM, ' ') as NM from SNAME where KAISYA = @p0 and MAIN = @p1 order by SUB", mintKAISYA, intMain) Then Return False
            lngCount = dtb.Rows.Count
            Return lngCount > 0
        End Function

        ''' <summary>The name of mintKaisya / mintMain / mlngSub into mstrSname_Name ("" when none); True when found.</summary>
        Public Function fncSname_Check() As Boolean
            Dim row As DataRow = Me.QueryRow(C_SELECT & "where KAISYA = @p0 and MAIN = @p1 and SUB = @p2", mintKAISYA, mintMAIN, mlngSUB)
            mstrSname_Name = If(row Is Nothing, "", row("NM").ToString)
            Return row IsNot Nothing
        End Function

        Private Shared Function ToData(ByVal row As DataRow) As Data
            Return New Data With {.mintKAISYA = CInt(row("KAISYA")), .mintMAIN = CInt(row("MAIN")), .mlngSUB = CLng(row("SUB")),
                                  .mstrNM = row("NM").ToString, .mdecVALUE1 = CDec(row("VALUE1")), .mdecVALUE2 = CDec(row("VALUE2"))}
        End Function

    End Class

End Namespace
