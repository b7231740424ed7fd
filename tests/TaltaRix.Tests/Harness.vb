' Shared harness of the TaltaRix tests: test database, option files, message boxes and dialogs,
' and the program's start through Frm_main and Frm_login as its user starts it.
'
' Usage (any test file of this project):
'     <Fact> Public Sub OpensTheCustomers()
'         Dim main = Harness.LoggedIn()                        ' main window open, ADMIN logged in
'         Dim frm As Frm_arcode = Harness.Click(main.mnuArcode) ' the command as the user clicks it;
'                                                              ' returns the form it opened (MDI child)
'         frm.TxtArcode.Text = "C001"
'         Harness.Click(frm.ToolStripSave)                     ' any button, menu or tool-strip item
'         Assert.Equal({"..."}, Harness.Messages)              ' message boxes shown since LoggedIn()
'         Assert.Equal(1, Harness.Rows("Select * From Arcode Where Arcode=@p0", "C001").Rows.Count)
'     End Sub
' - LoggedIn(): Frm_main shown (My.Forms.Frm_main), its Load reading DatabaseOption.txt and
'   ProgramOption.txt written here, TimerLogin opening Frm_login, ADMIN / admin entered in the
'   dialog's own controls. The window is kept for the next test (its other forms closed), because
'   every start counts one on the program's trial counter (CommonApplicationData\Globalizations;
'   a fresh machine allows 30 starts, then the login asks for a key). The test database is
'   re-created from Data/schema.sql and seed.sql at the first start; ResetDatabase() does it again.
' - Message boxes are recorded in Messages and closed; a box takes the next answer queued with
'   Answer(DialogResult.Yes, ...), or is just closed (Cancel) when none is queued.
' - Modal forms (lookups, login ...): OnDialog(Of Frm_seekxxx)(Sub(f) ...) acts on the next form
'   of that type once it shows, inside its modal loop (set its controls, Click its buttons). A
'   modal form without a handler is closed and listed in Unhandled; so is one still open 30 s
'   after its handler ran. Opened lists the type names of the forms shown.
' - LogIn(f[, password]) picks ADMIN in a Frm_login, types the password and presses its button
'   (for OnDialog(Of Frm_login)); Clear() drops the recorded messages, queued answers and handlers.
' - WaitFor(Function() condition, "what") pumps the message loop (timers, dialogs) until it holds.
' - Start(...) writes the option files and shows Frm_main without logging in, for tests of the
'   start itself; register OnDialog handlers before it.
' - Rows(sql, args...) reads the test database (args bound as @p0, @p1 ...).
' - Cell(sql, args...) is its first value, Exec(sql, args...) runs it, Count(table[, where, arg]) counts rows.
' - Part(form, "Name") is a control, grid view or tool-strip item of a form by its designer name.
' - Open(Of Frm_x)("mnuX" or Function(m) m.mnuX) clicks the main window's command; returns the MDI child.
' - Key(form, Keys.F5) presses a key on a form (its KeyDown) and returns a form it left open.
' - Leave(control) runs its Leave handler, as when the user leaves it.
' - Raise(source, "Event", e) raises an event of a grid view or editor as its control does.
' - DoubleClickRow(view, row) focuses a grid row and double-clicks it (a lookup hands back its choice).
' - Value(view, row, "field") is a grid cell as text.
' - Pick(Of Frm_seekx)("field", key[, prepare]) double-clicks the row holding key in the next lookup.
' - NoError() asserts that no message box told of a data error (ErrorPrefix).
' - Confirm(form, "ToolStripSave") presses a button answering Yes to its question; then NoError().
' - SaveEmpty(form, table) saves with the required field empty: only the warning, no row in table.
' - Design(form, "Rep_x") presses F6: the report designer opens on that report.
' - Descendants(control) lists every control inside it, depth first.
' - All tests run on one thread, which owns every form (assembly attribute below).
' - Database: MariaDB on 127.0.0.1:3306 (the port the program fixes), started with
'   `bash 002_TaltaRix/Data/start-mariadb.sh DATADIR taltarix_tests`, which creates the user
'   taltarix (password taltarix) with rights on that database. TALTARIX_TEST_DB names another
'   database (started the same way) for a run that shares the server.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports DevExpress.XtraGrid.Views.Base
Imports MySql.Data.MySqlClient
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

Public Module Harness

    Public ReadOnly Server As String = "127.0.0.1"
    Public ReadOnly DbName As String = If(Environment.GetEnvironmentVariable("TALTARIX_TEST_DB"), "taltarix_tests")
    Public Const DbUser As String = "taltarix"
    Public Const DbPassword As String = "taltarix"
    Public Const LoginUser As String = "ADMIN"
    Public Const LoginPassword As String = "admin"

    ''' <summary>Texts of the message boxes shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Type names of the forms shown (message boxes aside), in order.</summary>
    Public ReadOnly Opened As New List(Of String)
    ''' <summary>Modal forms closed by the harness: no handler, or left open by theirs.</summary>
    Public ReadOnly Unhandled As New List(Of String)

    Private ReadOnly mAnswers As New Queue(Of DialogResult)
    Private ReadOnly mHandlers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly mSeen As New Dictionary(Of Form, DateTime)
    Private ReadOnly mErrors As New List(Of Exception)
    Private mWatcher As System.Windows.Forms.Timer
    Private mThread As Thread
    Private mDatabaseReady As Boolean

#Region "Message boxes and dialogs"

    ''' <summary>Queues the answers of the next message boxes (Yes, No, OK ...).</summary>
    Public Sub Answer(ByVal ParamArray results As DialogResult())
        For Each r In results
            mAnswers.Enqueue(r)
        Next
    End Sub

    ''' <summary>Runs action on the next form of type T once it shows (modal or not).</summary>
    Public Sub OnDialog(Of T As Form)(ByVal action As Action(Of T))
        Watch()
        mHandlers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) action(DirectCast(f, T))))
    End Sub

    ''' <summary>Pumps the message loop until condition holds; fails after seconds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal what As String = "the condition", Optional ByVal seconds As Integer = 30)
        Watch()
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            ThrowErrors()
            If condition() Then Exit Sub
            If DateTime.Now > deadline Then
                Throw New TimeoutException("Waited " & seconds & " s for " & what & ". Messages: [" & String.Join(" | ", Messages) &
                                           "]; opened: [" & String.Join(", ", Opened) & "]; unhandled: [" & String.Join(", ", Unhandled) & "]")
            End If
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Clicks a button, menu or tool-strip item as the user does (a ToolStripItem by PerformClick,
    ''' a control through its OnClick), lets the window handle what follows, and returns the form the
    ''' click opened and left open (e.g. the MDI child of a main-window command), else Nothing.
    ''' </summary>
    Public Function Click(ByVal item As Object) As Form
        Watch()
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        Press(item)
        Application.DoEvents()
        ThrowErrors()
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not before.Contains(f) AndAlso Not f.IsDisposed AndAlso f.GetType().Name <> "MessageBoxForm")
    End Function

    Private Sub Press(ByVal item As Object)
        If TypeOf item Is ToolStripItem Then
            DirectCast(item, ToolStripItem).PerformClick()
        Else
            Try
                GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(item, {EventArgs.Empty})
            Catch ex As TargetInvocationException
                ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Drops the recorded messages, forms and queued answers and handlers. The forms open now count
    ''' as seen, so a later tick records only forms opened after this.
    ''' </summary>
    Public Sub Clear()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not x.Modal AndAlso Not mSeen.ContainsKey(x)).ToList()
            mSeen(f) = DateTime.MaxValue
        Next
        Messages.Clear()
        Opened.Clear()
        Unhandled.Clear()
        mAnswers.Clear()
        mHandlers.Clear()
        mErrors.Clear()
    End Sub

    ''' <summary>
    ''' Starts the watcher: a WinForms timer of the tests' thread, so it ticks inside every modal
    ''' loop (MessageBox.Show, ShowDialog) as well as in WaitFor.
    ''' </summary>
    Private Sub Watch()
        If mWatcher IsNot Nothing Then
            If mThread IsNot Thread.CurrentThread Then
                Throw New InvalidOperationException("The TaltaRix tests must all run on one thread: the forms belong to thread " & mThread.ManagedThreadId)
            End If
            Exit Sub
        End If
        mThread = Thread.CurrentThread
        AddHandler Application.ThreadException, Sub(s, e) mErrors.Add(e.Exception)
        mWatcher = New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler mWatcher.Tick, AddressOf Tick
        mWatcher.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f In mSeen.Keys.Where(Function(x) x.IsDisposed).ToList()
            mSeen.Remove(f)
        Next
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.IsDisposed OrElse Not f.Visible Then Continue For
            If mSeen.ContainsKey(f) Then
                ' A modal form its handler left open would block the test for good.
                If f.Modal AndAlso DateTime.Now > mSeen(f) Then
                    Unhandled.Add(f.GetType().Name & " (left open)")
                    f.Close()
                End If
                Continue For
            End If
            mSeen(f) = DateTime.Now.AddSeconds(30)
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                If mAnswers.Count > 0 Then f.DialogResult = mAnswers.Dequeue() Else f.Close()
                Continue For
            End If
            Opened.Add(f.GetType().Name)
            Dim i = mHandlers.FindIndex(Function(h) h.Key.IsInstanceOfType(f))
            If i >= 0 Then
                Dim action = mHandlers(i).Value
                mHandlers.RemoveAt(i)
                ' Posted, not run in this tick, so the timer keeps ticking in the modal loops the
                ' action opens (a message box after a button click).
                Dim form = f
                f.BeginInvoke(New MethodInvoker(Sub() RunHandler(action, form)))
            ElseIf f.Modal Then
                Unhandled.Add(f.GetType().Name)
                f.Close()
            End If
        Next
    End Sub

    Private Sub RunHandler(ByVal action As Action(Of Form), ByVal f As Form)
        Try
            action(f)
        Catch ex As Exception
            mErrors.Add(ex)
            If f.Modal AndAlso Not f.IsDisposed Then f.Close()
        End Try
    End Sub

    Private Sub ThrowErrors()
        If mErrors.Count = 0 Then Exit Sub
        Dim ex = mErrors(0)
        mErrors.Clear()
        ExceptionDispatchInfo.Capture(ex).Throw()
    End Sub

#End Region

#Region "Test database"

    ''' <summary>Connection string of the test database (the harness's own, not the program's).</summary>
    Public Function Connection(Optional ByVal database As String = Nothing) As String
        Return "Server=" & Server & ";Port=3306;Uid=" & DbUser & ";Pwd=" & DbPassword & ";CharSet=utf8mb4;AllowUserVariables=True;" &
            If(database Is Nothing, "", "Database=" & database & ";")
    End Function

    ''' <summary>Drops the test database and creates it again from Data/schema.sql and seed.sql.</summary>
    Public Sub ResetDatabase()
        Dim data = {Path.Combine(Application.StartupPath, "Data"), Path.Combine(Application.StartupPath, "..", "Data")}.
            First(Function(d) File.Exists(Path.Combine(d, "schema.sql")))
        Using conn As New MySqlConnection(Connection())
            Try
                conn.Open()
                Using cmd As New MySqlCommand("DROP DATABASE IF EXISTS `" & DbName & "`; CREATE DATABASE `" & DbName & "` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci", conn)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As MySqlException
                Throw New InvalidOperationException("The test database " & DbName & " cannot be re-created (" & ex.Message &
                                                    "): start the server with `bash 002_TaltaRix/Data/start-mariadb.sh DIR " & DbName & "`.", ex)
            End Try
            conn.ChangeDatabase(DbName)
            For Each name In {"schema.sql", "seed.sql"}
                Using cmd As New MySqlCommand(File.ReadAllText(Path.Combine(data, name)), conn)
                    cmd.CommandTimeout = 300
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        mDatabaseReady = True
    End Sub

    ''' <summary>Runs a query on the test database; args are bound as @p0, @p1 ...</summary>
    Public Function Rows(ByVal sql As String, ByVal ParamArray args As Object()) As DataTable
        Using conn As New MySqlConnection(Connection(DbName)), cmd As New MySqlCommand(sql, conn)
            For i = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, args(i))
            Next
            Dim table As New DataTable
            conn.Open()
            Using reader = cmd.ExecuteReader()
                table.Load(reader)
            End Using
            Return table
        End Using
    End Function

#End Region

#Region "Program"

    Private mMain As Frm_main
    Private mStandard As Boolean

    ''' <summary>
    ''' Writes DatabaseOption.txt and ProgramOption.txt beside the exe in the lines Frm_datalogin's
    ''' Save and CreateProgramOption write, for the MySQL branch (type 2).
    ''' </summary>
    Public Sub WriteOptions(Optional ByVal server As String = Nothing, Optional ByVal database As String = Nothing,
                            Optional ByVal password As String = DbPassword, Optional ByVal autoConnect As Boolean = True,
                            Optional ByVal language As String = "TH")
        File.WriteAllLines(Path.Combine(Application.StartupPath, "DatabaseOption.txt"),
                           {"2", "", If(server, Harness.Server), If(database, DbName), DbUser, password, If(autoConnect, "1", "0"), "S", "SQL"})
        File.WriteAllLines(Path.Combine(Application.StartupPath, "ProgramOption.txt"), {"Language=" & language})
    End Sub

    ''' <summary>
    ''' Closes the window of an earlier start, writes the option files and shows Frm_main (the
    ''' program's default instance, as My.Application does); its Load reads the files and arms
    ''' TimerLogin. Register OnDialog handlers (e.g. for Frm_login) before calling it.
    ''' </summary>
    Public Function Start(Optional ByVal server As String = Nothing, Optional ByVal database As String = Nothing,
                          Optional ByVal password As String = DbPassword, Optional ByVal autoConnect As Boolean = True,
                          Optional ByVal language As String = "TH") As Frm_main
        Watch()
        If Not mDatabaseReady Then ResetDatabase()
        CloseMain()
        WriteOptions(server, database, password, autoConnect, language)
        mStandard = server Is Nothing AndAlso database Is Nothing AndAlso password = DbPassword AndAlso autoConnect AndAlso language = "TH"
        Messages.Clear()
        Opened.Clear()
        Unhandled.Clear()
        mMain = Global.TaltaRix.My.Forms.Frm_main
        mMain.Show()
        Application.DoEvents()
        ThrowErrors()
        Return mMain
    End Function

    ''' <summary>
    ''' The main window open with ADMIN logged in through Frm_login, reached as the user reaches it;
    ''' a window of an earlier test that is still so is reused, with its other forms closed. Another
    ''' language than Thai starts the program again with that language.
    ''' </summary>
    Public Function LoggedIn(Optional ByVal language As String = "TH") As Frm_main
        Watch()
        ' The program leaves pooled connections open (its shared myConn is replaced before it is
        ' closed); a fresh pool for each test keeps one test's leftovers from starving the next.
        MySqlConnection.ClearAllPools()
        If mStandard AndAlso language = "TH" AndAlso IsLoggedIn() Then
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot mMain).ToList()
                f.Close()
                If Not f.IsDisposed Then f.Dispose()
            Next
            Application.DoEvents()
        Else
            mHandlers.Clear()
            OnDialog(Of Frm_login)(Sub(f) LogIn(f))
            Start(language:=language)
            WaitFor(Function() mMain.IsDisposed OrElse mMain.UserStatus.Text.Length > 0, "the login")
            If Not IsLoggedIn() Then
                Throw New InvalidOperationException("The start did not reach a logged-in main window: " & If(mMain.IsDisposed, "closed", mMain.DataStatus.Text) &
                                                    ". Messages: [" & String.Join(" | ", Messages) & "]; trial over: " & (myActivate = "Y"))
            End If
        End If
        Clear()
        Return mMain
    End Function

    ''' <summary>Picks the user in Frm_login's list, types the password and presses its button.</summary>
    Public Sub LogIn(ByVal f As Frm_login, Optional ByVal password As String = LoginPassword)
        f.ComboUserName.SelectedIndex = f.ComboUserName.FindString(LoginUser & " : ")
        f.TxtPassword.Text = password
        Press(f.Btnlogin)
    End Sub

    Private Function IsLoggedIn() As Boolean
        Return mMain IsNot Nothing AndAlso Not mMain.IsDisposed AndAlso mMain.Visible AndAlso
            mMain.DataStatus.Text.StartsWith("C") AndAlso mMain.UserStatus.Text.Length > 0
    End Function

    Private Sub CloseMain()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
            If Not f.IsDisposed Then f.Dispose()
        Next
        If mMain IsNot Nothing AndAlso Not mMain.IsDisposed Then mMain.Dispose()
        mMain = Nothing
        Application.DoEvents()
    End Sub

#End Region

#Region "Helpers of the test files"

    ''' <summary>How the program's error box after a failed command begins.</summary>
    Public Const ErrorPrefix As String = "ไม่สามารถจัดการข้อมูล"

    ''' <summary>The first value a query reads, Nothing when it reads no row.</summary>
    Public Function Cell(ByVal sql As String, ByVal ParamArray args As Object()) As Object
        Dim t = Rows(sql, args)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Public Sub Exec(ByVal sql As String, ByVal ParamArray args As Object())
        Rows(sql, args)
    End Sub

    Public Function Count(ByVal table As String, Optional ByVal where As String = "1=1", Optional ByVal arg As Object = Nothing) As Integer
        Return CInt(Cell("Select Count(*) From " & table & " Where " & where, arg))
    End Function

    ''' <summary>A control, grid view or tool-strip item of a form by its designer name.</summary>
    Public Function Part(ByVal owner As Object, ByVal name As String) As Object
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly Or BindingFlags.IgnoreCase
        Dim t = owner.GetType()
        Do While t IsNot Nothing
            Dim p = t.GetProperty(name, flags)
            If p IsNot Nothing Then Return p.GetValue(owner)
            Dim f = t.GetField(name, flags)
            If f IsNot Nothing Then Return f.GetValue(owner)
            t = t.BaseType
        Loop
        Throw New MissingMemberException(owner.GetType().Name, name)
    End Function

    ''' <summary>The main window's command, as the user clicks it; returns the form it opened.</summary>
    Public Function Open(Of T As Form)(ByVal command As String) As T
        Return Open(Of T)(Function(m) Part(m, command))
    End Function

    Public Function Open(Of T As Form)(ByVal command As Func(Of Frm_main, Object)) As T
        Dim main = LoggedIn()
        Dim f = Click(command(main))
        Assert.IsAssignableFrom(Of T)(f)
        Assert.Same(main, f.MdiParent)
        Return DirectCast(f, T)
    End Function

    ''' <summary>A key pressed on the form (F2 save, F5 print, F6 design); returns a form it opened.</summary>
    Public Function Key(ByVal f As Form, ByVal k As Keys) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {New KeyEventArgs(k)})
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) Not before.Contains(x) AndAlso Not x.IsDisposed AndAlso x.GetType().Name <> "MessageBoxForm")
    End Function

    ''' <summary>The user leaves a text box: its Leave handler runs.</summary>
    Public Sub Leave(ByVal c As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises an event of a grid view or editor the way its control does.</summary>
    Public Sub Raise(ByVal source As Object, ByVal eventName As String, ByVal e As EventArgs)
        Dim t = source.GetType()
        Do While t IsNot Nothing
            Dim f = t.GetField(eventName & "Event", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then
                Dim d = TryCast(f.GetValue(source), [Delegate])
                If d IsNot Nothing Then d.DynamicInvoke(source, e)
                Return
            End If
            t = t.BaseType
        Loop
        Throw New MissingMemberException(source.GetType().Name, eventName)
    End Sub

    ''' <summary>Double-clicks a row of a grid view (how a seek dialog hands back its choice).</summary>
    Public Sub DoubleClickRow(ByVal view As ColumnView, ByVal row As Integer)
        view.FocusedRowHandle = row
        Raise(view, "DoubleClick", EventArgs.Empty)
    End Sub

    Public Function Value(ByVal view As ColumnView, ByVal row As Integer, ByVal field As String) As String
        Return Convert.ToString(view.GetRowCellValue(row, field))
    End Function

    ''' <summary>
    ''' Next lookup dialog of type T: prepare runs first (e.g. search), then the row whose column
    ''' field holds key is double-clicked; returns the values of that column seen in its grid.
    ''' </summary>
    Public Function Pick(Of T As Form)(ByVal field As String, ByVal key As String, Optional ByVal prepare As Action(Of T) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        OnDialog(Of T)(
            Sub(d)
                If prepare IsNot Nothing Then prepare(d)
                Dim view = DirectCast(Part(d, "GridView"), ColumnView)
                For i = 0 To view.RowCount - 1
                    seen.Add(Value(view, i, field))
                Next
                DoubleClickRow(view, Math.Max(0, seen.IndexOf(key)))
            End Sub)
        Return seen
    End Function

    ''' <summary>No message box shown (since the last Clear) tells of a data error.</summary>
    Public Sub NoError()
        Dim errors = Messages.Where(Function(m) m.StartsWith(ErrorPrefix)).ToList()
        Assert.True(errors.Count = 0, String.Join(" | ", errors))
    End Sub

    ''' <summary>Presses a button answering Yes to the form's question; no error may follow.</summary>
    Public Sub Confirm(ByVal f As Form, ByVal button As String)
        Answer(DialogResult.Yes)
        Click(Part(f, button))
        NoError()
    End Sub

    ''' <summary>Save with the required field empty: only the form's warning, nothing written.</summary>
    Public Sub SaveEmpty(ByVal f As Form, ByVal table As String)
        Clear()
        Click(Part(f, "ToolStripSave"))
        Assert.Single(Messages)
        Assert.Contains("โปรดตรวจสอบ", Messages(0))
        Assert.Equal(0, Count(table))
        Clear()
    End Sub

    ''' <summary>F6: the designer opens (modal) on the same report.</summary>
    Public Sub Design(ByVal f As Form, ByVal report As String)
        Dim caption As String = Nothing
        OnDialog(Of Form)(Sub(d)
                              caption = d.Text & "|" & d.Name
                              d.Close()
                          End Sub)
        Key(f, Keys.F6)
        Assert.NotNull(caption)
        Assert.StartsWith("Report Designer", caption)
        Assert.EndsWith("|" & report, caption)
    End Sub

    Public Iterator Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each d In Descendants(child)
                Yield d
            Next
        Next
    End Function

#End Region

End Module
