Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs every test body on one STA thread, as the program's own UI thread would.</summary>
Friend Module Ui
    Private ReadOnly mQueue As New BlockingCollection(Of Action)
    Private ReadOnly mThread As Thread = StartThread()

    Private Function StartThread() As Thread
        Dim t As New Thread(Sub()
                                For Each work As Action In mQueue.GetConsumingEnumerable()
                                    work()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub Run(ByVal body As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim
            mQueue.Add(Sub()
                           Try
                               body()
                           Catch ex As Exception
                               err = ex
                           End Try
                           For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                               If TypeOf frm Is TagPrintForm Then frm.Close()
                           Next
                           If gobjCommDB.CommConnection IsNot Nothing Then gobjCommDB.CommConnection.Close()
                           done.Set()
                       End Sub)
            If Not done.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("the UI thread did not finish")
        End Using
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>Lets the form handle its pending events for a while.</summary>
    Sub Pump(Optional ByVal intMilliseconds As Integer = 300)
        Dim limit As Date = Now.AddMilliseconds(intMilliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < limit
    End Sub

    ''' <summary>Restores the shipped settings and the test rows, then opens the main screen.</summary>
    Function StartForm(Optional ByVal setup As Action = Nothing) As TagPrintForm
        Settings.Restore()
        Db.Reset()
        If setup IsNot Nothing Then setup()
        Dim frm As New TagPrintForm
        frm.Show()
        Pump()
        Return frm
    End Function

    ''' <summary>Restores the settings and the test rows, then runs the start-up as the form does; fncInitDB's message.</summary>
    Function StartModule(Optional ByVal setup As Action = Nothing) As String
        Settings.Restore()
        Db.Reset()
        If setup IsNot Nothing Then setup()
        fncStartMain()
        Return fncInitDB()
    End Function

    Function AppDir() As String
        Return Application.StartupPath
    End Function
End Module

''' <summary>
''' Answers the modal forms that a test's steps open, in order, and records what the message boxes say.
''' A message box left without an answer gets its first button (OK or Yes); another form, Cancel.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly mAnswers As New Queue(Of Action(Of Form))
    Private ReadOnly mTimer As New System.Windows.Forms.Timer With {.Interval = 50}
    Private mHandled As Form

    Sub New(ParamArray answers() As Action(Of Form))
        For Each answer As Action(Of Form) In answers
            mAnswers.Enqueue(answer)
        Next
        AddHandler mTimer.Tick, AddressOf Tick
        mTimer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        If mHandled IsNot Nothing AndAlso mHandled.Visible Then Return
        mHandled = Nothing
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not frm.Visible OrElse Not frm.Modal Then Continue For
            mHandled = frm
            Dim isMessage As Boolean = frm.GetType().Name = "MessageBoxForm"
            If isMessage Then Messages.Add(MessageText(frm))
            If mAnswers.Count > 0 Then
                mAnswers.Dequeue()(frm)
            ElseIf isMessage Then
                Button(frm, 0).PerformClick()
            Else
                frm.DialogResult = DialogResult.Cancel
            End If
            Return
        Next
    End Sub

    Shared Function MessageText(ByVal frm As Form) As String
        Return CStr(frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm))
    End Function

    ''' <summary>The message box's buttons from the left: OK, or Yes then No.</summary>
    Shared Function Button(ByVal frm As Form, ByVal index As Integer) As Button
        Return frm.Controls.OfType(Of Button).OrderBy(Function(b) b.Left).ElementAt(index)
    End Function

    Shared ReadOnly Property Yes As Action(Of Form) = Sub(frm) Button(frm, 0).PerformClick()

    Public Sub Dispose() Implements IDisposable.Dispose
        mTimer.Dispose()
    End Sub
End Class

''' <summary>The test rows (data.sql) in the database that the shipped settings name.</summary>
Friend Module Db
    Function ConnectionString() As String
        Dim comm As New clsCommDB.mclsCommDB With {.mstrPATH = AppDir()}
        comm.pfc共通開始(Nothing)
        Return comm.Xml初期設定.Xmlオラクル
    End Function

    Sub Execute(ByVal strSQL As String)
        Scalar(strSQL)
    End Sub

    Function Scalar(ByVal strSQL As String) As Object
        Using conn As New Npgsql.NpgsqlConnection(ConnectionString())
            conn.Open()
            Using cmd As New Npgsql.NpgsqlCommand(strSQL, conn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Sub Reset()
        Execute(File.ReadAllText(Path.Combine(AppDir(), "data.sql")))
    End Sub
End Module

''' <summary>The settings files in the build output, restored from the shipped ones before each start.</summary>
Friend Module Settings
    Private ReadOnly mEncoding As Encoding = Encoding.GetEncoding("Shift_JIS")

    Public ReadOnly Property CommonFile As String = Path.Combine(AppDir(), "Ini", "初期設定.xml")
    Public ReadOnly Property MyIniFile As String = Path.Combine(AppDir(), "Ini", "H0310YA_タグ印刷.xml")

    Sub Restore()
        For Each strFile As String In Directory.GetFiles(Path.Combine(AppDir(), "IniShipped"))
            File.Copy(strFile, Path.Combine(AppDir(), "Ini", Path.GetFileName(strFile)), True)
        Next
    End Sub

    Function GetValue(ByVal strFile As String, ByVal strName As String) As String
        Return Regex.Match(File.ReadAllText(strFile, mEncoding), "<" & strName & ">(.*?)</" & strName & ">").Groups(1).Value
    End Function

    Sub SetValue(ByVal strFile As String, ByVal strName As String, ByVal strValue As String)
        Dim strText As String = File.ReadAllText(strFile, mEncoding)
        strText = Regex.Replace(strText, "<" & strName & "\s*/>|<" & strName & ">.*?</" & strName & ">", "<" & strName & ">" & strValue & "</" & strName & ">")
        File.WriteAllText(strFile, strText, mEncoding)
    End Sub
End Module

''' <summary>Key presses sent through the program's message loop, as the keyboard sends them.</summary>
Friend Module Keyboard
    Private ReadOnly mXplatUI As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
    Private ReadOnly mMsg As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")
    Private ReadOnly mPostMessage As Reflection.MethodInfo = mXplatUI.GetMethod("PostMessage",
        Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing,
        New Type() {GetType(IntPtr), mMsg, GetType(IntPtr), GetType(IntPtr)}, Nothing)

    Private Sub Post(ByVal ctrl As Control, ByVal intMsg As Integer, ByVal intW As Integer, Optional ByVal intL As Integer = 0)
        mPostMessage.Invoke(Nothing, New Object() {ctrl.Handle, [Enum].ToObject(mMsg, intMsg), New IntPtr(intW), New IntPtr(intL)})
    End Sub

    ''' <summary>A left click at a point of the control.</summary>
    Sub Click(ByVal ctrl As Control, ByVal pt As Point)
        Post(ctrl, &H201, 1, pt.Y << 16 Or pt.X)
        Post(ctrl, &H202, 0, pt.Y << 16 Or pt.X)
        Pump(100)
    End Sub

    ''' <summary>
    ''' Presses the keys on the focused control, pre-processed (ProcessCmdKey, dialog keys) as the program's
    ''' message loop does; DoEvents makes the characters.
    ''' </summary>
    Sub Press(ByVal frm As Form, ParamArray keys() As Keys)
        For Each key As Keys In keys
            Dim ctrl As Control = frm.ActiveControl
            While TypeOf ctrl Is ContainerControl AndAlso CType(ctrl, ContainerControl).ActiveControl IsNot Nothing
                ctrl = CType(ctrl, ContainerControl).ActiveControl
            End While
            Dim msg As Message = Message.Create(ctrl.Handle, &H100, New IntPtr(key), IntPtr.Zero)
            If ctrl.PreProcessControlMessage(msg) <> PreProcessControlState.MessageProcessed Then Post(ctrl, &H100, key)
            If Not ctrl.IsDisposed Then Post(ctrl, &H101, key)
            Pump(50)
        Next
    End Sub

    ''' <summary>Types digits and letters on the focused control.</summary>
    Sub Type(ByVal frm As Form, ByVal strText As String)
        Press(frm, strText.ToUpper().Select(Function(c) CType(AscW(c), Keys)).ToArray())
    End Sub
End Module
