Imports System.Data.Common
Imports WelreNo.clsCommDB

Namespace frmMASTER_GET

    ''' <summary>
    ''' The master search dialog: lists the codes and names of the master mintInMaster (the program opens
    ''' it for staff only); a pick closes it with mblnOutFlag True, mlngOutCD and mstrOutNM.
    ''' </summary>
    Public Class mfrmMASTER_GET
        Inherits Form
        Implements ICommConnection

        ''' <summary>
        ''' Implementing ICommConnection lets the form call QueryTable on itself, as
        ''' OnVisibleChanged does, so this connection must be set before the form is shown.
        ''' </summary>
        Public Property CommConnection As DbConnection Implements ICommConnection.CommConnection
        Public mobjCmn As mclsCommDB

        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String = ""
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String = ""
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mintInMaster As Integer
        Public mintInMasterSub As Integer
        ''' <summary>
        ''' Company code for the staff query; it is read on each showing, so set it before Show.
        ''' </summary>
        Public mintInKaisya As Integer

        ''' <summary>
        ''' Valid only while mblnOutFlag is True; each showing clears the flag but leaves the last
        ''' code and name in place.
        ''' </summary>
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String = ""

        Friend WithEvents dgvList As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .MultiSelect = False, .RowHeadersVisible = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Friend WithEvents btnOK As New Button With {.Text = "OK", .Dock = DockStyle.Right}
        ''' <summary>
        ''' Only Cancel carries a DialogResult; OK closes the form only through subChoose, and only
        ''' when a row is current.
        ''' </summary>
        Friend WithEvents btnCancel As New Button With {.Text = "キャンセル", .Dock = DockStyle.Right, .DialogResult = DialogResult.Cancel}

        Public Sub New()
            Text = "マスター検索"
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            Size = New Size(420, 480)
            Dim pnlButtons As New Panel With {.Dock = DockStyle.Bottom, .Height = 32}
            pnlButtons.Controls.AddRange(New Control() {btnOK, btnCancel})
            Controls.AddRange(New Control() {dgvList, pnlButtons})
            CancelButton = btnCancel
        End Sub

        ' Each showing lists the master afresh.
        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Not Visible Then Return
            mblnOutFlag = False
            Dim table As New DataTable
            ' Any other master value binds an empty table, so the list shows nothing and no pick
            ' is possible.
            If mintInMaster = Ms.TantoName Then
                ' Column order matters: subChoose reads the code from cell 0 and the name from
                ' cell 1.
                table = Me.QueryTable("select CD as コード, NM as 名称 from TANTO where KAISYA = @p0 order by CD", mintInKaisya)
            End If
            dgvList.DataSource = table
            dgvList.Focus()
        End Sub

        Private Sub subChoose()
            ' With no current row the form stays open and the outputs are untouched.
            If dgvList.CurrentRow Is Nothing Then Return
            mlngOutCD = CLng(dgvList.CurrentRow.Cells(0).Value)
            mstrOutNM = dgvList.CurrentRow.Cells(1).Value.ToString
            mblnOutFlag = True
            ' Setting DialogResult on a modal form closes it, with OK as the result.
            DialogResult = DialogResult.OK
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            ' Enter is taken here, before the grid would move down a row, so it picks the current
            ' row instead; returning True keeps the key from going further.
            If keyData = Keys.Enter Then
                subChoose()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub dgvList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
            ' Row index -1 is the header row, whose double-click picks nothing.
            If e.RowIndex >= 0 Then subChoose()
        End Sub

        Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
            subChoose()
        End Sub

    End Class

End Namespace
