' Drives a tag-printing screen: function keys and buttons, the search that loads tag records from
' the TAGTR table into the grid, the staff-code lookup and the shutdown on close. F11 or btn11
' first offers to delete records marked complete, then runs fncFindDispTag, which takes its query
' from fncMakePrintSQL, fills the shared gdtbPrint table, fills in the computed columns row by row
' and binds the table to dgvTAG. Only after a search that returns rows are the select-all,
' clear-all and print buttons revealed. The mblnChk_Cancel flag is shared by fnc検索ByMasterGet and
' subTANTO_Get so a staff lookup does not run while the picker dialog is open. Closing the form
' writes the current staff code, level and CSV path into the settings object and closes the shared
' database connection.
Partial Public Class TagPrintForm
    Inherits Form

    Private Sub frmH0310YA_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Settings are assigned before psb共通終了 and before the connection closes, so they are
        ' already in place when shutdown runs; every close path reaches here, including
        ' btn01_Click's Me.Close.
        gobjCommDB.Xml初期設定.Xml担当者 = glngIni担当者.ToString
        ' Format with "0" writes the level as plain digits, e.g. level 3 becomes "3".
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast
        gobjCommDB.psb共通終了()
        gobjCommDB.CommConnection.Close()


    End Sub

    ''' <summary>
    ''' Resets the function-key bar to its pre-search state: select-all, clear-all and both print
    ''' buttons hidden until btn11_Click finds data, and the btn04 and btn07 keys hidden whenever
    ''' gblnASP is set.
    ''' </summary>
    Private Sub sub画面初期化(Optional ByVal blnKeyInit As Boolean = False)
        With Me
            .btn01.Visible = True
            .btn02.Visible = False
            .btn03.Visible = True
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
        ' btn02 and its label are shown only when the form's XmlRegistSyohn setting is "1" after
        ' trimming and gblnASP is off.
        If Trim(mudtMyIni.XmlRegistSyohn) = "1" And gblnASP = False Then
            btn02.Visible = True
            lbl02.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Maps arrow keys to focus movement and F1 to F12 to the buttons; apart from F7, a key acts
    ''' only when its button is visible, so hiding a button also turns off its key.
    ''' </summary>
    Private Sub frmH0310YA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        Select Case e.KeyCode
            Case Keys.Up
                ' Up is left alone on the grid and the layout combo so they keep their own arrow
                ' handling; mblnFlgUpKey is true only for the duration of the backward
                ' SelectNextControl call, so focus events raised during that move can see it.
                If Me.ActiveControl IsNot dgvTAG AndAlso Me.ActiveControl IsNot cboLayout Then
                    mblnFlgUpKey = True
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                End If
                mblnFlgUpKey = False
            Case Keys.Down
                ' Down is left alone on the grid and on cboData, not on cboLayout, so each of
                ' those keeps its own arrow handling.
                If Me.ActiveControl IsNot dgvTAG AndAlso Me.ActiveControl IsNot cboData Then
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If
            Case Keys.F1
                If btn01.Visible = True Then
                    ' Handlers are called with Nothing for the event arguments; the shown handlers
                    ' do not read e.
                    btn01_Click(sender, Nothing)
                End If
            Case Keys.F2
                If btn02.Visible = True Then
                    btn02_Click(sender, Nothing)
                End If
            Case Keys.F3
                If btn03.Visible = True Then
                    btn03_Click(sender, Nothing)
                End If
            Case Keys.F4
                If btn04.Visible = True Then
                    ' F4 calls CallLayoutUtilty directly and skips the printer-name test that
                    ' btn04_Click applies.
                    CallLayoutUtilty()
                End If
            Case Keys.F5
                If btn05.Visible = True Then
                    btn05_Click(sender, Nothing)
                End If
            Case Keys.F6
                If btn06.Visible = True Then
                    btn06_Click(sender, Nothing)
                End If
            Case Keys.F7
                ' F7 is not gated on btn07's visibility; after the handler runs, focus is put on
                ' the grid.
                btn07_Click(sender, e)
                dgvTAG.Focus()
            Case Keys.F9
                If btn09.Visible = True Then
                    ' F9 and F12 go straight to PrintExecute, with True and False respectively,
                    ' the same calls btn09 and btn12 make.
                    PrintExecute(True)
                End If
            Case Keys.F11
                If btn11.Visible = True Then
                    btn11_Click(sender, Nothing)
                End If
            Case Keys.F12
                If btn12.Visible = True Then
                    PrintExecute(False)
                End If
        End Select

    End Sub

    ' Under Mono a key typed into the grid's editing box reaches ProcessCmdKey but not KeyPreview / KeyDown:
    ' F1 to F12 are handed to frmH0310YA_KeyDown from here, after the typed value is committed.
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' Masking with Keys.KeyCode strips modifier bits, so Shift+F5 still counts as F5 here,
        ' while the full keyData, modifiers included, is handed on.
        Dim keyCode As Keys = keyData And Keys.KeyCode
        If keyCode >= Keys.F1 AndAlso keyCode <= Keys.F12 AndAlso dgvTAG.EditingControl IsNot Nothing AndAlso dgvTAG.EditingControl.Focused Then
            ' EndEdit commits the cell being typed into before the key's action runs, so a search
            ' or print sees the edited value; returning True stops the grid from also handling the
            ' key.
            dgvTAG.EndEdit()
            frmH0310YA_KeyDown(Me, New KeyEventArgs(keyData))
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Closes the screen; when a search has run in this session and fncCheckComplete reports
    ''' records marked complete, the user is first asked whether to delete them.
    ''' </summary>
    Private Sub btn01_Click(sender As Object, e As EventArgs) Handles btn01.Click
        ' Starting at No means nothing is deleted unless the prompt below is shown and answered
        ' Yes.
        Dim result As DialogResult = Windows.Forms.DialogResult.No
        Dim strMsg As String

        If mblnFlagFromTagTR Then
            If fncCheckComplete() Then
                strMsg = "[ 完了 ] に指定されているデータを削除します。よろしいですか？　"

                result = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            End If
        End If
        ' A Yes can only come from the prompt above, so deletion runs only after the user has
        ' confirmed it.
        If (gblnASP Or mblnFlagFromTagTR) And result = Windows.Forms.DialogResult.Yes Then
            lblMessage.Text = "[ 完了 ] データの削除・・・"
            lblMessage.Refresh()
            Me.Refresh()
            ' A failed deletion only shows a warning; the form still closes on the next step.
            If Not fncUpdateComplete() Then
                strMsg = "[ 完了 ] データの削除に失敗しました。"
                MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        Me.Close()
    End Sub

    Private Sub btn02_Click(sender As Object, e As EventArgs) Handles btn02.Click

    End Sub

    Private Sub btn03_Click(sender As Object, e As EventArgs) Handles btn03.Click
        ' The saved data-kind setting selects the cboData entry only when it is non-blank and its
        ' value is below 3, e.g. "2" selects index 2 while "5" leaves the selection as it is.
        If Trim(mudtMyIni.XmlKindIni) <> "" And Val(Trim(mudtMyIni.XmlKindIni)) < 3 Then
            cboData.SelectedIndex = Val(Trim(mudtMyIni.XmlKindIni))
        End If
        ' A store setting of 9 resets the store range to its widest span: "0" up to as many nines
        ' as txtTenpo_To allows, e.g. "999" for a MaxLength of 3, with both store names cleared.
        If Val(Trim(mudtMyIni.XmlTenpo)) = 9 Then
            With Me
                .txtTenpo_From.Text = "0"
                .txtTenpo_To.Text = StrDup(.txtTenpo_To.MaxLength, "9")
                .lblTenpoNM_From.Text = ""
                .lblTenpoNM_To.Text = ""
            End With
        End If
        ' Setting supplier, slip and JAN to "0" removes those filters, because fncMakePrintSQL
        ' adds each condition only for a value above zero.
        txtSiire.Text = "0"
        txtDenp.Text = "0"
        txtJAN.Text = "0"
        mblnFlgCancel = True
        lblMessage.Text = ""
        lblMessage.Refresh()
    End Sub

    Private Sub btn04_Click(sender As System.Object, e As System.EventArgs) Handles btn04.Click
        ' The layout utility opens only when the selected printer's name does not contain the
        ' model text checked here.
        If cboPrinter.Text.IndexOf("DR300") < 0 Then
            CallLayoutUtilty()
        End If
    End Sub

    Private Sub btn05_Click(sender As Object, e As EventArgs) Handles btn05.Click
        Call subCheckedALL()
        lblMessage.Text = ""
        lblMessage.Refresh()
    End Sub

    Private Sub btn06_Click(sender As Object, e As EventArgs) Handles btn06.Click
        Call subUnCheckedALL()
        lblMessage.Text = ""
        lblMessage.Refresh()
    End Sub

    Private Sub btn07_Click(sender As Object, e As EventArgs) Handles btn07.Click
    End Sub

    Private Sub btn09_Click(sender As Object, e As EventArgs) Handles btn09.Click
        PrintExecute(True)
    End Sub

    ''' <summary>
    ''' Search: sets mblnFlagFromTagTR first, so the completion check and delete prompt always run
    ''' before searching, and btn01_Click will offer the same prompt on close.
    ''' </summary>
    Private Sub btn11_Click(sender As Object, e As EventArgs) Handles btn11.Click
        Dim result As DialogResult = Windows.Forms.DialogResult.No
        Dim strMsg As String

        mblnFlagFromTagTR = True
        If mblnFlagFromTagTR Then
            If fncCheckComplete() Then
                strMsg = "[ 完了 ] に指定されているデータを削除します。よろしいですか？　"

                result = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            End If
        End If
        If (gblnASP Or mblnFlagFromTagTR) And result = Windows.Forms.DialogResult.Yes Then
            lblMessage.Text = "[ 完了 ] データの削除・・・"
            lblMessage.Refresh()
            Me.Refresh()
            If Not fncUpdateComplete() Then
                strMsg = "[ 完了 ] データの削除に失敗しました。"
                MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        ' On a successful search the select-all, clear-all and F12 print buttons appear; F9
        ' appears only when gblnASP is off.
        If fncFindDispTag() Then
            btn05.Visible = True
            btn06.Visible = True
            btn12.Visible = True
            btn09.Visible = Not gblnASP
            lbl05.Visible = True
            lbl06.Visible = True
            lbl12.Visible = True
            lbl09.Visible = Not gblnASP

            With dgvTAG
                ' The grid is widened to 980 only when it holds more than 17 rows; otherwise it
                ' keeps its designed width.
                If 17 < .RowCount Then
                    .Width = 980
                End If
                .Focus()
            End With
            lblMessage.Text = "　発行するデータを マウスで選択します。 （ドラッグ 又は ctrl ＋ クリック で個別選択）"

            ' Products whose tax rate could not be found during the search are listed with a
            ' warning but stay in the grid.
            If mlstErrJan.Count > 0 Then
                strMsg = "税率の取得に失敗した商品があります。" & vbCrLf
                strMsg = strMsg & "商品コード：" & vbCrLf

                For i As Integer = 0 To mlstErrJan.Count - 1
                    strMsg = strMsg & mlstErrJan.Item(i).ToString & vbCrLf
                    ' The exit test follows the append, so at most 22 codes are listed: indexes 0
                    ' to 21, leaving the loop after index 21.
                    If i > 20 Then Exit For
                Next

                MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ' When nothing is found or the query fails, the print buttons stay as they were and
            ' only this hint is shown.
            lblMessage.Text = "F11 検索 で未発行データを抽出、又は F9 手動 でデータを指定して下さい"
        End If
        lblMessage.Refresh()

    End Sub

    Private Sub btn12_Click(sender As Object, e As EventArgs) Handles btn12.Click
        PrintExecute(False)
    End Sub

#Region "Sub Other"
    ''' <summary>
    ''' Validates the staff code held in CntHP entry 8, writes the staff name to entry 9 and, with
    ''' blnCheck, requires the staff password when one is set.
    ''' </summary>
    Private Sub subTANTO_Get(Optional ByVal blnCheck As Boolean = False)
        Dim lngTANTO_Name As Long
        Dim blnFind As Boolean

        ' mblnERR_On starts true and is cleared only by subTANTO_OK, so every failure path leaves
        ' it set.
        mblnERR_On = True
        ' mblnChk_Cancel is true while the picker dialog from fnc検索ByMasterGet is open, so a
        ' lookup triggered meanwhile does nothing but redisplay.
        If Not mblnChk_Cancel Then
            lngTANTO_Name = CntHP.mcntHP_NAME(8)
            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = lngTANTO_Name
            blnFind = gobjTanto.fncTANTO_Check()
            If blnFind Then
                If blnCheck = False Then
                    Call subTANTO_OK(lngTANTO_Name)
                Else
                    ' A stored password of 0 means no password is needed; otherwise the password
                    ' dialog's value must equal the stored one.
                    If gobjTanto.mintPassWord = 0 Then
                        'ok
                        Call subTANTO_OK(lngTANTO_Name)
                    Else
                        gobjPassWord.ShowDialog()
                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            'ok
                            Call subTANTO_OK(lngTANTO_Name)
                        Else
                            Dim msgPass As String
                            msgPass = "パスワードが違います。担当者入力できません"
                            MessageBox.Show(msgPass, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            mblnERR_On = True
                            ' On a wrong password or unknown code the picker opens; choosing a
                            ' staff member there calls this method again with blnCheck True, so
                            ' the password is asked again.
                            fnc検索ByMasterGet(Ms.TantoName)
                        End If
                    End If
                End If
            Else
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                mblnERR_On = True
                fnc検索ByMasterGet(Ms.TantoName)
            End If
        End If
        CntHP.mcntHP_Disp()

        ' Cleared at the end so the next lookup runs normally.
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Accepts a staff member: the code is shown as five digits, e.g. 42 becomes "00042", and the
    ''' code and level go into the globals that the close handler writes back to the settings.
    ''' </summary>
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)
        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "00000")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel
        mblnERR_On = False
    End Sub


    ''' <summary>
    ''' Runs the print query into gdtbPrint and fills each row's computed columns before binding the
    ''' grid; returns False on no rows or a failed query, in which case the grid is not rebound and
    ''' keeps its earlier contents.
    ''' </summary>
    Private Function fncFindDispTag() As Boolean
        Dim sqlSTR As String
        Dim intRCNT As Integer = -1
        Dim msgSTR As String = ""
        Dim lng_jan As Long
        Dim str部門名 As String = ""
        sqlSTR = fncMakePrintSQL()
        intRCNT = -1
        msgSTR = ""
        str部門名 = ""
        lblMessage.Text = " タグ発行データを抽出中・・・"
        lblMessage.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0
        ' gdtbPrint is created once and then reused for each search.
        If gdtbPrint Is Nothing Then
            gdtbPrint = New DataTable
        End If
        intRCNT = gobjTag.FncSQL_DataTable_EXEC(sqlSTR, gdtbPrint)

        ' A count of 0 means no tag data and shows a notice; a negative count means the query
        ' failed and returns without a message.
        If intRCNT = 0 Then
            Me.Cursor = Cursors.Default
            msgSTR = "発行するタグデータはありません。"
            MessageBox.Show(msgSTR, "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf intRCNT < 0 Then
            Me.Cursor = Cursors.Default
            Return False
        Else
            With gdtbPrint
                ' Columns are made writable because the loop below overwrites values in rows the
                ' query returned.
                For Each col As DataColumn In .Columns
                    col.ReadOnly = False
                Next
            End With
            ' The error list is emptied per search so btn11_Click reports only products from this
            ' run.
            mlstErrJan.Clear()
            With gdtbPrint
                For Each row As DataRow In .Rows

                    ' A comment code of 0 or less leaves the name blank; other codes are looked up
                    ' in gdtbCM.
                    If CInt(row("CM1_CD")) > 0 Then
                        row("CM1") = fncGetNM_MyTable(gdtbCM, row("CM1_CD"))
                    Else
                        row("CM1") = ""
                    End If
                    If CInt(row("CM2_CD")) > 0 Then
                        row("CM2") = fncGetNM_MyTable(gdtbCM, row("CM2_CD"))
                    Else
                        row("CM2") = ""
                    End If
                    row("KISETU_NM") = fncGetNM_MyTable(gdtbKISETU, row("KISETU"))
                    If gblnSizeALL Then
                        row("SIZE_ALL") = Get_AllSize(row("SIIRE").ToString, row("HINBAN").ToString)
                    Else
                        row("SIZE_ALL") = ""
                    End If
                    ' Money and count columns are passed through CInt, which rounds to a whole
                    ' number with banker's rounding, e.g. 1234.5 becomes 1234.
                    row("MAISUU") = CInt(row("MAISUU"))
                    row("KOSU") = CInt(row("KOSU"))
                    row("UKIN") = CInt(row("UKIN"))
                    row("UKINS") = CInt(row("UKINS"))
                    row("DKIN") = CInt(row("DKIN"))
                    row("DKINS") = CInt(row("DKINS"))
                    row("TEIKA") = CInt(row("TEIKA"))
                    '税変換
                    Dim zeidist As Integer = 1
                    ' The product record in slot 0 of gobjSYOHN is overwritten for every row,
                    ' keyed by company, the row's store and its product code.
                    With gobjSYOHN.mudtSYOHN(0)
                        .mintKAISYA = gintIni会社
                        .mintTENPO = CInt(row("TENPO"))
                        .mlngCD = CLng(row("CD"))
                        If gobjSYOHN.fnc商品_get Then
                            zeidist = gobjSYOHN.mudtSYOHN(0).EffectiveTaxNo1
                            ' An EffectiveUriTax of 2 gives a rate of 0; otherwise the rate comes
                            ' from the product's tax number and the row's S_DATE.
                            If gobjSYOHN.mudtSYOHN(0).EffectiveUriTax = 2 Then
                                row("TaxRate") = 0
                            Else
                                Dim idate As Integer = row("S_DATE")
                                Dim objTaxInfo As TaxMaster.TaxInfo
                                objTaxInfo = gobjTaxmf.GetTaxInfo(zeidist, idate)
                                If Not objTaxInfo Is Nothing Then
                                    row("TaxRate") = objTaxInfo.RITU
                                Else
                                    ' When no rate is found for that date, TaxRate keeps the 0
                                    ' from the query and the product code is recorded for the
                                    ' warning.
                                    mlstErrJan.Add(gobjSYOHN.mudtSYOHN(0).mlngCD)
                                End If
                            End If
                            row("CLASS") = gobjSYOHN.mudtSYOHN(0).mintCLASS
                        Else
                            ' A product that cannot be read is recorded too, and its CLASS and
                            ' TaxRate stay at the query's 0.
                            mlstErrJan.Add(gobjSYOHN.mudtSYOHN(0).mlngCD)
                        End If
                    End With


                    row("SIIRE_NM") = fncGetNM_MyTable(gdtbSIIRE, row("SIIRE"))
                    row("MAKER_NM") = Trim(row("MAKER_NM").ToString)

                    ' CD2 is replaced only when MakeJAN2 returns a positive code; otherwise it
                    ' keeps the query's 0.
                    lng_jan = MakeJAN2(row("BUMON"), row("UKINS"))
                    If lng_jan > 0 Then
                        row("CD2") = lng_jan
                    End If
                    'Makeの仕方が違う
                    If gintJan2_UKIN = 1 Then
                        lng_jan = MakeJAN2_10(row("UKIN"))
                    Else
                        lng_jan = MakeJAN2(row("BUMON"), row("UKIN"))
                    End If
                    If lng_jan > 0 Then
                        row("JAN2_UKIN") = lng_jan
                    End If

                    ' BUNRI takes the name stored for the department in gdtbBUNRI, read as a
                    ' number, e.g. "12" gives 12; a non-numeric name gives 0.
                    str部門名 = fncGetNM_MyTable(gdtbBUNRI, row("BUMON"))
                    If IsNumeric(str部門名) = False Then
                        row("BUNRI") = 0
                    Else
                        row("BUNRI") = CInt(str部門名)
                    End If

                Next
            End With
        End If

        ' The count is shown with thousands separators, e.g. 1234 appears as "1,234".
        lbl抽出件数.Text = intRCNT.ToString("#,##0")
        With dgvTAG
            .DataSource = gdtbPrint
        End With
        dgvTAG.Refresh()

        Me.Cursor = Cursors.Default
        Return True

    End Function

    ''' <summary>
    ''' Builds the SELECT over TAGTR from the screen's filters; intDummy is added to the company
    ''' code and defaults to 0.
    ''' </summary>
    Private Function fncMakePrintSQL(Optional intDummy As Integer = 0) As String
        Dim sqlSTR As String = ""
        Dim idx As Integer
        Dim selidx As Integer
        ' Index into this array follows cboData's selected index, 0 to 3, and picks the DENPNO
        ' value to filter on.
        Dim shubetu() As String = New String(3) {"33", "36", "38", "10"}

        idx = 0
        selidx = cboData.SelectedIndex

        If cboLayout.SelectedItem IsNot Nothing Then
            ' The layout number is read with Val from the start of the combo text, so text
            ' beginning with "3" gives 3; with nothing selected it stays 0 and no layout filter is
            ' added.
            idx = Val(Trim(cboLayout.SelectedItem.ToString))
        End If

        sqlSTR = sqlSTR & " SELECT "
        ' MAISUU is read from the KOSU column, while the output KOSU is read from HKOSU further
        ' down.
        sqlSTR = sqlSTR & "   coalesce(KOSU    ,0 ) AS MAISUU  "
        sqlSTR = sqlSTR & "  ,coalesce(HINBAN  ,'               ' ) AS HINBAN"
        sqlSTR = sqlSTR & "  ,coalesce(S_DATE  ,0 ) AS S_DATE  "
        sqlSTR = sqlSTR & "  ,CAST( coalesce(JAN     ,0 ) AS NUMERIC ) AS CD      "
        sqlSTR = sqlSTR & "  ,coalesce(JANNM   ,'                                                  ' ) AS NM "
        '色名
        sqlSTR = sqlSTR & "  ,coalesce(COLONM  ,'               ' ) AS COLOR_NM"
        'サイズ名
        sqlSTR = sqlSTR & "  ,coalesce(SIZENM  ,'               ' ) AS SIZE_NM"
        sqlSTR = sqlSTR & "  ,coalesce(UKINS   ,0 ) AS UKINS   "
        sqlSTR = sqlSTR & "  ,coalesce(UKIN    ,0 ) AS UKIN    "

        sqlSTR = sqlSTR & "  ,0 AS Complete "
        '定番
        sqlSTR = sqlSTR & "  ,coalesce(DKINS   ,0 ) AS DKINS   "
        sqlSTR = sqlSTR & "  ,coalesce(DKIN    ,0 ) AS DKIN    "

        sqlSTR = sqlSTR & "  ,coalesce(TEIKA   ,0 ) AS TEIKA   "
        sqlSTR = sqlSTR & "  ,coalesce(BUMON   ,0 ) AS BUMON   "
        sqlSTR = sqlSTR & "  ,coalesce(BUMONNM ,' ' ) AS BUMON_NM"

        '仕入先
        sqlSTR = sqlSTR & "  ,'                                                 ' AS SIIRE_NM"
        'メーカー
        sqlSTR = sqlSTR & "  ,coalesce(HINKUBNNM  ,'                               ' ) AS MAKER_NM"

        sqlSTR = sqlSTR & "  ,coalesce(TENPO  ,0 ) AS TENPO "
        sqlSTR = sqlSTR & "  ,coalesce(DENPNO ,0 ) AS DENPNO "
        sqlSTR = sqlSTR & "  ,coalesce(KUBN   ,0 ) AS KUBN  "
        sqlSTR = sqlSTR & "  ,coalesce(SIIRE  ,0 ) AS SIIRE "
        sqlSTR = sqlSTR & "  ,coalesce(MAKER  ,0 ) AS MAKER "


        sqlSTR = sqlSTR & "  ,coalesce(DENP   ,0 ) AS DENP  "
        sqlSTR = sqlSTR & "  ,coalesce(SEQ    ,0 ) AS SEQ  "

        sqlSTR = sqlSTR & "  ,coalesce(GYO    ,0 ) AS GYO  "
        sqlSTR = sqlSTR & "  ,coalesce(MGYO   ,0 ) AS MGYO  "

        sqlSTR = sqlSTR & "  ,CAST( 0 AS NUMERIC ) AS CD2  "
        sqlSTR = sqlSTR & "  ,coalesce(COLONO, 0) AS COLONO "
        sqlSTR = sqlSTR & "  ,coalesce(CM1, 0) AS CM1_CD "
        sqlSTR = sqlSTR & "  ,coalesce(CM2, 0) AS CM2_CD "
        sqlSTR = sqlSTR & "  ,'                     ' AS CM1 "
        sqlSTR = sqlSTR & "  ,'                     ' AS CM2 "
        sqlSTR = sqlSTR & "  ,coalesce(ITAK, 0)   AS ITAK   "
        sqlSTR = sqlSTR & "  ,coalesce(NDATE, 0)  AS NDATE "
        sqlSTR = sqlSTR & "  ,coalesce(KISETU, 0) AS KISETU "
        sqlSTR = sqlSTR & "  ,CAST( 0 AS NUMERIC ) AS JAN2_UKIN  "
        sqlSTR = sqlSTR & "  ,coalesce(SIZENO, 0) AS SIZENO "
        sqlSTR = sqlSTR & "  ,coalesce(TANTO,  0) AS TANTO  "
        sqlSTR = sqlSTR & "  ,'               ' AS KISETU_NM"
        sqlSTR = sqlSTR & "  ,0 AS BUNRI"
        sqlSTR = sqlSTR & "  ,'                                                     ' AS SIZE_ALL"
        sqlSTR = sqlSTR & "  ,coalesce(MEMO1,' ') AS MEMO1  "
        sqlSTR = sqlSTR & "  ,coalesce(MEMO2,' ') AS MEMO2  "
        sqlSTR = sqlSTR & "  ,coalesce(HKOSU, 0 ) AS KOSU  "
        sqlSTR = sqlSTR & "  ,0 AS CLASS  "
        sqlSTR = sqlSTR & "  ,0 AS TaxRate "

        sqlSTR = sqlSTR & " FROM TAGTR"
        sqlSTR = sqlSTR & " WHERE "

        sqlSTR = sqlSTR & "      KAISYA  = " & CStr(gintIni会社 + intDummy)
        '対象データの条件
        If chkDelPrint.Checked Then
            sqlSTR = sqlSTR & "  AND HDATE  > 0 "
        Else
            sqlSTR = sqlSTR & "  AND HDATE  = 0 "

        End If

        'PC=0、HT=1はここでチェック
        If (selidx < 2) And (0 < idx) Then
            sqlSTR = sqlSTR & "  AND LABELNO = " & idx.ToString()
        End If

        '手入力、棚卸し、不足タグは除く
        'ここは改造（No.803で）

        If (0 <= selidx) And (selidx <= 3) Then
            sqlSTR = sqlSTR & "  AND DENPNO  =  " & shubetu(selidx)
        End If


        ' The txtSiire_From and txtSiire_To boxes bound the MAKER column; Val turns non-numeric
        ' text into 0.
        sqlSTR = sqlSTR & "  AND MAKER BETWEEN  " & Val(CType(Me.txtSiire_From, TextBox).Text).ToString & " AND " & Val(CType(Me.txtSiire_To, TextBox).Text).ToString
        If Trim(txt品番.Text) <> "" Then
            ' Single quotes in the item number are doubled so the text stays inside the LIKE
            ' literal.
            sqlSTR = sqlSTR & "  AND HINBAN LIKE '%" & Replace(Trim(txt品番.Text), "'", "''") & "%'"
        End If


        If mblnUseTenpo Then
            sqlSTR = sqlSTR & "  AND TENPO BETWEEN  " & Val(CType(Me.txtTenpo_From, TextBox).Text).ToString & " AND " & Val(CType(Me.txtTenpo_To, TextBox).Text).ToString
        End If

        '********************************************
        '仕入先　伝票　未発行選択　でのオプション指定
        '********************************************
        If fncCheck_CInt(txtSiire.Text) > 0 Then
            sqlSTR = sqlSTR & "  AND coalesce(SIIRE  ,0 )  = " & fncCheck_CInt(txtSiire.Text).ToString
        End If
        If fncCheck_CInt(txtDenp.Text) > 0 Then
            sqlSTR = sqlSTR & "  AND coalesce(DENP   ,0 )  = " & fncCheck_CInt(txtDenp.Text).ToString
        End If

        ' A JAN search orders by DENPNO and then newest S_DATE first; other searches keep slip
        ' order by DENPNO, SEQ and GYO.
        If fncCheck_CDec(txtJAN.Text) > 0 Then
            sqlSTR = sqlSTR & "  AND coalesce(JAN   ,0 )  = " & fncCheck_CDec(txtJAN.Text).ToString
            '2019/01/20
            sqlSTR = sqlSTR & " ORDER BY DENPNO, S_DATE desc"
        Else
            sqlSTR = sqlSTR & " ORDER BY DENPNO, SEQ, GYO "
        End If


        Return sqlSTR
    End Function

    ''' <summary>
    ''' Opens the shared picker dialog for one master and returns the chosen code, or -1 when
    ''' nothing is chosen; the chosen name goes to lblNM when one is given.
    ''' </summary>
    Private Function fnc検索ByMasterGet(ByVal intMaster As Integer, Optional ByVal lblNM As Label = Nothing) As Long
        Dim lngOut_CD As Long = -1

        With gFrmMs_Get
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0
            ' A negative master number is made positive for the dialog, e.g. -3 becomes 3, but the
            ' Select after the dialog tests the original signed value.
            If intMaster < 0 Then
                .mintInMaster = -intMaster
            Else
                .mintInMaster = intMaster
            End If
            .mintInKaisya = gintIni会社
            Select Case .mintInMaster
                Case Ms.Tenpo
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "店舗:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 999
                Case Ms.Bumon
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "部門:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999
                Case Ms.Brand
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "ブランド:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
                Case Ms.SiireJigyobu
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "仕入事業部:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
            End Select
            ' The dialog grows to 500 when a first condition range is shown; the second condition
            ' flag is reset above and is not set in this method.
            If .mblnInCond1_Flag = True Then
                .Height = 500

                If .mblnInCond2_Flag = True Then
                    .Height = 525
                End If
            End If

        End With
        ' Held true while the dialog is open so subTANTO_Get, if triggered by focus changes
        ' meanwhile, skips its lookup.
        mblnChk_Cancel = True
        gFrmMs_Get.ShowDialog()
        mblnChk_Cancel = False
        With gFrmMs_Get
            If .mblnOutFlag Then
                Select Case intMaster
                    ' A chosen staff code is written to CntHP entry 8 and checked again with the
                    ' password step; a department choice leaves focus where it is; any other
                    ' choice moves focus to the next control.
                    Case Ms.TantoName
                        CntHP.mcntHP_NAME(8) = .mlngOutCD.ToString
                        Call subTANTO_Get(True)
                    Case Ms.Bumon
                    Case Else
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End Select

                lngOut_CD = .mlngOutCD
                If lblNM IsNot Nothing Then
                    lblNM.Text = .mstrOutNM.TrimEnd()
                End If
            End If
        End With
        Return lngOut_CD
    End Function

#End Region


#Region "Print"

    ''' <summary>
    ''' When gblnASP is set, printing goes through CreateExecute(False); when it is not set, this
    ''' method does nothing.
    ''' </summary>
    Public Sub PrintExecute(Optional ByVal blnTestPrint As Boolean = False)
        If gblnASP Then

            Call CreateExecute(False)

            Exit Sub

        End If

    End Sub

#End Region

End Class
