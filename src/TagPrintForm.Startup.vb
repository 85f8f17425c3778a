' Sets up the tag printing form in three stages: the constructor sets defaults, the Load handler
' prepares controls, and the Shown handler loads data. Load runs fncStartMain, reads the XML
' settings file into mudtMyIni, and then moves or hides the store and supplier/slip rows, shifting
' the grid and the controls below it by a computed offset. Shown runs after Load and depends on
' state Load leaves behind: mudtMyIni, gblnASP, gstrDebugASP and mblnUseTenpo. If either
' fncStartMain or fncInitDB fails, the application ends.
Imports WelreNo.clsCommDB
Imports WelreNo.clsTANTO
Imports WelreNo.clsTENPO
Imports WelreNo.clsSYOHN
Imports WelreNo.clsMAKER
Imports WelreNo.clsBUMON
Imports WelreNo.clsSNAME
Imports WelreNo.clsTAGTR
Imports WelreNo.clsTAXMF
Imports WelreNo.clsSYSTM
Imports WelreNo.clsSIIRE
Imports WelreNo.FrmMT2_SYOHN_GET
Imports WelreNo.cls共通処理

Partial Public Class TagPrintForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mblnUseTenpo starts False and becomes True only in Load, when the XML store setting is above
    ''' zero.
    ''' </summary>
    Public Sub New()
        mlstErrJan = New List(Of Long)
        mblnFlagFromTagTR = False
        mblnUseTenpo = False

        InitializeComponent()

        ' This height is temporary, because Load later sets GroupBox2.Height to GroupBox1.Height.
        GroupBox2.Height = 104
        txtSiire.Text = "0"
        txtDenp.Text = "0"
        txtJAN.Text = "0"
    End Sub

    ''=========================================================
    '' 機能：フォームロード処理
    '' 入力：sender  As 起動元のクラス
    ''     ：e      As System.EventArgs
    '' 出力：なし
    ''=========================================================
    Private Sub frmH0310YA_Load _
        ( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
        ) Handles MyBase.Load

        ' strParam first holds the settings file path and is then reused for the error message
        ' text.
        Dim strParam As String


        '----------------------------------
        ' コントロール
        '----------------------------------
        txtSiire_From.Text = "0"
        ' The default range of 0 to 999999999 spans every supplier code the box can hold.
        txtSiire_To.Text = "999999999"
        lblSiireNM_From.Text = ""
        lblSiireNM_To.Text = ""
        txt品番.Text = ""




        lbl選択件数.Text = "0"
        lbl抽出件数.Text = "0"

        '----------------------------------
        ' 初期処理
        '----------------------------------
        If fncStartMain() = False Then
            End
        End If

        gstrDebugASP = ParseCommandLineArgs("/asp")

        '----------------------------------
        ' コントロール
        '----------------------------------
        txtTenpo_From.Text = gintIni店舗.ToString
        txtTenpo_To.Text = gintIni店舗.ToString
        lblTenpoNM_From.Text = ""
        lblTenpoNM_To.Text = ""


        ' When gintSYS_TYPE is 0, the debug value is forced to "1", whatever the command line
        ' gave.
        If gobjCommDB.gintSYS_TYPE = 0 Then
            gstrDebugASP = "1"
        End If
        gblnASP = True

        btn12.Width += 18
        ' The debug value is appended to the caption, so a value of "1" shows as "データ作成1".
        btn12.Text = "データ作成" & gstrDebugASP
        GroupBox1.Visible = False

        GroupBox2.Left = dgvTAG.Left


        ' The download button appears only outside debug mode "1", and only when TS0310H2.exe
        ' exists in the startup folder.
        If gstrDebugASP <> "1" Then
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\TS0310H2.exe") Then
                btnDownLoadProg.Visible = True
            End If
        End If

        'ヘッダーパネル初期化処理
        subInit_HeadPanel()
        'ファンクションパネル初期化処理
        Init_FuncPanel()

        subSet_MrsPropaty()

        ' If this file is absent, the whole block is skipped and the controls keep their defaults.
        strParam = gobjCommDB.mstrSYSTEM_DIR & "\Ini\H0310YA_タグ印刷.xml"
        If My.Computer.FileSystem.FileExists(strParam) Then
            ' A nonzero return is reported as a malformed file, but processing continues with
            ' whatever values were read.
            If fncReadMyIni(strParam) <> 0 Then
                strParam = "設定ファイル(H0310YA.xml)の記述内容が不正です。"
                MessageBox.Show(strParam, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ' Val turns non-numeric text into 0, so a blank or text value leaves store selection
            ' off. A value of "9" also widens the range to every store; for example, a MaxLength
            ' of 3 gives "999".
            If Val(Trim(mudtMyIni.XmlTenpo)) > 0 Then mblnUseTenpo = True
            If Val(Trim(mudtMyIni.XmlTenpo)) = 9 Then
                '設定範囲に全店を設定します。
                txtTenpo_From.Text = "0"
                txtTenpo_To.Text = StrDup(txtTenpo_To.MaxLength, "9")
                lblTenpoNM_From.Text = ""
                lblTenpoNM_To.Text = ""
            End If
            If Trim(mudtMyIni.XmlPriceKanma) = "1" Then
                gblnNotKanma = True
            End If
            If Trim(mudtMyIni.XmlSizeALL) = "1" Then
                gblnSizeALL = True
            End If
            If Trim(mudtMyIni.XmlRegistSyohn) = "1" And gblnASP = False Then
                btn02.Visible = True
                lbl02.Visible = True
            End If

            ' "1" forces the box on and locks it, "10" clears it but leaves it editable, and "11"
            ' clears and locks it. Any other value keeps the designer state.
            Select Case Trim(mudtMyIni.XmlCut_Jan)
                Case "1"
                    chkOutCut.Checked = True
                    chkOutCut.Enabled = False
                Case "10"
                    chkOutCut.Checked = False
                Case "11"
                    chkOutCut.Checked = False
                    chkOutCut.Enabled = False
            End Select
            Select Case Trim(mudtMyIni.XmlCut_1Mai)
                Case "1"
                    chkCut.Checked = True
                    chkCut.Enabled = False
                Case "10"
                    chkCut.Checked = False
                Case "11"
                    chkCut.Checked = False
                    chkCut.Enabled = False
            End Select
            '手動印刷時初期位置
            gintManualPos = fncCheck_CInt(mudtMyIni.XmlManualPos)
        End If

        Dim lngAdd As Integer
        ' This value is read even when the settings file was absent.
        Dim intSD As Integer = fncCheck_CInt(mudtMyIni.XmlSiire_Denp)
        ' lngAdd is the extra height in pixels: 56 when both the store row and the supplier/slip
        ' row show, 28 when only one shows, and 0 when neither shows.
        If mblnUseTenpo And intSD = 1 Then
            lngAdd = 56
            txtSiire.Visible = True
            lblGuid_Denp.Top = lblGuid_SDate.Top - 9
        ElseIf mblnUseTenpo And intSD = 0 Then
            lngAdd = 28
        ElseIf mblnUseTenpo = False And intSD = 1 Then
            lngAdd = 28
            txtSiire.Visible = True
            ' When only the supplier/slip row is used, it takes the store row's position and all
            ' store controls are hidden.
            lblS_Date.Top = lblTenpo.Top
            txtSiire.Top = txtTenpo_From.Top
            lblDenp.Top = lblS_Date.Top
            txtDenp.Top = txtSiire.Top
            lblGuid_SDate.Top = txtSiire.Top + 8
            lblGuid_Denp.Top = lblGuid_SDate.Top - 9
            lblJan.Top = lblS_Date.Top
            txtJAN.Top = txtSiire.Top

            lblTenpo.Visible = False
            txtTenpo_From.Visible = False
            cboTenpo_From.Visible = False
            lblTenpoNM_From.Visible = False
            lblTenpoから.Visible = False
            txtTenpo_To.Visible = False
            cboTenpo_To.Visible = False
            lblTenpoNM_To.Visible = False
        Else
            lngAdd = 0
        End If

        ' The grid moves down and shrinks by the same amount, so its bottom edge stays fixed. For
        ' example, with 56 its top rises by 56 and its height drops by 56.
        dgvTAG.Top += lngAdd
        dgvTAG.Height -= lngAdd

        Label1.Top += lngAdd
        Label2.Top += lngAdd
        Label4.Top += lngAdd
        Label11.Top += lngAdd
        lbl選択件数.Top += lngAdd
        lbl抽出件数.Top += lngAdd
        btnComplete.Top += lngAdd
        GroupBox1.Height += lngAdd
        GroupBox2.Height = GroupBox1.Height

        ' The grid is published globally so that shared routines can reach it.
        gdgvTag = Me.dgvTAG

    End Sub

    ''=========================================================
    '' 機能：フォーム表示イベント処理
    '' 入力：sender  As 起動元のクラス
    ''     ：e      As System.EventArgs
    '' 出力：なし
    ''=========================================================
    Private Sub frmH0310YA_Shown _
        ( _
            ByVal sender As System.Object, _
            ByVal e As System.EventArgs _
        ) Handles MyBase.Shown


        'ラベル参照文字列
        Dim strLabelPath As String = Application.StartupPath & C_DIR_LABEL

        '----------------------------------
        ' コントロール
        '----------------------------------
        Call CntHP.mcntHP_Disp()
        lblMessage.Text = " 初期情報を取得中・・・  しばらくお待ち下さい"
        ' Refresh paints the waiting message before the blocking database initialization starts.
        Me.Refresh()

        '----------------------------------
        ' 初期処理
        '----------------------------------
        Dim strMsg As String
        ' Any non-empty string returned here is an error message, and the application ends after
        ' showing it.
        strMsg = fncInitDB()
        If strMsg <> "" Then
            System.Windows.Forms.MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        If gblnASP = True Then
            ' In ASP mode, layouts are read from the client's C drive through the Remote Desktop
            ' \\tsclient share, unless debug value "1" is set, which keeps the local folder.
            strLabelPath = "\\tsclient\c\MATE\Label"
            If gstrDebugASP = "1" Then strLabelPath = Application.StartupPath & C_DIR_LABEL
            Call CheckClientDir("ご確認下さい")
        End If
        'ラベルレイアウトファイル初期設定
        SetLayoutFiles(strLabelPath, cboLayout)

        SetPrinterDrivers("SATO", cboPrinter)

        subMF_Index_Get_Siire(cboSiire_From)
        cboSiire_To.DataSource = gdtbMAKER
        cboSiire_To.DisplayMember = "NM"
        If gstrMakerSiire = C_SIIRE Then
            lblSiireCD.Text = gstrMakerSiire & " :"
        End If
        ' A maker name from the XML file overrides the caption set just above.
        If Trim(mudtMyIni.XmlMakerName) <> "" Then
            lblSiireCD.Text = mudtMyIni.XmlMakerName & " :"
        End If

        subMF_Index_Get_Siire_0()
        subMF_Index_Get_Tenpo()
        subMF_Index_Get_その他名(gdtbCM, 98)
        subMF_Index_Get_その他名(gdtbKISETU, 3)
        MakeBunri()
        ' The size and colour name tables are loaded only when these flags are False.
        If gblnSizeNameType = False Then
            subMF_Index_Get_その他名(gdtbSIZE, 6)
        End If
        If gblnColorNameType = False Then
            subMF_Index_Get_その他名(gdtbCOLOR, 8)
        End If
        If mblnUseTenpo Then
            cboTenpo_From.DataSource = gdtbTENPO
            cboTenpo_From.DisplayMember = "NM"
            cboTenpo_To.DataSource = gdtbTENPO
            cboTenpo_To.DisplayMember = "NM"
            lblTenpoNM_From.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo_From.Text))
            lblTenpoNM_To.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo_To.Text))
        End If


        '担当者データの取得
        Call subTANTO_Get()
        ' The staff code is zero-padded to five digits, so 42 becomes "00042". The loop keeps
        ' calling subTANTO_Get until mcntHP_NAME(8) holds a positive number.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "00000")
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            Call subTANTO_Get()
        Loop

        ''初期表示
        Call CntHP.mcntHP_Disp()

        '----------------------------------
        ' 画面の初期化
        '----------------------------------
        Call sub画面初期化()


        ' Index 1 is the default. The XML value replaces it only when it is non-blank and below 3,
        ' so "2" selects index 2 and "5" is ignored.
        cboData.SelectedIndex = 1
        If Trim(mudtMyIni.XmlKindIni) <> "" And Val(Trim(mudtMyIni.XmlKindIni)) < 3 Then
            cboData.SelectedIndex = CInt(Val(Trim(mudtMyIni.XmlKindIni)))
        End If


        '表示
        If gblnASP = True Then
            lblMessage.Text = "F11 検索 で未発行データを抽出して下さい"
        Else
            lblMessage.Text = "F11 検索 で未発行データを抽出、又は F9 手動 でデータを指定して下さい"
        End If


        lblMessage.Refresh()

        cboLayout.Focus()

        ' Only a command line that is exactly "/M" after trimming starts the automatic manual
        ' timer.
        If Trim(Command()) = "/M" Then
            tmrAutoManual.Enabled = True
        End If

    End Sub

End Class
