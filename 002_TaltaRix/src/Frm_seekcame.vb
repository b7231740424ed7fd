' Lets the user find Camehead records by a date range or by a partial match on Apname, Apcode or
' Docno, and hands the chosen Docno back through the shared myFormParameterStrA. The radio buttons
' pick the search mode and switch between the two date pickers and the single text box. SeekData
' builds the query, opens the shared myConn for the back end given by myDatabasetype, and binds
' the result to the grid. Load clears myFormParameterStrA first, so a caller reads it after the
' form closes. When mySeekauto is "Y", Load also runs a search at once.
Imports MySql.Data.MySqlClient
Public Class Frm_seekcame
    ''' <summary>
    ''' Default error prefix. It is replaced when the language file has a MSG line whose second
    ''' field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. F4 clears, F7
    ''' searches and F9 closes. Ctrl+L opens the language form unless myVersion is "SS", passing
    ''' this form's name through myFormParameterStrA.
    ''' </summary>
    Private Sub Frm_seekcame_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
            If myModule.myVersion <> "SS" Then
                myModule.myFormParameterStrA = Me.Name
                Dim F1 As New Frm_language
                F1.Location = New Point(129, 101)
                F1.ShowDialog()
            End If

        End If
    End Sub

    Private Sub Frm_seekcame_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so the focused control does not act on it again after KeyDown has
        ' already turned it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_seekcame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before SetLanguage, and both run before ClearText, so the reset below happens after
        ' any language changes.
        CreateLanguageFileWithGrid(Me, Me.TabControl, GridControl)

        SetLanguage()
        ClearText()
        ' Cleared before any search, so a caller that gets this form back without a grid
        ' double-click sees an empty string.
        myFormParameterStrA = "" ' clear form parameters
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    ''' <summary>
    ''' Reads "&lt;StartupPath&gt;\Language\&lt;form name&gt;.ns". The first comma-separated field
    ''' of each line chooses which helper applies the rest of the line. If the file is missing, the
    ''' designer text stays.
    ''' </summary>
    Sub SetLanguage()
        Dim myLNFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(myLNFile) Then
            Exit Sub
        End If
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(myLNFile)
            Dim sLine As String
            sLine = objReader.ReadLine
            Do Until sLine Is Nothing
                Dim r() As String = Split(sLine, ",")
                ' Only MSG lines read r(1) directly; every other code passes the whole split row
                ' on.
                Dim c As String = Trim(r(0))

                If c = "LAB" Or c = "BTN" Or c = "CHB" Or c = "TOT" Or c = "GRB" Or c = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, r)
                End If
                If c = "RBT" Then
                    ShowLangRadio(Me, TabControl, r)
                End If
                If c = "CMB" Then
                    ShowLangCombo(Me, TabControl, r)
                End If
                If c = "FRM" Then
                    ShowLangForm(Me, r)
                End If
                If c = "TST" Or c = "TSP" Then
                    ShowLangToolStrip(Me, r)
                End If
                If c = "GRD" Then
                    ShowLangGrid(Me, GridView, r)
                End If
                If c = "MSG" Then
                    If r(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(r(1), r)
                    End If
                End If
                sLine = objReader.ReadLine
                ' VB's Trim turns Nothing into "", so both end of file and the first blank line
                ' end the loop.
                If Trim(sLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form back in date mode with today as both range ends, and empties the hidden text
    ''' box.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
        TxtSeek.Text = ""
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' The three text modes share one layout, so switching between them keeps whatever is already
    ''' typed in TxtSeek.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        ' Connect to Database and Initial Adapter
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim dsChk As DataSet
        Dim myatr As String
        Dim mySql As String = ""
        myatr = ""
        ' Wrapping the text in % makes Like match anywhere in the field. For example, "12" becomes
        ' "%12%", which matches "A120".
        Dim mySeekText As String = "%" & TxtSeek.Text & "%"
        Dim mySeekParam As String = "@SeekText"
        ' OleDb binds by position with "?", while the SqlClient and MySQL commands use the named
        ' @SeekText.
        If myDatabasetype = 0 Then
            mySeekParam = "?"
        End If
        Dim myUseParam As Boolean = False
        ' Date mode puts the formatted dates straight into the SQL text through SeekDate. The
        ' three text modes instead set myUseParam so the search text is bound as a parameter
        ' below.
        If RadioButton1.Checked = True Then
            mySql = "Select * From Camehead Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            mySql = mySql & " Order By Days,Docno"
        End If
        If RadioButton2.Checked = True Then
            mySql = "Select * From Camehead Where Apname Like " & mySeekParam & " "
            mySql = mySql & " Order By Days,Docno"
            myUseParam = True
        End If
        If RadioButton3.Checked = True Then
            mySql = "Select * From Camehead  Where Apcode Like " & mySeekParam & " "
            mySql = mySql & " Order By Days,Docno"
            myUseParam = True
        End If
        If RadioButton4.Checked = True Then
            mySql = "Select * From Camehead  Where Docno Like " & mySeekParam & " "
            mySql = mySql & " Order By Days,Docno"
            myUseParam = True
        End If

        ' Create New Database Connect and Adapter
        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            ' The connection string comes from the shared myStrConn, which is set outside this
            ' form.
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    Dim myOleCmd As New OleDb.OleDbCommand(mySql, myConn)
                    ' Only one parameter is ever added, matching the single placeholder in the
                    ' text-mode queries.
                    If myUseParam Then
                        myOleCmd.Parameters.AddWithValue(mySeekParam, mySeekText)
                    End If
                    myAdapter.SelectCommand = myOleCmd
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    Dim mySqlCmd As New SqlClient.SqlCommand(mySql, myConn)
                    If myUseParam Then
                        mySqlCmd.Parameters.AddWithValue(mySeekParam, mySeekText)
                    End If
                    myAdapter.SelectCommand = mySqlCmd
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim myMyCmd As New MySqlCommand(mySql, myConn)
                    If myUseParam Then
                        myMyCmd.Parameters.AddWithValue(mySeekParam, mySeekText)
                    End If
                    myAdapter.SelectCommand = myMyCmd
            End Select
            ' A fresh DataSet per search means each run replaces the grid's data rather than
            ' adding to it.
            dsChk = New DataSet
            myAdapter.Fill(dsChk, "Camehead")

            GridControl.DataSource = dsChk.Tables("Camehead")
            myConn.Close()
        Catch ex As Exception
            ' Shows the runtime error text and closes the connection if it is still open, leaving
            ' the grid with its previous data.
            MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If myConn IsNot Nothing AndAlso myConn.State <> ConnectionState.Closed Then
                myConn.Close()
            End If
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Returns the focused row's Docno to the caller. With an empty grid the form still closes,
        ' and the shared parameter is left unchanged.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Me.Close()
    End Sub

End Class
