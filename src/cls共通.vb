Namespace cls共通

    ''' <summary>
    ''' JAN (EAN-13) codes: mlngInJAN, up to 12 digits, gets its check digit in mlngOutJAN.
    ''' </summary>
    Public Class mClsＪＡＮ管理

        Public mlngInJAN As Long
        Public mlngOutJAN As Long

        ''' <summary>Adds the check digit to mlngInJAN; False when it is negative or longer than 12 digits.</summary>
        Public Function fncＪＡＮ_Chk_Add() As Boolean
            mlngOutJAN = 0
            If mlngInJAN < 0 Or mlngInJAN > 999999999999L Then Return False
            Dim strJAN As String = mlngInJAN.ToString("000000000000")
            Dim intSum As Integer = 0
            ' From the left, digits in odd places count once and digits in even places three times.
            For i As Integer = 0 To 11
                intSum += CInt(strJAN.Substring(i, 1)) * If(i Mod 2 = 0, 1, 3)
            Next
            mlngOutJAN = mlngInJAN * 10 + (10 - intSum Mod 10) Mod 10
            Return True
        End Function

    End Class

    ''' <summary>Tax calculations.</summary>
    Public Class mclsTAX

        ''' <summary>
        ''' The price without tax of a price that includes decRate percent, to intDigits decimals,
        ''' rounded as int端数処理 says: 2 切り上げ, 4 四捨五入, otherwise 切り捨て.
        ''' </summary>
        Public Function GetPriceWithoutTax(ByVal decPrice As Decimal, ByVal decRate As Decimal, ByVal intDigits As Integer, ByVal int端数処理 As Integer) As Decimal
            Dim decScale As Decimal = CDec(10 ^ intDigits)
            Dim decValue As Decimal = decPrice * 100D / (100D + decRate) * decScale
            Select Case int端数処理
                Case 2
                    decValue = Math.Sign(decValue) * Math.Ceiling(Math.Abs(decValue))
                Case 4
                    decValue = Math.Round(decValue, MidpointRounding.AwayFromZero)
                Case Else
                    decValue = Math.Truncate(decValue)
            End Select
            Return decValue / decScale
        End Function

    End Class

    ''' <summary>The password dialog: mintPassWord holds the number typed, 0 on Cancel.</summary>
    Public Class mFrmPassWord
        Inherits Form

        Public mintPassWord As Integer
        Friend WithEvents txtPassWord As New TextBox With {.UseSystemPasswordChar = True, .Left = 20, .Top = 20, .Width = 200, .MaxLength = 9}
        Friend WithEvents btnOK As New Button With {.Text = "OK", .Left = 40, .Top = 56, .DialogResult = DialogResult.OK}
        Friend WithEvents btnCancel As New Button With {.Text = "キャンセル", .Left = 130, .Top = 56, .DialogResult = DialogResult.Cancel}

        Public Sub New()
            Text = "パスワード"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            ClientSize = New Size(240, 96)
            Controls.AddRange(New Control() {txtPassWord, btnOK, btnCancel})
            AcceptButton = btnOK
            CancelButton = btnCancel
        End Sub

        ' Each showing starts empty.
        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Not Visible Then Return
            txtPassWord.Text = ""
            txtPassWord.Focus()
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            Dim intValue As Integer
            mintPassWord = 0
            If DialogResult = DialogResult.OK AndAlso Integer.TryParse(txtPassWord.Text, intValue) Then mintPassWord = intValue
            MyBase.OnFormClosing(e)
        End Sub

    End Class

End Namespace
