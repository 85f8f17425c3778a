''' <summary>The condition fields, grid editing and sorting, the print program update and the command line (issue 7).</summary>
Public Class ScreenTests

    ''' <summary>Visible and inside the part of its group box that the form shows.</summary>
    Private Shared Function Seen(ByVal ctrl As Control) As Boolean
        ' A control counts as seen only when it is visible and its vertical middle lies above its
        ' parent's height. The \ binds tighter than +, so Top 90 and Height 20 in a box 95 high
        ' gives 90 + 10 = 100, which is not below 95, and the control counts as hidden.
        Return ctrl.Visible AndAlso ctrl.Top + ctrl.Height \ 2 < ctrl.Parent.Height
    End Function

    ''' <summary>A pick from the combo box's list, committed as a click on an item commits it.</summary>
    Private Shared Sub PickItem(ByVal combo As ComboBox, ByVal index As Integer)
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted; only a user pick
        ' does. The protected OnSelectionChangeCommitted is therefore invoked through reflection,
        ' so the form's committed-pick handler runs as it would after a click.
        combo.SelectedIndex = index
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(combo, {EventArgs.Empty})
        Pump(50)
    End Sub

    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As String)
        ' The column is scrolled into view first because GetCellDisplayRectangle returns an empty
        ' rectangle for a cell that is not displayed. The click would then land at the grid's
        ' top-left corner.
        grid.FirstDisplayedScrollingColumnIndex = grid.Columns(column).Index
        Pump(50)
        ' Row -1 gives the column header's rectangle, which is how the sort test clicks a header.
        Dim rect As Rectangle = grid.GetCellDisplayRectangle(grid.Columns(column).Index, row, False)
        ' The click lands at the cell's centre: a rectangle at X 100 with width 80 is clicked at X
        ' 140.
        Click(grid, New Point(rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2))
    End Sub

    ''' <summary>The count and 品番 of the data file's one line.</summary>
    Private Shared Function DataFileLineStart() As IEnumerable(Of String)
        ' The file is read with the Japanese code page 932. Single throws unless the file holds
        ' exactly one line, so a row written twice fails here, and only the first two tab fields
        ' are returned.
        Return File.ReadAllLines(TagTests.DataFile, Text.Encoding.GetEncoding(932)).Single().Split(ControlChars.Tab).Take(2)
    End Function

    Private Shared Function Focused(ByVal frm As TagPrintForm) As String
        Return frm.ActiveControl.Name
    End Function

    <Fact>
    Public Sub ConditionFieldsShowNamesAndEnterUpAndDownMoveOn()
        Ui.Run(Sub()
                   Dim frm As TagPrintForm = StartForm()
                   ' With the default settings, the store range and the supplier field are not
                   ' shown.
                   Assert.False(Seen(frm.txtTenpo_From))
                   Assert.False(Seen(frm.txtSiire))
                   ' Focus starts on the layout box. Enter and Down move forward, and Up moves
                   ' back.
                   Assert.Equal("cboLayout", Focused(frm))
                   Press(frm, Keys.Enter)
                   Assert.Equal("txt品番", Focused(frm))
                   Press(frm, Keys.Down)
                   Assert.Equal("txtSiire_From", Focused(frm))
                   Type(frm, "20")
                   Press(frm, Keys.Enter)
                   ' Enter after a code shows that code's name beside the field. An unknown code,
                   ' 99, shows 未登録 instead of leaving the old name.
                   Assert.Equal("メーカーB", frm.lblSiireNM_From.Text)
                   Assert.Equal("txtSiire_To", Focused(frm))
                   Press(frm, Keys.Up)
                   Assert.Equal("txtSiire_From", Focused(frm))
                   Type(frm, "99")
                   Press(frm, Keys.Down)
                   Assert.Equal("未登録", frm.lblSiireNM_From.Text)
                   ' Picking item 0 writes its code into the text box, shows its name and moves
                   ' focus to the To field, as Enter would.
                   PickItem(frm.cboSiire_From, 0)
                   Assert.Equal("10", frm.txtSiire_From.Text)
                   Assert.Equal("メーカーA", frm.lblSiireNM_From.Text)
                   Assert.Equal("txtSiire_To", Focused(frm))
                   frm.cboData.Focus()
                   ' Enter on the data kind box jumps to the F11 button while the store fields are
                   ' hidden. In the second form, where they are shown, it goes to the From store
                   ' field instead.
                   Press(frm, Keys.Enter)
                   Assert.Equal("btn11", Focused(frm))
                   frm.Close()

                   ' These two settings are written before the form opens, and they make the store
                   ' range and the supplier field appear.
                   frm = StartForm(Sub()
                                       Settings.SetValue(Settings.MyIniFile, "XmlTenpo", "1")
                                       Settings.SetValue(Settings.MyIniFile, "XmlSiire_Denp", "1")
                                   End Sub)
                   Assert.True(Seen(frm.txtTenpo_From))
                   Assert.True(Seen(frm.txtSiire))
                   ' The From store name shows store 1's name at start, without any typing.
                   Assert.Equal("本店", frm.lblTenpoNM_From.Text)
                   frm.cboData.Focus()
                   Press(frm, Keys.Enter)
                   Assert.Equal("txtTenpo_From", Focused(frm))
                   PickItem(frm.cboTenpo_From, 1)
                   Assert.Equal("2", frm.txtTenpo_From.Text)
                   Assert.Equal("駅前店", frm.lblTenpoNM_From.Text)
                   Assert.Equal("txtTenpo_To", Focused(frm))
                   ' Typing 2 and pressing Enter in the To store field shows its name and moves to
                   ' the supplier field, the next one after the store range.
                   Type(frm, "2")
                   Press(frm, Keys.Enter)
                   Assert.Equal("駅前店", frm.lblTenpoNM_To.Text)
                   Assert.Equal("txtSiire", Focused(frm))
               End Sub)
    End Sub

    <Fact>
    Public Sub GridCountsTakeDigitsAndMemosTakeText()
        Ui.Run(Sub()
                   Using New Dialogs()
                       Dim frm As TagPrintForm = StartForm()
                       frm.btn11.PerformClick()
                       Dim grid As DataGridView = frm.dgvTAG
                       ClickCell(grid, 0, "MAISUU")
                       ' After End and Back, the count editor holds 0, not an empty string.
                       Press(frm, Keys.End, Keys.Back)
                       Assert.Equal("0", grid.EditingControl.Text)
                       Type(frm, "a7")
                       ' The letter is refused and the digit replaces the 0, giving 7 rather than
                       ' 07.
                       Assert.Equal("7", grid.EditingControl.Text)
                       ClickCell(grid, 0, "MEMO1")
                       ' Clicking another cell ends the edit, and the typed 7 is stored in the
                       ' count cell as a number.
                       Assert.Equal(7, CInt(grid.Rows(0).Cells("MAISUU").Value))
                       Press(frm, Keys.End)
                       Type(frm, "a7")
                       ' The memo editor takes letters as typed, so メモ is followed by a7.
                       Assert.Equal("メモa7", grid.EditingControl.Text)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub F12WhileACountIsEditedWritesTheTypedCountOnce()
        Ui.Run(Sub()
                   Using New Dialogs()
                       ' The data file is deleted first because F12 adds to it. The one-line check
                       ' then sees only this run's output.
                       File.Delete(TagTests.DataFile)
                       Dim frm As TagPrintForm = StartForm()
                       frm.btn11.PerformClick()
                       ClickCell(frm.dgvTAG, 0, "MAISUU")
                       Press(frm, Keys.End, Keys.Back)
                       Type(frm, "5")
                       ' F12 is pressed while the count cell is still being edited. The line must
                       ' carry the typed 5, and it must be written only once.
                       Press(frm, Keys.F12)
                       Assert.Equal({"5", "AB-1"}, DataFileLineStart())
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AClickOnTheCompleteBoxClearsAMarkAndSetsAnother()
        Ui.Run(Sub()
                   Using New Dialogs()
                       Dim frm As TagPrintForm = StartForm()
                       frm.btn11.PerformClick()
                       Dim grid As DataGridView = frm.dgvTAG
                       ' This leaves row 0 marked, so clicking its box clears the mark while
                       ' clicking row 1's box sets one. The cells hold the integers 0 and 1,
                       ' compared as Object, not Booleans.
                       frm.btnComplete.PerformClick()
                       ClickCell(grid, 0, "Complete")
                       ClickCell(grid, 1, "Complete")
                       Assert.Equal(Of Object)(0, grid.Rows(0).Cells("Complete").Value)
                       Assert.Equal(Of Object)(1, grid.Rows(1).Cells("Complete").Value)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AHeaderClickSortsTheRowsAndF12WritesTheSelectedOne()
        Ui.Run(Sub()
                   Using New Dialogs()
                       File.Delete(TagTests.DataFile)
                       ' DENP 1003 is given 品番 A so that sorting by 品番 puts it first.
                       Dim frm As TagPrintForm = StartForm(Sub() Db.Execute("UPDATE TAGTR SET HINBAN = 'A' WHERE DENP = 1003"))
                       Dim grid As DataGridView = frm.dgvTAG
                       frm.btn11.PerformClick()
                       ' The column count is taken after the first search and checked after two
                       ' more, so repeated F11 presses must not add columns to gdtbPrint.
                       Dim intColumns As Integer = gdtbPrint.Columns.Count
                       frm.btn11.PerformClick()
                       frm.btn11.PerformClick()
                       Assert.Equal(intColumns, gdtbPrint.Columns.Count)
                       ' Row -1 clicks the HINBAN header, and the rows come back in ascending 品番
                       ' order.
                       ClickCell(grid, -1, "HINBAN")
                       Assert.Equal({"A", "AB-1", "AB-1", "O'NEIL"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("HINBAN").Value.ToString))
                       ' F6 clears the selection, so only row 0, selected next, is written. The
                       ' line shows count 1 and 品番 A, so F12 writes the row shown first after
                       ' sorting.
                       frm.btn06.PerformClick()
                       grid.Rows(0).Selected = True
                       frm.btn12.PerformClick()
                       Assert.Equal({"1", "A"}, DataFileLineStart())
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ThePrintProgramUpdateCopiesItToTheClientShare()
        ' The share tree under /tsclient and the two program files in the app folder are created
        ' here and removed in the Finally block, even when an assertion fails.
        Dim share As String = "/tsclient/c/MATE"
        Dim files() As String = {Path.Combine(AppDir(), "TS0310H2.exe"), Path.Combine(AppDir(), "clsLabelTag.dll")}
        Try
            Directory.CreateDirectory(Path.Combine(share, "Label"))
            ' An old data file is put in the share's Label folder, and a successful update must
            ' remove it.
            File.WriteAllText(Path.Combine(share, "Label", "YA0310Tag.Dat"), "old")
            For Each strFile As String In files
                ' Each file's content is its own name, so each copy on the share can be matched to
                ' its source.
                File.WriteAllText(strFile, Path.GetFileName(strFile))
            Next
            Ui.Run(Sub()
                       ' Debug mode (SYS_TYPE 0) hides the button.
                       Assert.False(StartForm().btnDownLoadProg.Visible)
                   End Sub)
            Ui.Run(Sub()
                       Using dialogs As New Dialogs()
                           Dim frm As TagPrintForm = StartForm(Sub() Settings.SetValue(Settings.CommonFile, "XmlSYS_TYPE", "1"))
                           Assert.True(frm.btnDownLoadProg.Visible)
                           frm.btnDownLoadProg.PerformClick()
                           Assert.Equal("プログラムをダウンロードし更新しました。", dialogs.Messages.Last())
                           Assert.Equal("TS0310H2.exe", File.ReadAllText(Path.Combine(share, "TS0310H2.exe")))
                           Assert.Equal("clsLabelTag.dll", File.ReadAllText(Path.Combine(share, "clsLabelTag.dll")))
                           Assert.False(File.Exists(Path.Combine(share, "Label", "YA0310Tag.Dat")))
                           ' With the DLL gone from the app folder, the second update fails and
                           ' shows the failure message.
                           File.Delete(files(1))
                           frm.btnDownLoadProg.PerformClick()
                           Assert.Equal("プログラムの更新に失敗しました。", dialogs.Messages.Last())
                       End Using
                   End Sub)
        Finally
            For Each strFile As String In files
                File.Delete(strFile)
            Next
            Directory.Delete("/tsclient", True)
        End Try
    End Sub

    Private Shared Function Launch(ByVal strArgs As String) As String
        ' Runs this test assembly under mono with the given arguments, and the Launcher module
        ' prints the lines the caller searches for. Standard output is read to the end before
        ' WaitForExit, so a full output pipe cannot block the child. The child gets at most 60000
        ' ms.
        Dim info As New ProcessStartInfo("mono", "WelreNo.Tests.exe " & strArgs) With {
            .WorkingDirectory = AppDir(), .UseShellExecute = False, .RedirectStandardOutput = True}
        Using proc As Process = Process.Start(info)
            Dim strOut As String = proc.StandardOutput.ReadToEnd()
            Assert.True(proc.WaitForExit(60000))
            Return strOut
        End Using
    End Function

    <Fact>
    Public Sub TheCommandLineSetsDebugModeOrStartsTheTimer()
        ' Settings and the database are restored first because the child process sees only what is
        ' stored, not this process's state.
        Settings.Restore()
        Db.Reset()
        Dim strOut As String = Launch("/M")
        ' /M leaves the timer off but sets the auto flag.
        Assert.Contains("timer=False auto=True", strOut)
        Settings.SetValue(Settings.CommonFile, "XmlSYS_TYPE", "1")
        strOut = Launch("/asp=1")
        ' With SYS_TYPE 1, /asp=1 gives F12 the caption データ作成1 and leaves both the timer and the
        ' auto flag off.
        Assert.Contains("F12=データ作成1", strOut)
        Assert.Contains("timer=False auto=False", strOut)
    End Sub

End Class
