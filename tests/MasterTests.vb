''' <summary>The masters behind start-up, the combo boxes and the search (issue 4).</summary>
Public Class MasterTests

    ''' <summary>
    ''' Each row becomes "CD:NM" and row order is kept, so one array literal can check a whole
    ''' master table, order included. The table must have both CD and NM columns.
    ''' </summary>
    Private Shared Function Names(ByVal table As DataTable) As String()
        Return table.Rows.Cast(Of DataRow).Select(Function(r) r("CD").ToString & ":" & r("NM").ToString).ToArray()
    End Function

    <Fact>
    Public Sub StartUpReadsTheSwitchesTheTaxRateAndTheRounding()
        Ui.Run(Sub()
                   ' The empty string is what StartModule returns when start-up succeeds; the JAN
                   ' header test below checks the start of the message it returns when start-up
                   ' fails. The rows inserted here are what the assertions below expect start-up
                   ' to have read.
                   Assert.Equal("", StartModule(Sub() Db.Execute(
                       "INSERT INTO SNAME (KAISYA, MAIN, SUB, NM, VALUE1, VALUE2) VALUES (1, 999, 49, '', 1, 0), (1, 999, 50, '', 1, 0)," &
                       " (1, 999, 60, '', 1, 0), (1, 999, 336, '', 1, 0), (1, 999, 257, '', 1, 0), (1, 999, 346, '', 4, 20)," &
                       " (1, 354, 1, 'A原価', 0, 0), (1, 354, 2, 'B売価', 0, 0), (1, 354, 10, 'Z', 0, 0)")))
                   Assert.Equal(29, gintJan2Hedda)
                   Assert.True(gblnColorNameType)
                   Assert.True(gblnSizeNameType)
                   Assert.Equal(1, gintTEIKA_TAX)
                   Assert.Equal(1, gint定価税抜変換)
                   Assert.Equal(1, gintJan2_UKIN)
                   Assert.Equal(20, gint下駄)
                   ' The expected string is the first characters of the three MAIN 354 names in
                   ' the order Z, A, B. That is not the order of their SUB values, which is 1, 2,
                   ' 10.
                   Assert.Equal("ZAB", gstr原価変換文字列)
                   Assert.Equal("ブランド", gstrMakerSiire)
                   ' TAXMF 1 changed from 8 to 10 on 2019-10-01; SYSTM's rounding is 4 (四捨五入).
                   Assert.Equal(10D, gdec税率)
                   Assert.Equal(4, gint端数処理)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheComboBoxesAndNameTablesHoldTheCompanysMasters()
        Ui.Run(Sub()
                   Dim frm As TagPrintForm = StartForm()
                   ' With no 999-330 row, the maker table holds the makers, and the From combo box
                   ' gets one item for each of its two rows.
                   Assert.Equal({"10:メーカーA", "20:メーカーB"}, Names(gdtbMAKER))
                   Assert.Equal(2, frm.cboSiire_From.Items.Count)
                   Assert.Equal({"1:本店", "2:駅前店"}, Names(gdtbTENPO))
                   Assert.Equal({"500:仕入先X", "600:仕入先Y"}, Names(gdtbSIIRE))
                   Assert.Equal({"1:セール"}, Names(gdtbCM))
                   Assert.Equal({"2:春夏"}, Names(gdtbKISETU))
                   Assert.Equal({"3:M", "4:L"}, Names(gdtbSIZE))
                   Assert.Equal({"5:赤"}, Names(gdtbCOLOR))
                   Assert.Equal({"12:3"}, Names(gdtbBUNRI))
                   frm.Close()

                   ' その他名 999-330 turns the maker condition into a supplier condition.
                   frm = StartForm(Sub() Db.Execute("INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1) VALUES (1, 999, 330, 1)"))
                   ' Once the 999-330 row exists, the maker table holds the same codes and names
                   ' as gdtbSIIRE above, and the condition label takes the supplier caption.
                   Assert.Equal({"500:仕入先X", "600:仕入先Y"}, Names(gdtbMAKER))
                   Assert.Equal("仕入先 :", frm.lblSiireCD.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartUpStopsWithoutATwoDigitJanHeader()
        Ui.Run(Sub()
                   ' A missing header row and a three-digit value (123) must both stop start-up
                   ' with the same message. Each pass changes SNAME in its own way and then starts
                   ' again.
                   For Each strSQL As String In {"DELETE FROM SNAME WHERE MAIN = 999 AND SUB = 48", "UPDATE SNAME SET VALUE2 = 123 WHERE MAIN = 999 AND SUB = 48"}
                       Assert.StartsWith("２段目のＪＡＮコード作成パラメータ(先頭２桁）が不正です。", StartModule(Sub() Db.Execute(strSQL)))
                       ' The connection left by the failed start is closed before the loop's next
                       ' start-up runs.
                       gobjCommDB.CommConnection.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub TheTaxRateIsTheOneInForceOnTheDate()
        Ui.Run(Sub()
                   StartModule()
                   ' The two dates on either side of the change give 8 and 10, so the lookup
                   ' returns the rate in force on the given date, not the latest record.
                   Assert.Equal(8D, gobjTaxmf.GetTaxInfo(1, 20190930).RITU)
                   Assert.Equal(10D, gobjTaxmf.GetTaxInfo(1, 20191001).RITU)
                   ' ZDATE 0: the first rate stays in force.
                   Assert.Equal(8D, gobjTaxmf.GetTaxInfo(2, 20991231).RITU)
                   ' A tax kind with no rows gives Nothing rather than a zero rate, so a caller
                   ' has to check for Nothing before reading RITU.
                   Assert.Null(gobjTaxmf.GetTaxInfo(3, 20240101))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadingSeveralNamesThatDoNotExistKeepsTheFirstRecord()
        Ui.Run(Sub()
                   StartModule()
                   With gobjSName
                       .mintKaisya = 1
                       .mintFromMain = 354
                       .mintToMain = 354
                       .mlngFromSub = 1
                       .mlngToSub = 10
                       ' In this test's data, the range read over MAIN 354, SUB 1 to 10 finds
                       ' nothing and returns False. The single read below still uses element 0 of
                       ' mudtSNAME after that failed read and finds 999-48.
                       Assert.False(.fncその他名複数_get())
                       .mudtSNAME(0).mintMAIN = 999
                       .mudtSNAME(0).mlngSUB = 48
                       Assert.True(.fncその他名_get())
                   End With
               End Sub)
    End Sub

End Class
