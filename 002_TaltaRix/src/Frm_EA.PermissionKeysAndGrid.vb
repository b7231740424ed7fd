' Loads the signed-in user's permission row for this form and disables toolbar buttons to match.
' It also maps keys to save, delete, clear, print and close actions, and keeps the EA detail grid
' and document number filled. Every database method rebuilds the shared myConn, myCmd and mySqldr
' (or myAdapter) for the provider picked by myDatabasetype: 0 is OleDb, 1 is SqlClient and 2 is
' MySQL. It then opens myConn, reads, and closes it. ClearText resets the header and calls SetTemp
' to rebuild blank grid rows. Meanwhile mChkLoop is False, so GridView_CellValueChanged ignores
' those filled-in values until ClearText sets it back to True.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form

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
        Dim SQL As String = ""
        Dim mFormname As String
        mFormname = Me.Name
        Dim mUserParam As String = "@Usercode"
        Dim mFormParam As String = "@Formname"
        ' OleDb takes positional "?" markers rather than named ones. The values are therefore
        ' bound by the order of the AddWithValue calls below, so Usercode must stay first and
        ' Formname second.
        If myDatabasetype = 0 Then
            mUserParam = "?"
            mFormParam = "?"
        End If
        Try
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            SQL = "Select * From Permission Where Usercode=" & mUserParam & " "
            SQL = SQL & "And Formname=" & mFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If several Permission rows match the same user
            ' and form, the rest are ignored.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Each flag is upper-cased, so a stored "n" counts as "N". Any other value,
                ' including an empty one, leaves its button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays on if either right is granted. For example, Canadd "Y" with Canedit
                ' "n" keeps ToolStripSave enabled; only "N"/"N" disables it.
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
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_EA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' These keys reach the form only while KeyPreview is True. GridView_GotFocus turns it off,
        ' so Enter and the arrows keep their normal meaning inside the grid.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' "+{Tab}" is Shift+Tab, which moves focus to the previous control.
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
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
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mF As New Frm_language
                mF.Location = New Point(129, 101) : mF.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_EA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab. Marking the Return character as handled
        ' stops the focused control from also processing it.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' mChkLoop is held False until the end of this method. That way the cell values SetTemp
        ' writes do not trigger JobNo lookups in GridView_CellValueChanged.
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()
        TxtPersoncode.Text = myUserCode
        TxtPersonname.Text = myUserName
        SetTemp()
        ' "N" marks the document number as typed by hand; BtnAutorun_Click sets it to "Y" when the
        ' number is generated.
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
    Private Sub SetTemp()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Try
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            Dim SQL As String
            ' Filling from this query gives the grid the EAdetail columns. Any rows whose Docno is
            ' 'Blank' would also be loaded.
            SQL = "Select * From EAdetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(SQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(SQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(SQL, myConn)
            End Select
            Dim mDset As New DataSet
            myAdapter.Fill(mDset, "EAdetail")
            GridControl.DataSource = mDset.Tables("EAdetail")
            ' Adds 21 new rows. Each is focused by AddNewRow and then given empty strings in the
            ' listed columns, so the cells start as "" rather than null.
            For I As Integer = 1 To 21
                With GridView
                    .AddNewRow()
                    .SetFocusedRowCellValue(GridView.Columns("Machinelocationcode"), "")
                    .SetFocusedRowCellValue(GridView.Columns("JobNo"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Arcode"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Arname"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Artel"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Arfax"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Armobile"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Aremail"), "")

                    .SetFocusedRowCellValue(GridView.Columns("Pdcode"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Brandcode"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Pdclass"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Machineno"), "")

                    .SetFocusedRowCellValue(GridView.Columns("Currstatus"), "")
                    .SetFocusedRowCellValue(GridView.Columns("Comments"), "")

                End With
            Next
            ' Focus returns to the first row so entry starts at the top of the grid.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        ' Skips lookups while rows are being filled by code (ClearText, SetTemp,
        ' BtnAddItem_Click).
        If mChkLoop = False Then Exit Sub
        ' The check uses the column's Name, not its FieldName. A job number of "-", even with
        ' spaces around it, is treated as no job and not looked up.
        If e.Column.Name = "JobNo" Then
            Dim mJobno As String = CStr(e.Value)
            If Trim(mJobno) <> "-" Then
                ShowJob(mJobno)
            End If
        End If
    End Sub

    Private Sub GridView_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' Turns off form-level key handling while the grid has focus so the grid receives Enter
        ' and arrow keys itself. GridView_LostFocus restores it.
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' Stops CellValueChanged from calling ShowJob while the blank values below are written.
        mChkLoop = False
        GridView.AddNewRow()
        ' VB evaluates the For bound once, so this uses the row count taken after the first
        ' AddNewRow. Each pass blanks the focused row, adds another new row and deletes whichever
        ' row is then focused.
        For I As Integer = 1 To GridView.RowCount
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
        ' Removes the focused row only; the database is not touched here.
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub
    Private Sub Rundoc()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim SQL As String
        ' When myRunDoc is "N", numbering is off and the method returns before opening a
        ' connection. TxtDocno keeps its current text.
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            SQL = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first Docno row is used. If the table is empty, TxtDocno is left unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The number is the stored EAdocref prefix plus RunDigit of the next counter
                ' value. For example, EAdocrun 41 gives RunDigit(42) after the prefix. The counter
                ' itself is not updated here.
                TxtDocno.Text = mySqldr.Item("EAdocref") & RunDigit(mySqldr.Item("EAdocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close() : Exit Sub
        End Try
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' An empty box loads nothing. Any other text, typed or generated by Rundoc, is passed to
        ' ShowEA when focus leaves the box.
        If Me.TxtDocno.Text.Length > 0 Then
            ShowEA(Me.TxtDocno.Text)
        End If
    End Sub

    Private Sub BtnSeekdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekdoc.Click
        Dim mF As New Frm_seekEA
        ' The seek form is modal, so ShowEA runs only after it closes. It uses whatever value the
        ' seek form left in myFormParameterStrA.
        mF.Location = New Point(129, 101) : mF.ShowDialog(Me)
        Call ShowEA(myFormParameterStrA)
    End Sub

End Class
