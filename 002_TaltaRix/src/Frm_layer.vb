' Maintains a single-column Layer table through an editable grid, using whichever of the OleDb,
' SQL Server or MySQL providers myDatabasetype selects (0, 1 or 2). On load the form applies the
' language file, captures its title, reads the user's permissions and fills the grid from the
' table. The Add or Edit mode is carried in the form title, and SaveData reads it back to choose
' between AddData and EditData. Saving writes every non-blank grid row inside one transaction,
' Delete empties the table, and Print sends the sorted table to a report template. All database
' work goes through the shared myConn, myCmd, myAdapter, mySqldr and myTr objects, which each
' method re-creates before use.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Public Class Frm_layer
    ''' <summary>
    ''' Permission flags start as "Y" and are only compared against "N", so any other stored value,
    ''' or a missing Permission row, leaves the action allowed.
    ''' </summary>
    Dim mCanopen As String = "Y", mCanadd As String = "Y", mCanedit As String = "Y", mCandelete As String = "Y", mCanprint As String = "Y", mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Lowered around programmatic loads and row changes in the grid, then raised again once they
    ''' finish.
    ''' </summary>
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default prompt and error texts; SetLanguage replaces each one when the language file holds a
    ''' matching MSG entry.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    'Language
    Private Sub Frm_layer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: the language pass may change the title, so mFormtext is captured only
        ' afterwards. It must also be captured before ClearText appends the Add or Edit mode to
        ' the title.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
        CheckFocusGrid()
    End Sub
    Private Sub SetLanguage()
        ' The file is named after the form and sits in the Language folder under the executable;
        ' without it the built-in texts stay.
        Dim path As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(path) Then Exit Sub
        Using objReader As StreamReader = IO.File.OpenText(path)
            Dim Line As String, arrtext() As String
            Dim mCheckstr As String
            Line = objReader.ReadLine()
            Do Until Line Is Nothing
                ' Each line is comma-separated, and its first field is a tag that selects which
                ' control kind the rest of the fields apply to.
                arrtext = Split(Line, ",", , CompareMethod.Binary)
                mCheckstr = Trim(arrtext(0))
                If mCheckstr = "LAB" Or mCheckstr = "BTN" Or mCheckstr = "CKB" Or mCheckstr = "TOT" Or mCheckstr = "GRB" Or mCheckstr = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, arrtext)
                End If
                If mCheckstr = "RBT" Then ShowLangRadio(Me, TabControl, arrtext)
                If mCheckstr = "CMB" Then ShowLangCombo(Me, TabControl, arrtext)
                If mCheckstr = "FRM" Then ShowLangForm(Me, arrtext)
                If mCheckstr = "TST" Or mCheckstr = "TSP" Then ShowLangToolStrip(Me, arrtext)
                If mCheckstr = "GRD" Then ShowLangGrid(Me, GridView, arrtext)
                If mCheckstr = "MSG" Then
                    ' For MSG lines the second field names the message (ADD, EDT, DEL, WAN, DUP,
                    ' NFD, ERR), and the rest is turned into the replacement text.
                    If arrtext(1) = "ADD" Then mAddMsg = ShowLangMSG(arrtext(1), arrtext)
                    If arrtext(1) = "EDT" Then mEditMsg = ShowLangMSG(arrtext(1), arrtext)
                    If arrtext(1) = "DEL" Then mDeleteMsg = ShowLangMSG(arrtext(1), arrtext)
                    If arrtext(1) = "WAN" Then mWarningMsg = ShowLangMSG(arrtext(1), arrtext)
                    If arrtext(1) = "DUP" Then mDupMsg = ShowLangMSG(arrtext(1), arrtext)
                    If arrtext(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(arrtext(1), arrtext)
                    If arrtext(1) = "ERR" Then mErrorMsg = ShowLangMSG(arrtext(1), arrtext)
                End If
                Line = objReader.ReadLine()
                ' Trim of Nothing yields an empty string in VB, so this single test ends the loop
                ' both at end of file and at the first blank line.
                If Trim(Line).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub
#Region "CleckPermission"
    Private Sub CleckPermission()
        ' Fresh provider objects are created on every call, matching myDatabasetype: 0 is OleDb, 1
        ' is SQL Server and 2 is MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Dim myFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Looks up the row for the current user and this form's name; the placeholders come
            ' from ParamName, so the text suits the active provider.
            mySql = "Select * From Permission Where Usercode=" & ParamName("Usercode") & " "
            mySql = mySql & "And Formname=" & ParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                AddParam("Usercode", myUserCode)
                AddParam("Formname", myFormname)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' With no matching row, the "Y" defaults stay and every toolbar button remains
            ' enabled.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save is disabled only when both adding and editing are denied, because one
                ' button serves both modes.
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
#End Region
    '/////////////////////////////////////////////////////////////////////
    Private Sub Frm_layer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back by simulating Tab and Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' Function-key shortcuts mirror the toolbar: F2 save, F3 delete, F4 reload, F5 print, F6
        ' design, F9 close. The same set is repeated in GridView_KeyDown for when the grid has
        ' focus.
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor for this form, passing the form name through
            ' myFormParameterStrA. The editor is not offered when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_layer_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, because KeyDown has already turned that key into a
        ' Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    '/////////////////////////////////////////////////////////////////////
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Reloads the grid and picks the mode from the result. For example, a table holding 3 layers
    ''' gives Edit, while an empty table gives Add, so the next save inserts instead of replacing.
    ''' </summary>
    Private Sub ClearText()
        SetTemp()
        GridView.MoveFirst()
        If GridView.RowCount = 0 Then
            Me.Text = SetMode(mFormtext, "Add")
        Else
            Me.Text = SetMode(mFormtext, "Edit")
        End If
    End Sub
    Private Sub SetTemp()
        ' The grid is rebound here, so the flag stays lowered until Finally raises it again, even
        ' if the load fails.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '//////////////////////////////////////////////////////////////////
            mySql = "Select * From Layer"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                Case 1 : myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                Case 2 : myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
            End Select
            Dim mDs As New DataSet
            myAdapter.Fill(mDs, "Layer")
            ' Binds the whole Layer table directly as the grid's data source. Rows added or
            ' removed in the grid stay local until SaveData writes them.
            Me.GridControl.DataSource = mDs.Tables("Layer")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub 
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' ChkMode reads the mode back out of the title that SetMode wrote, where "A" means Add.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        Dim mAdded As Boolean = False
        GridView.MoveFirst()
        ' An empty grid means there is nothing to insert, so the user is warned before any
        ' connection is opened.
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Select * From  Layer"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' Add only writes into an empty table. If the table already has rows, the method
            ' closes the connection and returns without inserting or showing a message.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            GridView.MoveFirst()
            ' Walks the grid by moving focus row by row and reading the focused row's Layer cell.
            ' Blank cells are skipped; for example, grid rows "A", "", "B" produce two inserts.
            For i = 0 To GridView.RowCount - 1
                '///////////////////////////////////////////////////////////////////////////
                If Trim(GridView.GetFocusedRowCellValue("Layer")).Length > 0 Then
                    mySql = "Insert Into Layer(Layer)"
                    mySql = mySql & " Values (" & ParamName("Layer") & ") "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        AddParam("Layer", GridView.GetFocusedRowCellValue("Layer"))
                        .ExecuteNonQuery()
                    End With
                    mAdded = True
                End If
                GridView.MoveNext()
            Next
            myTr.Commit() : myConn.Close()
            GridView.MoveFirst()
            ' When myClearText is "Y", the saved list is reloaded from the table. Otherwise the form
            ' moves to Edit mode once rows are written, so a later save replaces the stored list.
            If myClearText = "Y" Then ClearText() Else If mAdded Then Me.Text = SetMode(mFormtext, "Edit")
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is wrapped in its own Try, so a failure to roll back cannot hide the
            ' first error shown above.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the stored list with the grid contents. Unlike AddData, it does not require any
    ''' grid rows: an empty grid deletes everything and inserts nothing.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '///////////////////////////////////////////////////////////////////////////////////////////
            mySql = "Select * From  Layer"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' Edit requires that the table already holds rows; an empty table means the data
            ' should be added instead, so the user is told nothing was found.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' Deleting all rows and reinserting them inside the same transaction makes the
            ' replacement all-or-nothing. If any insert fails, the rollback restores the previous
            ' list.
            mySql = "Delete From Layer "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridView.MoveFirst()
            ' Uses the same row walk as AddData, so the stored list ends up in grid order with
            ' blank Layer cells dropped.
            For i = 0 To GridView.RowCount - 1
                '///////////////////////////////////////////////////////////////////////////
                If Trim(GridView.GetFocusedRowCellValue("Layer")).Length > 0 Then
                    mySql = "Insert Into Layer(Layer)"
                    mySql = mySql & " Values (" & ParamName("Layer") & ") "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        AddParam("Layer", GridView.GetFocusedRowCellValue("Layer"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            myTr.Commit() : myConn.Close()
            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()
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
    '//////////////////////////////////////////////////////////////////////
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Empties the entire Layer table, not only the focused row, then reloads so the form returns
    ''' to Add mode.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        Dim mCurrow As Integer = 0
        GridView.MoveFirst()
        If GridView.RowCount = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '///////////////////////////////////////////////////////////////////////////////////////////
            mySql = "Select * From  Layer "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' With nothing stored, the user sees the not-found message and the transaction is
            ' abandoned when the connection closes.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            mySql = "Delete From Layer"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit() : myConn.Close()
            ' Runs after the commit, so the reloaded grid shows the emptied table and switches the
            ' mode to Add.
            ClearText()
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
    '/////////////////////////////////////////////////////////////////////
    Private Sub CheckFocusGrid()
        ' When data exists, focus goes to the last row with its editor open. Otherwise a blank row
        ' is prepared so typing can start at once.
        GridView.MoveFirst()
        If GridView.RowCount > 0 Then
            GridView.MoveLast() : GridView.ShowEditor()
        Else
            mChkLoop = False
            ' Adds a row with an empty Layer value. The second AddNewRow followed by deleting the
            ' focused row then discards the extra new row, leaving focus on a blank line.
            GridView.AddNewRow() : GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
            GridView.AddNewRow() : GridView.DeleteRow(GridView.FocusedRowHandle)
            GridView.ShowEditor()
            mChkLoop = True
        End If
    End Sub
#Region "Print Data"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the designer; each mode is gated by its
    ''' own permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select
        Dim report As New StiReport
        ' The template Rep_layer.mrt is read from myReportPath on every call.
        Dim mReportFile As String = myReportPath & "\Rep_layer.mrt"
        Dim mySql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Rows are sorted by Layer for printing, unlike the unsorted load used by the grid.
            mySql = "Select * From Layer Order By Layer"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                Case 1 : myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                Case 2 : myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
            End Select
            Dim mDs As New DataSet
            myAdapter.Fill(mDs, "Layer")
            ' The empty-table check applies only to printing, so the designer can still be opened
            ' on an empty table to edit the template.
            If mChkprintdata = "P" Then
                If mDs.Tables("Layer").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(mReportFile)
            report.Compile()
            ' The company and user names are assigned as report variables on the compiled report,
            ' after Compile.
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            ' Registers the DataSet whose table is named "Layer", which is the name the template
            ' uses to find its rows.
            report.RegData(mDs)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' Uses the same add-add-delete sequence as CheckFocusGrid to append one blank row and
        ' focus it. The flag is lowered while the sequence runs.
        mChkLoop = False
        GridView.AddNewRow() : GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
        GridView.AddNewRow() : GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        mChkLoop = False
        ' Removes only the focused grid row; the table is unchanged until the next save rewrites
        ' it.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub
    '/////////////////////////////////////////////////////////////////////
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' Turning KeyPreview off while the grid has focus stops the form's KeyDown from also
        ' handling keys that GridView_KeyDown processes, so a shortcut does not run twice.
        Me.KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            ' Down and Up are marked handled so the grid does not also move its own row focus
            ' before the simulated Tab runs.
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub
    '//////////////////////////////////////////////////////////////////////////////
    Private Function ParamName(ByVal mName As String) As String
        ' OleDb uses positional "?" markers, while SQL Server and MySQL use named "@" parameters.
        ' With OleDb, parameters are bound by the order of the AddParam calls, so that order must
        ' match the placeholders.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function
    Private Sub AddParam(ByVal mName As String, ByVal mValue As Object)
        ' Going through the DbCommand base type lets one routine build parameters for all three
        ' providers. The value is passed as given, with no conversion.
        Dim cmd As System.Data.Common.DbCommand = CType(myCmd, System.Data.Common.DbCommand)
        Dim prm As System.Data.Common.DbParameter = cmd.CreateParameter()
        prm.ParameterName = "@" & mName
        prm.Value = mValue
        cmd.Parameters.Add(prm)
    End Sub
End Class
