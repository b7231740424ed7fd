' Checks the current user's rights for this form, maps keyboard shortcuts to form actions,
' prepares a blank document and runs the editable detail grid. Every database routine rebuilds the
' shared myConn, myCmd, myAdapter or mySqldr fields for the provider chosen by myDatabasetype and
' closes the connection before it returns. The mChkLoop flag is switched off while code fills grid
' cells, so the JobNo change handler only reacts to the user's own edits. KeyPreview is turned off
' while the grid has focus, so the form-level shortcuts only fire outside the grid.
Partial Public Class Frm_PD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name, stores each right
    ''' in uppercase, and disables the toolbar buttons whose right is "N"; if no row matches, the
    ''' stored rights and the buttons keep their earlier state.
    ''' </summary>
    Private Sub CleckPermission()
        ' Value 0 uses OleDb, 1 uses SqlClient and 2 uses the MySQL client; any other value leaves
        ' myConn and myCmd as they were.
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

        Dim mySql, myForm As String
        Dim pUser, pForm As String
        mySql = ""
        myForm = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds "?" placeholders by position and ignores their names, so the user
            ' parameter must be added before the form parameter; the other providers bind by the @
            ' names.
            If myDatabasetype = 0 Then
                pUser = "?"
                pForm = "?"
            Else
                pUser = "@Usercode"
                pForm = "@Formname"
            End If
            mySql = "Select * From Permission Where Usercode=" & pUser & " "
            mySql = mySql & "And Formname=" & pForm
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                ' Appending "" turns a Nothing user code into an empty string, so a string value
                ' is always bound.
                .Parameters.AddWithValue(pUser, myUserCode & "")
                .Parameters.AddWithValue(pForm, myForm & "")
                mySqldr = .ExecuteReader
            End With
            ' The reader moves to the first row before HasRows is tested; only that one row is
            ' used even if several match.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled when either right is not "N"; for example Canadd "Y" with
                ' Canedit "N" keeps Save usable. Because the values were uppercased, a stored "n"
                ' also counts as a denial.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = (False)
                If mCandelete = "N" Then ToolStripDel.Enabled = (False)
                If mCanprint = "N" Then ToolStripPrint.Enabled = (False)
                If mCandesign = "N" Then ToolStripDesign.Enabled = (False)
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' On any failure the message is prefixed with mErrorMsg, and the rights and buttons
            ' keep whatever they held before.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs only while KeyPreview is True, which is false whenever the grid has focus. Enter and
    ''' Down send Tab to move forward, and Up sends Shift+Tab, written "+{Tab}".
    ''' </summary>
    Private Sub Frm_PD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        ' In VB the = comparison is evaluated before And, so this reads as Control held together
        ' with the L key. The form name is handed to the language dialog through the shared
        ' myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_PD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled after KeyDown has already turned it into a Tab, so
        ' the focused control does not also receive it.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form back into Add mode with a blank header and a fresh set of empty grid rows.
    ''' mChkLoop is off while SetTemp fills cells, so the JobNo change handler does not call ShowJob
    ''' for the blanks. It is switched back on only at the end.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime() = Now
        TxtTimes.Text = Timenow()
        TxtPersoncode.Text = myUserCode
        TxtPersonname.Text = myUserName
        SetTemp()
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Binds the grid to an empty PDdetail table and then appends 21 blank rows for data entry.
    ''' </summary>
    Private Sub SetTemp()
        Dim mySql As String
        Dim ds As DataSet
        Dim i As Integer
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The filter on Docno 'Blank' fetches the PDdetail columns without any matching row,
            ' so the grid gets the table's structure but no data.
            mySql = "Select * From PDdetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
            End Select
            ds = New DataSet
            myAdapter.Fill(ds, "PDdetail")
            GridControl.DataSource = ds.Tables("PDdetail")
            ' Each new row has every listed column set to an empty string rather than left null.
            ' The loop runs 21 times, so a fresh document shows 21 rows.
            For i = 1 To 21
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Machinelocationcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arname"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Artel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arfax"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Armobile"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Aremail"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Brandcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdclass"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Machineno"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Currstatus"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Comments"), "")
            Next
            ' Returns focus to the first row after the additions, so entry starts at the top.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only edits to the column named JobNo trigger a job lookup, and only while mChkLoop is True.
    ''' A value that trims to "-" is skipped, so "-" can be typed as a placeholder without running
    ''' ShowJob.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mJobno As String
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "JobNo" Then
            mJobno = e.Value
            If Trim(mJobno) <> "-" Then
                ShowJob(mJobno)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turning KeyPreview off lets Enter and the arrow keys drive the grid's own navigation instead
    ''' of being turned into Tab by the form's KeyDown.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    ''' <summary>
    ''' Restores form-level shortcuts once focus leaves the grid.
    ''' </summary>
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim i As Integer
        ' Suppresses the JobNo change handler while the new row's cells are filled in code; it is
        ' re-enabled after the loop.
        mChkLoop = False
        GridView.AddNewRow()

        For i = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Machinelocationcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Arcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Arname"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Artel"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Arfax"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Armobile"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Aremail"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Pdcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Brandcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Pdclass"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Machineno"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Currstatus"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Comments"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' Deletes only the focused row and asks for no confirmation.
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Sets the mode to Add and mChkrundoc to "Y" before generating the number, marking the
    ''' document number as generated rather than typed.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub

    ''' <summary>
    ''' Builds the next document number from the first row of the Docno table, joining the PDdocref
    ''' prefix with RunDigit of PDdocrun plus one. For example, a stored PDdocrun of 41 passes 42 to
    ''' RunDigit, and the result follows the prefix in TxtDocno.
    ''' </summary>
    Private Sub Rundoc()
        Dim mySql As String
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

        ' When myRunDoc is "N" the routine returns before any connection is opened, and TxtDocno
        ' keeps its current text.
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' If the Docno table has no row, TxtDocno is left unchanged.
                TxtDocno.Text = mySqldr.Item("PDdocref") & RunDigit(mySqldr.Item("PDdocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Any non-empty document number is loaded when the box loses focus, including a number
        ' just filled in by Rundoc.
        If TxtDocno.Text.Length > 0 Then ShowPD(TxtDocno.Text)
    End Sub

    Private Sub BtnSeekdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekdoc.Click
        Dim f As New Frm_seekPD
        f.Location = New Point(129, 101)
        ' The seek dialog is modal, so ShowPD runs only after it closes. It receives whatever
        ' myFormParameterStrA holds at that point, which may be a value left by an earlier dialog
        ' if the seek form did not set it.
        f.ShowDialog(Me)
        ShowPD(myFormParameterStrA)
    End Sub
End Class
