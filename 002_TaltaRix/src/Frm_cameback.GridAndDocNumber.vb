' Sets up the detail grid of a "came back" document and handles keys, numbering and lookups for
' it. SetTemp binds the grid to the Camebackdetail columns and adds 14 blank rows. The grid's key
' handler turns Enter and arrow keys into tab moves and sends function keys to the form's save,
' delete, clear, print, close and mode routines. Rundoc builds the next document number from the
' Docno counter table. Entering a number or picking one from the lookup dialog loads that document
' through ShowCameback. The methods reuse the shared myConn, myAdapter, myCmd and mySqldr fields,
' and dialogs hand back values through myFormParameterStrA.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fetches only rows whose Docno is the literal 'Blank', so the grid gets the table's column
    ''' layout. It then appends 14 placeholder rows numbered "1" to "14", with numeric columns set
    ''' to 0 and text columns set to empty strings.
    ''' </summary>
    Private Sub SetTemp()
        Dim SetSql As String
        Dim I As Integer
        Dim Da As DataSet

        ' If myDatabasetype is not 0, 1 or 2, no new object is created and myConn stays whatever
        ' it already held.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        SetSql = ""
        SetSql = "Select * From Camebackdetail Where Docno='Blank'"
        Try
            With myConn
                ' In ADO.NET, ConnectionString can only be set on a closed connection, so an open
                ' one is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(SetSql, myConn)
                    End With
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(SetSql, myConn)
                    End With
                Case 2
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(SetSql, myConn)
                    End With
            End Select
            Da = New DataSet
            ' The table name given here must match the one read on the next line, or DataSource
            ' gets Nothing.
            myAdapter.Fill(Da, "Camebackdetail")
            GridControl.DataSource = Da.Tables("Camebackdetail")
            ' The rows added below go into the in-memory DataTable, so the connection is not
            ' needed after the fill.
            myConn.Close()
            For I = 1 To 14
                ' AddNewRow focuses the new row, which is why each SetFocusedRowCellValue below
                ' writes into it.
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(I))
                GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            Next
            ' Returns focus to row 1 after the loop leaves it on row 14.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' Turns off form-level key preview while the grid has focus, so keys reach
        ' GridView_KeyDown. Leaving the grid turns it back on.
        Me.KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        ' Down and Up are marked Handled so the grid does not also move rows, and they become Tab
        ' and Shift+Tab instead. Enter is not marked Handled.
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
            Me.Text = SwitchMode(Me.Text)
        ElseIf (e.Control And e.KeyCode = Keys.L) Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myForm As New Frm_language
                myForm.Location = New Point(129, 101)
                myForm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' Puts the form in Add mode and sets mChkrundoc to "Y" before filling in the number.
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub
    ''' <summary>
    ''' Reads only the first row of Docno. The new number is Camebackdocref followed by RunDigit of
    ''' the stored run plus one, so a stored run of 41 passes 42. The counter is not written back
    ''' here.
    ''' </summary>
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
        Dim SetSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SetSql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SetSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' The result of Read is ignored. HasRows decides the outcome, and with no rows
            ' TxtDocno is left unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("Camebackdocref") & RunDigit(CInt(mySqldr.Item("Camebackdocrun") + 1))
                myConn.Close()
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Any non-empty text triggers a load, including a number just produced by Rundoc.
        If TxtDocno.Text.Length > 0 Then ShowCameback(TxtDocno.Text)
    End Sub
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim mysel As New Frm_seekcameback
        mysel.Location = New Point(129, 101)
        mysel.ShowDialog(Me)
        ' The lookup returns its choice through myFormParameterStrA. The trimmed length decides
        ' whether to load, but the untrimmed value is what gets passed on.
        If Trim(myFormParameterStrA).Length > 0 Then ShowCameback(myFormParameterStrA)
    End Sub
End Class
