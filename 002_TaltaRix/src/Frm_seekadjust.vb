' Searches stored adjustment headers (the Adjusthead table) and lets the user pick one document
' number. On load it applies the language file, resets the criteria, and runs a search at once
' when the shared mySeekauto flag is "Y". The radio buttons choose between a date range and a LIKE
' match on one column. SeekData builds the query, opens the shared connection for the configured
' database type and binds the rows to the grid. Double-clicking a row puts its Docno in the shared
' myFormParameterStrA and closes the form.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Public Class Frm_seekadjust
    ''' <summary>
    ''' Prefix for every error message SeekData shows; an MSG line with ERR in the language file
    ''' replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
#Region " Private ConnectionString "
    Private Sub Frm_seekadjust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Cleared so that closing without picking a row leaves no document number from an earlier
        ' use of the shared variable.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Public Sub SetLanguage()
        Dim mFileLanguage, myLine, myValue As String
        Dim myPar() As String
        ' The language file is named after the form; when it is missing, the controls keep their
        ' designer text and the default error prefix stays.
        mFileLanguage = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFileLanguage) Then
            Exit Sub
        End If
        Using myRead As IO.StreamReader = IO.File.OpenText(mFileLanguage)
            myLine = myRead.ReadLine()
            Do While Not myLine Is Nothing
                ' Each line is comma-separated, and its first field is a tag that chooses which
                ' helper applies the remaining fields to the form.
                myPar = Split(myLine, ",")
                myValue = Trim(myPar(0))
                If myValue = "LAB" Or myValue = "BTN" Or myValue = "CHB" Or myValue = "TOT" Or myValue = "GRB" Or myValue = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myPar)
                End If
                If myValue = "RBT" Then
                    ShowLangRadio(Me, TabControl, myPar)
                End If
                If myValue = "CMB" Then
                    ShowLangCombo(Me, TabControl, myPar)
                End If
                If myValue = "FRM" Then
                    ShowLangForm(Me, myPar)
                End If
                If myValue = "TST" Or myValue = "TSP" Then
                    ShowLangToolStrip(Me, myPar)
                End If
                If myValue = "GRD" Then
                    ShowLangGrid(Me, GridView, myPar)
                End If
                If myValue = "MSG" Then
                    If myPar(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myPar(1), myPar)
                    End If
                End If
                myLine = myRead.ReadLine()
                ' ReadLine returns Nothing at end of file and Trim turns that into "", so this
                ' test ends the loop both at end of file and at the first blank line, and any
                ' entries after a blank line are ignored.
                If Trim(myLine) = "" Then
                    Exit Do
                End If
            Loop
            myRead.Close()
        End Using
    End Sub
    Private Sub Frm_seekadjust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward with a simulated Tab, Up moves back with Shift+Tab,
        ' and F4, F7 and F9 match Clear, Seek and Exit.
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
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language editor is not opened when myVersion is "SS"; otherwise the form name is
            ' passed through myFormParameterStrA.
            If myVersion = "SS" Then
            Else
                myFormParameterStrA = Me.Name
                Dim myFrm_language As New Frm_language
                myFrm_language.Location = New Point(129, 101)
                myFrm_language.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_seekadjust_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Enter character is marked handled because KeyDown has already turned Enter into a
        ' Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
#End Region
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Resets to the date-range mode, with both dates set to today, so an immediate search
        ' lists today's documents.
        RadioButton01.Checked = True
        RadioButton01.Focus()
        TxtBeginday.DateTime = System.DateTime.Now
        TxtEndday.DateTime = System.DateTime.Now
        LabelBegin.Visible = True : LabelEnd.Visible = True : TxtBeginday.Visible = True : TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub RadioButton01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton01.Click
        ' Date mode shows the date pickers and hides the text box; the other four modes all do the
        ' reverse.
        LabelBegin.Visible = True : LabelEnd.Visible = True : TxtBeginday.Visible = True : TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub RadioButton02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton02.CheckedChanged
        LabelBegin.Visible = False : LabelEnd.Visible = False : TxtBeginday.Visible = False : TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton03.CheckedChanged
        LabelBegin.Visible = False : LabelEnd.Visible = False : TxtBeginday.Visible = False : TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton04_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton04.CheckedChanged
        LabelBegin.Visible = False : LabelEnd.Visible = False : TxtBeginday.Visible = False : TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton05_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton05.CheckedChanged
        LabelBegin.Visible = False : LabelEnd.Visible = False : TxtBeginday.Visible = False : TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub SeekData()
        ' myConn is shared and recreated on each search as the provider class for myDatabasetype:
        ' 0 OleDb, 1 SQL Server, 2 MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim mySql As String = ""
        Dim mRs As DataSet
        ' Wrapping in % makes LIKE match anywhere in the column; for example "AB" becomes "%AB%"
        ' and matches "XABY", while empty text gives "%%".
        Dim mySeekValue As String = "%" & TxtSeek.Text & "%"
        Dim mySeekParam As String = "@Seek"
        If myDatabasetype = 0 Then
            ' OleDb binds parameters by position through "?", so the name passed to AddWithValue
            ' is not used there; SQL Server and MySQL bind the named @Seek.
            mySeekParam = "?"
        End If
        If RadioButton01.Checked = True Then
            mySql = "Select * From Adjusthead Where Days Between  "
            ' The dates go into the SQL text through SeekDate, so this mode has no placeholder and
            ' no parameter is added below. BETWEEN includes both end days.
            mySql = mySql & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            mySql = mySql & " Order By Days,Docno"
        End If
        If RadioButton02.Checked = True Then
            mySql = "Select * From Adjusthead  Where Personname Like " & mySeekParam & " "
            mySql = mySql & " Order By Days,Docno"
        End If
        If RadioButton03.Checked = True Then
            mySql = "Select * From Adjusthead Where Docno Like " & mySeekParam & " "
            mySql = mySql & " Order By Days,Docno"
        End If
        If RadioButton04.Checked = True Then
            mySql = "Select * From Adjusthead Where Carregno Like " & mySeekParam & " "
            mySql = mySql & " Order By Days,Docno"
        End If
        If RadioButton05.Checked = True Then
            mySql = "Select * From Adjusthead Where Carcode Like " & mySeekParam & " "
            mySql = mySql & " Order By Days,Docno"
        End If
        Try
            With myConn
                ' The connection string can only be changed while the connection is closed, so a
                ' connection left open is closed first.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    Dim myOleCommand As New OleDbCommand(mySql, myConn)
                    ' A parameter is added only for the text modes, which are the ones whose SQL
                    ' has a placeholder.
                    If Not RadioButton01.Checked Then
                        myOleCommand.Parameters.AddWithValue("@Seek", mySeekValue)
                    End If
                    myAdapter.SelectCommand = myOleCommand
                Case 1
                    myAdapter = New SqlDataAdapter
                    Dim mySqlCommand As New SqlCommand(mySql, myConn)
                    If Not RadioButton01.Checked Then
                        mySqlCommand.Parameters.AddWithValue("@Seek", mySeekValue)
                    End If
                    myAdapter.SelectCommand = mySqlCommand
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim myMySqlCommand As New MySqlCommand(mySql, myConn)
                    If Not RadioButton01.Checked Then
                        myMySqlCommand.Parameters.AddWithValue("@Seek", mySeekValue)
                    End If
                    myAdapter.SelectCommand = myMySqlCommand
            End Select
            mRs = New DataSet
            ' Fill puts the rows into a table named Adjusthead, sorted by Days and then Docno, and
            ' that table becomes the grid's source.
            myAdapter.Fill(mRs, "Adjusthead")
            GridControl.DataSource = mRs.Tables("Adjusthead")
            myConn.Close()
        Catch ex As Exception
            ' On failure the localized prefix is shown with the provider's message, the connection
            ' is closed, and the grid keeps its earlier rows.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Reading the focused cell only when rows exist avoids a lookup on an empty grid; the form
        ' closes either way, and in that case myFormParameterStrA keeps its current value.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        End If
        Me.Close()
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The Seek button and F7 both run the same search with the current criteria.
        SeekData()
    End Sub
End Class
