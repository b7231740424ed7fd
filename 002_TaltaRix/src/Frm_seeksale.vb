' Searches sale header records and lets the user pick one document number, which is stored in the
' shared myFormParameterStrA. On load the form applies translated captions from a per-form text
' file, resets the filters and clears myFormParameterStrA, then runs a search at once when
' mySeekauto is "Y". The radio buttons choose the search mode: a date range, or a LIKE pattern on
' customer name, customer code or document number. The status combo adds a prefix filter. SeekData
' picks the connection, command and adapter classes from myDatabasetype and binds the result to
' the grid, and double-clicking a row stores its Docno and closes the form.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_seeksale
    ''' <summary>
    ''' Prefix shown before any exception text in SeekData; an MSG,ERR line in the language file
    ''' replaces it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seeksale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'สำหรับภาษา
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        ' SetLanguage clears the status combo's items when a language file exists, so ClearText
        ' must run after it to select the first item; selecting index 0 of an empty combo throws.
        Call SetLanguage()
        Call ClearText()
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub
    Sub SetLanguage()
        ' One file per form, named after the form; without it the designer captions stay and the
        ' combo is left untouched.
        Dim myLanguageFilePath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(myLanguageFilePath) Then
            Return
        End If
        Using fs As StreamReader = File.OpenText(myLanguageFilePath)
            Dim vLine As String
            vLine = fs.ReadLine
            ComboStatus.Items.Clear()
            Do Until vLine Is Nothing
                ' Each line is comma-separated, and the first field is a code that picks the
                ' handler; the handler receives the whole field array.
                Dim strArr() As String = Split(vLine, ",")
                Dim vHeader = Trim(strArr(0))
                If vHeader = "LAB" Or vHeader = "BTN" Or vHeader = "CHB" Or vHeader = "TOT" Or vHeader = "GRB" Or vHeader = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, strArr)
                End If
                If vHeader = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, strArr)
                End If
                If vHeader = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, strArr)
                End If
                If vHeader = "FRM" Then
                    Call ShowLangForm(Me, strArr)
                End If
                If vHeader = "TST" Or vHeader = "TSP" Then
                    Call ShowLangToolStrip(Me, strArr)
                End If
                If vHeader = "GRD" Then
                    Call ShowLangGrid(Me, GridView, strArr)
                End If
                If vHeader = "MSG" Then
                    ' An MSG line takes effect only when its second field is ERR.
                    If strArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                End If
                vLine = fs.ReadLine
                ' Reading stops at the first blank line, so any lines after it are ignored; at end
                ' of file VB's Trim turns Nothing into an empty string, which also exits here.
                If Trim(vLine).Length = 0 Then Exit Do
            Loop
            fs.Close()
        End Using
    End Sub
    Private Sub Frm_seeksale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward and Up moves it back by simulating Tab and Shift+Tab;
        ' F4 clears, F7 searches and F9 closes.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F7 Then
            Call SeekData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' Opens the language form for this form unless myVersion is "SS"; this overwrites
        ' myFormParameterStrA with the form name.
        If e.Control And e.KeyCode = Keys.L Then   ' Ctrl-L 
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myfrm = New Frm_language
                myfrm.Location = New System.Drawing.Point(129, 101)
                myfrm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_seeksale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is marked handled here because KeyDown has already turned it into a Tab.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' The first combo item means every status, because SeekData leaves the status prefix empty
        ' at index 0.
        ComboStatus.SelectedIndex = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = System.DateTime.Now
        TxtEndday.DateTime = System.DateTime.Now
        ' These are set explicitly because checking RadioButton1 in code raises no Click event,
        ' while an unchecked sibling's CheckedChanged handler hides the date fields.
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' A user click also unchecks the sibling buttons, whose CheckedChanged handlers hide the
    ''' dates; Click runs after that and shows them again.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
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

    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim sql As String = ""
        Dim vStatus As String = ""
        ' Wraps the text for a contains match, e.g. "ab" becomes "%ab%"; empty text gives "%%",
        ' which matches every non-null value.
        Dim vSeek As String = "%" & TxtSeek.Text & "%"
        If ComboStatus.SelectedIndex <> 0 Then
            ' Uses only the first character of the combo text as a LIKE prefix, e.g. text "A..."
            ' gives Salestatus Like 'A%', while index 0 gives '%'.
            vStatus = Mid(ComboStatus.Text, 1, 1)
        End If
        If RadioButton1.Checked = True Then
            ' Date mode puts SeekDate's formatted values straight into the SQL and has no @Seek
            ' placeholder, which is why the parameter is added only in the other modes.
            sql = "Select * From Salehead Where Days Between  " + SeekDate(TxtBeginday.DateTime) + " And " + SeekDate(TxtEndday.DateTime) + " "
            sql = sql + " And Salestatus Like '" + vStatus + "%' Order By Days,Docno"
        End If
        'ค้นจากชื่อลูกค้า
        If RadioButton2.Checked = True Then
            sql = "Select * From Salehead Where Arname Like @Seek "
            sql = sql + " And Salestatus Like '" + vStatus + "%' Order By Days,Docno"
        End If
        'ค้นจากรหัสลูกค้า
        If RadioButton3.Checked = True Then
            sql = "Select * From Salehead  Where Arcode Like @Seek "
            sql = sql + " And Salestatus Like '" + vStatus + "%' Order By Days,Docno"
        End If
        'ค้นจากเลขที่เอกสาร
        If RadioButton4.Checked = True Then
            sql = "Select * From Salehead  Where Docno Like @Seek "
            sql = sql + " And Salestatus Like '" + vStatus + "%' Order By Days,Docno"
        End If
        Try
            With myConn
                ' The connection string can only be changed while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'เลือกใช้ Driver ตามประเภทของฐานข้อมูล (Jet หรือ Sql หรือ MySql)
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    Dim cmdOle As New OleDbCommand(sql, myConn)
                    ' Only the three text modes contain @Seek, so adding the parameter in date
                    ' mode would leave it without a placeholder.
                    If Not RadioButton1.Checked Then cmdOle.Parameters.AddWithValue("@Seek", vSeek)
                    myAdapter.SelectCommand = cmdOle
                Case 1
                    myAdapter = New SqlDataAdapter
                    Dim cmdSql As New SqlCommand(sql, myConn)
                    If Not RadioButton1.Checked Then cmdSql.Parameters.AddWithValue("@Seek", vSeek)
                    myAdapter.SelectCommand = cmdSql
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim cmdMy As New MySqlCommand(sql, myConn)
                    If Not RadioButton1.Checked Then cmdMy.Parameters.AddWithValue("@Seek", vSeek)
                    myAdapter.SelectCommand = cmdMy
            End Select
            Dim myDs As New DataSet
            ' The grid is bound to the Salehead table, and the double-click handler reads its
            ' Docno column.
            myAdapter.Fill(myDs, "Salehead")
            GridControl.DataSource = myDs.Tables("Salehead")
            myConn.Close()
            myConn.Close()
        Catch ex As Exception
            ' The text here is mErrorMsg, which may come from the language file, followed by the
            ' exception message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Without rows, no Docno is stored and the form simply closes, leaving myFormParameterStrA
        ' as it was.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Docno"))
        End If
        Me.Close()
    End Sub

    Private Sub ComboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Repeats the search with the current mode, dates and text.
        Call SeekData()
    End Sub
End Class
