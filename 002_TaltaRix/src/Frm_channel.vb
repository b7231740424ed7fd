''' <summary>
''' Lets the user maintain the Channel table as one editable grid column, with save, delete, print
''' and report design driven by toolbar buttons or function keys. On load it applies the language
''' file, stores the caption, reads the user's permissions and fills the grid from the database. The
''' add-or-edit mode is held in the form caption: ClearText sets it from whether the loaded table
''' has rows, and SaveData reads it back through ChkMode to choose AddData or EditData. Each
''' database routine assigns a new connection for the configured provider to the shared myConn and
''' closes it before returning. Saving writes every non-blank grid row, not single changed rows.
''' </summary>
Public Class Frm_channel
    'ตรวจสอบสิทธิ์
    Dim mCanopen As String = "Y"
    ''' <summary>
    ''' These flags and mCanopen start as "Y", so every action stays allowed when CleckPermission
    ''' finds no Permission row or fails before reading one. Only the exact value "N" turns an
    ''' action off.
    ''' </summary>
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Caption captured after SetLanguage has run. SetMode builds the Add or Edit caption from it
    ''' each time, so the mode text never piles up on the title.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Set to False while SetTemp loads data and while rows are added or removed from code, and set
    ''' back to True afterwards.
    ''' </summary>
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' These texts are defaults. SetLanguage replaces any of them for which the language file has a
    ''' matching MSG entry.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_channel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        ' SetLanguage runs before mFormtext is stored, so the saved base caption is already
        ' translated.
        SetLanguage()
        'เก็บ Text บนฟอร์ม
        mFormtext = Me.Text
        ' Permissions are read before the data is shown, so the toolbar is already restricted.
        ' CheckFocusGrid comes after ClearText because it branches on the rows ClearText has just
        ' loaded.
        CleckPermission()
        ClearText()
        CheckFocusGrid()
    End Sub

    Private Sub SetLanguage()
        'อ่านข้อความในภาษาที่เลือก
        Dim mfilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(mfilename) = False Then
            Exit Sub
        End If
        Dim mBuffer As String
        Dim mArrstr() As String
        Dim mHead As String
        Using mobjread As System.IO.StreamReader = System.IO.File.OpenText(mfilename)
            mBuffer = mobjread.ReadLine()
            Do While mBuffer IsNot Nothing
                ' Each line is comma-separated, and its first field is the tag that picks the
                ' handler. The whole field array is passed on, so each handler reads its own later
                ' fields.
                mArrstr = Split(mBuffer, ",")
                mHead = Trim(mArrstr(0))
                If mHead = "LAB" Or mHead = "BTN" Or mHead = "CKB" Or mHead = "TOT" Or mHead = "GRB" Or mHead = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mArrstr)
                ElseIf mHead = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mArrstr)
                ElseIf mHead = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mArrstr)
                ElseIf mHead = "FRM" Then
                    Call ShowLangForm(Me, mArrstr)
                ElseIf mHead = "TST" Or mHead = "TSP" Then
                    Call ShowLangToolStrip(Me, mArrstr)
                ElseIf mHead = "GRD" Then
                    Call ShowLangGrid(Me, GridView, mArrstr)
                ElseIf mHead = "MSG" Then
                    ' The second field of an MSG line selects which message to replace. For
                    ' example, a line starting "MSG,DEL" replaces mDeleteMsg. The codes differ, so
                    ' at most one of these separate If blocks matches.
                    If mArrstr(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mArrstr(1), mArrstr)
                    End If
                    If mArrstr(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mArrstr(1), mArrstr)
                    End If
                    If mArrstr(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mArrstr(1), mArrstr)
                    End If
                    If mArrstr(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mArrstr(1), mArrstr)
                    End If
                    If mArrstr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mArrstr(1), mArrstr)
                    End If
                    If mArrstr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mArrstr(1), mArrstr)
                    End If
                    If mArrstr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mArrstr(1), mArrstr)
                    End If
                End If
                mBuffer = mobjread.ReadLine()
                ' VB's Trim turns Nothing into an empty string. End of file therefore ends the
                ' loop here just as a blank line does, and any lines after the first blank line
                ' are never read.
                If Trim(mBuffer).Length = 0 Then
                    Exit Do
                End If
            Loop
            mobjread.Close()
        End Using
    End Sub

    Private Sub CleckPermission()
        ' The provider is chosen from myDatabasetype: 0 for OleDb, 1 for SqlClient, 2 for MySql.
        ' The same switch is repeated in every database routine.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mFormname As String
        Dim mSql As String = ""
        mFormname = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' User code and form name are passed as parameters. The row found is the permission
            ' set for this user on this form.
            mSql = "Select * From Permission Where Usercode=@Usercode "
            mSql = mSql & "And Formname=@Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. With no row, HasRows is False and every flag
            ' keeps its "Y" default.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' One Save button serves both modes, so it is disabled only when both adding and
                ' editing are denied. AddData and EditData each check their own flag again.
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                'ถ้าไม่มีสิทธิ์เปิดแสดงว่า ไม่มีสิทธิ์เรียกดูฟอร์มนี้เลย
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' On failure the flags keep the values they held when the exception occurred.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_channel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward, and Up moves it back, by sending Tab or Shift+Tab.
        ' The function keys repeat the toolbar actions.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If
            myFormParameterStrA = Me.Name
            Dim mForm As New Frm_language
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog()
        End If
    End Sub

    Private Sub Frm_channel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into Tab. Marking the Return character handled stops it
        ' from also reaching the focused control.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' Reloads the table into the grid, then sets the mode from the row count. For example, a
        ' table with 3 rows gives an Edit caption, so the next save goes to EditData. An empty
        ' table gives Add.
        Call SetTemp()
        GridView.MoveFirst()
        If GridView.RowCount = 0 Then
            Me.Text = SetMode(mFormtext, "Add")
        Else
            Me.Text = SetMode(mFormtext, "Edit")
        End If
    End Sub

    Private Sub SetTemp()
        Const mTable As String = "Channel"
        ' mChkLoop stays False for the whole load. The Finally block restores it even if loading
        ' fails.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
            Case 1 'SqlServer
                myConn = New SqlClient.SqlConnection
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The whole table is loaded, with no filter or ordering. The same name is used for the
            ' dataset table so it can be looked up for binding.
            mSql = "Select * From " & mTable
            Select Case myDatabasetype
                Case 0
                    myAdapter = New Oledb.OledbDataAdapter
                    myAdapter.SelectCommand() = New System.Data.OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand() = New System.Data.SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand() = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            Dim ds As New DataSet
            myAdapter.Fill(ds, mTable)
            ' The grid is bound to a detached DataTable. Edits made in the grid reach the database
            ' only through AddData or EditData.
            GridControl.DataSource = ds.Tables(mTable)
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        ' Returns with no message when the user may neither add nor edit. The caption mode then
        ' decides which routine runs.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    Private Sub AddData()
        If mCanadd = "N" Then
            Exit Sub
        End If
        Dim mAdded As Boolean = False
        GridView.MoveFirst()
        ' An empty grid gives a warning instead of a question, so nothing is written.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The existence check and all inserts share one transaction, so a failed insert rolls
            ' back the earlier ones.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From  Channel"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Adding only goes ahead when the Channel table is empty. If any row exists, the
            ' method closes and returns without a message and without inserting.
            If mySqldr.HasRows = True Then
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader is closed before the insert commands run on the same connection.
            mySqldr.Close()
            GridView.MoveFirst()
            ' The loop uses the focus rather than row indexes. It reads the focused row, then
            ' MoveNext advances, so the grid must start at the first row.
            For i As Integer = 0 To GridView.RowCount - 1
                ' Rows whose Channel is blank or only spaces are skipped and never inserted.
                If Trim(GridView.GetFocusedRowCellValue("Channel")).Length > 0 Then
                    mSql = "Insert Into Channel(Channel)"
                    mSql = mSql & " Values (@Channel) "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Channel", GridView.GetFocusedRowCellValue("Channel"))
                        .ExecuteNonQuery()
                    End With
                    mAdded = True
                End If
                GridView.MoveNext()
            Next
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' When myClearText is "Y", the grid is reloaded from the database. Otherwise the
            ' caption switches to Edit only if at least one row was inserted. For example, a grid
            ' holding only blank rows leaves the form in Add mode.
            If myClearText = "Y" Then
                Call ClearText()
            ElseIf mAdded Then
                Me.Text = SetMode(mFormtext, "Edit")
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback sits in its own Try because it can itself throw, for example when the
            ' failure came before this method's BeginTransaction. That second error is dropped,
            ' and the original message has already been shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub EditData()
        If mCanedit = "N" Then
            Exit Sub
        End If
        ' The confirmation is asked before any connection is opened, and even when the grid is
        ' empty.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From  Channel"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Editing requires an existing table. If the table is empty, the user is told nothing
            ' was found, and the Add path must be used instead.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The table is rewritten as a whole. All rows are deleted, then every non-blank grid
            ' row is inserted again, inside the same transaction. An empty grid therefore commits
            ' an empty table.
            mSql = "Delete From Channel "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridView.MoveFirst()
            ' The same focus-walking loop as in AddData. A row left out of the grid, or blanked,
            ' is simply not written back.
            For i As Integer = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Channel")).Length > 0 Then
                    mSql = "Insert Into Channel(Channel)"
                    mSql = mSql & " Values (@Channel) "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Channel", GridView.GetFocusedRowCellValue("Channel"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' Without the reload, the caption stays in Edit mode even if the rewrite left the
            ' table empty.
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    Private Sub DeleteData()
        If mCandelete = "N" Then
            Exit Sub
        End If
        GridView.MoveFirst()
        ' The delete removes the whole table, not the focused row. The grid is only checked for
        ' being non-empty before the user is asked to confirm.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From  Channel "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' An empty table gives the not-found message and no delete.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The unfiltered delete empties Channel. ClearText afterwards reloads an empty grid,
            ' and the caption becomes Add.
            mSql = "Delete From Channel"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub CheckFocusGrid()
        GridView.MoveFirst()
        ' With data loaded, focus goes to the last row with its editor open.
        If GridView.RowCount > 0 Then
            GridView.MoveLast()
            GridView.ShowEditor()
        Else
            mChkLoop = False
            ' An empty grid gets one blank starting row. The first AddNewRow creates it, and
            ' setting the cell gives it a value.
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns.Item("Channel"), "")
            ' The second AddNewRow moves focus off the first new row so that row is kept.
            ' DeleteRow then removes the newly focused extra row, leaving the blank one to edit.
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.ShowEditor()
            mChkLoop = True
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    Private Sub PrintData(ByVal mChkprintdata As String)
        'ตรวจสอบสิทธิ์
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
            Case 1 'SqlServer
                myConn = New SqlClient.SqlConnection
            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mReport As New Stimulsoft.Report.StiReport

        ' The report layout is loaded from this file under myReportPath, and it gets its rows from
        ' a fresh query, not from the grid.
        Dim mRptfilename As String = myReportPath & "\Rep_channel.mrt"
        Dim mSql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Channel Order By Channel"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New Oledb.OledbDataAdapter
                    myAdapter.SelectCommand() = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand() = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand() = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Channel")
            ' Only printing refuses an empty table. Design still opens, so the layout can be
            ' edited with no data.
            If mChkprintdata = "P" Then
                If ds.Tables("Channel").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mRptfilename)
            ' The report is compiled before its Companyname and Printname variables are set and
            ' the dataset is registered. The dataset table name "Channel" is the name the report
            ' sees.
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(ds)
            ' Show displays the report preview, and Design opens the report designer on the same
            ' loaded data.
            If mChkprintdata = "P" Then
                'แสดงรายงาน
                mReport.Show()
            Else
                'ออกแบบ
                mReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        mChkLoop = False
        ' The same two-row trick as in CheckFocusGrid. The second new row is deleted, so each
        ' click adds one blank row.
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns.Item("Channel"), "")
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        mChkLoop = False
        ' Removes the focused row from the grid only. The database changes on the next save, when
        ' EditData rewrites the table.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' With KeyPreview off, keys pressed in the grid reach only GridView_KeyDown and not the
        ' form's KeyDown as well. This way a key such as F2 is handled once.
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Leaving the grid restores form-level key handling for the other controls.
        Me.KeyPreview = True
    End Sub

    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            ' Down and Up are marked handled so the grid does not also move its own row focus.
            ' They then act as Tab and Shift+Tab, as on the form.
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If
            myFormParameterStrA = Me.Name
            Dim mForm As New Frm_language
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog()
        End If
    End Sub

End Class
