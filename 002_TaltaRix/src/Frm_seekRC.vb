Imports System.Windows.Forms
Public Class Frm_seekRC
    ''' <summary>
    ''' Default prefix for every database error message box on this form; a language file line of
    ''' the form "MSG,ERR,..." replaces it in SetLanguage.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekRC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Clears the shared result slot, so it holds a Docno only after a grid row is
        ' double-clicked.
        myFormParameterStrA = ""
        ' With auto-search on, the search runs at once using the state ClearText just set: the
        ' date option with both dates set to today.
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Reads the form's language file line by line and passes each line to the helper for that
    ''' control kind, relabelling the form at run time.
    ''' </summary>
    Sub SetLanguage()
        Dim pathFileName As String, aryTextFile() As String
        Dim objReader As System.IO.StreamReader
        Dim myLine As String, myMemo As String
        Dim tmpstr() As String
        ' The file is <startup folder>\Language\<form name>.ns; if it is missing, the designer
        ' texts stay as they are.
        pathFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(pathFileName) Then
            Exit Sub
        End If
        objReader = System.IO.File.OpenText(pathFileName)

        Try
            myLine = objReader.ReadLine
            While Not myLine Is Nothing
                ' Each line is comma-separated, and its first field is a tag (LAB, BTN, GRD, MSG
                ' and so on) that picks the helper; lines with unknown tags are skipped.
                tmpstr = Split(myLine, ",")
                myMemo = Trim(tmpstr(0))
                If myMemo = "LAB" Or myMemo = "BTN" Or myMemo = "CHB" Or myMemo = "TOT" Or myMemo = "GRB" Or myMemo = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, tmpstr)
                End If
                If myMemo = "RBT" Then ShowLangRadio(Me, TabControl, tmpstr)
                If myMemo = "CMB" Then ShowLangCombo(Me, TabControl, tmpstr)
                If myMemo = "FRM" Then ShowLangForm(Me, tmpstr)
                If myMemo = "TST" Or myMemo = "TSP" Then ShowLangToolStrip(Me, tmpstr)
                ' GRD lines relabel the header grid and GRDD lines the detail grid.
                If myMemo = "GRD" Then ShowLangGrid(Me, GridView, tmpstr)
                If myMemo = "GRDD" Then ShowLangGrid(Me, GridViewDetail, tmpstr)
                If myMemo = "MSG" Then
                    ' Only an MSG line whose second field is ERR changes a message; other MSG
                    ' lines are ignored.
                    If tmpstr(1) = "ERR" Then mErrorMsg = ShowLangMSG(tmpstr(1), tmpstr)
                End If
                myLine = objReader.ReadLine
                ' Reading stops at the first blank line as well as at end of file; Trim of Nothing
                ' gives an empty string, so end of file also leaves here.
                If Trim(myLine).Length = 0 Then Exit While
            End While
            objReader.Close()
        Finally
            If Not objReader Is Nothing Then objReader.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down arrow move focus forward with a simulated Tab, and Up arrow moves it back
    ''' with Shift+Tab; F4 clears, F7 searches, F9 closes.
    ''' </summary>
    Private Sub Frm_seekRC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F7 Then
                SeekData()
            End If
            If e.KeyCode = Keys.F9 Then
                Close()
            End If
            ' = binds tighter than And, so this means Ctrl held and key L; it opens the language
            ' editor for this form unless myVersion is "SS".
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim frmA As New Frm_language
                    frmA.Location = New Point(129, 101)
                    frmA.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_seekRC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled so controls don't act on it after KeyDown has
        ' already moved focus.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to the date-range search and empties the detail grid.
    ''' </summary>
    Private Sub ClearText()
        RadioButton01.Checked = True
        RadioButton01.Focus()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
        SetTemp()
    End Sub

    ''' <summary>
    ''' Rebuilds the shared connection for the configured database type and loads an RCdetail query
    ''' into the detail grid, clearing whatever detail was shown.
    ''' </summary>
    Private Sub SetTemp()
        ' 0 is OleDb, 1 is SQL Server and 2 is MySQL; any other value keeps the previous myConn
        ' and adapter objects.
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
                ' The connection string can't be changed while a connection is open, so an open
                ' one is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mySql As String
            Dim myds As DataSet
            Dim i As Integer
            ' Asks only for rows whose Docno is the literal 'Blank', so the grid gets the RCdetail
            ' columns; if no such row exists, it shows headers only.
            mySql = "Select * From RCdetail Where Docno='Blank'"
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
            myds = New DataSet
            myAdapter.Fill(myds, "RCdetail")
            GridControlDetail.DataSource = myds.Tables("RCdetail")
            GridViewDetail.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Click restores the date fields; the other two options' CheckedChanged handlers hide them.
    ''' </summary>
    Private Sub RadioButton01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton01.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck and hides the date fields either way; RadioButton01_Click and
    ''' ClearText are what show them again.
    ''' </summary>
    Private Sub RadioButton02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton02.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton03.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    ''' <summary>
    ''' Builds one RChead query from the checked option, fills the header grid, and orders rows by
    ''' Days, then Docno.
    ''' </summary>
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mySql As String = ""
        Dim mySeekParam As String = "@SeekText"
        ' OleDb matches parameters by position with "?", so the name given to AddWithValue below
        ' is ignored there; SQL Server and MySQL bind by the name @SeekText.
        If myDatabasetype = 0 Then mySeekParam = "?"
        Dim myUseParam As Boolean = False
        If RadioButton01.Checked Then
            ' The date range is spliced into the SQL text through SeekDate; only the two text
            ' searches use a parameter.
            mySql = "Select * From RChead Where Days Between " & " " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            mySql &= " Order By Days,Docno"
        End If
        If RadioButton02.Checked = True Then
            ' Person search matches anywhere in the name; for example, TxtSeek "som" binds
            ' "%som%", which matches "Somchai" and "Tosom".
            mySql = "Select * From RChead " & " Where Personname Like " & mySeekParam & " "
            mySql &= " Order By Days,Docno"
            myUseParam = True
        End If
        If RadioButton03.Checked = True Then
            ' Document number search uses the same containment match as the name search.
            mySql = "Select * From RChead Where Docno Like " & mySeekParam & " "
            mySql &= " Order By Days,Docno"
            myUseParam = True
        End If

        ' If no option is checked, mySql stays empty, the command fails, and the error box is
        ' shown.
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myds As DataSet
            Dim i As Integer
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    Dim myCmd As New OleDb.OleDbCommand(mySql, myConn)
                    ' The % wildcards are added to the value, not to the SQL, so the typed text
                    ' itself is never part of the query string.
                    If myUseParam Then myCmd.Parameters.AddWithValue("@SeekText", "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = myCmd
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim myCmd As New SqlClient.SqlCommand(mySql, myConn)
                    If myUseParam Then myCmd.Parameters.AddWithValue("@SeekText", "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = myCmd
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim myCmd As New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    If myUseParam Then myCmd.Parameters.AddWithValue("@SeekText", "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = myCmd
            End Select
            myds = New DataSet
            myAdapter.Fill(myds, "RChead")
            GridControl.DataSource = myds.Tables("RChead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Double-clicking hands the focused row's Docno back through the shared slot and closes;
        ' with an empty grid the slot keeps its earlier value.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        ' A single click previews that document's detail lines without closing the form.
        ShowTemp(GridView.GetFocusedRowCellValue("Docno"))
    End Sub

    ''' <summary>
    ''' Fills the detail grid with every RCdetail row whose Docno equals the given value exactly.
    ''' </summary>
    Private Sub ShowTemp(ByVal SeekDocno As String)
        ' A Nothing or blank Docno (Trim of Nothing is "") returns without touching the connection
        ' or the grid.
        If Trim(SeekDocno).Length = 0 Then
            Exit Sub
        End If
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
            Dim mySql As String
            Dim myds As DataSet
            Dim i As Integer
            Dim mySeekParam As String = "@SeekDocno"
            ' As in SeekData, OleDb needs the positional "?" placeholder, while the other
            ' providers use the named @SeekDocno.
            If myDatabasetype = 0 Then mySeekParam = "?"
            mySql = "Select * From RCdetail Where Docno=" & mySeekParam & " "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    Dim myCmd As New OleDb.OleDbCommand(mySql, myConn)
                    myCmd.Parameters.AddWithValue("@SeekDocno", SeekDocno)
                    myAdapter.SelectCommand = myCmd
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim myCmd As New SqlClient.SqlCommand(mySql, myConn)
                    myCmd.Parameters.AddWithValue("@SeekDocno", SeekDocno)
                    myAdapter.SelectCommand = myCmd
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim myCmd As New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    myCmd.Parameters.AddWithValue("@SeekDocno", SeekDocno)
                    myAdapter.SelectCommand = myCmd
            End Select
            myds = New DataSet
            myAdapter.Fill(myds, "RCdetail")
            GridControlDetail.DataSource = myds.Tables("RCdetail")
            ' Moves the detail view to its first row so the preview starts at the top.
            GridViewDetail.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
