' Lets an operator set which forms a user code may open, add, edit, delete, print and design in.
' Each right is a "Y"/"N" cell in a DevExpress grid bound to a DataTable shaped like the
' Permission table. On load it applies the language file, reads the rights of myUserCode for this
' form and closes at once if opening is refused, then fills the grid with blank default rows and
' copies entries from Language\Formlist.ns into the Formlist table. Entering or picking a user
' code loads that user's rows, typing a Formname cell looks up its caption, and saving replaces
' all of the user's Permission rows in one transaction. Each database method builds a new myConn
' (plus myCmd or myAdapter) for the provider in myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL),
' and mChkLoop keeps grid writes made by code from starting a Formlist lookup.
Imports DevExpress.XtraEditors

Public Class Frm_permission
    ''' <summary>
    ''' Open right of the current user on this form, "Y" until CleckPermission finds a Permission
    ''' row; "N" makes the Load handler close the form before any data is loaded.
    ''' </summary>
    Dim mCanopen As String = "Y"
    ''' <summary>
    ''' Add right of the current user; "N" disables the save button and makes AddData return at
    ''' once, which also covers the F2 shortcuts.
    ''' </summary>
    Dim mCanadd As String = "Y"
    ''' <summary>
    ''' Guard for ShowFrmlist: it runs only while this is True. SetTemp, BtnAddAuto and ShowFrmlist
    ''' itself hold it False while they write Formname cells, so the CellValueChanged those writes
    ''' raise does not start another lookup, and each sets it back to True in Finally.
    ''' </summary>
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Prefix shown before every exception message; SetLanguage may replace it from an MSG,ERR
    ''' line.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Save confirmation text, replaceable by an MSG,ADD line.
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    ''' <summary>
    ''' Shown when saving with an empty user code, replaceable by an MSG,WAN line.
    ''' </summary>
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสผู้ใช้โปรดตรวจสอบ !"
    Private Sub Frm_premission_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Language setup runs before the permission check so that an error raised there is already
        ' shown with the localized mErrorMsg.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        CleckPermission()
        ' Only an explicit "N" from the Permission table closes the form; a user with no row keeps
        ' the default "Y".
        If mCanopen = "N" Then
            Me.Close()
            Exit Sub
        End If
        ' ClearText builds the blank grid before the Formlist seeding, so the form is usable even
        ' if the seeding fails and reports an error.
        ClearText()
        AddDataToFormlist()
    End Sub
    Private Function SqlParam(ByVal index As Integer) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@p" & index
    End Function
    Private Sub AddSqlParam(ByVal cmd As Object, ByVal index As Integer, ByVal value As Object)
        Dim prm As Object = cmd.CreateParameter()
        prm.ParameterName = "@p" & index
        If value Is Nothing OrElse IsDBNull(value) Then
            prm.Value = ""
        Else
            prm.Value = value.ToString
        End If
        cmd.Parameters.Add(prm)
    End Sub
    ''' <summary>
    ''' Seeds the Formlist table from Language\Formlist.ns. Each line is "name,TH text,EN text,OT
    ''' text", and a row is inserted only when no Formlist row with that name exists yet. All
    ''' inserts share one transaction that is committed after the last line is read. A line with
    ''' fewer than four fields raises an index error, which is caught and shown, and Commit is then
    ''' not reached.
    ''' </summary>
    Private Sub AddDataToFormlist()
        Select Case myDatabasetype
            Case 0 'ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1 'SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select
        Dim SQL As String = ""
        ' A missing file ends the method before any connection is opened.
        Dim myFile = Application.StartupPath & "\Language\Formlist.ns"
        If System.IO.File.Exists(myFile) = False Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Begin Transaction
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Holds the line already read, so the loop's Nothing test sees the line after the one
            ' being processed.
            Dim mStrLine As String
            Dim mStr() As String
            Dim mFormname As String = ""
            Dim mFormnameTH = ""
            Dim mFormnameEN = ""
            Dim mFormnameOT = ""
            Dim mDup As Boolean = False
            Using objReader As System.IO.StreamReader = System.IO.File.OpenText(myFile)
                ' Reads the first line before the loop; each pass then parses the current line and
                ' reads the next one ahead of the database work.
                mStrLine = objReader.ReadLine
                Do Until mStrLine Is Nothing
                    mStr = Split(mStrLine, ",")
                    ' Example: the line " A , B , C , D " gives Formname "A", FormtextTH "B",
                    ' FormtextEN "C" and FormtextOT "D" after Trim.
                    mFormname = Trim(mStr(0))
                    mFormnameTH = Trim(mStr(1))
                    mFormnameEN = Trim(mStr(2))
                    mFormnameOT = Trim(mStr(3))
                    mStrLine = objReader.ReadLine
                    ' Lines with an empty first field, such as blank lines that still contain
                    ' commas, are skipped without a query.
                    If mFormname.Length > 0 Then
                        SQL = "Select * From Formlist  Where Formname =" & SqlParam(0) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SQL
                            .Parameters.Clear()
                            AddSqlParam(myCmd, 0, mFormname)
                            .Connection = myConn
                            .Transaction = myTr
                            ' Read is called once, so HasRows tells whether any row matches;
                            ' duplicates in the table make no difference.
                            mySqldr = .ExecuteReader
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                mDup = True
                            Else
                                mDup = False
                            End If
                            ' The reader must be closed before the insert below, because the
                            ' connection allows only one open data reader while the same command
                            ' object is reused.
                            mySqldr.Close()
                            If mDup = False Then
                                SQL = "Insert Into Formlist (Formname,FormtextTH,FormtextEN,FormtextOT) "
                                SQL &= "Values (" & SqlParam(0) & ","
                                SQL &= SqlParam(1) & ","
                                SQL &= SqlParam(2) & ","
                                SQL &= SqlParam(3) & ")"
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = SQL
                                    .Parameters.Clear()
                                    AddSqlParam(myCmd, 0, mFormname)
                                    AddSqlParam(myCmd, 1, mFormnameTH)
                                    AddSqlParam(myCmd, 2, mFormnameEN)
                                    AddSqlParam(myCmd, 3, mFormnameOT)
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End With
                    End If
                Loop
            End Using
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            ' The connection is closed without Commit, so no inserts from this run are kept as
            ' committed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Applies Language\&lt;form name&gt;.ns to the controls. The first comma field of each line is
    ''' a tag choosing the helper that handles it: LAB, BTN, CHB, TOT, GRB and TAB go to
    ''' ShowLangText, RBT to ShowLangRadio, CMB to ShowLangCombo, FRM to ShowLangForm, TST and TSP
    ''' to ShowLangToolStrip and GRD to ShowLangGrid. MSG lines instead replace one of the three
    ''' message fields, chosen by the second field. Lines with any other tag are ignored.
    ''' </summary>
    Sub SetLanguage()
        Dim myFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(myFile) = False Then
            Exit Sub
        End If
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(myFile)
            Dim strline As String
            strline = objReader.ReadLine
            Dim str() As String
            Dim txt As String
            Do Until strline Is Nothing
                str = Split(strline, ",")
                txt = Trim(str(0))
                If txt = "LAB" Or txt = "BTN" Or txt = "CHB" Or txt = "TOT" Or txt = "GRB" Or txt = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, str)
                End If
                If txt = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, str)
                End If
                If txt = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, str)
                End If
                If txt = "FRM" Then
                    Call ShowLangForm(Me, str)
                End If
                If txt = "TST" Or txt = "TSP" Then
                    Call ShowLangToolStrip(Me, str)
                End If
                If txt = "GRD" Then
                    Call ShowLangGrid(Me, GridView, str)
                End If
                ' Example: the line "MSG,ERR,..." is passed to ShowLangMSG with key "ERR", and the
                ' result becomes the new mErrorMsg.
                If txt = "MSG" Then
                    If str(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(str(1), str)
                    End If
                    If str(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(str(1), str)
                    End If
                    If str(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(str(1), str)
                    End If
                End If
                strline = objReader.ReadLine
                ' Reading stops at the first blank line. At end of file ReadLine returns Nothing,
                ' which VB Trim turns into "", so this test ends the loop there as well.
                If Trim(strline).Length = 0 Then
                    Exit Do
                End If
            Loop
        End Using
    End Sub
    ''' <summary>
    ''' Reads this user's row for this form from Permission, matched on myUserCode and Me.Name. Only
    ''' the first row is read. Values are upper-cased, so a stored "n" counts as "N". If no row is
    ''' found, both rights keep their "Y" defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0 'ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1 'SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select
        Dim myForm As String = Me.Name
        Dim SQL As String
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SQL = "Select * From Permission Where Usercode=" & SqlParam(0) & " "
            SQL = SQL & "And Formname=" & SqlParam(1)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Parameters.Clear()
                AddSqlParam(myCmd, 0, myUserCode)
                AddSqlParam(myCmd, 1, myForm)
                .Connection = myConn
                mySqldr = .ExecuteReader
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                    mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                    ' Disabling the button only blocks clicks; AddData checks mCanadd again for
                    ' the keyboard paths.
                    If mCanadd = "N" Then ToolStripSave.Enabled = False
                    If mCanopen = "N" Then
                        myConn.Close()
                    End If
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry: empty user code, the standard blank grid from SetTemp, and
    ''' all six "all" boxes checked.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = True
        TxtUsercode.Text = ""
        SetTemp()
        TxtUsercode.Focus()

        ' CheckedChanged fires only when a box actually changes. So a box the user had unchecked
        ' is re-checked here, and its handler rewrites that column to "Y" on every grid row.
        ChkOpenall.Checked = True
        ChkAddall.Checked = True
        ChkEditall.Checked = True
        ChkDeleteall.Checked = True
        ChkPrintall.Checked = True
        ChkDesignall.Checked = True
    End Sub
    ''' <summary>
    ''' Rebinds the grid to a fresh DataTable and fills it with 22 default rows (loop 0 To 21), each
    ''' with an empty Formname and Formtext and "Y" in all six rights. The rows exist only in the
    ''' grid's DataTable until AddData writes them.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 'ACCESS
                myConn = New OleDb.OleDbConnection

            Case 1 'SQLServer
                myConn = New SqlClient.SqlConnection

            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        ' The result of this query supplies the Permission column layout for the DataTable the
        ' grid binds to; any rows stored under the code 'Blank' would be loaded too.
        Dim SQL As String = "Select * From Permission Where Usercode='Blank'"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0 'ACCESS
                    myAdapter = New OleDb.OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(SQL, myConn)

                Case 1 'SQLServer
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(SQL, myConn)

                Case 2 'MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SQL, myConn)

            End Select
            Dim ds = New DataSet()
            ' The connection was opened beforehand, so Fill leaves it open, and it is closed just
            ' below because the rows are added without the database.
            myAdapter.Fill(ds, "Permission")
            GridControl.DataSource = ds.Tables("Permission")
            myConn.Close()
            For i = 0 To 21
                GridView.AddNewRow()
                ' Writing Formname raises CellValueChanged, but mChkLoop is False here, so no
                ' Formlist lookup runs for these blank rows.
                GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), "Y")
            Next
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Form-level keys, which arrive only while KeyPreview is on, meaning the grid does not have
    ''' focus. Enter and Down move to the next control and Up to the previous one. F2 saves, F4
    ''' clears and F9 closes. Ctrl+L opens the language editor for this form unless myVersion is
    ''' "SS".
    ''' </summary>
    Private Sub Frm_premission_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F2 Then 'บันทึกอัตโนมัติ
            ' Runs the same save path as the toolbar button, including the mCanadd check and the
            ' confirmation prompt.
            AddData()
        ElseIf e.KeyCode = Keys.F4 Then 'ยกเลิกอัตโนมัติ
            ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If (myVersion = "SS") Then
            Else
                ' The form name reaches the language dialog through the shared
                ' myFormParameterStrA.
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_premission_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character handled so it is not passed on to the focused control after
        ' KeyDown has already turned Enter into a Tab.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Typing a form name into a Formname cell fills that row's caption from Formlist, unless
    ''' mChkLoop says the value was written by code.
    ''' </summary>
    Private Sub GridView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If e.Column.Name = "Formname" Then
            Dim SeekCode As String = e.Value.ToString
            ShowFrmlist(SeekCode)
        End If
    End Sub
    ''' <summary>
    ''' Opens the form picker modally. The dialog's choice comes back in myFormParameterStrA, and an
    ''' empty string means nothing was chosen. ShowFrmlist fills the focused row first. Setting
    ''' Formname afterwards raises CellValueChanged, which may run the lookup again with the same
    ''' name.
    ''' </summary>
    Private Sub RpFormseek_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpFormseek.ButtonClick
        Dim frm As New Frm_seekformlist
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        ShowFrmlist(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then
            GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Looks up SeekCode in Formlist and writes the stored name and the caption for myLanguage into
    ''' the focused row. Only "TH", "EN" and "OT" choose a caption column; any other language leaves
    ''' Formtext as it is. If no row matches, the grid is not changed.
    ''' </summary>
    Private Sub ShowFrmlist(ByVal SeekCode As String)
        If mChkLoop = False Then Exit Sub
        ' Cleared before the grid writes below, because writing Formname would otherwise raise
        ' CellValueChanged and call this method again.
        mChkLoop = False
        Select Case myDatabasetype
            Case 0 'ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1 'SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select
        Dim SQL As String = ""
        Try
            ' Exit Sub inside the Try still runs the Finally block, so mChkLoop is restored even
            ' for an empty code.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SQL = "Select * From Formlist  Where Formname =" & SqlParam(0) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Parameters.Clear()
                AddSqlParam(myCmd, 0, SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
                Call mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ' The name is written back from the table, so the cell then shows it as stored
                    ' in Formlist.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), mySqldr.Item("Formname"))
                    If myLanguage = "TH" Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), mySqldr.Item("FormtextTH"))
                    End If
                    If myLanguage = "EN" Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), mySqldr.Item("FormtextEN"))
                    End If
                    If myLanguage = "OT" Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), mySqldr.Item("FormtextOT"))
                    End If
                End If
                mySqldr.Close()
                myConn.Close()
            End With
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub

    Private Sub GridView_GotFocus(sender As Object, e As System.EventArgs) Handles GridView.GotFocus
        ' With KeyPreview off, Enter and the arrow keys reach the grid for in-cell navigation
        ' instead of being turned into Tab by the form handler; GridControl_KeyDown then provides
        ' the save, clear and close keys.
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(sender As Object, e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Grid-side shortcuts, used while the form handler is off: F2 saves, F6 clears and F9 closes.
    ''' </summary>
    Private Sub GridControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl.KeyDown
        If e.KeyCode = Keys.F2 Then 'บันทึกอัตโนมัติ
            AddData()
        ElseIf e.KeyCode = Keys.F6 Then 'ยกเลิกอัตโนมัติ
            ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Appends one row with an empty Formname and all rights "Y". The second AddNewRow moves focus
    ''' off the row just filled, and the extra new row it creates is deleted at once, so only the
    ''' filled row remains.
    ''' </summary>
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), "Y")
        GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), "Y")
        GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), "Y")
        GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), "Y")
        GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), "Y")
        GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), "Y")
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub BtnRemoveItem_Click(sender As Object, e As EventArgs) Handles BtnRemoveItem.Click
        ' Removes the row from the grid only; the database changes on the next save, which
        ' rewrites all rows of the user.
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub
    Private Sub BtnSeek_Click(sender As Object, e As EventArgs) Handles BtnSeek.Click
        ' The chosen user code comes back in myFormParameterStrA; an empty result makes
        ' ShowPremission return without loading anything.
        Dim frm As New Frm_seekusercode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        ShowPremission(myFormParameterStrA)
    End Sub


    ''' <summary>
    ''' Leaving the box with a non-blank code loads that user. The untrimmed text is passed on as
    ''' typed.
    ''' </summary>
    Private Sub TxtUsercode_Leave(sender As Object, e As System.EventArgs) Handles TxtUsercode.Leave
        If Trim(TxtUsercode.Text).Length > 0 Then
            ShowPremission(TxtUsercode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Loads the rights of SeekCode into the grid. If Permission has rows for it, the grid is
    ''' emptied and refilled with them, and the stored Usercode is copied back to the text box.
    ''' Otherwise Personcode is checked: a known person gets the 22 default rows from SetTemp, and
    ''' an unknown code leaves the grid unchanged.
    ''' </summary>
    Private Sub ShowPremission(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0 'ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1 'SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select

        Dim SQL As String = ""
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SQL = "Select * From Permission Where Usercode=" & SqlParam(0) & " "
            Select Case myDatabasetype
                Case 0 'ACCESS
                    myAdapter = New OleDb.OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(SQL, myConn)

                Case 1 'SQLServer
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(SQL, myConn)

                Case 2 'MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SQL, myConn)

            End Select
            ' The adapter's own SelectCommand takes the parameter, since Fill executes that
            ' command rather than myCmd.
            AddSqlParam(myAdapter.SelectCommand, 0, SeekCode)
            Dim ds = New DataSet()
            myAdapter.Fill(ds, "Premission")
            Dim mtable As DataTable
            mtable = ds.Tables("Premission")

            If mtable.Rows.Count > 0 Then
                ' The rows are added to the DataTable the grid is already bound to, so the old
                ' rows are deleted first.
                SetBlank()
                For i = 0 To mtable.Rows.Count - 1
                    GridView.AddNewRow()
                    ' Writing Formname raises CellValueChanged, so while mChkLoop is True a
                    ' Formlist lookup may run for each row. The Formtext from the Permission row
                    ' is written on the next line and replaces the caption that lookup set.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), mtable.Rows(i)("Formname"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), mtable.Rows(i)("Formtext"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), mtable.Rows(i)("Canopen"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), mtable.Rows(i)("Canadd"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), mtable.Rows(i)("Canedit"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), mtable.Rows(i)("Candelete"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), mtable.Rows(i)("Canprint"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), mtable.Rows(i)("Candesign"))
                Next
                ' Row 0 supplies the code as stored, which may differ in case or spacing from the
                ' text the user typed.
                TxtUsercode.Text = mtable.Rows(0)("Usercode").ToString
                GridView.MoveFirst()
                myConn.Close()
            Else
                SQL = "Select * From Personcode  Where Personcode =" & SqlParam(0) & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SQL
                    .Parameters.Clear()
                    AddSqlParam(myCmd, 0, SeekCode)
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                    Call mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The person code is written to the box before SetTemp rebuilds the grid,
                        ' so the new user starts with default rights that a save will insert.
                        TxtUsercode.Text = mySqldr.Item("Personcode")
                        mySqldr.Close()
                        myConn.Close()
                        SetTemp()
                    End If
                    myConn.Close()

                End With
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Calls DeleteRow on the focused row as many times as there were rows when the loop started,
    ''' because a VB For bound is evaluated only once.
    ''' </summary>
    Private Sub SetBlank()
        For i = 0 To GridView.RowCount - 1
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
    End Sub
    Private Sub ToolStripsave_Click(sender As Object, e As EventArgs) Handles ToolStripSave.Click
        AddData()
    End Sub
    ''' <summary>
    ''' Saves the grid as the complete rights list of the user code in the text box. After
    ''' confirmation it opens a transaction. If the user has no rows yet, it inserts each grid row
    ''' with a non-empty Formname; otherwise it first deletes all of the user's rows and then
    ''' inserts the same way. Example: 22 rows with three named forms give three inserts. Any error
    ''' rolls the whole save back, so a failed insert also restores the deleted rows.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        Select Case myDatabasetype
            Case 0 'ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1 'SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select
        Dim SQL As String = ""
        ' Moving focus into the grid and then out to the text box makes the grid close an open
        ' cell editor, so a value still being typed is in the row before it is read.
        GridView.Focus()
        TxtUsercode.Focus()
        If TxtUsercode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Try
            If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Cursor.Current = Cursors.WaitCursor
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                'Begin Transaction
                myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                SQL = "Select * From Permission Where Usercode=" & SqlParam(0)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SQL
                    .Parameters.Clear()
                    AddSqlParam(myCmd, 0, TxtUsercode.Text)
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                    Call mySqldr.Read()
                    ' HasRows only chooses between inserting directly and deleting first; both
                    ' paths write the same rows.
                    If mySqldr.HasRows = False Then
                        ' Closed before the inserts, because the connection allows only one open
                        ' reader.
                        mySqldr.Close()
                        GridView.MoveFirst()
                        For i = 0 To GridView.RowCount - 1
                            ' A DBNull cell gives "" from ToString, so unnamed rows, including
                            ' untouched default rows, are skipped.
                            If GridView.GetFocusedRowCellValue("Formname").ToString.Length > 0 Then
                                SQL = "Insert Into Permission (Usercode,Formname,Formtext,Canopen,"
                                SQL &= "Canadd,Canedit,Candelete,Canprint,Candesign)"
                                SQL &= " Values (" & SqlParam(0) & ","
                                SQL &= SqlParam(1) & ","
                                SQL &= SqlParam(2) & ","
                                SQL &= SqlParam(3) & ","
                                SQL &= SqlParam(4) & ","
                                SQL &= SqlParam(5) & ","
                                SQL &= SqlParam(6) & ","
                                SQL &= SqlParam(7) & ","
                                SQL &= SqlParam(8) & ") "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = SQL
                                    .Parameters.Clear()
                                    AddSqlParam(myCmd, 0, TxtUsercode.Text)
                                    AddSqlParam(myCmd, 1, GridView.GetFocusedRowCellValue("Formname"))
                                    AddSqlParam(myCmd, 2, GridView.GetFocusedRowCellValue("Formtext"))
                                    AddSqlParam(myCmd, 3, GridView.GetFocusedRowCellValue("Canopen"))
                                    AddSqlParam(myCmd, 4, GridView.GetFocusedRowCellValue("Canadd"))
                                    AddSqlParam(myCmd, 5, GridView.GetFocusedRowCellValue("Canedit"))
                                    AddSqlParam(myCmd, 6, GridView.GetFocusedRowCellValue("Candelete"))
                                    AddSqlParam(myCmd, 7, GridView.GetFocusedRowCellValue("Canprint"))
                                    AddSqlParam(myCmd, 8, GridView.GetFocusedRowCellValue("Candesign"))
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            End If
                            ' Rows are read through the focused-row API, so each save walks the
                            ' grid from MoveFirst and advances focus once per row.
                            GridView.MoveNext()
                        Next
                        myTr.Commit()

                        GridView.MoveFirst()
                        mySqldr.Close()
                    Else
                        mySqldr.Close()

                        ' Removing every existing row first means forms deleted from the grid also
                        ' disappear from the table.
                        SQL = "Delete From Permission Where Usercode=" & SqlParam(0)
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SQL
                            .Parameters.Clear()
                            AddSqlParam(myCmd, 0, TxtUsercode.Text)
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        GridView.MoveFirst()

                        For i = 0 To GridView.RowCount - 1
                            If GridView.GetFocusedRowCellValue("Formname").ToString.Length > 0 Then
                                SQL = "Insert Into Permission (Usercode,Formname,Formtext,Canopen,"
                                SQL &= "Canadd,Canedit,Candelete,Canprint,Candesign)"
                                SQL &= " Values (" & SqlParam(0) & ","
                                SQL &= SqlParam(1) & ","
                                SQL &= SqlParam(2) & ","
                                SQL &= SqlParam(3) & ","
                                SQL &= SqlParam(4) & ","
                                SQL &= SqlParam(5) & ","
                                SQL &= SqlParam(6) & ","
                                SQL &= SqlParam(7) & ","
                                SQL &= SqlParam(8) & ") "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = SQL
                                    .Parameters.Clear()
                                    AddSqlParam(myCmd, 0, TxtUsercode.Text)
                                    AddSqlParam(myCmd, 1, GridView.GetFocusedRowCellValue("Formname"))
                                    AddSqlParam(myCmd, 2, GridView.GetFocusedRowCellValue("Formtext"))
                                    AddSqlParam(myCmd, 3, GridView.GetFocusedRowCellValue("Canopen"))
                                    AddSqlParam(myCmd, 4, GridView.GetFocusedRowCellValue("Canadd"))
                                    AddSqlParam(myCmd, 5, GridView.GetFocusedRowCellValue("Canedit"))
                                    AddSqlParam(myCmd, 6, GridView.GetFocusedRowCellValue("Candelete"))
                                    AddSqlParam(myCmd, 7, GridView.GetFocusedRowCellValue("Canprint"))
                                    AddSqlParam(myCmd, 8, GridView.GetFocusedRowCellValue("Candesign"))
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            End If
                            GridView.MoveNext()
                        Next
                        myTr.Commit()
                        GridView.MoveFirst()

                        mySqldr.Close()

                    End If
                    ' myClearText decides whether the form resets to a blank entry after each
                    ' successful save.
                    If myClearText = "Y" Then
                        ClearText()
                    End If
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback is attempted but its own errors are ignored, for example when the
            ' transaction was never opened or was already committed.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path, including a "No" answer, so the connection is closed and the
            ' wait cursor cleared.
            myConn.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the grid contents with one row per Formlist entry, ordered by Formname, showing the
    ''' caption for myLanguage and "Y" for every right. The grid is rebound to a new DataTable from
    ''' a query on the code 'BLANK', and mChkLoop stays False so the Formname writes do not trigger
    ''' lookups.
    ''' </summary>
    Private Sub BtnAddAuto_Click(sender As Object, e As EventArgs) Handles BtnAddAuto.Click
        Select Case myDatabasetype
            Case 0 'ACCESS
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand

            Case 1 'SQLServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand

            Case 2 'MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select
        Dim i As Integer = 0
        mChkLoop = False
        Dim SQL As String
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            SQL = "Select * From Permission Where Usercode='BLANK' "
            Select Case myDatabasetype
                Case 0 'ACCESS
                    myAdapter = New OleDb.OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(SQL, myConn)

                Case 1 'SQLServer
                    myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(SQL, myConn)

                Case 2 'MySql
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(SQL, myConn)

            End Select
            Dim ds = New DataSet()
            ' Fill leaves the already open connection open, so the reader below can use it.
            myAdapter.Fill(ds, "Permission")
            GridControl.DataSource = ds.Tables("Permission")
            SQL = "Select * From Formlist Order By Formname"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            Do While mySqldr.Read
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), mySqldr.Item("Formname"))
                If myLanguage = "TH" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), mySqldr.Item("FormtextTH"))
                End If
                If myLanguage = "EN" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), mySqldr.Item("FormtextEN"))
                End If
                If myLanguage = "OT" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Formtext"), mySqldr.Item("FormtextOT"))
                End If
                GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), "Y")
                GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), "Y")
            Loop
            mySqldr.Close()
            myConn.Close()
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' Sets the Canopen cell to "Y" or "N" on every row by walking focus from the first row, then
    ''' returns focus to the top. The rows are only changed in the grid and are stored on the next
    ''' save.
    ''' </summary>
    Private Sub ChkOpenall_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOpenall.CheckedChanged
        GridView.MoveFirst()
        If ChkOpenall.Checked = True Then
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), "Y")
                GridView.MoveNext()
            Next
        Else
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), "N")
                GridView.MoveNext()
            Next
        End If
        GridView.MoveFirst()
    End Sub


    ''' <summary>
    ''' Same walk as ChkOpenall, applied to Canadd.
    ''' </summary>
    Private Sub ChkAddall_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAddall.CheckedChanged
        GridView.MoveFirst()
        If ChkAddall.Checked = True Then
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), "Y")
                GridView.MoveNext()
            Next
        Else
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), "N")
                GridView.MoveNext()
            Next
        End If
        GridView.MoveFirst()
    End Sub

    ''' <summary>
    ''' Same walk applied to Canedit; the box state alone decides the value, so the column's earlier
    ''' per-row values are overwritten.
    ''' </summary>
    Private Sub ChkEditall_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEditall.CheckedChanged
        GridView.MoveFirst()
        If ChkEditall.Checked = True Then
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), "Y")
                GridView.MoveNext()
            Next
        Else
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), "N")
                GridView.MoveNext()
            Next
        End If
        GridView.MoveFirst()
    End Sub

    ''' <summary>
    ''' Same walk applied to Candelete.
    ''' </summary>
    Private Sub ChkDeleteall_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDeleteall.CheckedChanged
        GridView.MoveFirst()
        If ChkDeleteall.Checked = True Then
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), "Y")
                GridView.MoveNext()
            Next
        Else
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), "N")
                GridView.MoveNext()
            Next
        End If
        GridView.MoveFirst()
    End Sub

    ''' <summary>
    ''' Same walk applied to Canprint.
    ''' </summary>
    Private Sub ChkPrintall_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPrintall.CheckedChanged
        GridView.MoveFirst()
        If ChkPrintall.Checked = True Then
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), "Y")
                GridView.MoveNext()
            Next
        Else
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), "N")
                GridView.MoveNext()
            Next
        End If
        GridView.MoveFirst()
    End Sub

    ''' <summary>
    ''' Same walk applied to Candesign; ClearText's checking of all six boxes can trigger this and
    ''' the other five handlers.
    ''' </summary>
    Private Sub ChkDesignall_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDesignall.CheckedChanged
        GridView.MoveFirst()
        If ChkDesignall.Checked = True Then
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), "Y")
                GridView.MoveNext()
            Next
        Else
            For i = 0 To GridView.RowCount - 1
                GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), "N")
                GridView.MoveNext()
            Next
        End If
        GridView.MoveFirst()
    End Sub
End Class
