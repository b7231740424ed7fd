' A search dialog for EA documents. The user picks one of three modes: a date range, a person name
' or a document number. SeekData fills the header grid from EAhead, a single click on a header row
' loads its EAdetail rows through ShowTemp, and a double-click stores that row's Docno in
' myFormParameterStrA and closes the form. Each query builds a new connection for the provider
' chosen by myDatabasetype, opens it with myStrConn, fills a DataSet and closes it again. The
' shared module fields myConn and myAdapter are overwritten on every call.
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_seekEA
    ''' <summary>
    ''' This prefix goes before every exception message shown here; SetLanguage replaces it when the
    ''' language file has a MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
#Region "load language"
    Private Sub Frm_seekEA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is prepared before SetLanguage reads it, and ClearText runs last so
        ' the default date mode and the detail grid are in place before any automatic search.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' The result field is reset, so a caller reading it after close sees the empty value
        ' unless a row was double-clicked (or Ctrl+L stored the form name).
        myModule.myFormParameterStrA = ""
        ' With mySeekauto "Y" the search runs at once in date mode, and ClearText has set both
        ' dates to today.
        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    Public Sub SetLanguage()
        ' The file is StartupPath\Language\<form name>.ns; when it is missing, the designer
        ' captions and the default error prefix stay.
        Dim myfile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(myfile) = False Then
            Exit Sub
        End If
        Using mystreamLang As System.IO.StreamReader = System.IO.File.OpenText(Application.StartupPath & "\Language\" & Me.Name & ".ns")
            Dim strLine As String
            Dim strList() As String
            Dim myKey As String

            strLine = mystreamLang.ReadLine()
            Do While Not strLine Is Nothing
                ' Each line is comma separated and its first field selects the handler; for
                ' example "MSG,ERR,..." sets mErrorMsg, while MSG lines with any other second
                ' field are ignored.
                strList = Split(strLine, ",")
                myKey = Trim(strList(0))
                Select Case myKey
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        ShowLangText(Me, TabControl, ToolTip, strList)

                    Case "RBT"
                        ShowLangRadio(Me, TabControl, strList)

                    Case "CMB"
                        ShowLangCombo(Me, TabControl, strList)

                    Case "FRM"
                        ShowLangForm(Me, strList)

                    Case "TST", "TSP"
                        ShowLangToolStrip(Me, strList)

                    Case "GRD"
                        ShowLangGrid(Me, GridView, strList)

                    Case "GRDD"
                        ShowLangGrid(Me, GridViewDetail, strList)

                    Case "MSG"
                        If strList(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(strList(1), strList)
                        End If
                End Select
                strLine = mystreamLang.ReadLine()
                ' ReadLine returns Nothing at end of file, and Trim turns that into an empty
                ' string, so both a blank line and end of file stop reading.
                If Trim(strLine).Length = 0 Then Exit Do
            Loop
            mystreamLang.Close()
        End Using
    End Sub
#End Region

    Private Sub Frm_seekEA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab; F4
        ' clears, F7 searches and F9 closes.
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
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New System.Drawing.Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekEA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marking the Enter character handled keeps it from being processed a second time after
        ' KeyDown has already turned it into a Tab.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' This resets to date mode with both bounds set to today and rebinds the detail grid through
    ''' SetTemp.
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
    ''' The detail grid is bound to EAdetail using the literal filter Docno='Blank' instead of a
    ''' user value, so the grid gets EAdetail's columns without showing a selected document's rows.
    ''' </summary>
    Private Sub SetTemp()
        ' Values 0, 1 and 2 pick OLE DB, SqlClient and MySQL; any other value keeps whatever
        ' myConn already holds.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Try
            With myConn
                ' A connection must be closed before its ConnectionString can be changed, which
                ' matters only when an existing myConn was kept.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim tSql As String = ""
            tSql = "Select * From EAdetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(tSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(tSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(tSql, myConn)
            End Select

            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "EAdetail")
            GridControlDetail.DataSource = myDs.Tables("EAdetail")
            GridViewDetail.MoveFirst()


            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ClearText sets these same visibilities itself, because setting Checked from code does not
    ''' raise Click.
    ''' </summary>
    Private Sub RadioButton01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton01.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' The name and document-number modes share TxtSeek and hide the date inputs.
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

    Private Function SeekParam() As String
        ' OLE DB binds parameters by position with "?", while SqlClient and MySQL bind by name, so
        ' "@SeekValue" must match the name passed to AddWithValue.
        If myDatabasetype = 0 Then Return "?"
        Return "@SeekValue"
    End Function

    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Dim tSql As String = ""
        Dim tParam As String = Nothing
        ' Date mode puts SeekDate's text for both bounds directly into the SQL and adds no
        ' parameter, so tParam stays Nothing; Between includes both ends.
        If RadioButton01.Checked = True Then
            tSql = "Select * From EAhead " & _
                     "Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            tSql = tSql & " Order By Days,Docno"
        End If
        If RadioButton02.Checked = True Then
            tSql = "Select * From EAhead  Where Personname Like " & SeekParam() & " "
            ' Both sides are wildcarded: "som" becomes "%som%" and matches any name containing it,
            ' and an empty box gives "%%", which matches every non-null name.
            tParam = "%" & TxtSeek.Text & "%"
            tSql = tSql & " Order By Days,Docno"
        End If
        If RadioButton03.Checked = True Then
            tSql = "Select * From EAhead Where Docno Like " & SeekParam() & " "
            tParam = "%" & TxtSeek.Text & "%"
            tSql = tSql & " Order By Days,Docno"
        End If


        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(tSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(tSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(tSql, myConn)
            End Select
            ' Only the name and document-number modes add a parameter; if no mode is checked, tSql
            ' is empty and the failure goes to the Catch.
            If tParam IsNot Nothing Then
                myAdapter.SelectCommand.Parameters.AddWithValue("@SeekValue", tParam)
            End If

            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "EAhead")
            ' Rebinding replaces the previous header results, but the detail grid keeps whatever
            ' rows it last showed.
            GridControl.DataSource = myDs.Tables("EAhead")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The Docno is stored only when the grid has rows, yet the form closes in either case.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub


    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        ' With no focused row the value is Nothing, which Trim in ShowTemp turns into an empty
        ' string, so nothing is loaded.
        ShowTemp(GridView.GetFocusedRowCellValue("Docno"))
    End Sub

    Private Sub ShowTemp(ByVal SeekDocno As String)
        ' A blank Docno leaves the detail grid unchanged and opens no connection.
        If Trim(SeekDocno).Length = 0 Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim tSql As String = ""
            tSql = "Select * From EAdetail Where Docno=" & SeekParam() & " "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(tSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(tSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(tSql, myConn)
            End Select
            ' Unlike the header search, this is an exact match on Docno with no wildcards.
            myAdapter.SelectCommand.Parameters.AddWithValue("@SeekValue", SeekDocno)

            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "EAdetail")
            GridControlDetail.DataSource = myDs.Tables("EAdetail")
            ' Focus moves to the first detail row of the newly loaded document.
            GridViewDetail.MoveFirst()


            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
