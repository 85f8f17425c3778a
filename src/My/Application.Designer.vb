Namespace My

    ' The start: My.Application opens TagPrintForm as the main form.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WelreNo.TagPrintForm
        End Sub

    End Class

End Namespace
