' Holds the program's shared state and start-up routines: settings from the initial-settings file,
' shared master-data objects and lookup forms, screen colors and option flags, plus helpers for
' JAN code building, number parsing, byte-width trimming, size lists and master searches.
' fncStartMain runs first, running the common start-up and copying each initial setting into a
' global. fncInitDB then opens the database, gives every master object the shared connection and
' gobjCommDB, and reads per-company option records into the flags. Because those option lookups
' filter by gintIni会社, fncInitDB depends on fncStartMain having filled it first. gobjSName and
' gobjJan are single shared instances whose input fields each call overwrites before use.
Imports System.Text
Imports System.Windows.Forms
Imports clsCommDB.CommExtensions

Module modH0310YA
    Public gstrPGMID As String = "H0310YA"
    ''' <summary>
    ''' The single shared common-DB object: fncStartMain gives it the start-up path and runs the
    ''' common start-up, and fncInitDB opens its connection and hands it to every master object
    ''' below.
    ''' </summary>
    Public gobjCommDB As New clsCommDB.mclsCommDB
    ''' <summary>
    ''' The globals from here through gintIni下代表示, plus gstrIniプリンター, are filled by fncStartMain
    ''' from gobjCommDB.Xml初期設定; until that call succeeds they keep their language defaults.
    ''' </summary>
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String           '入力PATH名前設定
    Public gstrIniCSV_READ_PATHLast As String       '入力PATH名前設定（最後に選択された入力PATH）
    Public gintIniCSV_READ_Last As Integer          '入力PATH最後選択
    Public gstrIniCSV_WRITE_PATH As String          '出力PATH名前設定
    Public gstrIniCSV_WRITE_PATHLast As String      '出力PATH名前設定（最後に選択された出力PATH）
    Public gintIniCSV_WRITE_Last As Integer         '出力PATH最後選択
    Public gstrIniEXCEL_PATH As String              'エクセル格納PATH設定
    Public gstrIniPDF_PATH As String                'PDF格納PATH設定
    Public gstrIniLOG_PATH As String                'LOG格納PATH設定
    Public gstrIniLOG As String                     'LOGF名設定
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gintIni週開始曜日 As Integer
    Public gintIni合計検証 As Integer
    Public gintIni複数実行 As Integer
    Public gintIni履歴実行 As Integer
    Public gintIniMATE As Integer
    Public gintIni発仕分配 As Integer
    Public gintIni伝票変更Pass As Integer
    Public gintIni伝票削除Pass As Integer
    Public gintIni下代表示 As Integer
    ''' <summary>
    ''' Set to the application's start-up folder in fncStartMain and passed to gobjCommDB before the
    ''' common start-up runs.
    ''' </summary>
    Public gstrAPL_PATH As String

    ''' <summary>
    ''' Filled in fncInitDB from the values gobjCommDB reports after pfcGetSysdate, so they hold the
    ''' date and time captured at start-up.
    ''' </summary>
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    Public Const C_DIR_LABEL As String = "\Label"
    Public Const C_DR300_FIELD As String = "DR300Field"
    Public Const C_DR300_MEDIA As String = "DR300Media"


    Public gdtbPrint As DataTable = Nothing           'プレビュー用データテーブル
    ''' <summary>
    ''' Both are read from option record 999-48 (VALUE1 and VALUE2) in fncInitDB and stay 0 when it
    ''' is missing. gintJan2Hedda becomes the leading digits of the codes built by MakeJAN2 and
    ''' MakeJAN2_10, and fncInitDB stops with an error unless it has exactly two digits.
    ''' </summary>
    Public gintJan1Hedda As Integer
    Public gintJan2Hedda As Integer
    Public gdgvTag As DataGridView

    ''' <summary>
    ''' Becomes the maker/supplier label in gstrMakerSiire when option record 999-330 has VALUE1
    ''' above zero.
    ''' </summary>
    Public Const C_SIIRE As String = "仕入先"
    Public Const Layout_JAN1_GETA As String = "JAN1-下駄"
    Public Const Layout_JAN1_GETA_H As String = "JAN1-下駄ハイフン付"
    Public Const Layout_JAN1_DKIN As String = "JAN1-原価"

    ''' <summary>
    ''' Each of these master objects receives the shared connection and gobjCommDB in fncInitDB, so
    ''' none of them has a connection before that call.
    ''' </summary>
    Public gobjTanto As New clsTANTO.mclsTANTO
    Public gobjTenpo As New clsTENPO.mclsTENPO
    Public gobjSYOHN As New ProductMaster.ProductMasterRecord          '商品マスタ
    Public gobjMaker As New clsMAKER.mclsMAKER
    Public gobjBumon As New clsBUMON.mclsBUMON
    Public gobjSName As New clsSNAME.mclsSNAME
    Public gobjTag As New clsTAGTR.mclsTAGTR            'タグ履歴
    Public gobjTaxmf As New TaxMaster.mclsTAXMF
    Public gobjSystem As New clsSYSTM.mclsSYSTM 'システム
    Public gobjSiire As New clsSIIRE.mclsSIIRE '仕入先

    ''' <summary>
    ''' The two lookup forms get the connection and gobjCommDB in fncInitDB; gFrmMs_Get is the one
    ''' dialog reused by every fnc検索ByMasterGet call.
    ''' </summary>
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET
    Public gobjPassWord As New cls共通.mFrmPassWord
    Public gFrmSyohn_Get As New FrmMT2_SYOHN_GET.mFrmMT2_SYOHN_GET
    ''' <summary>
    ''' The JAN helpers in this module all use this instance, setting mlngInJAN and reading
    ''' mlngOutJAN, so each call replaces the previous call's result.
    ''' </summary>
    Public gobjJan As New cls共通.mClsＪＡＮ管理 '共通処理Class
    Public gobj共通TAX As New cls共通.mclsTAX

    Public gobj共通JAN As New cls共通.mClsＪＡＮ管理 '共通処理Class

    '追加↓
    Public gstrIniプリンター As String = ""
    '追加↑

    Public gcolFフリー As Color = Color.Black

    Public gcolF全選択 As Color = Color.FromArgb(40, 255, 40)
    Public gcolF全解除 As Color = Color.FromArgb(255, 130, 0)
    Public gcolF削除 As Color = Color.FromArgb(255, 0, 130)
    Public gcolF印字 As Color = Color.FromArgb(0, 130, 255)

    Public gcolBフリー As Color = Color.FromArgb(235, 235, 235)
    Public gcolB新規 As Color = Color.FromArgb(190, 255, 190)
    Public gcolB変更 As Color = Color.FromArgb(255, 255, 190)
    Public gcolB削除 As Color = Color.FromArgb(255, 190, 255)
    Public gcolB印字 As Color = Color.FromArgb(190, 255, 255)

    Public gblnASP As Boolean = False
    ''' <summary>
    ''' Filled from option record 999-40 in fncInitDB and copied into gobjSYOHN there.
    ''' </summary>
    Public gintSyohnTenpoLock As Integer = 0 '0なら全店、0以外なら自店のみ
    Public gintTEIKA_TAX As Integer = 0 '0:込み 1:抜  2:税率変換不要
    Public gintRITU_ROUND As Integer = 0 '0:税額四捨五入、1:切り捨て、2:切り上げ、3:-1で税額　（税廃止を考慮した仕様）
    Public gintManualPos As Integer = 0 '0:クリア、0以外:MATE以外で採番(繰り返しで定価合わせるとき)
    Public gintJan2_UKIN As Integer = 0    '0:自動採番しない、1:自動採番、2:自動採番＆クリア(海外OEM)
    Public gblnNotKanma As Boolean = False
    Public gblnAutoManual As Boolean = False 'True:自動⇔手動が可能、False:自動のみ又は手動のみ(誤操作防止)
    ''' <summary>
    ''' fncInitDB sets this True when option record 999-153 exists with VALUE2 above zero; unlike
    ''' most neighbouring lookups it tests VALUE2, not VALUE1.
    ''' </summary>
    Public gblnDraroTix As Boolean = False '必ずFalse⇒設定なし
    '消費税率
    Public gdec税率 As Decimal = 8

    '===>>> 20200127 Add Start for 2020 消費税率引き上げ >>>
    Public gblnSizeNameType As Boolean     '⇒V7.2.4 で追加 ｻｲｽﾞﾅｰﾝを1行表示
    Public gblnSizeALL As Boolean 'True:ALL表示 False:数字のみ表示（変更可）
    ''' <summary>
    ''' fncInitDB switches this to C_SIIRE when option record 999-330 has VALUE1 above zero;
    ''' otherwise it stays ブランド.
    ''' </summary>
    Public gstrMakerSiire As String = "ブランド"

    ''' <summary>
    ''' Loaded from the company's system master record in fncInitDB; keeps 0 when that record can't
    ''' be read.
    ''' </summary>
    Public gint端数処理 As Integer = 0 ' SET 切り上げ(SULA)　"端数処理" 1:切り捨て 2:切り上げ 4:四捨五入 8:タグ丸め 15:消費税計算

    ''' <summary>
    ''' Filled from option record 999-336 in fncInitDB; 0 when the record is missing.
    ''' </summary>
    Public gint定価税抜変換 As Integer = 0    '定価税抜変換

    ''' <summary>
    ''' Set in fncInitDB from option record 999-49, together with the matching flag on
    ''' gFrmSyohn_Get.
    ''' </summary>
    Public gblnColorNameType As Boolean     '⇒V6.5.0 で追加
    '===>>> 20210325 167328 Add Start  利益からの原価、売価変換サービス機能追加 >>>
    Public gstr原価変換文字列 As String = ""
    '====<<< 20210325 167328 Add End <<<
    Public gint部門変換V1 As Integer = 0 '部門変換機能　0以外の時に動作 20220613
    Public gstrDebugASP As String = ""
    '===>>> 20241022 Appending Start
    Public gintTypeNDATE As Integer = 0
    '<<<=== 20241022 Appending End ===
    '===>>> 20241126 Appending Start アイテム登録対応
    Public gintAddItem As Integer = 0
    '<<<=== 20241126 Appending End ===
    Public gint下駄 As Integer = 0

    '内部関数
    Public Function fncStartMain() As Boolean
        ' On failure of the common start-up this shows a message and returns False, leaving every
        ' setting global at its default; on success each initial setting is copied and True is
        ' returned. The CType conversions below are not guarded, so a conversion failure leaves as
        ' an exception instead of a False return.
        Dim strMSG As String = ""

        ' Done before the common start-up call so gobjCommDB already holds the start-up folder
        ' when that call runs.
        gstrAPL_PATH = Application.StartupPath
        gobjCommDB.mstrPATH = gstrAPL_PATH

        '起動初期の共通処理(INIファイル取得、プロパティセットなど)
        If gobjCommDB.pfc共通開始(Nothing) = False Then
            strMSG = "プログラム開始できませんでした。強制終了いたします。"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        '共通初期設定で取得したINI結果をシステム変数にセット



        gintIni会社 = CType(gobjCommDB.Xml初期設定.Xml会社, Integer)
        gintIni店舗 = CType(gobjCommDB.Xml初期設定.Xml店舗, Integer)
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = CType(gobjCommDB.Xml初期設定.Xml端末, Integer)
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = CType(gobjCommDB.Xml初期設定.Xml担当者, Long)  '必須
        gintIni複数起動 = CType(gobjCommDB.Xml初期設定.Xml複数起動, Integer)
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = CType(gobjCommDB.Xml初期設定.XmlCSV_READ_Last, Integer)
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = CType(gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last, Integer)
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG

        gintIni端末Level = CType(gobjCommDB.Xml初期設定.Xml端末Level, Integer)
        gintIni担当Level = CType(gobjCommDB.Xml初期設定.Xml担当Level, Integer)
        gintIniメンテMode = CType(gobjCommDB.Xml初期設定.XmlメンテMode, Integer)
        gblnIni実行chk = CType(gobjCommDB.Xml初期設定.Xml実行チェック, Boolean)
        gintIniSuperPassWord = CType(gobjCommDB.Xml初期設定.XmlSuperPassWord, Integer)
        gintIniPrintNo = CType(gobjCommDB.Xml初期設定.XmlPrintNo, Integer)

        gintIni検索 = CType(gobjCommDB.Xml初期設定.Xml検索, Integer)
        gintIni処理店舗 = CType(gobjCommDB.Xml初期設定.Xml処理店舗, Integer)
        gintIni週開始曜日 = CType(gobjCommDB.Xml初期設定.Xml週開始曜日, Integer)
        ' The printer name is read here in the middle of the numeric settings and kept as text.
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター
        gintIni合計検証 = CType(gobjCommDB.Xml初期設定.Xml合計検証, Integer)
        gintIni複数実行 = CType(gobjCommDB.Xml初期設定.Xml複数実行, Integer)
        gintIni履歴実行 = CType(gobjCommDB.Xml初期設定.Xml履歴実行, Integer)

        gintIniMATE = CType(gobjCommDB.Xml初期設定.XmlMATE, Integer)
        gintIni発仕分配 = CType(gobjCommDB.Xml初期設定.Xml発仕分配, Integer)
        gintIni伝票変更Pass = CType(gobjCommDB.Xml初期設定.Xml伝票変更Pass, Integer)
        gintIni伝票削除Pass = CType(gobjCommDB.Xml初期設定.Xml伝票削除Pass, Integer)
        gintIni下代表示 = CType(gobjCommDB.Xml初期設定.Xml下代表示, Integer)

        Return True
    End Function

    'データベースオープンとオブジェクト生成
    Public Function fncInitDB() As String
        ' Returns an error message, or an empty string on success, so the caller tells the cases
        ' apart by the text. Every option lookup below is keyed by gintIni会社, so fncStartMain must
        ' have filled it first.
        Dim rtn As Boolean
        ' Loop variable for walking the rows that fncその他名複数_get leaves in mudtSNAME.
        Dim rec As clsSNAME.mclsSNAME.Data


        'DB接続
        rtn = gobjCommDB.pfcDBOpen()
        ' A failed open returns before any object is wired, so none of the master objects or forms
        ' gets a connection.
        If rtn = False Then
            Return "データベースに接続できませんでした。強制終了いたします。"
        End If

        ' Every object shares the one connection; the mobjcommDB assignments further down also
        ' give each the common object.
        gobjTanto.SetCommConnection(gobjCommDB.CommConnection)
        gobjTenpo.SetCommConnection(gobjCommDB.CommConnection)

        '商品マスタ
        gobjSYOHN.SetCommConnection(gobjCommDB.CommConnection)
        ' The product and department masters are cleared right after getting their connection, so
        ' they start with empty buffers.
        gobjSYOHN.sub商品_Clear_All()

        '=============>Ver.4.12
        gobjMaker.SetCommConnection(gobjCommDB.CommConnection)

        gobjBumon.SetCommConnection(gobjCommDB.CommConnection)
        gobjBumon.sub部門_Clear_All()

        gobjSName.SetCommConnection(gobjCommDB.CommConnection)
        gobjTag.SetCommConnection(gobjCommDB.CommConnection)
        gobjTaxmf.SetCommConnection(gobjCommDB.CommConnection)
        gobjSystem.SetCommConnection(gobjCommDB.CommConnection)
        gobjSiire.SetCommConnection(gobjCommDB.CommConnection)

        '共通呼び出し
        gFrmMs_Get.SetCommConnection(gobjCommDB.CommConnection)
        gFrmSyohn_Get.SetCommConnection(gobjCommDB.CommConnection)

        '共通引き渡し
        gobjTanto.mobjcommDB = gobjCommDB
        gobjTenpo.mobjcommDB = gobjCommDB
        gobjSYOHN.mobjcommDB = gobjCommDB
        '=============<Ver.4.12
        gobjMaker.mobjcommDB = gobjCommDB

        gobjBumon.mobjcommDB = gobjCommDB

        gobjSName.mobjcommDB = gobjCommDB
        gobjTag.mobjcommDB = gobjCommDB
        gobjTaxmf.mobjcommDB = gobjCommDB
        gobjSystem.mobjcommDB = gobjCommDB

        ' The lookup forms receive the common object through mobjCmn rather than mobjcommDB.
        gFrmMs_Get.mobjCmn = gobjCommDB
        gFrmSyohn_Get.mobjCmn = gobjCommDB

        gobjSiire.mobjcommDB = gobjCommDB


        'システム日付
        gobjCommDB.pfcGetSysdate()
        ' pfcGetSysdate must run first; the two start values are copied from the fields it fills.
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time


        'その他名取得-----会社編集
        With gobjSName
            ' Option records are read by setting company, main 999 and a sub number in element 0
            ' of mudtSNAME, calling fncその他名_get, and reading the values back from the same
            ' element; each block below repeats this, overwriting element 0 every time.
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 48
        End With

        ' Reset to 0 first so a missing 999-48 record leaves both headers at zero, which the
        ' length check below then rejects.
        gintJan1Hedda = 0
        gintJan2Hedda = 0

        If gobjSName.fncその他名_get = True Then
            gintJan1Hedda = CType(gobjSName.mudtSNAME(0).mdecVALUE1, Integer) '@20101215
            gintJan2Hedda = CType(gobjSName.mudtSNAME(0).mdecVALUE2, Integer)

        End If

        'その他名のチェック
        If gintJan2Hedda.ToString.Length <> 2 Then
            ' Example: VALUE2 of 45 passes; 0 or 7 (one digit) or 100 (three digits) fails, and
            ' start-up ends through this returned message.
            Return "２段目のＪＡＮコード作成パラメータ(先頭２桁）が不正です。" & vbCrLf & _
                   "              強制終了いたします。"
        End If

        'その他名取得    ”１”,”Ｌ”,”Ｍ”
        '取得パラメータ設定----------------------------------------------
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 49
        End With
        ' Cleared first so a missing record means off. And, not AndAlso, is used, so VALUE1 is
        ' read even when the lookup fails, but the result is still False then.
        gblnColorNameType = False '初期化
        If gobjSName.fncその他名_get = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gFrmSyohn_Get.mblnInColorNameType = True
            gblnColorNameType = True
        End If


        '取得パラメータ設定----------------------------------------------
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 50
        End With
        ' When set, Get_AllSize lists the SSIZE text column instead of turning SIZENO numbers into
        ' labels.
        gblnSizeNameType = False '初期化
        If gobjSName.fncその他名_get = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gFrmSyohn_Get.mblnInSizeNameType = True
            gblnSizeNameType = True
        End If

        '-------------------------------------------------------------
        '　商品マスタ　メンテ時の店舗ロック用
        '-------------------------------------------------------------
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 40
        End With

        gintSyohnTenpoLock = 0
        If gobjSName.fncその他名_get Then
            gintSyohnTenpoLock = CType(gobjSName.mudtSNAME(0).mdecVALUE1, Integer)
        End If

        ' The same lock value is pushed into the product master object so its own maintenance
        ' follows the setting.
        gobjSYOHN.mintSyohnTenpoLock = gintSyohnTenpoLock

        ''-------------------------------------------------------------
        ''　定価税込、税抜　《その他名取得　999-60　VALUE1　0:込み 1:抜》
        ''-------------------------------------------------------------
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 60
        End With
        ' Reset before each lookup so a missing record gives 0 instead of a value from an earlier
        ' run.
        gintTEIKA_TAX = 0
        If gobjSName.fncその他名_get Then
            gintTEIKA_TAX = CType(gobjSName.mudtSNAME(0).mdecVALUE1, Integer)
        End If

        ''-------------------------------------------------------------
        ''　税額終了桁処理　《その他名取得　999-219　VALUE1　0:四捨五入、1:切り捨て、2:切り上げ、3:-1で税額　（税廃止を考慮した仕様）》
        ''-------------------------------------------------------------
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 219
        End With
        gintRITU_ROUND = 0
        If gobjSName.fncその他名_get Then
            gintRITU_ROUND = CType(gobjSName.mudtSNAME(0).mdecVALUE1, Integer)
        End If


        ''-------------------------------------------------------------
        ''　自動JAN採番処理　《その他名取得　999-257　VALUE1　0:自動採番しない、1:自動採番、2:自動採番＆クリア(海外OEM)》
        ''-------------------------------------------------------------
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 257
        End With
        gintJan2_UKIN = 0
        If gobjSName.fncその他名_get Then
            gintJan2_UKIN = CType(gobjSName.mudtSNAME(0).mdecVALUE1, Integer)
        End If

        ''-------------------------------------------------------------
        ''　商品入力時、前回表示設定　《その他名取得　999-26　0(or無し):初期表示なし、0以外:前回表示》
        ''-------------------------------------------------------------
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 26
        End With

        ' Only a record that exists with VALUE1 of 0 turns the initial display off on the product
        ' lookup form; with no record, the form's own setting is left as it was.
        If gobjSName.fncその他名_get = True And gobjSName.mudtSNAME(0).mdecVALUE1 = 0 Then
            gFrmSyohn_Get.mbln初期表示 = False
        End If


        '2018/01/03に除外指定されたものは常に変更
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 153
        End With
        gblnDraroTix = False
        '0を設定すればfalse
        If gobjSName.fncその他名_get = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE2 Then
            gblnDraroTix = True
        End If

        'メーカーorブランドorClass 表記変更
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 330
        End With
        gstrMakerSiire = "ブランド"
        If gobjSName.fncその他名_get = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gstrMakerSiire = C_SIIRE
        End If

        ''-------------------------------------------------------------
        ''　消費税率設定　TAXMF (1:条件指定:PBC  10000000  999999999999 )
        ''-------------------------------------------------------------

        With gobjTaxmf
            ' Tax code 1 for the company is checked; if that record is not found, gdec税率 keeps its
            ' default of 8.
            .mintKAISYA = gintIni会社
            .mintCD = 1
            If .fncTAXMF_Check Then
                ' ZDATE is compared with today as a yyyyMMdd integer, so a ZDATE equal to today
                ' already counts as reached and selects RITU2.
                If .mintZDATE = 0 Or .mintZDATE > CType(Today.ToString("yyyyMMdd"), Integer) Then
                    '適用開始日が設定されていないか、現在日付より未来の時は前率を現在率
                    gdec税率 = .mdecRITU1
                Else
                    '現在日付が切替日現在率以降は改定率
                    gdec税率 = .mdecRITU2
                End If
            End If
        End With

        ''-------------------------------------------------------------
        ''　端数処理　《システムマスタ　1レコード》
        ''-------------------------------------------------------------

        'システムマスタ取得----------------------------------------------
        With gobjSystem
            ' The buffers are cleared before setting the company so no earlier key values take
            ' part in the lookup.
            .subシステム_Clear_All()
            .mudtSYSTM(0).mintKAISYA = gintIni会社
            If .fncシステム_get Then
                gint端数処理 = .mudtSYSTM(0).mintHASU
            End If
        End With
        ''========================================================================================<

        ''-------------------------------------------------------------
        ''　定価 税抜入力　《その他名取得 999-336　VALUE1　0:立替 1:変換(外税) 2(3):変換(内税) 4:識別 0に設定されていれば変換不要》
        ''-------------------------------------------------------------
        '取得パラメータ設定----------------------------------------------
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 336
        End With
        gint定価税抜変換 = 0
        'その他名取得----------------------------------------------
        If gobjSName.fncその他名_get() Then
            gint定価税抜変換 = CType(gobjSName.mudtSNAME(0).mdecVALUE1, Integer)
        End If

        '===>>> 20210325 167328 Add Start  利益からの原価、売価変換サービス機能追加 >>>
        'その他名複数取得
        With gobjSName

            .mintKaisya = gintIni会社
            .mintFromMain = 354
            .mintToMain = 354
            .mlngFromSub = 1
            .mlngToSub = 10

        End With

        ' Builds the string from the first character of each non-empty name in subs 1 to 10: sub
        ' 10's character is put in front and the others are appended in the order the rows come
        ' back. Example: names starting A, B, C for subs 1 to 3 and Z for sub 10, returned in sub
        ' order, give "ZABC".
        gstr原価変換文字列 = "" 'データ取得ごと初期化
        If gobjSName.fncその他名複数_get Then
            For Each rec In gobjSName.mudtSNAME
                If Not String.IsNullOrEmpty(rec.mstrNM) Then

                    '各名称の先頭1文字のみ使用する　20210330
                    If rec.mlngSUB = 10 Then
                        gstr原価変換文字列 = rec.mstrNM.Chars(0) & gstr原価変換文字列
                    Else
                        gstr原価変換文字列 = gstr原価変換文字列 & rec.mstrNM.Chars(0)
                    End If

                End If
            Next

        End If
        '<<<===== 20210325 167328 add  End ==============
        'その他名取得　部門組み合わせ変更機能 20220613
        '取得パラメータ設定----------------------------------------------
        With gobjSName.mudtSNAME(0)
            ' Unlike the other lookups this uses main 352 with sub 0.
            .mintKAISYA = gintIni会社
            .mintMAIN = 352
            .mlngSUB = 0
        End With
        gint部門変換V1 = 0
        'その他名取得----------------------------------------------
        If gobjSName.fncその他名_get() Then
            gint部門変換V1 = CType(gobjSName.mudtSNAME(0).mdecVALUE1, Integer)
        End If
        '20220613  end

        '===>>> 20241022 Appending Start
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 168
        End With
        ' Reset before the lookup so a missing 999-168 record gives 0.
        gintTypeNDATE = 0
        If gobjSName.fncその他名_get() = True Then
            gintTypeNDATE = CType(gobjSName.mudtSNAME(0).mdecVALUE1, Integer)
        End If
        '<<<=== 20241022 Appending End ===

        '下駄
        gint下駄 = 0
        ' Only when record 999-346 has VALUE1 exactly 4 is VALUE2 taken as the offset that
        ' GetJAN1_下駄下文字 adds to the cost; any other VALUE1 leaves it 0.
        With gobjSName.mudtSNAME(0)
            .mintKAISYA = gintIni会社
            .mintMAIN = 999
            .mlngSUB = 346
        End With
        If gobjSName.fncその他名_get = True Then
            If gobjSName.mudtSNAME(0).mdecVALUE1 = 4 Then
                gint下駄 = CType(gobjSName.mudtSNAME(0).mdecVALUE2, Integer)
            End If
        End If

        ' An empty string is the success signal for the caller.
        Return ""

    End Function


    '共通処理　季節名称の取得
    Public Function fncGet季節名称(ByVal intKISETU As Integer) As String
        ' Season names are main 3 with the season code as sub. The result of fncSname_Check is not
        ' examined; the name is read straight from the shared object.
        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = 3
            .mlngSub = intKISETU
        End With
        gobjSName.fncSname_Check()
        Return gobjSName.mstrSname_Name
    End Function

    '===>>> 20210616 168231 Appending Start 取消し後も使える　非表示にした色が多くて検索に挙がらない為
    '共通処理　色名の取得
    Public Function fncGetCOLOR_NM(ByVal intCOLOR As Integer) As String
        ' Color names are main 8 with the color code as sub, read the same way as season names.
        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = 8
            .mlngSub = intCOLOR
        End With
        gobjSName.fncSname_Check()
        Return gobjSName.mstrSname_Name
    End Function
    '<<<=== 20210616 168231 Append End ===

    '共通処理　文字列の長さを長さに応じてカットする
    Public Function fncTrimByteSize(ByVal strSorce As String, ByVal intWidth As Integer) As String
        ' Shortens the text one character at a time from the end until its Shift_JIS byte count
        ' fits intWidth, so a double-byte character is never split. Example: width 5 with "あいう" (6
        ' bytes) gives "あい" (4 bytes). If even the first character is wider, that one character is
        ' returned; an empty string skips the loop and comes back unchanged.
        Dim intLoop As Integer

        Dim strTrim As String = strSorce
        Dim intByte As Integer

        For intLoop = strSorce.Length To 1 Step -1
            strTrim = strSorce.Substring(0, intLoop)
            intByte = Encoding.GetEncoding("Shift_JIS").GetByteCount(strTrim)
            If intByte <= intWidth Then
                Exit For
            End If
        Next

        Return strTrim
    End Function

    '共通処理　文字列を数値に置き換える。
    Public Function fncCheck_CInt(ByVal strValue As String) As Integer

        Dim strReplace As String

        ' Nothing or blank text returns 0 instead of failing in CInt.
        If strValue Is Nothing Or Trim(strValue) = "" Then
            Return 0
        End If

        ' Commas, slashes and colons are removed so formatted amounts and times convert, e.g.
        ' "1,234" gives 1234 and "12:30" gives 1230; anything still non-numeric makes CInt throw.
        strReplace = Replace(strValue, ",", "")
        strReplace = Replace(strReplace, "/", "")
        strReplace = Replace(strReplace, ":", "")

        Return CInt(strReplace)

    End Function

    '共通処理　文字列を数値に置き換える。
    Public Function fncCheck_CDec(ByVal strValue As String) As Decimal

        Dim strReplace As String

        If strValue Is Nothing Or Trim(strValue) = "" Then
            Return 0
        End If

        ' Same stripping as fncCheck_CInt, but the decimal point survives, so "1,234.5" gives
        ' 1234.5.
        strReplace = Replace(strValue, ",", "")
        strReplace = Replace(strReplace, "/", "")
        strReplace = Replace(strReplace, ":", "")

        Return CDec(strReplace)

    End Function

    '共通処理　JAN2段目の作成
    Public Function MakeJAN2(ByVal intBUMON As Integer, ByVal decUKINS As Decimal) As Long
        ' Builds 12 digits as the two-digit header, the department padded to 4 digits and the
        ' price rounded and padded to 6 digits, then lets gobjJan add the check digit. Example:
        ' header 45, department 12, price 1980 gives 450012001980. Returns -1 when the length is
        ' not 12 (a department above 9999 or a price of 7 digits) or the check routine fails.
        Dim strJAN2 As String


        strJAN2 = gintJan2Hedda.ToString

        MakeJAN2 = -1
        strJAN2 = strJAN2 & intBUMON.ToString("0000") & decUKINS.ToString("000000")

        If strJAN2.Length = 12 Then
            gobjJan.mlngInJAN = CLng(strJAN2)

            If gobjJan.fncＪＡＮ_Chk_Add Then
                MakeJAN2 = gobjJan.mlngOutJAN
            End If
        End If

    End Function

    '===>>> 20210302 167088 Add Start  Pチェッカーのジャン作成で本体価格販売価税込み 下代自動作成 >>>
    '共通処理　JAN2 本体販売価からの計算
    Public Function MakeJAN2_10(ByVal decUKIN As Decimal) As Long

        Dim strJAN2 As String


        strJAN2 = gintJan2Hedda.ToString

        MakeJAN2_10 = -1
        ' The "0000000000" format rounds a fractional price to a whole number, so a value of up to
        ' 10 digits yields 12 characters. For example, 1980 or 1980.00 gives the header plus
        ' "0000001980". More digits give -1.
        strJAN2 = strJAN2 & decUKIN.ToString("0000000000")

        If strJAN2.Length = 12 Then
            gobjJan.mlngInJAN = CLng(strJAN2)

            ' -1 is also kept when the check routine rejects the 12 digits.
            If gobjJan.fncＪＡＮ_Chk_Add Then
                MakeJAN2_10 = gobjJan.mlngOutJAN
            End If
        End If

    End Function
    '<<<=== 20210302 167088 Add End

    '共通処理　サイズ取得
    Public Function Get_AllSize(ByVal strSiire As String, ByVal strHinban As String) As String
        ' Returns one 3-character label per distinct size among the live rows (DELDATE 0) of the
        ' supplier and item number, each preceded by a space, e.g. sizes S, M and XL give "   S
        ' M  XL". Longer labels are cut to their first 3 characters.
        Dim objSELECTCM As System.Data.Common.DbCommand
        Dim oraReader As System.Data.Common.DbDataReader
        Dim strSQL As String
        Dim strLABEL As String
        Dim strWork1 As String

        Get_AllSize = ""
        oraReader = Nothing

        objSELECTCM = gobjCommDB.CommConnection.CreateCommand
        strWork1 = ""

        strSQL = " select "

        If gblnSizeNameType = True Then
            strSQL = strSQL & "  coalesce(SSIZE, ' ') as SSIZE "
        Else
            strSQL = strSQL & "  coalesce(SIZENO,  0) as SIZENO "
        End If

        strSQL = strSQL & " from SYOHN "
        strSQL = strSQL & " where KAISYA = " & gintIni会社
        ' Val turns a non-numeric supplier into 0, and quotes in the item number are doubled so it
        ' stays one SQL literal.
        strSQL = strSQL & "   and SIIRE    = " & Val(strSiire).ToString

        strSQL = strSQL & "   and HINBAN   = '" & Replace(strHinban, "'", "''") & "'"
        strSQL = strSQL & "   and DELDATE = 0"
        If gblnSizeNameType Then
            strSQL = strSQL & " group by SSIZE"
            strSQL = strSQL & " order by coalesce(SSIZE, ' ')"
        Else
            strSQL = strSQL & " group by SIZENO"
            strSQL = strSQL & " order by coalesce(SIZENO,  0)"
        End If

        Try
            With objSELECTCM
                .CommandText = strSQL
                .Connection = gobjCommDB.CommConnection
            End With

            oraReader = objSELECTCM.ExecuteReader
            With oraReader
                Do While .Read = True
                    If gblnSizeNameType Then
                        strLABEL = Trim(oraReader("SSIZE").ToString)
                    Else
                        If fncCheck_CInt(oraReader("SIZENO").ToString) > 0 Then
                            ' A size number of 0 or less, including a null turned into 0 by
                            ' coalesce, gives a blank label that still takes 3 spaces.
                            strLABEL = fncGetNM_MyTable(gdtbSIZE, oraReader("SIZENO"))
                        Else
                            strLABEL = ""
                        End If
                    End If

                    If strLABEL.Length < 3 Then
                        strWork1 = strWork1 & " " & strLABEL.PadLeft(3)
                    Else
                        strWork1 = strWork1 & " " & strLABEL.Substring(0, 3)
                    End If

                Loop
            End With

        Catch ex As Exception
        End Try

        ' Errors during the query are swallowed, so the caller gets the labels gathered up to that
        ' point; the reader and command are cleaned up here on both paths.
        If Not oraReader Is Nothing Then
            If oraReader.IsClosed = False Then
                oraReader.Close()
            End If
        End If

        objSELECTCM.Dispose()

        Get_AllSize = strWork1

    End Function

    '共通処理　マスタ検索処理
    Public Function fnc検索ByMasterGet(frm As Form,
                                       intMaster As Integer,
                                       Optional lblNM As Control = Nothing) As Long
        ' Returns the chosen code, or -1 when the dialog closes without a selection. A negative
        ' intMaster picks the same master as its absolute value; -14 also keeps focus in place
        ' after a selection, while every other value moves focus to the next control on frm.
        Dim lngCD As Long = -1

        With gFrmMs_Get
            ' The dialog is shared, so both search conditions are reset on every call before the
            ' master-specific ones are set.
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0

            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0

            If intMaster < 0 Then
                .mintInMaster = intMaster * -1
            Else
                .mintInMaster = intMaster
            End If
            .mintInKaisya = gintIni会社
            ' Codes 136, 133 and 138 are mapped to master 13 with sub 6, 3 or 8; the sub is set
            ' only in these cases.
            Select Case .mintInMaster
                Case Ms.Tenpo  '店舗
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "店舗:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 999
                Case Ms.Bumon  '分類
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "分類:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999
                Case Ms.Brand  'ブランド
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "ブランド:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
                Case 136
                    .mintInMaster = 13
                    .mintInMasterSub = 6
                Case 133
                    .mintInMaster = 13
                    .mintInMasterSub = 3
                Case 138
                    .mintInMaster = 13
                    .mintInMasterSub = 8
            End Select

            ' The dialog is made taller only when a condition is shown; otherwise its height stays
            ' as the last call left it.
            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then
                    .Height = 525
                End If
            End If
        End With

        ' Modal, so the Out fields below are read only after the user closes the dialog.
        gFrmMs_Get.ShowDialog()

        With gFrmMs_Get
            If .mblnOutFlag = True Then
                Select Case intMaster
                    Case -14
                        Exit Select
                    Case Else
                        frm.SelectNextControl(frm.ActiveControl, True, True, True, True)
                End Select

                lngCD = .mlngOutCD

                If Not lblNM Is Nothing Then
                    lblNM.Text = .mstrOutNM.TrimEnd
                End If

            End If
        End With

        Return lngCD
    End Function

    ''' <summary>
    ''' Builds hyphenated text from the first 6 digits of lngCD and the cost plus gint下駄, floored
    ''' and padded to 6 digits, ending with the check digit from gobjJan. Example: lngCD
    ''' 4512345678901, cost 1980.7 and gint下駄 20 give "45-1234-002000-" plus the check digit.
    ''' Returns empty text when lngCD has 12 digits or fewer or the check fails.
    ''' </summary>
    Public Function GetJAN1_下駄下文字(ByVal lngCD As Long, ByVal decDKIN As Decimal) As String
        Dim strJAN1 As String
        Dim strJAN2 As String
        Dim strJAN2dkin As String
        Dim lngResult As Long '2014/06/06Add

        GetJAN1_下駄下文字 = ""
        strJAN2 = ""
        lngResult = 0
        strJAN1 = lngCD.ToString
        strJAN2dkin = Int(decDKIN + gint下駄).ToString.PadLeft(6, "0"c) '2020/03/04

        If strJAN1.Length > 12 Then

            strJAN2 = String.Format("{0}-{1}-{2}-", strJAN1.Substring(0, 2),
                                           strJAN1.Substring(2, 4),
                                           strJAN2dkin)

            '2014/06/06Add  TAGTR チェック==============================
            gobjJan.mlngInJAN = CLng(strJAN2.Replace("-", ""))

            If gobjJan.fncＪＡＮ_Chk_Add = True Then
                lngResult = gobjJan.mlngOutJAN
            End If
            '2014/06/06Add  TAGTR チェック==============================

        End If
        ' lngResult stays 0 on either failure path; otherwise the 13th digit of the checked code,
        ' its check digit, is appended.
        If lngResult > 0 Then GetJAN1_下駄下文字 = strJAN2 & lngResult.ToString.Substring(12, 1)


    End Function

    '共通処理　JAN1段目の原価作成
    Public Function MakeJAN1_DKIN(ByVal lngCD As Long, ByVal decDKIN As Decimal) As Long
        Dim strJAN1 As String
        Dim strJAN2 As String

        ' Unlike MakeJAN2, which returns -1, this returns 0 when lngCD is too short or the check
        ' routine fails.
        MakeJAN1_DKIN = 0
        strJAN2 = ""
        strJAN1 = lngCD.ToString

        ' This uses the same first-6-digit split and flooring as GetJAN1_下駄下文字, but without
        ' gint下駄. The cost must have at most 6 digits to keep the input at 12 digits.
        If strJAN1.Length > 12 Then

            strJAN2 = String.Format("{0}{1}{2}", strJAN1.Substring(0, 2),
                                           strJAN1.Substring(2, 4),
                                           Int(decDKIN).ToString.PadLeft(6, "0"c))

            gobjJan.mlngInJAN = CLng(strJAN2)

            If gobjJan.fncＪＡＮ_Chk_Add Then
                MakeJAN1_DKIN = gobjJan.mlngOutJAN
            End If
        End If

    End Function

End Module
