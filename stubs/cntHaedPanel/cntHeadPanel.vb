' Stand-in for the outside control library cntHaedPanel (the screen's header panel), which can't be
' had here. It holds the header texts in mcntHP_NAME and shows them on its labels.
Namespace cntHaedPanel

    Public Class cntHeadPanel
        Inherits Panel

        ' 0 title, 1 program, 2 version, 3/4 store label and number, 5/6 terminal label and number,
        ' 7/8/9 staff label, code and name.
        Public mcntHP_NAME(9) As String
        Private ReadOnly mlblNAME(9) As Label

        Public Sub New()
            BackColor = Color.FromArgb(0, 0, 128)
            Dim left() As Integer = {8, 700, 850, 8, 90, 200, 290, 400, 470, 540}
            For i As Integer = 0 To 9
                mlblNAME(i) = New Label With {.ForeColor = Color.White, .AutoSize = True, .Name = "lblHP" & i.ToString,
                    .Left = left(i), .Top = If(i < 3, 16, 60)}
                Controls.Add(mlblNAME(i))
            Next
            mcntHP_Init()
        End Sub

        Public Sub mcntHP_Init()
            For i As Integer = 0 To 9
                mcntHP_NAME(i) = ""
            Next
            mcntHP_Disp()
        End Sub

        Public Sub mcntHP_Disp()
            For i As Integer = 0 To 9
                mlblNAME(i).Text = mcntHP_NAME(i)
            Next
        End Sub

    End Class

End Namespace
