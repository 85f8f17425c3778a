''' <summary>Staff selection at start through the master search and password dialogs (issue 6).</summary>
Public Class DialogTests

    ''' <summary>
    ''' Answers the master search by making the row with code intCD current and pressing OK; First
    ''' throws when no such row is listed, which fails the test.
    ''' </summary>
    Private Shared Function Pick(ByVal intCD As Integer) As Action(Of Form)
        Return Sub(frm)
                   Dim dialog As frmMASTER_GET.mfrmMASTER_GET = CType(frm, frmMASTER_GET.mfrmMASTER_GET)
                   Dim row As DataGridViewRow = dialog.dgvList.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = intCD)
                   dialog.dgvList.CurrentCell = row.Cells(0)
                   dialog.btnOK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Types the text into the password box and presses OK; the dialog parses it on closing,
    ''' turning text that is not a number into 0.
    ''' </summary>
    Private Shared Function Password(ByVal strPassWord As String) As Action(Of Form)
        Return Sub(frm)
                   Dim dialog As cls共通.mFrmPassWord = CType(frm, cls共通.mFrmPassWord)
                   dialog.txtPassWord.Text = strPassWord
                   dialog.btnOK.PerformClick()
               End Sub
    End Function

    Private Shared Function StaffShown(ByVal frm As TagPrintForm) As String
        ' lblHP8 and lblHP9 are the header's staff code and staff name labels.
        Return frm.CntHP.Controls("lblHP8").Text & " " & frm.CntHP.Controls("lblHP9").Text
    End Function

    Private Shared Function StartWithUnknownStaff() As TagPrintForm
        ' The tests expect code 999 to be missing from TANTO, which is what opens the search.
        Return StartForm(Sub() Settings.SetValue(Settings.CommonFile, "Xml担当者", "999"))
    End Function

    <Fact>
    Public Sub AnUnknownStaffCodeOpensTheMasterSearchWhosePickIsShown()
        Ui.Run(Sub()
                   Using New Dialogs(Pick(42))
                       Assert.Equal("00042 佐藤", StaffShown(StartWithUnknownStaff()))
                       Assert.Equal(3, gFrmMs_Get.dgvList.RowCount)
                   End Using
               End Sub)
        Ui.Run(Sub()
                   ' With no answers queued, Dialogs cancels the search, so the unregistered code
                   ' stays shown.
                   Using New Dialogs()
                       Assert.Equal("00999 担当者未登録", StaffShown(StartWithUnknownStaff()))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub APickedStaffMemberWithAPasswordMustTypeIt()
        Ui.Run(Sub()
                   ' Answers in order: pick 77, a wrong password, Yes on the mismatch message,
                   ' pick 77 again, then the right password.
                   Using dialogs As New Dialogs(Pick(77), Password("9999"), Dialogs.Yes, Pick(77), Password("1234"))
                       Assert.Equal("00077 鈴木", StaffShown(StartWithUnknownStaff()))
                       Assert.Equal({"パスワードが違います。担当者入力できません"}, dialogs.Messages)
                   End Using
               End Sub)
    End Sub

End Class
