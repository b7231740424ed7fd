' Lets the user search return-tool documents by date range, person name, document number or person
' code, and hands the chosen document number back through myFormParameterStrA. Load applies the
' language file, resets the inputs and clears the return value, then searches straight away when
' mySeekauto is "Y". SeekData builds a query from the selected radio button and opens the shared
' myConn and myAdapter for the configured database type. It binds the result to the grid, and
' double-clicking a row stores its Docno and closes the form. The radio handlers switch between
' the date pickers and the free-text box.
Imports System.IO

Public Class Frm_seekreturntool
    ''' <summary>
    ''' Prefix for error messages shown by SeekData; SetLanguage replaces it when the language file
    ''' has an MSG line whose second field is ERR.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekreturntool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Cleared here so that a caller reading it after the form closes gets an empty string
        ' unless a row was double-clicked.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then SeekData()
    End Sub
    Public Sub SetLanguage()
        ' The language file is named after the form, for example Language\Frm_seekreturntool.ns
        ' under the startup folder; without it the designer text stays as it is.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFileName) Then Return
        Using objReader As StreamReader = File.OpenText(mFileName)
            Dim mLine As String = objReader.ReadLine()
            Do While Not mLine Is Nothing
                ' Each line is comma-separated, and its first field is a tag that chooses which
                ' helper applies the remaining fields.
                Dim mText() As String = Split(mLine, ",")
                Select Case Trim(mText(0))
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        ShowLangText(Me, TabControl, ToolTip, mText)
                    Case "RBT"
                        ShowLangRadio(Me, TabControl, mText)
                    Case "CMB"
                        ShowLangCombo(Me, TabControl, mText)
                    Case "FRM"
                        ShowLangForm(Me, mText)
                    Case "TST", "TSP"
                        ShowLangToolStrip(Me, mText)
                    Case "GRD"
                        ShowLangGrid(Me, GridView, mText)
                    Case "MSG"
                        If mText(1) = "ERR" Then mErrorMsg = ShowLangMSG(mText(1), mText)
                End Select
                mLine = objReader.ReadLine()
                ' Reading stops at the first blank line, so any entries after a blank line are
                ' never applied.
                If Trim(mLine).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub
    Private Sub Frm_seekreturntool_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward as Tab does, and Up sends Shift+Tab to move it back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor for this form, passing the form name through the
            ' shared parameter, except when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmLanguage As New Frm_language
                frmLanguage.Location = New Point(129, 101)
                frmLanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekreturntool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the carriage-return character as handled, so Enter does nothing beyond the focus
        ' move made in KeyDown.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Returns the form to date-range mode with both dates set to today, which is the same
        ' layout RadioButton1_CheckedChanged gives.
        RadioButton1.Checked = True : RadioButton1.Focus()
        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection ' For ACCESS
            Case 1
                myConn = New SqlClient.SqlConnection ' For SQL Server
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection ' For Myxql Server
        End Select
        Dim mQuery As String = ""
        Dim mParamName As String = If(myDatabasetype = 0, "?", "@Seek")
        Dim mUseParam As Boolean = False
        If RadioButton1.Checked Then
            ' The date-range search puts the SeekDate result for each picker directly into the SQL
            ' text and uses no parameter.
            mQuery = "Select * From Returntoolhead Where Days  Between " & SeekDate(TxtBeginday.DateTime) & " "
            mQuery &= " And  " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        If RadioButton2.Checked Then
            mQuery = "Select * From Returntoolhead Where  Personname Like " & mParamName & "  "
            mQuery &= " Order By Docno"
            mUseParam = True
        End If
        If RadioButton3.Checked Then
            mQuery = "Select * From Returntoolhead Where  Docno Like " & mParamName & "  "
            mQuery &= " Order By Docno"
            mUseParam = True
        End If
        If RadioButton4.Checked Then
            mQuery = "Select * From Returntoolhead Where  Personcode Like " & mParamName & "  "
            mQuery &= " Order By Docno"
            mUseParam = True
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mQuery, CType(myConn, OleDb.OleDbConnection))
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mQuery, CType(myConn, SqlClient.SqlConnection))
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter  ' For Mysql SQL Server 
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mQuery, CType(myConn, MySql.Data.MySqlClient.MySqlConnection))
            End Select
            ' Wraps the text in % for a substring match: typing "A12" binds "%A12%", which matches
            ' any value that contains A12.
            If mUseParam Then myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            Dim myDataSet = New DataSet
            ' The result goes into a DataSet table named "View_recvtool", and the grid binds to
            ' that table by the same name.
            myAdapter.Fill(myDataSet, "View_recvtool")
            GridControl.DataSource = myDataSet.Tables("View_recvtool")
            myConn.Close()
        Catch ex As Exception
            ' Any failure, whether opening the connection, building the command or filling the
            ' table, shows the localized prefix plus the exception text and leaves the grid as it
            ' was.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The focused row's Docno becomes the value returned to the caller. With an empty grid the
        ' form still closes and the parameter is left unchanged.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Close()
    End Sub

    ''' <summary>
    ''' These four handlers run on both checking and unchecking. Button 1 shows the date pickers,
    ''' and buttons 2 to 4 share TxtSeek.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label01.Visible = False
        Label02.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label01.Visible = False
        Label02.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label01.Visible = False
        Label02.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
End Class
