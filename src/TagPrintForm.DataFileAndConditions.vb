' Builds the tab-separated tag data file from the rows selected in dgvTAG, and handles the
' search-condition inputs and screen setup around it. A run goes through CheckClientDir, then
' CheckPrint, then CreateExecute, which appends each selected row to the label data file in
' Shift-JIS and marks that row Complete. btnDownLoadProg_Click refreshes the client-side print
' program and deletes that data file, so the next run starts a fresh one. When gblnASP is False,
' CheckPrint checks the layout and printer combos that SetLayoutFiles and SetPrinterDrivers fill.
' The supplier and store range boxes look up names in gdtbMAKER and gdtbTENPO, and their drop-down
' combos copy a table row's code and name into them; in CreateExecute, AppendLabelDat and
' CheckClientDir, gstrDebugASP = "1" swaps the client share paths for the Label folder under the
' startup path.
Option Explicit On

Imports NnsTextBox
Imports cntHaedPanel
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Drawing.Printing
Imports System.Xml.Serialization

Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form


#Region "レイアウト・プリンター関連 2017/04/24"
    '印刷データファイル作成
    Public Sub CreateExecute(Optional ByVal blnTestPrint As Boolean = False)
        Dim blnNoStock As Boolean
        Dim lngNo As Integer, intCol As Integer
        Dim strIn As String = "", strMessage As String = "", strFile As String
        Dim strrec As String = ""
        Dim decTeika As New Decimal
        Dim decTeikaTax As Decimal

        ' blnNoStock stays False and is passed to CheckPrint as blnManual, so the row-selection
        ' and confirmation checks run for every CreateExecute call.
        blnNoStock = False

        ' Both guards run before anything on screen changes, so if either returns False the form
        ' is left exactly as it was.
        If CheckClientDir("処理を中止します。") = False Then
            Exit Sub
        End If
        If CheckPrint(blnNoStock, blnTestPrint) = False Then
            Exit Sub
        End If

        ' btn12 and its label stay hidden while the run is in progress and are shown again at ext
        ' whatever the outcome.
        btn12.Visible = False : lbl12.Visible = False

        '操作不能にする
        Me.Cursor = Cursors.WaitCursor
        lblMessage.Text = " タグのデータファイル作成中・・・"

        'プログレスバー初期化
        With ProgressBar1
            ' Maximum is the full row count, not the selected count, and Value is only updated for
            ' selected rows: with rows 0 and 4 of 5 selected, the bar jumps from 1 to 5.
            .Maximum = dgvTAG.RowCount
            .Value = 0
            .Refresh()
        End With

        ' Cleared before the loop because DoEvents below lets other handlers set it; a leftover
        ' True from an earlier run would stop the run after the first selected row.
        mblnFlgCancel = False

        ' The default target is on the client machine's drive, reached through the Remote Desktop
        ' tsclient share.
        strFile = "\\tsclient\c\MATE\Label\YA0310Tag.Dat"
        If gstrDebugASP = "1" Then
            strFile = Application.StartupPath & "\Label\YA0310Tag.Dat" 'テスト用
        End If

        Try

            ' Append mode adds to whatever the file already holds, so records pile up across runs
            ' until the file is deleted, as btnDownLoadProg_Click does; code page 932 is
            ' Shift-JIS.
            Using sw As New StreamWriter(strFile, True, System.Text.Encoding.GetEncoding(932))
                For lngNo = 0 To dgvTAG.RowCount - 1
                    With dgvTAG.Rows(lngNo)

                        'チェック未なら次へ
                        If .Selected = False Then
                            ' Unselected rows skip the write, the Complete mark, the progress
                            ' update and DoEvents.
                            Continue For
                        End If

                        '　定価税抜変換でグリッド上の金額を税込にしてもらう
                        If gint定価税抜変換 = 1 And gintTEIKA_TAX = 0 Then
                            decTeika = .Cells("TEIKA").Value
                            decTeikaTax = .Cells("TaxRate").Value
                            ' The value written is whatever gobj共通TAX.GetPriceWithoutTax returns
                            ' for this row's TEIKA and TaxRate with the rounding setting gint端数処理.
                            .Cells("TEIKA").Value = gobj共通TAX.GetPriceWithoutTax(decTeika, decTeikaTax, 0, gint端数処理)
                        End If

                        strrec = ""
                        '印刷文字列を設定
                        For intCol = 0 To .Cells.Count - 1
                            strIn = CStr(.Cells(intCol).Value)
                            If strIn.Length = 0 Then
                                strrec = strrec & " " & vbTab
                            Else
                                strrec = strrec & strIn & vbTab
                            End If
                        Next
                        sw.WriteLine(strrec)     '印刷文字列をテスト印刷ファイルに出力

                        '再編集して出力したデータを元に戻す
                        If gint定価税抜変換 = 1 And gintTEIKA_TAX = 0 Then
                            ' Restored before Complete is set, so the grid never shows the
                            ' converted amount on a finished row.
                            .Cells("TEIKA").Value = decTeika

                        End If

                        '印刷完了イメージでチェックを入れる
                        .Cells("Complete").Value = True

                    End With
                    'キャンセルされていたら中止
                    If mblnFlgCancel = True Then GoTo ext
                    'プログレスバー設定 
                    With Me.ProgressBar1
                        ' Only selected rows get here. A cancel exits through GoTo after the
                        ' current row has already been written and marked, and leaving the Using
                        ' block that way still closes the writer.
                        .Value = lngNo + 1 : .Refresh()
                    End With
                    '処理を制御へ返す
                    My.Application.DoEvents()
                Next
            End Using

        Catch exErr As Exception
            ' A non-empty strMessage is what stops the completion text at ext; rows written before
            ' the failure stay in the file and keep their Complete mark.
            strMessage = "タグデータの作成に失敗しました。 " & vbCrLf & _
             "      処理を中止します"
            MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            lblMessage.Text = ""
        End Try

' Cancel, error and normal completion all reach this point, so the cursor and button 12 are
' always restored; the completion message is shown only when the run was neither cancelled nor failed.
ext:
        '完了メッセージに変更
        If strMessage = "" And mblnFlgCancel = False Then
            lblMessage.Text = " タグのﾃﾞｰﾀﾌｧｲﾙを作成しました。印刷ﾌﾟﾛｸﾞﾗﾑ (TS0310H2) で印刷して下さい。" : lblMessage.Refresh()
        End If
        btn12.Visible = True : lbl12.Visible = True


        '操作可能にする
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Appends one line plus CRLF to the same data file CreateExecute writes, choosing the path the
    ''' same way. Returns 0 on success and -1 on any exception, leaving the message to the caller.
    ''' </summary>
    Private Function AppendLabelDat(ByVal str1Line As String) As Integer
        Dim strFile As String
        strFile = "\\tsclient\c\MATE\Label\YA0310Tag.Dat"
        If gstrDebugASP = "1" Then
            strFile = Application.StartupPath & "\Label\YA0310Tag.Dat" 'テスト用
        End If
        Try
            My.Computer.FileSystem.WriteAllText(strFile, (str1Line & vbCrLf), True)
        Catch ex As Exception
            Return -1
        End Try
        Return 0
    End Function
    '印刷可否選択チェック
    Public Function CheckPrint(ByVal blnManual As Boolean, Optional ByVal blnTestPrint As Boolean = False) As Boolean
        Dim intNum As Integer, strMessage As String = ""
        Dim result As DialogResult

        ' With gblnASP True the layout and printer combos are not checked at all. An index of -1
        ' is what remains when SetLayoutFiles or SetPrinterDrivers added no items to an empty
        ' combo.
        If gblnASP = False Then
            If cboLayout.SelectedIndex < 0 Then
                strMessage = "レイアウトファイルが在りません、Ｆ４ レイアウト編集で レイアウトを作成して下さい。"
                result = MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If cboPrinter.SelectedIndex < 0 Then
                strMessage = "プリンターが在りません、プリンタドライバーを確認して下さい。"
                result = MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        ' blnManual True returns here, after the layout and printer checks but before the
        ' selected-row count and the confirmation prompt.
        If blnManual = True Then
            Return True
        End If

        ' SelectedRows counts whole rows because subSet_MrsPropaty sets the grid to FullRowSelect.
        intNum = dgvTAG.SelectedRows.Count
        If intNum = 0 Then
            strMessage = "印刷する行が選択されていません。 処理を中止します。"
            result = MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        '環境設定で 実行時にメッセージ表示の条件・・・かつテストプリントでない
        If gblnIni実行chk = True And Not blnTestPrint Then
            If gblnASP Then
                strMessage = "選択されたデータファイルを作成します。よろしいですか？" & ChrW(&H3000)
            Else
                strMessage = "選択されたタグを発行します。よろしいですか？" & ChrW(&H3000)
            End If
            result = MessageBox.Show(strMessage, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = DialogResult.No Then
                Return False
            End If

        End If
        Return True
    End Function

    'レイアウト関連ユーティリティ呼び出し
    Private Sub CallLayoutUtilty()
        ' Shell with Wait set to True blocks this form until the utility process exits.
        Dim strFILE As String = Application.StartupPath & "\Label\LKanri.exe"
        Dim strMessage As String
        If My.Computer.FileSystem.FileExists(strFILE) = True Then
            Shell(strFILE, AppWinStyle.NormalFocus, True)
        Else
            strMessage = "アプリケーション LKanri.exe がありません"
            MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
#End Region

#Region "ファンクションキー関連"
    'ファンクションキーの表示メニュー切替
    Private Sub btnFuncChangeVisible(ByVal strFunc As String)
    End Sub
    'ファンクション印実行
    Private Sub btnComplete_Click(sender As Object, e As EventArgs) Handles btnComplete.Click
        ' Sets Complete on every selected row without writing any data, the same mark
        ' CreateExecute leaves on the rows it writes.
        Dim lngNo As Integer
        With dgvTAG
            For lngNo = 0 To .RowCount - 1
                If .Rows(lngNo).Selected Then
                    .Rows(lngNo).Cells("Complete").Value = True
                End If
            Next
        End With
    End Sub

#End Region

#Region "個別関数"

    'フォルダー CHECK
    Private Function CheckClientDir(ByVal strAddMsg As String) As Boolean
        Dim blnFind As Boolean
        Dim strMessage As String = ""
        ' This is the folder CreateExecute writes into; in debug mode it becomes StartupPath plus
        ' C_DIR_LABEL. strAddMsg is put on a second line of the warning, for example the caller's
        ' abort notice.
        Dim strDir As String = "\\tsclient\c\MATE\Label"
        If gstrDebugASP = "1" Then
            strDir = Application.StartupPath & C_DIR_LABEL  'テスト用
        End If

        blnFind = My.Computer.FileSystem.DirectoryExists(strDir)
        If blnFind = False Then
            strMessage = "ご使用のＰＣに、必要なフォルダー(C:\MATE\LABEL)が見つかりません。" & vbCrLf & _
                        "               " & strAddMsg
            MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return blnFind
    End Function
    'KCT.EXE用 Reserve 起動時に発行処理実行
    Private Sub tmrAutoManual_Tick(sender As Object, e As EventArgs) Handles tmrAutoManual.Tick
        ' One-shot start: gblnAutoManual is set before btn07_Click runs so that handler can see
        ' it, and the timer is disabled first so it cannot fire again while btn07_Click is still
        ' running.
        gblnAutoManual = True
        tmrAutoManual.Enabled = False
        btn07_Click(sender, e)
    End Sub

    Private Sub cboData_Click(sender As Object, e As EventArgs) Handles cboData.Click
    End Sub

#End Region
    'プログラムをダウンロード・更新する
    Private Sub btnDownLoadProg_Click(sender As Object, e As EventArgs) Handles btnDownLoadProg.Click
        Dim strMessage As String
        Dim strSourcePath As String
        Dim strDestinationPath As String
        ' On Yes, copies TS0310H2.exe and then clsLabelTag.dll from the startup folder to the
        ' client's MATE folder, then deletes the client data file. A failure at any step jumps to
        ' Catch, and files copied before that point stay in place.
        strMessage = "クライアントＰＣの 印刷ﾌﾟﾛｸﾞﾗﾑ (TS0310H2.exe) を" & vbCrLf & _
                        ChrW(&H3000) & "最新ﾊﾞｰｼﾞｮﾝに更新します。 よろしいですか？"

        strSourcePath = Application.StartupPath & "\TS0310H2.exe"
        strDestinationPath = "\\tsclient\c\MATE\TS0310H2.exe"

        If MessageBox.Show(strMessage, "確認", _
            MessageBoxButtons.YesNo, _
            MessageBoxIcon.Information) = DialogResult.Yes Then

            '操作不能にする
            Me.Cursor = Cursors.WaitCursor

            lblMessage.Text = "印刷アプリの更新中・・・" : lblMessage.Refresh()
            Try
                FileCopy(strSourcePath, strDestinationPath)

                strSourcePath = Application.StartupPath & "\clsLabelTag.dll"
                strDestinationPath = "\\tsclient\c\MATE\clsLabelTag.dll"

                FileCopy(strSourcePath, strDestinationPath)

                ' Deleting the data file resets the file CreateExecute appends to; if the file is
                ' not there, the step is skipped and no error is raised.
                strDestinationPath = "\\tsclient\c\MATE\Label\YA0310Tag.Dat"
                If My.Computer.FileSystem.FileExists(strDestinationPath) = True Then
                    My.Computer.FileSystem.DeleteFile(strDestinationPath)
                End If

                '操作可能にする
                Me.Cursor = Cursors.Default


                strMessage = "プログラムをダウンロードし更新しました。"

                MessageBox.Show(strMessage, "確認", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Information)
            Catch ex As Exception

                '操作可能にする
                Me.Cursor = Cursors.Default

                strMessage = "プログラムの更新に失敗しました。"
                MessageBox.Show(strMessage, "確認", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Exclamation)
            End Try
            ' strMessage holds either the success text or the failure text, so the status line
            ' matches the dialog; answering No leaves the status line untouched.
            lblMessage.Text = strMessage : lblMessage.Refresh()

        End If
    End Sub
#Region "イベントハンドラ"

#Region "Form 関連"
    ''' <summary>
    ''' Fills header slots 0 to 8: slot 0 holds the title chosen by gblnASP, then come a fixed
    ''' caption and the product version, then caption and value pairs for store, terminal and staff
    ''' from gintIni店舗, gintIni端末 and glngIni担当者.
    ''' </summary>
    Private Sub subInit_HeadPanel()
        With Me.CntHP
            .mcntHP_Init()

            If gblnASP = True Then
                .mcntHP_NAME(0) = "タグファイル 作成"
            Else
                .mcntHP_NAME(0) = "タ グ 発 行"
            End If

            .mcntHP_NAME(1) = "WelreNo"
            .mcntHP_NAME(2) = "Ver " & Me.ProductVersion
            .mcntHP_NAME(3) = "店舗番号:"
            .mcntHP_NAME(4) = gintIni店舗.ToString
            .mcntHP_NAME(5) = "端末番号:"
            .mcntHP_NAME(6) = gintIni端末.ToString
            .mcntHP_NAME(7) = "担当者:"
            .mcntHP_NAME(8) = glngIni担当者.ToString
        End With

        With Me
            .MaximizeBox = False
            .MinimizeBox = False
            .ControlBox = False
            .StartPosition = FormStartPosition.CenterScreen
            ' KeyPreview lets form-level key handlers see key presses before the focused control
            ' does.
            .KeyPreview = True
            .Text = " "
            .FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D   'コントロールボックス表示設定
            .lbl処理区分.Visible = False
        End With

    End Sub

    Private Sub Init_FuncPanel()
        'Definde Usable Color
        Dim colNomal As Color = Color.Black
        ' Each button pairs a pale back colour with a stronger text colour of the same hue; for
        ' example, btn05 gets text (40,255,40) on (190,255,190).
        Dim colGreen As Color = Color.FromArgb(40, 255, 40)
        Dim colRed As Color = Color.FromArgb(255, 130, 0)
        Dim colPurple As Color = Color.FromArgb(255, 0, 130)
        Dim colBule As Color = Color.FromArgb(0, 130, 255)
        Dim colNom As Color = Color.FromArgb(235, 235, 235)
        Dim colGrn As Color = Color.FromArgb(190, 255, 190)
        Dim colYlw As Color = Color.FromArgb(255, 255, 190)
        Dim colPnk As Color = Color.FromArgb(255, 190, 255)
        Dim colBlu As Color = Color.FromArgb(190, 255, 255)


        '******************************************************************************
        '******************************************************************************
        'Function Key Initialize 
        With Me
            'Initialize Function Key Back and ForColor
            .btn01.BackColor = Color.LightCoral : .btn01.ForeColor = Color.Black
            .btn02.BackColor = Color.MistyRose : .btn02.ForeColor = Color.Black
            .btn03.BackColor = Color.LightPink : .btn03.ForeColor = Color.Red
            .btn04.BackColor = colNom : .btn04.ForeColor = colNomal
            .btn05.BackColor = colGrn : .btn05.ForeColor = colGreen
            .btn06.BackColor = colYlw : .btn06.ForeColor = colRed
            .btn09.BackColor = colBlu : .btn09.ForeColor = colBule
            .btn11.BackColor = Color.LightGray : .btn11.ForeColor = Color.Black
            .btn12.BackColor = Color.WhiteSmoke : .btn12.ForeColor = Color.DarkGreen

            '******************************************************************************
            '******************************************************************************
            'BackColorとFuntionを編集したらEnabledを有効にしてください。
            .btn01.Visible = True
            .btn02.Visible = False
            .btn03.Visible = True
            ' btn04 and btn07, with their labels, are shown only when gblnASP is False. btn12
            ' starts hidden here, and CreateExecute hides it during a run and shows it afterwards.
            .btn04.Visible = Not gblnASP
            .btn05.Visible = False
            .btn06.Visible = False
            .btn07.Visible = Not gblnASP
            .btn09.Visible = False
            .btn11.Visible = True
            .btn12.Visible = False

            .lbl01.Visible = True
            .lbl02.Visible = False
            .lbl03.Visible = True
            .lbl04.Visible = Not gblnASP
            .lbl05.Visible = False
            .lbl06.Visible = False
            .lbl07.Visible = Not gblnASP
            .lbl09.Visible = False
            .lbl11.Visible = True
            .lbl12.Visible = False
        End With

    End Sub

#End Region

#Region "DataGridView 関連"
    Private Sub subSet_MrsPropaty()
        ' FullRowSelect is relied on by CreateExecute, btnComplete_Click and CheckPrint, which all
        ' test Row.Selected or SelectedRows.
        With dgvTAG

            'ヘッダーのスタイルを反映しない
            .EnableHeadersVisualStyles = False
            '行の高さの手動変更禁止
            .AllowUserToResizeRows = False
            '行ヘッダーを非表示
            .RowHeadersVisible = False
            'セルの選択時の動作行選択
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect


            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

        End With

    End Sub
#End Region


    'Layoutファイルを取得
    Private Sub SetLayoutFiles(ByVal strDirLabel As String, ByVal cbo As ComboBox)
        Dim strLAYfile As String
        Dim fiLAY As FileInfo

        ' Adds the name of each .mllay file in the top level of strDirLabel to cbo, with two
        ' leading spaces, without clearing earlier items, and then selects the first item. A
        ' missing folder adds nothing, so an empty combo stays at -1 and CheckPrint rejects it.
        If My.Computer.FileSystem.DirectoryExists(strDirLabel) = True Then

            For Each strLAYfile In My.Computer.FileSystem.GetFiles(strDirLabel, FileIO.SearchOption.SearchTopLevelOnly, "*.mllay")
                fiLAY = My.Computer.FileSystem.GetFileInfo(strLAYfile)
                cbo.Items.Add("  " & fiLAY.Name)
            Next

            If 0 < cbo.Items.Count Then
                cbo.SelectedIndex = 0
            End If

        End If

    End Sub

    'Printer 選択
    Private Sub SetPrinterDrivers(ByVal strFindPrinter As String, ByVal cbo As ComboBox)

        '登録されている全てのプリンターを列挙する
        For Each strPnr As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            '(この中に入るプリンタ選択が好きなだけ出来るようになってます)
            If 0 <= strPnr.IndexOf(strFindPrinter) Then
                ' IndexOf is a case-sensitive substring test: the filter "Label" matches a printer
                ' named "Tag Label 1" but not "tag label 1", and an empty filter matches every
                ' installed printer.
                cbo.Items.Add(strPnr)
            End If

        Next

        ' The first matching printer becomes the default choice; if nothing matched and the combo
        ' was empty, it stays at -1 and CheckPrint rejects it.
        If 0 < cbo.Items.Count Then
            cbo.SelectedIndex = 0
        End If

    End Sub

#Region " Xml 読み書き用Class関連 "
    ''' <summary>
    ''' Deserializes a Shift_JIS XML file into mudtDR300. Returns -1 when the file is missing and -2
    ''' for any other exception, including malformed XML. On success it reaches the end with no
    ''' Return, which yields the Integer default 0; on failure mudtDR300 keeps its previous value.
    ''' </summary>
    Private Function fncReadDR300(ByVal strFileName As String) As Integer
        Dim xmlSz As XmlSerializer
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        xmlSz = New XmlSerializer(GetType(XmlData))
        Try
            Using sr As New StreamReader(strFileName, enc)
                Me.mudtDR300 = CType(xmlSz.Deserialize(sr), XmlData)
            End Using

        Catch ex As System.IO.FileNotFoundException
            Return -1
        Catch ex As System.Exception
            Return -2
        End Try
    End Function
    ''' <summary>
    ''' Same contract as fncReadDR300, but fills mudtMyIni from an XmlMyIni document.
    ''' </summary>
    Private Function fncReadMyIni(ByVal strFileName As String) As Integer
        Dim xmlSz As XmlSerializer
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        xmlSz = New XmlSerializer(GetType(XmlMyIni))
        Try
            Using sr As New StreamReader(strFileName, enc)
                Me.mudtMyIni = CType(xmlSz.Deserialize(sr), XmlMyIni)
            End Using

        Catch ex As System.IO.FileNotFoundException
            Return -1
        Catch ex As System.Exception
            Return -2
        End Try
    End Function
#End Region
#Region "引数チェック"

    ''' <summary>指定されたコマンドライン引数の値を取得する。</summary>
    ''' <param name="strParameta">指定する引数(ex.end0101)</param>
    ''' <returns>取得できた値を返す、取得できない時は空("")を返す</returns>
    ''' <remarks></remarks>
    Private Function ParseCommandLineArgs(ByVal strParameta As String) As String
        ' Only the argument is lowered, not strParameta, so the name must be passed in lowercase:
        ' argument "End0101=5" with name "end0101" gives "5", while name "End0101" finds nothing.
        ' The value keeps its original case, and if the name appears more than once, the last one
        ' wins.
        Dim rtn As String = ""
        Dim chk As String = ""
        Dim cLineCommand As String
        chk = strParameta & "="
        For Each cLineCommand In My.Application.CommandLineArgs

            If cLineCommand.ToLower.StartsWith(chk) = True Then

                rtn = cLineCommand.Remove(0, chk.Length)
            End If
        Next
        Return rtn
    End Function

#End Region

#Region "IN,OUT変更時の対応"
    Private Sub txtSiire_From_Validated(sender As Object, e As EventArgs) Handles txtSiire_From.Validated

        ' Only a positive result from fncCheck_CInt leads to a gdtbMAKER name lookup; any other
        ' result clears the label.
        If 0 < fncCheck_CInt(txtSiire_From.Text) Then
            '正しく入力されたConditionコードのとき
            lblSiireNM_From.Text = fncGetNM_MyTable(gdtbMAKER, fncCheck_CInt(txtSiire_From.Text))
        Else
            lblSiireNM_From.Text = ""
        End If
        lblSiireNM_From.Refresh()

    End Sub
    Private Sub txtSiire_To_Validated(sender As Object, e As EventArgs) Handles txtSiire_To.Validated
        Dim intSiire_To As Integer
        intSiire_To = fncCheck_CInt(txtSiire_To.Text)
        ' The To side also has an upper bound: 999999 and anything above show no name, while
        ' 999998 is looked up.
        If intSiire_To < 999999 AndAlso 0 < intSiire_To Then
            '正しく入力されたConditionコードのとき
            lblSiireNM_To.Text = fncGetNM_MyTable(gdtbMAKER, intSiire_To)
        Else
            lblSiireNM_To.Text = ""
        End If
        lblSiireNM_To.Refresh()
    End Sub

    Private Sub txtSiire_To_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSiire_To.KeyDown

    End Sub

    Private Sub cboSiire_From_DropDown(sender As Object, e As EventArgs) Handles cboSiire_From.DropDown

        ' The combo widens by the name label's width while its list is open and shrinks by the
        ' same amount when it closes, so the two handlers must stay paired or the width drifts.
        Me.cboSiire_From.Width += Me.lblSiireNM_From.Width

    End Sub
    Private Sub cboSiire_From_DropDownClosed(sender As Object, e As EventArgs) Handles cboSiire_From.DropDownClosed

        Me.cboSiire_From.Width -= Me.lblSiireNM_From.Width
        ' Closing the From list moves focus on to the To box.
        Me.txtSiire_To.Focus()

    End Sub
    Private Sub cboSiire_From_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboSiire_From.SelectionChangeCommitted

        ' SelectedIndex is used directly as a gdtbMAKER row index, so the combo items must be in
        ' the table's row order. CD fills the code box and NM fills the name label directly,
        ' without going through the Validated lookup.
        txtSiire_From.Text = gdtbMAKER.Rows(cboSiire_From.SelectedIndex).Item("CD").ToString
        lblSiireNM_From.Text = gdtbMAKER.Rows(cboSiire_From.SelectedIndex).Item("NM").ToString
        txtSiire_To.Focus()

    End Sub

    Private Sub cboSiire_To_DropDown(sender As Object, e As EventArgs) Handles cboSiire_To.DropDown

        Me.cboSiire_To.Width += Me.lblSiireNM_To.Width

    End Sub
    Private Sub cboSiire_To_DropDownClosed(sender As Object, e As EventArgs) Handles cboSiire_To.DropDownClosed

        Me.cboSiire_To.Width -= Me.lblSiireNM_To.Width
        ' Closing the To list puts focus back on txtSiire_To.
        Me.txtSiire_To.Focus()

    End Sub
    Private Sub cboSiire_To_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboSiire_To.SelectionChangeCommitted

        txtSiire_To.Text = gdtbMAKER.Rows(cboSiire_To.SelectedIndex).Item("CD").ToString
        lblSiireNM_To.Text = gdtbMAKER.Rows(cboSiire_To.SelectedIndex).Item("NM").ToString
        txtSiire_To.Focus()

    End Sub

    Private Sub cboPrinter_GotFocus(sender As Object, e As EventArgs) Handles cboPrinter.GotFocus

        ' The GotFocus handlers only put guidance for the focused field on the status line; for
        ' the supplier range, gstrMakerSiire supplies the field caption.
        lblMessage.Text = "プリンターを指定して下さい" : lblMessage.Refresh()

    End Sub

    Private Sub cboLayout_GotFocus(sender As Object, e As EventArgs) Handles cboLayout.GotFocus

        lblMessage.Text = "検索条件：　レイアウトファイルを指定して下さい" : lblMessage.Refresh()

    End Sub
    Private Sub txtSiire_From_GotFocus(sender As Object, e As EventArgs) Handles txtSiire_From.GotFocus

        lblMessage.Text = "検索条件：　" & gstrMakerSiire & "の開始を指定して下さい" : lblMessage.Refresh()

    End Sub
    Private Sub txtSiire_To_GotFocus(sender As Object, e As EventArgs) Handles txtSiire_To.GotFocus

        lblMessage.Text = "検索条件：　" & gstrMakerSiire & "の終了を指定して下さい" : lblMessage.Refresh()

    End Sub

    Private Sub txt品番_GotFocus(sender As Object, e As EventArgs) Handles txt品番.GotFocus

        lblMessage.Text = "検索条件：　品番を指定して下さい、入力無き場合は 検索条件外となります。" : lblMessage.Refresh()

    End Sub

    Private Sub cbo_KeyDown(sender As Object, e As KeyEventArgs) Handles cboPrinter.KeyDown, cboLayout.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter moves to the next tab stop, stepping into nested containers and wrapping to
            ' the first control after the last one.
            SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub

    Private Sub cboData_KeyDown(sender As Object, e As KeyEventArgs) Handles cboData.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter routes focus by mode: with mblnUseTenpo set, the store range comes next;
            ' otherwise focus goes to txtSiire if it is visible, or else to btn11 with a prompt to
            ' run the F11 search.
            If Not mblnUseTenpo Then
                If txtSiire.Visible Then
                    Me.ActiveControl = txtSiire
                Else
                    btn11.Focus() : lblMessage.Text = "F11 検索 で未発行データを抽出して下さい" : lblMessage.Refresh()
                End If
            Else
                txtTenpo_From.Focus()
            End If
        End If


    End Sub


    Private Sub txtTenpo_From_Validated(sender As Object, e As EventArgs) Handles txtTenpo_From.Validated
        ' The store range works like the supplier range but looks names up in gdtbTENPO.
        If 0 < fncCheck_CInt(txtTenpo_From.Text) Then
            '正しく入力されたConditionコードのとき
            lblTenpoNM_From.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo_From.Text))
        Else
            lblTenpoNM_From.Text = ""
        End If
        lblTenpoNM_From.Refresh()

    End Sub
    Private Sub txtTenpo_To_Validated(sender As Object, e As EventArgs) Handles txtTenpo_To.Validated
        Dim intTenpo_To As Integer
        intTenpo_To = fncCheck_CInt(txtTenpo_To.Text)
        ' The store To bound is 99999, one digit shorter than the supplier check: 99999 clears the
        ' label, while 99998 is looked up.
        If intTenpo_To < 99999 AndAlso 0 < intTenpo_To Then
            '正しく入力されたConditionコードのとき
            lblTenpoNM_To.Text = fncGetNM_MyTable(gdtbTENPO, intTenpo_To)
        Else
            lblTenpoNM_To.Text = ""
        End If
        lblTenpoNM_To.Refresh()
    End Sub

    Private Sub txtTenpo_To_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTenpo_To.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSiire.Visible Then
                Me.ActiveControl = txtSiire
            Else
                btn11.Focus() : lblMessage.Text = "F11 検索 で未発行データを抽出して下さい" : lblMessage.Refresh()
            End If
        End If
    End Sub

    Private Sub cboTenpo_From_DropDown(sender As Object, e As EventArgs) Handles cboTenpo_From.DropDown

        Me.cboTenpo_From.Width += Me.lblTenpoNM_From.Width

    End Sub
    Private Sub cboTenpo_From_DropDownClosed(sender As Object, e As EventArgs) Handles cboTenpo_From.DropDownClosed

        Me.cboTenpo_From.Width -= Me.lblTenpoNM_From.Width
        Me.txtTenpo_To.Focus()

    End Sub
    Private Sub cboTenpo_From_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboTenpo_From.SelectionChangeCommitted

        ' Same index-to-row mapping as the supplier combos, this time against gdtbTENPO.
        txtTenpo_From.Text = gdtbTENPO.Rows(cboTenpo_From.SelectedIndex).Item("CD").ToString
        lblTenpoNM_From.Text = gdtbTENPO.Rows(cboTenpo_From.SelectedIndex).Item("NM").ToString
        txtTenpo_To.Focus()

    End Sub

    Private Sub cboTenpo_To_DropDown(sender As Object, e As EventArgs) Handles cboTenpo_To.DropDown

        Me.cboTenpo_To.Width += Me.lblTenpoNM_To.Width

    End Sub
    Private Sub cboTenpo_To_DropDownClosed(sender As Object, e As EventArgs) Handles cboTenpo_To.DropDownClosed

        Me.cboTenpo_To.Width -= Me.lblTenpoNM_To.Width
        Me.txtTenpo_To.Focus()

    End Sub
    Private Sub cboTenpo_To_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboTenpo_To.SelectionChangeCommitted

        txtTenpo_To.Text = gdtbTENPO.Rows(cboTenpo_To.SelectedIndex).Item("CD").ToString
        lblTenpoNM_To.Text = gdtbTENPO.Rows(cboTenpo_To.SelectedIndex).Item("NM").ToString
        txtTenpo_To.Focus()

    End Sub

    Private Sub txtTenpo_From_GotFocus(sender As Object, e As EventArgs) Handles txtTenpo_From.GotFocus

        lblMessage.Text = "検索条件：　店舗の開始を指定して下さい" : lblMessage.Refresh()

    End Sub
    Private Sub txtTenpo_To_GotFocus(sender As Object, e As EventArgs) Handles txtTenpo_To.GotFocus

        lblMessage.Text = "検索条件：　店舗の終了を指定して下さい" : lblMessage.Refresh()

    End Sub

    Private Sub txtJAN_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJAN.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter in the JAN box ends input by moving focus to btn11 rather than starting the
            ' search itself.
            btn11.Focus() : lblMessage.Text = "F11 検索 で未発行データを抽出して下さい" : lblMessage.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' The CType cast needs the current cell's editor to be a DataGridViewTextBoxEditingControl;
    ''' any other editor type throws InvalidCastException. The KeyPress and TextChanged handlers are
    ''' attached to that control each time editing starts.
    ''' </summary>
    Private Sub dgvTAG_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvTAG.EditingControlShowing
        '編集のために表示されているコントロールを取得
        Me.TextEditCtrl = CType(e.Control, DataGridViewTextBoxEditingControl)
        'イベントハンドラを追加
        AddHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
        AddHandler TextEditCtrl.TextChanged, AddressOf TextEditCtrl_TextChanged

    End Sub

#End Region

#End Region

End Class
