' Handles the calling form's access rights, keyboard shortcuts, the grid of call detail lines and
' the lookup of document numbers. Each database routine picks an OleDb, SqlClient or MySQL object
' from myDatabasetype and opens it with myStrConn. It shares myConn, myCmd, myAdapter and mySqldr
' with the rest of the class and closes the connection before returning. ClearText resets the
' header fields and calls SetTemp, which rebinds the grid to Callingdetail and adds 21 blank rows.
' During that refill mChkLoop is held False, so the JobNo change handler does not call ShowJob. A
' document number comes from Rundoc, which proposes the next number from the Docno table, or from
' typing or searching, and is then handed to ShowCalling.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraCharts

Imports MySql.Data

Partial Public Class Frm_calling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads this user's Permission row for this form, matched on myUserCode and Me.Name, and
    ''' disables the toolbar buttons whose flag is "N".
    ''' </summary>
    Private Sub CleckPermission()
        'üç€¥èÒẃµÔ¨Ô¸Í
        Select Case myDatabasetype
            ' Provider choice is 0 for OleDb, 1 for SqlClient and 2 for MySQL; any other value
            ' leaves myConn and myCmd as they already were.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
            Case Else

        End Select


        Dim mySql As String = ""
        Dim mFormname As String = Me.Name
        Dim mUsercodeParam As String = "@Usercode"
        Dim mFormnameParam As String = "@Formname"
        ' OleDb binds "?" markers by position, not by name, so the two AddWithValue calls below
        ' must stay in the order Usercode then Formname for the OleDb case to match the SQL.
        If myDatabasetype = 0 Then
            mUsercodeParam = "?"
            mFormnameParam = "?"
        End If

        Try
            With myConn
                ' The connection is closed first because ADO.NET does not allow ConnectionString
                ' to be changed on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            mySql = "Select * From Permission Where Usercode=" & mUsercodeParam & " "
            mySql = mySql & "And Formname=" & mFormnameParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read, so if several permission rows match, the later
            ' ones are ignored.
            mySqldr.Read()

            If mySqldr.HasRows = True Then


                ' Flags are uppercased, so "n" also counts; only the exact value "N" disables a
                ' button, and empty, DBNull or any other value leaves it enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save stays enabled if either adding or editing is allowed; for example Canadd
                ' "Y" with Canedit "N" still allows saving.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False

                If mCanopen = "N" Then myConn.Close()

            End If
            myConn.Close()
        Catch ex As Exception
            ' On any failure the toolbar buttons keep whatever enabled state they already had.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' The form receives these keys only while KeyPreview is True, and the grid's focus handlers
    ''' turn it off so keys typed in the grid are not rewritten. Enter and Down move to the next
    ''' control, Up moves back with Shift+Tab.
    ''' </summary>
    Private Sub Frm_calling_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            ' Function keys map to the toolbar actions; F5 and F6 both call PrintData, with "P"
            ' and "D" respectively.
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData("P")
            If e.KeyCode = Keys.F6 Then PrintData("D")
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            ' Ctrl+L opens the language form unless myVersion is "SS", passing this form's name
            ' through the shared myFormParameterStrA.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim oForm As New Frm_language With {.Location = New Point(129, 101)}
                    oForm.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swallows the Enter character, so after KeyDown has turned Enter into Tab the key press
    ''' itself does not reach the newly focused control.
    ''' </summary>
    Private Sub Frm_calling_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form back into Add mode with a fresh header (current date, current time, logged-in
    ''' user) and a freshly built blank grid.
    ''' </summary>
    Private Sub ClearText()
        'üç€¥èí¹ẃÁ¤èÕÙ
        Me.Text = SetMode(mFormtext, "Add")
        ' Held False while SetTemp refills the grid, so the blank JobNo values written there do
        ' not trigger ShowJob.
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = DateTime.Now
        TxtTimes.Text = Timenow()
        TxtPersoncode.Text = myUserCode
        TxtPersonname.Text = myUserName
        SetTemp()

        ' "N" marks the number as not generated; BtnAutorun sets "Y" before calling Rundoc.
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True

    End Sub

    ''' <summary>
    ''' Rebinds the grid to a new DataSet built from Callingdetail, then adds blank editable rows to
    ''' it.
    ''' </summary>
    Private Sub SetTemp()
        '===============
        'SetTemp
        '===============
        Dim mySqlstring As String

        Dim ds As DataSet
        Dim I As Integer
        '===============================================
        '           ¼ÙÒ¹¤ÇÒÁÊÒÁÒÃ¶¹Òí¢éÒÁÙÅ
        'SQL         =>  ÃÒÂÅÐàÍÕÂ´¢Í§µÒÃÒ§
        'DataAdapter =>  Êè§¼èÒ¹ÃÒÂÅÐàÍÕÂ´àËÅèÒ¹Ñé¹
        'DataSet     =>  ·èÒáÅ¡à»ÅÕèÂ¹¢éÍÁÙÅäÁèä´é ¨Ğä»ãËé¼Ùé¾Ñ²¹ÒµèÍà¾ÔèÁàµÔÁ¹Ğ¤é¹ºÒ¨ÐµéÍ§»Ó ClearFields¡èÍ¹¡ÒÃáÊ´§¼Å·Ø¡¤ÃÑé§
        '===============================================
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
            Case Else
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Only rows whose Docno is the literal 'Blank' are selected, so the grid gets the
            ' table's columns without loading other documents' lines.
            mySqlstring = "Select * From Callingdetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlstring, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlstring, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySqlstring, myConn)
                Case Else
            End Select
            ds = New DataSet
            myAdapter.Fill(ds, "Callingdetail")

            ' Assigning a new DataSource replaces the previous binding, so any lines that were in
            ' the grid are dropped.
            Me.GridControl.DataSource = ds.Tables("Callingdetail")

            ' AddNewRow focuses the new row, so each SetFocusedRowCellValue writes into that row;
            ' the 14 columns are looked up by name.
            For I = 1 To 21
                Me.GridView.AddNewRow()
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Machinelocationcode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("JobNo"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arcode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arname"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Artel"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arfax"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Armobile"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Aremail"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Pdcode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Brandcode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Pdclass"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Machineno"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Currstatus"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Callresult"), "")
            Next
            ' Returns focus to the first row so entry starts at the top of the grid.
            Me.GridView.MoveFirst()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Reacts only while mChkLoop is True and only for the column named "JobNo"; a value that trims
    ''' to "-", such as " - ", is not looked up.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If mChkLoop Then
            Dim mValue As String
            If e.Column.Name = "JobNo" Then
                mValue = e.Value
                If Trim(mValue) <> "-" Then
                    ShowJob(mValue)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns form-level key handling off while the grid has focus, so Enter and the arrow keys are
    ''' handled by the grid itself.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Adds a row with mChkLoop held False, so blanking JobNo here does not call ShowJob.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        mChkLoop = False
        Me.GridView.AddNewRow()
        ' The For bound is read once at the start, so rows added inside the loop do not lengthen
        ' it. Each pass blanks the focused row's 14 columns, then adds a row and deletes whichever
        ' row is focused after that.
        For I As Integer = 1 To Me.GridView.RowCount
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Machinelocationcode"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("JobNo"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arcode"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arname"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Artel"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arfax"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Armobile"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Aremail"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Pdcode"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Brandcode"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Pdclass"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Machineno"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Currstatus"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Callresult"), "")

            Me.GridView.AddNewRow()
            Me.GridView.DeleteRow(Me.GridView.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Deletes the focused row straight away, with no confirmation.
    ''' </summary>
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        Me.GridView.DeleteRow(Me.GridView.FocusedRowHandle)
    End Sub


    ''' <summary>
    ''' Switches to Add mode and marks the number as generated before Rundoc proposes it.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Call Rundoc()
    End Sub

    ''' <summary>
    ''' Proposes the next calling document number from the first row of the Docno table and puts it
    ''' in TxtDocno.
    ''' </summary>
    Private Sub Rundoc()
        '================
        'Rundoc Calling 
        '================
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
            Case Else
        End Select
        Dim mySql As String


        ' When myRunDoc is "N", numbering is turned off; the check comes before any connection is
        ' opened.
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


                ' For example, Calldocref "CL" with Calldocrun 41 gives "CL" followed by
                ' RunDigit(42). The counter is not written back here, so pressing Autorun twice
                ' proposes the same number.
                TxtDocno.Text = mySqldr.Item("Calldocref") & RunDigit(mySqldr.Item("Calldocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Loads the document whose number was typed or proposed; leaving the box empty loads nothing.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            ShowCalling(TxtDocno.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the search form modally, then loads whatever number myFormParameterStrA holds once the
    ''' dialog closes.
    ''' </summary>
    Private Sub BtnSeekdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekdoc.Click
        Dim obj As New Frm_seekcalling With {.Location = New Point(129, 101)}
        obj.ShowDialog(Me)
        ShowCalling((myFormParameterStrA))
    End Sub

End Class
