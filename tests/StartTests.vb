''' <summary>Start-up and close: settings, database, header (issues 2 and 3).</summary>
Public Class StartTests

    Private Shared Function HeaderText(ByVal frm As TagPrintForm, ByVal index As Integer) As String
        ' Labels are found by the name "lblHP" plus the index inside CntHP. The string indexer
        ' returns Nothing for an unknown name, so a wrong index fails with a
        ' NullReferenceException, not an assertion.
        Return frm.CntHP.Controls("lblHP" & index.ToString).Text
    End Function

    <Fact>
    Public Sub ProgramStartsWithTheHeaderOfTheSettings()
        Ui.Run(Sub()
                   Using dialogs As New Dialogs()
                       Dim frm As TagPrintForm = StartForm()
                       Assert.Empty(dialogs.Messages)
                       Assert.True(frm.Visible)
                       Assert.Equal("タグファイル 作成", HeaderText(frm, 0))
                       Assert.Equal("1", HeaderText(frm, 4))
                       Assert.Equal("1", HeaderText(frm, 6))
                       ' The staff code 1 is shown padded to five digits, and the staff name comes
                       ' next.
                       Assert.Equal("00001", HeaderText(frm, 8))
                       Assert.Equal("山田", HeaderText(frm, 9))
                       ' The function-key panel is 5 px wider than the designer's client area; its height must fit.
                       Assert.InRange(frm.cntPanel1.Bottom, 0, frm.ClientSize.Height)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub StartUpReadsTheSettingsOpensTheDatabaseAndReadsItsDate()
        Ui.Run(Sub()
                   Settings.Restore()
                   Db.Reset()
                   ' The two start steps are called directly, in this order, on restored settings
                   ' and a reset database. fncInitDB returns an empty string on success.
                   Assert.True(fncStartMain())
                   Assert.Equal(1, gintIni会社)
                   Assert.Equal(1L, glngIni担当者)
                   Assert.Equal("", fncInitDB())
                   Assert.Equal(ConnectionState.Open, gobjCommDB.CommConnection.State)
                   ' The start date is today as a yyyyMMdd integer, so May 1st 2024 would be
                   ' 20240501.
                   Assert.Equal(CInt(Today.ToString("yyyyMMdd")), gintSTART_Date)
               End Sub)
    End Sub

    <Fact>
    Public Sub F1WritesTheStaffBackToTheSettingsAndClosesTheConnection()
        Ui.Run(Sub()
                   Dim frm As TagPrintForm = StartForm()
                   ' Before F1 the stored level is 0. F1 writes the staff and the level from TANTO
                   ' back to the common file and closes the connection.
                   Assert.Equal("0", Settings.GetValue(Settings.CommonFile, "Xml担当Level"))
                   frm.btn01.PerformClick()
                   Assert.False(frm.Visible)
                   ' Staff 1 has level 3 in TANTO.
                   Assert.Equal("1", Settings.GetValue(Settings.CommonFile, "Xml担当者"))
                   Assert.Equal("3", Settings.GetValue(Settings.CommonFile, "Xml担当Level"))
                   Assert.Equal(ConnectionState.Closed, gobjCommDB.CommConnection.State)
               End Sub)
    End Sub

    <Fact>
    Public Sub AMissingSettingsFileOrAnUnreachableDatabaseFails()
        ' The system folder does not exist, so the common start returns False. The connection
        ' string then points at port 1 with a short timeout, so the open fails and returns False
        ' quickly.
        Dim comm As New clsCommDB.mclsCommDB With {.mstrPATH = Path.GetTempPath(), .mstrSYSTEM_DIR = Path.Combine(Path.GetTempPath(), "no-such-folder")}
        Assert.False(comm.pfc共通開始(Nothing))
        comm.Xml初期設定.Xmlオラクル = "Host=localhost;Port=1;Database=none;Username=none;Password=none;Timeout=2"
        Assert.False(comm.pfcDBOpen())
    End Sub

End Class
