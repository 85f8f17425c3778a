Imports System.Data.Common
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Xml.Serialization

Namespace clsCommDB

    ''' <summary>
    ''' The common settings (Ini\初期設定.xml), the database connection and the database's date.
    ''' </summary>
    Public Class mclsCommDB

        Public Const C_INI_FILE As String = "初期設定.xml"

        Public mstrPATH As String = ""
        Public mstrSYSTEM_DIR As String = ""
        Public Xml初期設定 As New XmlInitialSettings
        Public gintSYS_TYPE As Integer
        Public CommConnection As DbConnection
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer

        ''' <summary>The common settings file, in the Ini folder below mstrSYSTEM_DIR.</summary>
        Public ReadOnly Property IniFile As String
            Get
                Return Path.Combine(mstrSYSTEM_DIR, "Ini", C_INI_FILE)
            End Get
        End Property

        ''' <summary>Reads the common settings; False when the file is missing or can't be read.</summary>
        Public Function pfc共通開始(ByVal frmOwner As Form) As Boolean
            If mstrSYSTEM_DIR = "" Then mstrSYSTEM_DIR = mstrPATH
            Try
                Using sr As New StreamReader(IniFile, Encoding.GetEncoding("Shift_JIS"))
                    Xml初期設定 = CType(New XmlSerializer(GetType(XmlInitialSettings)).Deserialize(sr), XmlInitialSettings)
                End Using
                gintSYS_TYPE = CType(Xml初期設定.XmlSYS_TYPE, Integer)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        ''' <summary>Writes the common settings back to the file they came from.</summary>
        Public Sub psb共通終了()
            Using sw As New StreamWriter(IniFile, False, Encoding.GetEncoding("Shift_JIS"))
                Dim xmlSz As New XmlSerializer(GetType(XmlInitialSettings))
                xmlSz.Serialize(sw, Xml初期設定)
            End Using
        End Sub

        ''' <summary>Opens the database that Xmlオラクル names; False when it can't.</summary>
        Public Function pfcDBOpen() As Boolean
            Try
                CommConnection = New Npgsql.NpgsqlConnection(Xml初期設定.Xmlオラクル)
                CommConnection.Open()
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        ''' <summary>Reads the database's date (yyyyMMdd) and time (HHmmss).</summary>
        Public Sub pfcGetSysdate()
            Using cmd As DbCommand = CommConnection.CreateCommand()
                cmd.CommandText = "select to_char(localtimestamp, 'YYYYMMDD'), to_char(localtimestamp, 'HH24MISS')"
                Using reader As DbDataReader = cmd.ExecuteReader()
                    reader.Read()
                    mintSYSDATE = CInt(reader.GetString(0))
                    mintSYSDATE_Time = CInt(reader.GetString(1))
                End Using
            End Using
        End Sub

    End Class

    ''' <summary>
    ''' The common settings file's fields, kept as the strings read.
    ''' </summary>
    Public Class XmlInitialSettings
        Public Xml会社 As String
        Public Xml店舗 As String
        Public Xml名称 As String
        Public Xml端末 As String
        Public Xml端末名称 As String
        Public Xml担当者 As String
        Public Xml複数起動 As String
        Public Xmlオラクル As String
        Public XmlCSV_READ_PATH As String
        Public XmlCSV_READ_PATHLast As String
        Public XmlCSV_READ_Last As String
        Public XmlCSV_WRITE_PATH As String
        Public XmlCSV_WRITE_PATHLast As String
        Public XmlCSV_WRITE_Last As String
        Public XmlEXCEL_PATH As String
        Public XmlPDF_PATH As String
        Public XmlLOG_PATH As String
        Public XmlLOG As String
        Public Xml端末Level As String
        Public Xml担当Level As String
        Public XmlメンテMode As String
        Public Xml実行チェック As String
        Public XmlSuperPassWord As String
        Public XmlPrintNo As String
        Public Xml検索 As String
        Public Xml処理店舗 As String
        Public Xml週開始曜日 As String
        Public Xmlプリンター As String
        Public Xml合計検証 As String
        Public Xml複数実行 As String
        Public Xml履歴実行 As String
        Public XmlMATE As String
        Public Xml発仕分配 As String
        Public Xml伝票変更Pass As String
        Public Xml伝票削除Pass As String
        Public Xml下代表示 As String
        ''' <summary>0 keeps the local Label folder (debug mode).</summary>
        Public XmlSYS_TYPE As String
    End Class

    ''' <summary>An object that works on the shared connection.</summary>
    Public Interface ICommConnection
        Property CommConnection As DbConnection
    End Interface

    ''' <summary>The shared way to hand on and use the connection (SetCommConnection).</summary>
    Public Module CommExtensions

        <Extension()>
        Public Sub SetCommConnection(ByVal target As ICommConnection, ByVal connection As DbConnection)
            target.CommConnection = connection
        End Sub

        ''' <summary>A command on the connection, its values passed as parameters @p0, @p1, ...</summary>
        <Extension()>
        Public Function NewCommand(ByVal target As ICommConnection, ByVal strSQL As String, ParamArray values() As Object) As DbCommand
            Dim cmd As DbCommand = target.CommConnection.CreateCommand()
            cmd.CommandText = strSQL
            For i As Integer = 0 To values.Length - 1
                Dim prm As DbParameter = cmd.CreateParameter()
                prm.ParameterName = "p" & i.ToString
                prm.Value = values(i)
                cmd.Parameters.Add(prm)
            Next
            Return cmd
        End Function

        ''' <summary>The query's rows in a new table (empty when none).</summary>
        <Extension()>
        Public Function QueryTable(ByVal target As ICommConnection, ByVal strSQL As String, ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using cmd As DbCommand = target.NewCommand(strSQL, values)
                Using reader As DbDataReader = cmd.ExecuteReader()
                    table.Load(reader)
                End Using
            End Using
            Return table
        End Function

        ''' <summary>The query's first row, or Nothing when it has none.</summary>
        <Extension()>
        Public Function QueryRow(ByVal target As ICommConnection, ByVal strSQL As String, ParamArray values() As Object) As DataRow
            Dim table As DataTable = target.QueryTable(strSQL, values)
            If table.Rows.Count = 0 Then Return Nothing
            Return table.Rows(0)
        End Function

        ''' <summary>Fills a CD/NM table with the query's rows (CD, NM), replacing what it held.</summary>
        <Extension()>
        Public Function FillCodeNameTable(ByVal target As ICommConnection, ByVal table As DataTable, ByVal strSQL As String, ParamArray values() As Object) As Boolean
            table.Clear()
            Try
                For Each row As DataRow In target.QueryTable(strSQL, values).Rows
                    table.Rows.Add(CInt(row("CD")), row("NM").ToString)
                Next
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

    End Module

    ''' <summary>
    ''' A master class's hold on the shared connection and settings (SetCommConnection, mobjcommDB).
    ''' </summary>
    Public MustInherit Class mclsCommTable
        Implements ICommConnection

        Public Property CommConnection As DbConnection Implements ICommConnection.CommConnection
        Public mobjcommDB As mclsCommDB
    End Class

    ''' <summary>
    ''' A code/name master (TENPO, MAKER, SIIRE): its rows for one company, as the combo boxes list them.
    ''' </summary>
    Public MustInherit Class mclsCodeNameTable
        Inherits mclsCommTable

        Private ReadOnly mstrTable As String
        Public mintKAISYA As Integer

        Protected Sub New(ByVal strTable As String)
            mstrTable = strTable
        End Sub

        ''' <summary>Fills the CD/NM table with the company's rows, ordered by CD.</summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal table As DataTable) As Boolean
            Return Me.FillCodeNameTable(table, "select CD, coalesce(NM, ' ') as NM from " & mstrTable & " where KAISYA = @p0 order by CD", mintKAISYA)
        End Function
    End Class

End Namespace
