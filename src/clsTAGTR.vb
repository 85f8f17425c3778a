Imports System.Data.Common
Imports WelreNo.clsCommDB

Namespace clsTAGTR

    ''' <summary>
    ''' The tag data (TAGTR): one row a tag line, keyed by KAISYA, S_DATE, TENPO, DENPNO, KUBN, SIIRE,
    ''' DENP, SEQ, GYO and MGYO; HDATE is the issue date, 0 until issued.
    ''' </summary>
    Public Class mclsTAGTR
        Inherits mclsCommTable

        Public mintKAISYA As Integer
        Public mintTNMTNO As Integer
        Public mstrPGMID As String = ""
        Public mintS_DATE As Integer
        Public mintTENPO As Integer
        Public mintDENPNO As Integer
        Public mintKUBN As Integer
        Public mintSIIRE As Integer
        Public mintDENP As Integer
        Public mintSEQ As Integer
        Public mintGYO As Integer
        Public mintMGYO As Integer

        ''' <summary>
        ''' Replaces the table's rows with the query's and returns their count, -1 when the query fails.
        ''' Under Mono a grid bound to the table loses track of rows replaced under it, so the program's
        ''' grid (gdgvTag) lets go of the table meanwhile and binds it again after.
        ''' </summary>
        Public Function FncSQL_DataTable_EXEC(ByVal strSQL As String, ByVal table As DataTable) As Integer
            Dim grid As DataGridView = If(gdgvTag IsNot Nothing AndAlso gdgvTag.DataSource Is table, gdgvTag, Nothing)
            If grid IsNot Nothing Then grid.DataSource = Nothing
            table.Clear()
            Try
                Using cmd As DbCommand = Me.NewCommand(strSQL)
                    Using reader As DbDataReader = cmd.ExecuteReader()
                        table.Load(reader)
                    End Using
                End Using
                ' PostgreSQL gives the aliases back in lower case: each column takes the spelling of the grid
                ' column bound to it, through which a header click sorts.
                If gdgvTag IsNot Nothing Then
                    For Each col As DataGridViewColumn In gdgvTag.Columns
                        If table.Columns.Contains(col.DataPropertyName) Then table.Columns(col.DataPropertyName).ColumnName = col.DataPropertyName
                    Next
                End If
                Return table.Rows.Count
            Catch ex As Exception
                Return -1
            Finally
                If grid IsNot Nothing Then grid.DataSource = table
            End Try
        End Function

        ''' <summary>
        ''' Marks the keyed row issued today (or, with blnCancel, not issued) with the count, terminal and
        ''' program id; True when the row was updated.
        ''' </summary>
        Public Function fncUpDateHDATE(ByVal intHKOSU As Integer, ByVal blnCancel As Boolean) As Boolean
            mobjcommDB.pfcGetSysdate()
            Dim intHDATE As Integer = If(blnCancel, 0, mobjcommDB.mintSYSDATE)
            Dim strSQL As String = "update TAGTR set HDATE = @p0, HKOSU = @p1, TNMTNO = @p2, PGMID = @p3" &
                " where KAISYA = @p4 and S_DATE = @p5 and TENPO = @p6 and DENPNO = @p7 and KUBN = @p8" &
                " and SIIRE = @p9 and DENP = @p10 and SEQ = @p11 and GYO = @p12 and MGYO = @p13"
            Try
                Using cmd As DbCommand = Me.NewCommand(strSQL, intHDATE, intHKOSU, mintTNMTNO, mstrPGMID, mintKAISYA, mintS_DATE,
                                                       mintTENPO, mintDENPNO, mintKUBN, mintSIIRE, mintDENP, mintSEQ, mintGYO, mintMGYO)
                    Return cmd.ExecuteNonQuery() = 1
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

End Namespace
