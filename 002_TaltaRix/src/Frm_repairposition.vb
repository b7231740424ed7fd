' Maintains the Repairposition table, a list of repair position values, through an editable grid.
' Loading fills the grid with every row, saving rewrites the table from the grid inside one
' transaction, deleting empties the table, and printing or designing passes the rows to a
' Stimulsoft report. On load the form applies its language file, then reads the user's Permission
' row, which disables toolbar buttons and sets flags that each action checks again before it runs.
' Every database method rebuilds the shared connection, command or adapter for the provider chosen
' by myDatabasetype (0 OLE DB, 1 SQL Server client, 2 MySQL) and closes the connection when done.
' Keyboard shortcuts go either to the form's handler or to the grid's handler, depending on which
' has focus, and KeyPreview switches between them.
Imports System.Data.OleDb

Public Class Frm_repairposition
    ''' <summary>
    ''' Permission flags, compared against "N" after upper-casing. They start as "Y", so every
    ''' action stays allowed when no Permission row matches this user and form.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the caption as it stands after SetLanguage has run.
    ''' </summary>
    Private mFormtext As String = ""

    ''' <summary>
    ''' Default dialog texts. SetLanguage replaces each one when the language file has a matching
    ''' MSG line, and mErrorMsg is placed in front of the exception message in every error dialog.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_repairposition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file helper runs before SetLanguage reads the .ns file. Permissions are
        ' read after the language is applied, so their error dialog already uses the translated
        ' text, and ClearText loads the grid last.
        myModule.CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The file is named after the form and sits in a Language folder beside the executable.
        ' When it is missing, the form keeps its designer text and the default messages.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(mFilename) Then
        Else
            Dim mType As String
            Dim mLine As String
            Dim Mystr() As String
            Dim fs As IO.StreamReader = IO.File.OpenText(mFilename)
            Try
                mLine = fs.ReadLine
                Do While Not mLine Is Nothing
                    ' Each line is comma-separated, and its first field is a type code that picks
                    ' which helper applies the remaining fields. For example, a line starting
                    ' "MSG,DEL" replaces mDeleteMsg through ShowLangMSG.
                    Mystr = Split(mLine, ",", , CompareMethod.Binary)
                    mType = Trim(Mystr(0))

                    If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                        ShowLangText(Me, TabControl, ToolTip, Mystr)

                    ElseIf mType = "RBT" Then
                        ShowLangRadio(Me, TabControl, Mystr)

                    ElseIf mType = "CMB" Then
                        ShowLangCombo(Me, TabControl, Mystr)

                    ElseIf mType = "FRM" Then
                        ShowLangForm(Me, Mystr)

                    ElseIf mType = "GRD" Then
                        ShowLangGrid(Me, GridView, Mystr)

                    ElseIf mType = "TST" Or mType = "TSP" Then
                        ShowLangToolStrip(Me, Mystr)

                    ElseIf mType = "MSG" Then
                        ' The second field selects which message field to overwrite. A code not
                        ' listed here leaves all messages unchanged.
                        If Mystr(1) = "ADD" Then mAddMsg = ShowLangMSG(Mystr(1), Mystr)
                        If Mystr(1) = "EDT" Then mEditMsg = ShowLangMSG(Mystr(1), Mystr)
                        If Mystr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(Mystr(1), Mystr)
                        If Mystr(1) = "WAN" Then mWarningMsg = ShowLangMSG(Mystr(1), Mystr)
                        If Mystr(1) = "DUP" Then mDupMsg = ShowLangMSG(Mystr(1), Mystr)
                        If Mystr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(Mystr(1), Mystr)
                        If Mystr(1) = "ERR" Then mErrorMsg = ShowLangMSG(Mystr(1), Mystr)
                    End If

                    mLine = fs.ReadLine
                    ' Reading stops at the end of the file or at the first blank line, so lines
                    ' after a blank line are never applied.
                    If Trim(mLine).Length = 0 Then Exit Do
                Loop
                fs.Close()
            Finally
                ' Disposing in Finally releases the file handle even when one of the helpers
                ' throws partway through the file.
                If Not fs Is Nothing Then
                    DirectCast(fs, IDisposable).Dispose()
                End If
            End Try
        End If
    End Sub

    Private Function SqlParam(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' For SQL Server the text becomes "Select * From Permission Where Usercode=@Usercode
            ' And Formname=@Formname". For OLE DB both markers become "?" and are bound by order,
            ' Usercode then Formname, as added below.
            mSql = "Select * From Permission Where Usercode=" & SqlParam("Usercode") & " "
            mSql &= "And Formname=" & SqlParam("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used. When no row matched, HasRows is False and the
            ' "Y" defaults stay in force.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save stays enabled while either add or edit is allowed, because SaveData decides
                ' between the two at run time.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' A Canopen value of "N" only closes the connection here; the form itself stays
                ' open.
                If mCanopen = "N" Then myConn.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_repairposition_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. The function
        ' keys mirror the toolbar buttons. This handler sees keys while KeyPreview is on, which is
        ' whenever the grid does not have focus.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()

        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()

        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()

        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")

        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim frmlanguage As New Frm_language
            With frmlanguage
                .Location = New Point(129, 101)
                .ShowDialog()
            End With
        End If

    End Sub

    Private Sub Frm_repairposition_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character after KeyDown has already turned the key into a Tab, so the
        ' focused control does not also act on it.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()

    End Sub

    ''' <summary>
    ''' Reloads the grid from the database, discarding any unsaved edits. It then focuses the grid
    ''' so keys go to the grid's own handlers.
    ''' </summary>
    Private Sub ClearText()
        SetTemp()
        GridView.Focus()
    End Sub

    Private Sub SetTemp()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mDataset As DataSet
        ' There is no Order By, so the grid shows rows in whatever order the database returns
        ' them; only the print query sorts.
        Dim mSql As String = "Select * From Repairposition"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select
            mDataset = New DataSet
            myAdapter.Fill(mDataset, "Repairposition")
            ' The grid is bound to a new DataTable on each load, so edits stay in that table until
            ' SaveData writes them back.
            GridControl.DataSource = mDataset.Tables("Repairposition")
            GridView.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Reads the whole table: if it is empty, AddData inserts the grid rows; otherwise EditData
    ''' replaces the table's contents. Both methods re-check their own permission flag and ask for
    ''' confirmation.
    ''' </summary>
    Private Sub SaveData()
        Try
            Dim mStr As String
            If mCanadd = "N" And mCanedit = "N" Then
                Exit Sub
            End If

            Select Case myDatabasetype
                Case 0
                    myConn = New OleDbConnection
                    myCmd = New OleDbCommand
                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mStr = "Select * From Repairposition"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' HasRows here reflects whether the table holds any row at all, not whether particular
            ' grid values already exist.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                ' The reader and connection are closed before the chosen method runs, because that
                ' method puts a new connection into the shared myConn.
                mySqldr.Close()
                myConn.Close()
                AddData()
            Else
                mySqldr.Close()
                myConn.Close()
                EditData()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            ' Closes whatever connection myConn refers to at this point, which may be the one
            ' created by AddData or EditData.
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Inserts every non-blank grid value; an empty grid means nothing is written and no prompt is
    ''' shown.
    ''' </summary>
    Private Sub AddData()
        Dim mStr As String
        Dim i As Integer
        If mCanadd = "N" Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        If GridView.RowCount = 0 Then
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' All inserts share one transaction, so any failure rolls back every row written so
            ' far.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Values are read through the focused row. MoveFirst followed by one MoveNext per pass
            ' visits RowCount rows in view order. With grid rows "A", "  ", "B", two inserts run,
            ' because the Trim check skips the blank row.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If Trim(CStr(GridView.GetFocusedRowCellValue("Repairposition"))).Length > 0 Then
                    mStr = "Insert Into Repairposition(Repairposition)"
                    mStr = mStr & " Values (" & SqlParam("Repairposition") & ") "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        ' The name is only a label for OLE DB, where the single "?" marker binds
                        ' to this value by position.
                        .Parameters.AddWithValue("@Repairposition", GridView.GetFocusedRowCellValue("Repairposition"))
                        .ExecuteNonQuery()
                    End With
                End If

                GridView.MoveNext()
            Next

            myTr.Commit()
            GridView.MoveFirst()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback runs in its own Try, so a rollback that cannot run does not throw out of
            ' the error handler after the message has been shown.
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the whole table with the non-blank grid values by deleting every row and then
    ''' inserting from the grid. Both steps share one transaction, so the delete is undone if any
    ''' insert fails.
    ''' </summary>
    Private Sub EditData()
        Dim mStr As String
        Dim i As Integer
        If mCanedit = "N" Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        If GridView.RowCount = 0 Then
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' With no Where clause this empties the table. Existing rows are never compared with
            ' the grid, so a row removed from the grid is gone from the table after saving.
            mStr = "Delete From Repairposition "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If Trim(CStr(GridView.GetFocusedRowCellValue("Repairposition"))).Length > 0 Then
                    mStr = "Insert Into Repairposition(Repairposition)"
                    mStr = mStr & " Values (" & SqlParam("Repairposition") & ") "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Repairposition", GridView.GetFocusedRowCellValue("Repairposition"))
                        .ExecuteNonQuery()
                    End With
                End If

                GridView.MoveNext()
            Next

            myTr.Commit()
            GridView.MoveFirst()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()

    End Sub

    ''' <summary>
    ''' Empties the entire table, whatever row is focused, once the user confirms. It then reloads
    ''' the grid.
    ''' </summary>
    Private Sub DeleteData()
        Dim mStr As String
        If mCandelete = "N" Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        If GridView.RowCount = 0 Then
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mStr = "Delete From Repairposition"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' Reloads the grid, which now shows the empty table.
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")

    End Sub

    ''' <summary>
    ''' "P" opens a preview, and any other value, "D" from the callers, opens the designer. Each
    ''' mode is guarded by its own permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mSql As String

        Dim mrptname As String
        Dim mDataset As DataSet

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        mSql = ""
        ' The layout file is loaded from the folder held in myReportPath.
        mrptname = myReportPath & "\Rep_repairposition.mrt"

        Dim myreport As New Stimulsoft.Report.StiReport

        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Repairposition Order By Repairposition"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select

            mDataset = New DataSet
            myAdapter.Fill(mDataset, "Repairposition")

            ' Only preview refuses an empty result. The designer still opens with no rows, so the
            ' layout can be edited.
            If mChkprintdata = "P" Then
                If mDataset.Tables("Repairposition").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            myreport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myreport.Load(mrptname)
            ' The report is compiled before the variables are set. Company name and current user
            ' name then go into the Companyname and Printname variables, and RegData supplies the
            ' dataset whose table is named Repairposition.
            myreport.Compile()
            myreport("Companyname") = myCompanyName
            myreport("Printname") = myUserName
            myreport.RegData(mDataset)
            If mChkprintdata = "P" Then
                myreport.Show()
            Else
                myreport.Design()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' The first new row gets an empty Repairposition value. The second AddNewRow moves focus
        ' to another new row, and DeleteRow removes that focused row, leaving the first as a blank
        ' row for the user to fill in.
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Repairposition"), "")
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Removes the focused row from the grid only; the table changes when the user saves.
        GridView.DeleteRow(GridView.FocusedRowHandle)

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()

    End Sub


    Private Sub GridView_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GridView.KeyPress
        ' Swallows Enter for the grid in the same way the form's KeyPress handler does.
        If e.KeyChar = Chr(13) Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Mirrors the form's shortcuts while the grid has focus. Down and Up set Handled so the grid
    ''' does not also change rows; focus moves by Tab instead.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()

        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()

        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()

        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")

        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = myModule.SwitchMode(Me.Text)

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim frmlanguage As New Frm_language
            With frmlanguage
                .Location = New Point(129, 101)
                .ShowDialog()
            End With
        End If

    End Sub

    ''' <summary>
    ''' When the grid loses focus, the form previews keys so its own KeyDown shortcuts work. While
    ''' the grid has focus, KeyPreview is off, so only the grid's handler runs and each key acts
    ''' once.
    ''' </summary>
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True

    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False

    End Sub
End Class
