''' <summary>
''' Maintains the single-column Box table as an editable grid, with add, replace-all, delete-all,
''' print and report-design actions. On load the form applies texts from a per-form language file
''' and reads this user's rights for the form from the Permission table, which gate the toolbar and
''' every action. ClearText reloads the grid and writes Add or Edit into the caption: Add when the
''' table is empty, Edit otherwise. SaveData reads that mode back to choose between AddData and
''' EditData. Every database action builds a fresh connection and command for the provider chosen by
''' myDatabasetype (0 OleDb, 1 SQL Server, 2 MySQL) and uses the shared myConn, myCmd, myTr and
''' myAdapter.
''' </summary>
Public Class Frm_box
    ''' <summary>
    ''' Permission flags default to "Y", so every action stays allowed when the Permission table has
    ''' no row for this user and form.
    ''' </summary>
    Dim mCanopen As String = "Y", mCanadd As String = "Y", mCanedit As String = "Y", mCandelete As String = "Y"
    ''' <summary>
    ''' mFormtext is the plain caption captured after translation. SetMode decorates it with the
    ''' current mode, so the caption is never rebuilt from itself.
    ''' </summary>
    Dim mCanprint As String = "Y", mCandesign As String = "Y", mFormtext As String = ""
    ''' <summary>
    ''' Cleared while code adds, removes or reloads grid rows, and set back to True afterwards.
    ''' </summary>
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts. SetLanguage replaces them from MSG lines in the language file.
    ''' mErrorMsg is shown as a prefix to the exception text.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    Private Sub Frm_box_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The order matters. Language texts are applied before the caption is captured, so
        ' mFormtext holds the translated caption. Permissions are set before the grid loads, and
        ' CheckFocusGrid needs the loaded grid to decide whether to add a blank row.
        Call myModule.CreateLanguageFileNoGrid(Me, Me.TabControl)
        Call SetLanguage()
        mFormtext = MyBase.Text
        Call CleckPermission()
        Call ClearText()
        Call CheckFocusGrid()
    End Sub
    Private Sub SetLanguage()
        ' Reads StartupPath\Language\<form name>.ns. Each comma-separated line starts with a tag
        ' that names the kind of control or message it applies to.
        Dim strLanguageFile As String = Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim DataLine, objtag As String
        Dim Datasplit() As String
        If Not IO.File.Exists(strLanguageFile) Then Exit Sub
        Using mySr As IO.StreamReader = IO.File.OpenText(strLanguageFile)
            DataLine = mySr.ReadLine
            Do While Not (DataLine Is Nothing)
                ' For example, the line "MSG,ADD,..." splits into a tag of "MSG" and a code of
                ' "ADD", so mAddMsg is replaced by ShowLangMSG's result for that line.
                Datasplit = Split(DataLine, ",")
                objtag = Trim(Datasplit(0))

                If objtag = "LAB" Or objtag = "BTN" Or objtag = "CKB" Or objtag = "TOT" Or objtag = "GRB" Or objtag = "TAB" Then
                    Call myModule.ShowLangText(Me, Me.TabControl, Me.ToolTip, Datasplit)
                End If

                If objtag = "RBT" Then Call myModule.ShowLangRadio(Me, Me.TabControl, Datasplit)
                If objtag = "CMB" Then Call myModule.ShowLangCombo(Me, Me.TabControl, Datasplit)
                If objtag = "FRM" Then Call myModule.ShowLangForm(Me, Datasplit)
                If objtag = "TST" Or objtag = "TSP" Then Call myModule.ShowLangToolStrip(Me, Datasplit)
                If objtag = "GRD" Then Call myModule.ShowLangGrid(Me, Me.GridView, Datasplit)
                '-----------------------------------------------------------------------------------
                If objtag = "MSG" Then
                    If Datasplit(1) = "ADD" Then mAddMsg = myModule.ShowLangMSG(Datasplit(1), Datasplit)
                    If Datasplit(1) = "EDT" Then mEditMsg = myModule.ShowLangMSG(Datasplit(1), Datasplit)
                    If Datasplit(1) = "DEL" Then mDeleteMsg = myModule.ShowLangMSG(Datasplit(1), Datasplit)
                    If Datasplit(1) = "WAN" Then mWarningMsg = myModule.ShowLangMSG(Datasplit(1), Datasplit)
                    If Datasplit(1) = "DUP" Then mDupMsg = myModule.ShowLangMSG(Datasplit(1), Datasplit)
                    If Datasplit(1) = "NFD" Then mNotFoundMsg = myModule.ShowLangMSG(Datasplit(1), Datasplit)
                    If Datasplit(1) = "ERR" Then mErrorMsg = myModule.ShowLangMSG(Datasplit(1), Datasplit)
                End If
                DataLine = mySr.ReadLine
                ' Reading stops at the first blank line. At end of file ReadLine returns Nothing,
                ' and VB's Trim turns that into an empty string, so this check also ends the loop
                ' there.
                If Trim(DataLine).Length = 0 Then Exit Do
            Loop
            mySr.Close()
        End Using
    End Sub
    ''' <summary>
    ''' OleDb (type 0) uses positional "?" markers. For OleDb, parameters must therefore be added in
    ''' the same order as their markers appear in the SQL, because the names are ignored.
    ''' </summary>
    Private Function ParamMark(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return mName
    End Function
    Private Sub AddParameter(ByVal mName As String, ByVal mValue As Object)
        ' CreateParameter is called on the current command, so the parameter object always matches
        ' whichever provider myCmd was created for. Parameters build up on myCmd until it is
        ' cleared or replaced.
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = mName
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
    End Sub
    Private Sub CleckPermission()

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mForm_name As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Looks up the one row for the logged-in user and this form. Usercode is added before
            ' Formname to match the marker order for OleDb.
            mSql = "Select * From Permission Where Usercode=" & ParamMark("@Usercode") & " "
            mSql &= "And Formname=" & ParamMark("@Formname")
            Call AddParameter("@Usercode", myUserCode)
            Call AddParameter("@Formname", mForm_name)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. HasRows reports whether the query returned any
            ' rows, whatever Read returned.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so "n" and "N" both deny. Any value other than "N"
                ' leaves the action allowed.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled while either add or edit is allowed, because SaveData picks
                ' one of the two from the mode. Each action method also checks its own flag, so
                ' hotkeys respect the same rights as the toolbar.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub Frm_box_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The form sees these keys only while KeyPreview is True, that is, while the grid does not
        ' have focus. Enter and Down move to the next control and Up moves back (the "+" prefix
        ' means Shift in SendKeys).
        If e.KeyCode = Keys.Enter Then
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Windows.Forms.SendKeys.SendWait("+{Tab}")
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
            ' Ctrl+L opens the language editor for this form, except when myVersion is "SS". The
            ' form name is handed over through myFormParameterStrA.
            If myModule.myVersion <> "SS" Then
                myModule.myFormParameterStrA = Me.Name
                Dim mFrm As New Frm_language
                mFrm.Location = New Point(129, 101)
                mFrm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_box_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Swallows the Enter character after KeyDown has already turned it into a Tab, so it is
        ' not passed on as a keystroke.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' After the reload, an empty grid means the Box table is empty, so the caption is set to
        ' Add mode. For example, an empty table leads to SetMode(mFormtext, "Add"), and a later F2
        ' then goes to AddData.
        Call SetTemp()
        GridView.MoveFirst()
        If GridView.RowCount = 0 Then
            MyBase.Text = myModule.SetMode(mFormtext, "Add")
        Else
            MyBase.Text = myModule.SetMode(mFormtext, "Edit")
        End If
    End Sub
    ''' <summary>
    ''' Binds the grid to a fresh DataSet each time, so unsaved grid edits are discarded. If loading
    ''' fails, the message is shown and the grid keeps its previous data source.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Box"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            Dim myDataset As New DataSet
            myAdapter.Fill(myDataset, "Box")
            GridControl.DataSource = myDataset.Tables("Box")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' The add or edit mode is carried in the form caption. ClearText and AddData write it through
    ''' SetMode, and this reads it back with ChkMode, so the caption must not be set anywhere else
    ''' while the form is open.
    ''' </summary>
    Private Sub SaveData()
        ' Saving is blocked only when both rights are denied. AddData and EditData each check
        ' their own flag again.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If myModule.ChkMode(MyBase.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If

    End Sub
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        Dim i As Integer
        Dim mAdded As Boolean = False
        GridView.MoveFirst()
        ' At least one grid row is needed before the user is asked to confirm.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If (MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From  Box"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' Add mode inserts only into an empty table. If Box already has any row, the method
            ' closes the connection and returns without a message, and nothing is written.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mySqldr.Close() : myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            GridView.MoveFirst()
            ' Walks the grid by focus. MoveFirst, then one MoveNext per pass, visits each of the
            ' RowCount rows in display order, and GetFocusedRowCellValue reads the current one.
            ' For example, the rows "A", " " and "B" give two inserts, because blank-after-trim
            ' values are skipped.
            For i = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Box")).Length > 0 Then
                    mSql = "Insert Into Box(Box)"
                    mSql &= " Values (" & ParamMark("@Box") & ") "
                    mAdded = True
                    ' The same myCmd is reused for each insert, so its parameters are cleared
                    ' first. Otherwise, earlier @Box values would build up on the command.
                    myCmd.Parameters.Clear()
                    Call AddParameter("@Box", GridView.GetFocusedRowCellValue("Box"))
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' Every insert is committed at once or not at all. On any failure the Catch block
            ' rolls the transaction back.
            myTr.Commit()
            myConn.Close() : GridView.MoveFirst()
            ' When the global myClearText is "Y", the grid is reloaded from the database, and the
            ' mode then switches to edit. Otherwise the mode switches to edit once rows are written.
            If myClearText = "Y" Then
                Call ClearText()
            ElseIf mAdded Then
                MyBase.Text = myModule.SetMode(mFormtext, "Edit")
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is guarded because the failure may have come before BeginTransaction,
            ' when myTr may be unset or belong to an earlier call.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Edit mode replaces the whole table with the grid's non-blank rows. For example, if the table
    ''' holds A and B and the grid holds A and C, the table holds A and C after the commit. If the
    ''' grid has no rows, the commit leaves the table empty.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        Dim i As Integer
        If (MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From  Box"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' The table must already hold rows. Otherwise the not-found message is shown and
            ' nothing changes.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close() : myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' The delete and the reinserts share one transaction, so a failed insert rolls back to
            ' the previous contents instead of leaving the table empty.
            mSql = "Delete From Box "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Box")).Length > 0 Then
                    mSql = "Insert Into Box(Box)"
                    mSql &= " Values (" & ParamMark("@Box") & ") "
                    myCmd.Parameters.Clear()
                    Call AddParameter("@Box", GridView.GetFocusedRowCellValue("Box"))
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            myTr.Commit()
            myConn.Close() : GridView.MoveFirst()
            ' Unlike AddData, the caption is not changed here, because the form is already in Edit
            ' mode.
            If myClearText = "Y" Then Call ClearText()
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

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Removes every row of the Box table, not only the focused grid row, in one transaction. The
    ''' grid must have at least one row before the user is asked to confirm.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        Dim i As Integer = 0
        GridView.MoveFirst()
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If (MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From  Box "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' An empty table shows the not-found message instead of running the delete.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close() : myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            mSql = "Delete From Box"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' The reload finds an empty table, so ClearText switches the form to Add mode.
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
        ' With data loaded, this opens the editor on the first row. On an empty table it supplies
        ' one blank row so the user can start typing.
        If GridView.RowCount > 0 Then
            GridView.ShowEditor()
        Else
            mChkLoop = False
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
            ' The second AddNewRow is removed at once by DeleteRow on the focused row, leaving the
            ' blank row from the first AddNewRow.
            GridView.AddNewRow() : GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.ShowEditor()
            mChkLoop = True
        End If
    End Sub

    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" shows the report preview and any other value opens the report designer. Each mode is
    ''' gated by its own permission flag.
    ''' </summary>
    Private Sub PrintData(mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mDataset As DataSet
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mReportPath As String = myReportPath & "\Rep_box.mrt"
        Dim sSelect As String = ""
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Rows are sorted by Box for the report. This query does not use the grid, so unsaved
            ' grid edits are not printed.
            sSelect = "Select * From Box Order By Box"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(sSelect, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(sSelect, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(sSelect, myConn)
            End Select
            mDataset = New DataSet
            myAdapter.Fill(mDataset, "Box")
            If mChkprintdata = "P" Then
                ' Only printing needs data. The designer still opens on an empty table, so the
                ' layout can be edited.
                If mDataset.Tables("Box").Rows.Count = 0 Then
                    Windows.Forms.Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close() : Exit Sub
                End If
            End If
            ' The script language is set before Load and Compile. The report variables Companyname
            ' and Printname are filled on the compiled report, then the DataSet holding the "Box"
            ' table is registered as its data.
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mReportPath)
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(mDataset)
            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is reset here as well as on the empty-data exit, so it is restored
            ' on every path.
            Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnAddItem_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddItem.Click
        mChkLoop = False
        ' Adds a blank row to the grid only. Nothing reaches the database until Save.
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
        GridView.AddNewRow() : GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(sender As System.Object, e As System.EventArgs) Handles BtnRemoveItem.Click
        mChkLoop = False
        ' Removes the focused row from the grid only. The database changes on the next Save in
        ' Edit mode, when the table is rewritten from the grid.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub GridView_GotFocus(sender As Object, e As System.EventArgs) Handles GridView.GotFocus
        ' Turning KeyPreview off while the grid has focus lets GridView_KeyDown handle the
        ' shortcuts, so the form's own KeyDown does not run them a second time.
        KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(sender As Object, e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub
    Private Sub GridView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            ' Marking Up and Down as handled stops the grid from moving between rows itself. Focus
            ' moves by Tab or Shift+Tab instead.
            e.Handled = True
            Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' The same function keys as the form-level handler, so the shortcuts work while the
            ' grid has focus.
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
            If myModule.myVersion <> "SS" Then
                myModule.myFormParameterStrA = Me.Name
                Dim mFrm As New Frm_language
                mFrm.Location = New Point(129, 101)
                mFrm.ShowDialog()
            End If
        End If
    End Sub

End Class
