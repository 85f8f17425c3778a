Imports System.Text

''' <summary>The tag data jobs: F11 search, F5/F6, F12 data file, 完了 and deletion, F3 (issue 5).</summary>
Public Class TagTests

    ''' <summary>
    ''' The tag data file in the app folder's Label directory. ScreenTests reads it too, and tests
    ''' delete it before F12 because F12 adds to it.
    ''' </summary>
    Friend Shared ReadOnly DataFile As String = Path.Combine(AppDir(), "Label", "YA0310Tag.Dat")

    Private Shared Function Cell(ByVal frm As TagPrintForm, ByVal row As Integer, ByVal column As String) As String
        ' Returns the cell's value as text. A Nothing value throws instead of giving an empty
        ' string.
        Return frm.dgvTAG.Rows(row).Cells(column).Value.ToString
    End Function

    ''' <summary>Leaves out the tag whose product has no master row (and so no tax rate warning).</summary>
    Private Const WithoutUnknownProduct As String = "DELETE FROM TAGTR WHERE DENP = 1003"

    Private Shared Function Search(ByVal frm As TagPrintForm) As Integer
        ' Presses F11, lets the screen update and returns the grid's row count. Callers that only
        ' need the search may ignore the count.
        frm.btn11.PerformClick()
        Pump(100)
        Return frm.dgvTAG.RowCount
    End Function

    <Fact>
    Public Sub F11FindsTheUnissuedTagsWithTheirNamesCodesAndRates()
        Ui.Run(Sub()
                   Using dialogs As New Dialogs()
                       Dim frm As TagPrintForm = StartForm(Sub() Settings.SetValue(Settings.MyIniFile, "XmlSizeALL", "1"))
                       ' Four unissued tags are found, and the count label shows the same number.
                       Assert.Equal(4, Search(frm))
                       Assert.Equal("4", frm.lbl抽出件数.Text)
                       Assert.Equal("セール", Cell(frm, 0, "CM1"))
                       ' Row 0 has a first CM name but no second, so CM2 is empty.
                       Assert.Equal("", Cell(frm, 0, "CM2"))
                       Assert.Equal("春夏", Cell(frm, 0, "KISETU_NM"))
                       Assert.Equal("仕入先X", Cell(frm, 0, "SIIRE_NM"))
                       Assert.Equal("7", Cell(frm, 0, "CLASS_CD"))
                       Assert.Equal("10", Cell(frm, 0, "TaxRate"))
                       Assert.Equal("3", Cell(frm, 0, "BUNRI"))
                       ' With XmlSizeALL set to 1, the size names are joined, each right-aligned
                       ' in four characters, so M and L give "   M   L".
                       Assert.Equal("   M   L", Cell(frm, 0, "SIZE_ALL"))
                       ' Header 29, department 0012, price 001980 and the check digit.
                       Assert.Equal("2900120019808", Cell(frm, 0, "CD2"))
                       ' The second JAN uses the price 1800 after the same header and department,
                       ' giving 001800 and its own check digit.
                       Assert.Equal("2900120018009", Cell(frm, 0, "JAN2_UKIN"))
                       ' Tax kind 2 (no tax) gives rate 0.
                       Assert.Equal("0", Cell(frm, 2, "TaxRate"))
                       ' The product without a master row is still listed, but it raises a single
                       ' warning with its code. Each part of the message, the last included, ends
                       ' with vbCrLf.
                       Assert.Equal({"税率の取得に失敗した商品があります。" & vbCrLf & "商品コード：" & vbCrLf & "4999999999994" & vbCrLf}, dialogs.Messages)

                       ' Messages are cleared first, so a 品番 that matches nothing leaves only the
                       ' no-data message.
                       frm.txt品番.Text = "NONE"
                       dialogs.Messages.Clear()
                       frm.btn11.PerformClick()
                       Assert.Equal({"発行するタグデータはありません。"}, dialogs.Messages)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub F5AndF6SelectAllRowsAndNone()
        Ui.Run(Sub()
                   Using New Dialogs()
                       Dim frm As TagPrintForm = StartForm()
                       Search(frm)
                       frm.btn05.PerformClick()
                       ' F5 selects all four rows, and F6 then brings the selected count back to
                       ' 0.
                       Assert.Equal("4", frm.lbl選択件数.Text)
                       frm.btn06.PerformClick()
                       Assert.Equal("0", frm.lbl選択件数.Text)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub F12AppendsTheSelectedRowsToTheDataFileWithTheListPriceWithoutTax()
        Ui.Run(Sub()
                   Using dialogs As New Dialogs()
                       File.Delete(DataFile)
                       ' Two switches are added and DENP 1003 is deleted before start, so no tax
                       ' warning joins the messages checked below.
                       Dim frm As TagPrintForm = StartForm(Sub() Db.Execute("INSERT INTO SNAME (KAISYA, MAIN, SUB, VALUE1) VALUES (1, 999, 336, 1), (1, 999, 60, 0); " & WithoutUnknownProduct))
                       Search(frm)
                       frm.btn06.PerformClick()
                       frm.btn12.PerformClick()
                       ' With no row selected, F12 stops with a message and the file is never
                       ' created.
                       Assert.Equal({"印刷する行が選択されていません。 処理を中止します。"}, dialogs.Messages)
                       Assert.False(File.Exists(DataFile))

                       frm.dgvTAG.Rows(0).Selected = True
                       frm.btn12.PerformClick()
                       Dim lines() As String = File.ReadAllLines(DataFile, Encoding.GetEncoding(932))
                       Assert.Single(lines)
                       Dim fields() As String = lines(0).Split(ControlChars.Tab)
                       ' The line has one field more than the grid has columns, and its first
                       ' field is the count.
                       Assert.Equal(frm.dgvTAG.Columns.Count + 1, fields.Length)
                       Assert.Equal({"2", "AB-1", "20240501", "4912345678904", "綿シャツ"}, fields.Take(5))
                       ' 2200 with 10 % tax is 2000 without; the grid keeps 2200.
                       Assert.Equal("2000", fields(frm.TEIKA.Index))
                       Assert.Equal("2200", Cell(frm, 0, "TEIKA"))
                       ' The written row is marked complete, and the unselected row is not.
                       Assert.True(CBool(frm.dgvTAG.Rows(0).Cells("Complete").Value))
                       Assert.False(CBool(frm.dgvTAG.Rows(1).Cells("Complete").Value))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub CompletedRowsAreIssuedWhenF11OrF1Asks()
        Ui.Run(Sub()
                   Using dialogs As New Dialogs()
                       Dim frm As TagPrintForm = StartForm(Sub() Db.Execute(WithoutUnknownProduct))
                       Search(frm)
                       frm.btn06.PerformClick()
                       frm.dgvTAG.Rows(0).Selected = True
                       frm.dgvTAG.Rows(1).Selected = True
                       ' After rows 0 and 1 are marked complete, the next F11 first asks for
                       ' confirmation. It then updates those two rows, and only one row is listed.
                       frm.btnComplete.PerformClick()
                       Assert.Equal(1, Search(frm))
                       Assert.Equal("[ 完了 ] に指定されているデータを削除します。よろしいですか？　", dialogs.Messages(0))
                       Dim intToday As Integer = CInt(Today.ToString("yyyyMMdd"))
                       ' Exactly the two marked rows now carry today's date and the values checked
                       ' here.
                       Assert.Equal(2L, CLng(Db.Scalar("SELECT count(*) FROM TAGTR WHERE HDATE = " & intToday & " AND HKOSU = KOSU AND TNMTNO = 1 AND PGMID = 'H0310YA'")))

                       frm.chkDelPrint.Checked = True
                       ' With chkDelPrint checked, the search also lists the rows already issued:
                       ' three in all.
                       Assert.Equal(3, Search(frm))

                       frm.chkDelPrint.Checked = False
                       Search(frm)
                       ' A Complete value set directly on a row is also issued when F1 closes the
                       ' form, giving three rows with today's date.
                       frm.dgvTAG.Rows(0).Cells("Complete").Value = True
                       frm.btn01.PerformClick()
                       Assert.False(frm.Visible)
                       Assert.Equal(3L, CLng(Db.Scalar("SELECT count(*) FROM TAGTR WHERE HDATE = " & intToday)))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub F3ResetsTheConditions()
        Ui.Run(Sub()
                   Dim frm As TagPrintForm = StartForm()
                   frm.cboData.SelectedIndex = 0
                   frm.txtSiire.Text = "600"
                   frm.txtDenp.Text = "1003"
                   frm.txtJAN.Text = "4912345678904"
                   frm.btn03.PerformClick()
                   ' F3 puts the data kind back to index 1, writes 0 into the three code fields
                   ' and clears the message.
                   Assert.Equal(1, frm.cboData.SelectedIndex)
                   Assert.Equal({"0", "0", "0"}, {frm.txtSiire.Text, frm.txtDenp.Text, frm.txtJAN.Text})
                   Assert.Equal("", frm.lblMessage.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSearchConditionsNarrowTheRows()
        Ui.Run(Sub()
                   Using New Dialogs()
                       ' An empty 2.mllay file exists only while the form starts, which makes
                       ' layout 2 available. The Finally block deletes it even if start-up fails.
                       File.WriteAllText(Path.Combine(AppDir(), "Label", "2.mllay"), "")
                       Dim frm As TagPrintForm
                       Try
                           frm = StartForm(Sub() Settings.SetValue(Settings.MyIniFile, "XmlTenpo", "1"))
                       Finally
                           File.Delete(Path.Combine(AppDir(), "Label", "2.mllay"))
                       End Try
                       ' Layout 2 and data kind 仕入 (index 1), every store.
                       frm.txtTenpo_To.Text = "9"
                       ' Store range 0 to 9 with data kind 仕入 finds one row, and 移動 finds none.
                       Assert.Equal(1, Search(frm))
                       frm.cboData.SelectedIndex = 2
                       Assert.Equal(0, Search(frm))
                       ' 移動 (index 2) ignores the layout; 発注 (index 0) does not.
                       frm.cboLayout.Items.Clear()
                       frm.cboData.SelectedIndex = 0
                       ' With the layout list emptied, 発注 finds one row.
                       Assert.Equal(1, Search(frm))
                       frm.cboData.SelectedIndex = 1
                       frm.txtTenpo_From.Text = "2"
                       ' Starting the store range at 2 still leaves one row.
                       Assert.Equal(1, Search(frm))
                       frm.txtTenpo_From.Text = "0"
                       frm.txtSiire_From.Text = "20"
                       frm.txtSiire_To.Text = "20"
                       ' Supplier range 20 to 20 gives two rows. Adding 品番 O'NEIL, which contains
                       ' an apostrophe, narrows them to one.
                       Assert.Equal(2, Search(frm))
                       frm.txt品番.Text = "O'NEIL"
                       Assert.Equal(1, Search(frm))
                       frm.txt品番.Text = ""
                       frm.txtSiire_From.Text = "0"
                       frm.txtSiire_To.Text = "999999999"
                       frm.txtSiire.Text = "600"
                       ' The supplier field 600 gives two rows, and DENP 1003 narrows them to one.
                       ' A JAN on its own also finds one row.
                       Assert.Equal(2, Search(frm))
                       frm.txtDenp.Text = "1003"
                       Assert.Equal(1, Search(frm))
                       frm.txtSiire.Text = "0"
                       frm.txtDenp.Text = "0"
                       frm.txtJAN.Text = "4912345678911"
                       Assert.Equal(1, Search(frm))
                   End Using
               End Sub)
    End Sub

End Class
