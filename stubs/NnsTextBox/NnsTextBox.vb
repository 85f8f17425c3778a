' Stand-in for the outside control library NnsTextBox (its input text box), which can't be had here.
' Only the members that WelreNo's designer sets, with plain working rules.
Namespace NnsTextBox

    Public Class NnsTextBox
        Inherits TextBox

        Public Enum CHAR_MODE
            全て
        End Enum

        Public Enum USE_MODE
            文字
            数値
        End Enum

        Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.全て
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer = 32767
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMode As USE_MODE = USE_MODE.文字
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean

        ' 数値 mode takes digits, and a minus only when Nnsﾏｲﾅｽ allows it.
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If NnsMode = USE_MODE.数値 AndAlso Not Char.IsControl(e.KeyChar) Then
                If Not (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) AndAlso Not (Nnsﾏｲﾅｽ AndAlso e.KeyChar = "-"c) Then
                    e.Handled = True
                End If
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus AndAlso Parent IsNot Nothing Then
                e.Handled = True
                Parent.SelectNextControl(Me, True, True, True, True)
            End If
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            If NnsSelAll Then SelectAll()
        End Sub

        ' Leaving an empty numeric box restores NnsDefault; with NnsExitCheck a number outside
        ' NnsMinValue..NnsMaxValue shows NnsMsg and keeps the focus.
        Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
            If NnsMode = USE_MODE.数値 Then
                If Text.Trim() = "" Then Text = NnsDefault
                Dim value As Decimal
                If NnsExitCheck AndAlso Decimal.TryParse(Text, value) AndAlso (value < NnsMinValue OrElse value > NnsMaxValue) Then
                    MessageBox.Show(NnsMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
            End If
            MyBase.OnValidating(e)
        End Sub

    End Class

End Namespace
