''' <summary>
''' Loads master lists (departments, stores, suppliers or makers, and other names) into shared
''' module-level DataTables keyed by an integer CD with a display column NM, and optionally binds a
''' ComboBox to NM. Each table is built once while it is Nothing and then reused. MakeBunri and the
''' SIIRE branch of subMF_Index_Get_Siire refill through fncGet_DataTable, which clears the table
''' first, runs the SQL on the shared connection, returns False on any exception, and closes the
''' reader and disposes the command either way. fncGetNM_MyTable returns 未登録 when no row has the
''' given key. It returns an empty string for a Nothing table, or for store code 0 or 99999.
''' </summary>
Module modH0310MF_Get

#Region "********定数********"

    Public Const C_NM_NG As String = "未登録"

#End Region

#Region "********変数********"

    ' ﾒｰｶｰリストテーブル
    Public gdtbMAKER As DataTable
    ' 担当者リストテーブル
    Public gdtbTANTO As DataTable
    ' 店舗リストテーブル
    Public gdtbTENPO As DataTable
    ' CMリストテーブル
    Public gdtbCM As DataTable
    ' 季節リストテーブル
    Public gdtbKISETU As DataTable
    ' SIZEテーブル
    Public gdtbSIZE As DataTable
    ' COLORリストテーブル
    Public gdtbCOLOR As DataTable
    ' 仕入先リストテーブル
    Public gdtbSIIRE As DataTable
    ' 部門リストテーブル
    Public gdtbBUNRI As DataTable
#End Region


    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     部門の情報をリストに登録 </summary>
    ''' -------------------------------------------------------------------------------
    Public Sub MakeBunri()

        Dim PrimaryKeys(0) As DataColumn

        If gdtbBUNRI Is Nothing Then

            gdtbBUNRI = New DataTable()

            '        DataTableオブジェクトにプライマリーキーを設定
            PrimaryKeys(0) = gdtbBUNRI.Columns.Add("CD", GetType(System.Int32))
            gdtbBUNRI.PrimaryKey = PrimaryKeys
            gdtbBUNRI.Columns.Add("NM", GetType(System.String))

        End If

        Dim strSQL As String = ""

        strSQL = "select coalesce(CD, 0) as CD, coalesce(GRUP, 0) as NM from BUMON "
        strSQL += " where KAISYA = " & gintIni会社
        strSQL += " order by CD"

        Call fncGet_DataTable(strSQL, gdtbBUNRI)

    End Sub

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     店舗テーブル読込み </summary>
    ''' -------------------------------------------------------------------------------
    Public Sub subMF_Index_Get_Tenpo(Optional ByRef ctrl As ComboBox = Nothing)
        Dim PrimaryKeys(0) As DataColumn

        ' 一旦読込済かどうかを判断、既に読込済みならば DataTable の作成処理をスキップする
        If gdtbTENPO Is Nothing Then
            gdtbTENPO = New DataTable
            ' DataTableオブジェクトにプライマリーキーを設定
            PrimaryKeys(0) = gdtbTENPO.Columns.Add("CD", GetType(System.Int32))
            gdtbTENPO.PrimaryKey = PrimaryKeys
            gdtbTENPO.Columns.Add("NM", GetType(System.String))
        End If
        With gobjTenpo
            .mintKAISYA = gintIni会社          ' 会社ｺｰﾄﾞ
            .fncSQL_DataTable_Index_Get(gdtbTENPO)
        End With

        If Not ctrl Is Nothing Then
            With ctrl
                ' ソースを設定
                .DataSource = gdtbTENPO
                ' 表示に用いる項目名を設定
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     仕入先マスターテーブル読込み</summary>
    ''' -------------------------------------------------------------------------------
    Public Sub subMF_Index_Get_Siire(Optional ByRef ctrl As ComboBox = Nothing)
        Dim PrimaryKeys(0) As DataColumn

        ' 一旦読込済かどうかを判断、既に読込済みならば DataTable の作成処理をスキップする
        If gdtbMAKER Is Nothing Then
            gdtbMAKER = New DataTable()
            ' DataTableオブジェクトにプライマリーキーを設定
            PrimaryKeys(0) = gdtbMAKER.Columns.Add("CD", GetType(System.Int32))
            gdtbMAKER.PrimaryKey = PrimaryKeys
            gdtbMAKER.Columns.Add("NM", GetType(System.String))
        End If

        If gstrMakerSiire = C_SIIRE Then
            Dim strSQL As String = ""

            strSQL = "select coalesce(CD, 0) as CD, coalesce(NM, ' ') as NM from SIIRE "
            strSQL += " where KAISYA = " & gintIni会社
            strSQL += " order by CD"

            Call fncGet_DataTable(strSQL, gdtbMAKER)

        Else
            With gobjMaker
                .mintKaisya = gintIni会社          ' 会社ｺｰﾄﾞ
                .fncSQL_DataTable_Index_Get(gdtbMAKER)
            End With
        End If

        If Not ctrl Is Nothing Then
            With ctrl
                ' ソースを設定
                .DataSource = gdtbMAKER
                ' 表示に用いる項目名を設定
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     仕入先マスターテーブル読込み</summary>
    ''' -------------------------------------------------------------------------------
    Public Sub subMF_Index_Get_Siire_0(Optional ByRef ctrl As ComboBox = Nothing)
        Dim PrimaryKeys(0) As DataColumn

        ' 一旦読込済かどうかを判断、既に読込済みならば DataTable の作成処理をスキップする
        If gdtbSIIRE Is Nothing Then
            gdtbSIIRE = New DataTable
            ' DataTableオブジェクトにプライマリーキーを設定
            PrimaryKeys(0) = gdtbSIIRE.Columns.Add("CD", GetType(System.Int32))
            gdtbSIIRE.PrimaryKey = PrimaryKeys
            gdtbSIIRE.Columns.Add("NM", GetType(System.String))
        End If
        With gobjSiire
            .mintKAISYA = gintIni会社          ' 会社ｺｰﾄﾞ
            .fncSQL_DataTable_Index_Get(gdtbSIIRE)
        End With

        If Not ctrl Is Nothing Then
            With ctrl
                ' ソースを設定
                .DataSource = gdtbSIIRE
                ' 表示に用いる項目名を設定
                .DisplayMember = "NM"
            End With
        End If
    End Sub


    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     その他名マスター読込み</summary>
    ''' <param name="intMainKey">
    '''     1 = カラー, 2 = サイズ, 5 = 陳列 ...</param>
    ''' <param name="dtb">
    '''     データTable</param>
    ''' <param name="ctrl">
    '''     コンボボックス</param>
    ''' -------------------------------------------------------------------------------
    Public Sub subMF_Index_Get_その他名(
                    ByRef dtb As DataTable, ByVal intMainKey As Integer, Optional ByRef ctrl As ComboBox = Nothing)
        Dim PrimaryKeys(0) As DataColumn
        Dim Lcount As Long = 1
        Dim LoadIndex As Long = 0

        ' 一旦読込済かどうかを判断、既に読込済みならば DataTable の作成処理をスキップする
        If dtb Is Nothing Then
            dtb = New DataTable()
            ' DataTableオブジェクトにプライマリーキーを設定
            PrimaryKeys(0) = dtb.Columns.Add("CD", GetType(System.Int32))
            dtb.PrimaryKey = PrimaryKeys
            dtb.Columns.Add("NM", GetType(System.String))
        End If
        With gobjSName
            .mintKaisya = gintIni会社                              ' 会社ｺｰﾄﾞ
            .fncMainDBTable(dtb, intMainKey, Lcount, LoadIndex)   ' SName ｻｰﾁ（ｲﾝﾃﾞｯｸｽ参照有り）
        End With

        If Not ctrl Is Nothing Then
            With ctrl
                ' ソースを設定
                .DataSource = dtb
                ' 表示に用いる項目名を設定
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     マスターテーブル名称取得</summary>
    ''' <param name="dtb">
    '''     データTable</param>
    ''' <param name="objCD">
    '''     コード</param>
    ''' <returns>
    '''     名称</returns>
    ''' -------------------------------------------------------------------------------
    Public Function fncGetNM_MyTable(ByVal dtb As DataTable, ByVal objCD As Object) As String
        Dim obj(0) As Object
        Dim row As DataRow

        fncGetNM_MyTable = C_NM_NG
        If dtb Is Nothing Then Return ""

        ' 通常ここは考えれないが、何故か 店舗の時のみ、このルートで想定外の処理が行われるため対処
        If dtb Is gdtbTENPO Then
            If CInt(objCD) = 0 Or CInt(objCD) = 99999 Then
                Return ""
            End If
        End If

        ' プライマリーキーを指定して名称を検索する
        obj(0) = objCD

        row = dtb.Rows.Find(obj)
        If Not row Is Nothing Then
            fncGetNM_MyTable = row("NM").ToString()
        End If
    End Function

    ''' -------------------------------------------------------------------------------
    ''' <summary>
    '''     テーブルを作成する</summary>
    ''' <param name=" DBTable ">
    '''     DataTableオブジェクト</param>
    ''' <returns>
    '''     取得成功時 = True</returns>
    ''' -------------------------------------------------------------------------------
    Public Function fncGet_DataTable(ByVal strSQL As String, ByRef DBTable As DataTable) As Boolean
        Dim DBCommand As Common.DbCommand = Nothing    ' コマンドオブジェクト
        Dim DBReader As Common.DbDataReader = Nothing      ' リーダーオブジェクト

        fncGet_DataTable = False

        DBTable.Clear()     ' テーブル初期化

        Try
            DBCommand = gobjCommDB.CommConnection.CreateCommand
            With DBCommand
                .CommandText = strSQL
                .Connection = gobjCommDB.CommConnection
            End With
            DBReader = DBCommand.ExecuteReader()

            DBTable.Load(DBReader, LoadOption.OverwriteChanges)

            fncGet_DataTable = True

        Catch ex As Exception
            fncGet_DataTable = False
        End Try

        If DBReader IsNot Nothing AndAlso DBReader.IsClosed = False Then
            DBReader.Close()
        End If
        If DBCommand IsNot Nothing Then
            DBCommand.Dispose()
        End If

    End Function

End Module
