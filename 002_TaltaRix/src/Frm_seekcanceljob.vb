' Searches the Canceljob table and returns the chosen document number through the shared
' myFormParameterStrA, which the form sets when a row is double-clicked. Loading the form applies
' the language file, resets the controls and clears that shared value. If mySeekauto is "Y",
' loading also runs a search straight away. The checked radio button decides which inputs are
' visible and which WHERE clause SeekData builds: a date range, or a wildcard text match on one of
' five columns. SeekData picks OleDb, SqlClient or MySQL from myDatabasetype and fills the grid
' through the shared myConn and myAdapter.
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing

Imports System.Data.SqlClient

Imports DevExpress.XtraSplashScreen
Imports MySql.Data.MySqlClient

Public Class Frm_seekcanceljob
    ''' <summary>
    ''' Default error prefix, replaced in SetLanguage when the language file has a MSG line whose
    ''' second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekcanceljob_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, Me.TabControl, Me.GridControl)
        Call SetLanguage()
        Call ClearText()
        ' Cleared before any search so that an empty value after the form closes means no row was
        ' picked.
        myFormParameterStrA = ""
        ' With auto-seek on, the grid opens already filled for today's date range, since ClearText
        ' has just set both dates to now.
        If mySeekauto = "Y" Then Call SeekData()
    End Sub
    Sub SetLanguage()
        ' The file name follows the form name, for example Language\Frm_seekcanceljob.ns; without
        ' the file the designer text stays.
        Dim aFileName As String = Application.StartupPath & "\Language\" + Me.Name + ".ns"
        If Not IO.File.Exists(aFileName) Then Exit Sub
        Using aFileReader As IO.StreamReader = IO.File.OpenText(aFileName)
            Dim sLine As String
            Dim myObjectArr() As String
            Dim myType As String
            sLine = aFileReader.ReadLine()
            Do While Not sLine Is Nothing
                ' Each line is comma-separated and its first field is a type code that chooses
                ' which helper applies the rest of the fields.
                myObjectArr = Split(sLine, ",")
                myType = Trim(myObjectArr(0))
                If myType = "LAB" Or myType = "BTN" Or myType = "CHB" Or myType = "TOT" Or myType = "GRB" Or myType = "TAB" Then
                    Call ShowLangText(Me, Me.TabControl, Me.ToolTip, myObjectArr)
                End If
                If myType = "RBT" Then
                    Call ShowLangRadio(Me, Me.TabControl, myObjectArr)
                End If
                If myType = "CMB" Then
                    Call ShowLangCombo(Me, Me.TabControl, myObjectArr)
                End If
                If myType = "FRM" Then
                    Call ShowLangForm(Me, myObjectArr)
                End If
                If myType = "TST" Or myType = "TSP" Then
                    Call ShowLangToolStrip(Me, myObjectArr)
                End If
                If myType = "GRD" Then
                    Call ShowLangGrid(Me, Me.GridView, myObjectArr)
                End If
                If myType = "MSG" Then
                    If myObjectArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myObjectArr(1), myObjectArr)
                    End If
                End If


                sLine = aFileReader.ReadLine()
                ' Reading stops at the first blank line, so entries placed after a blank line are
                ' never applied.
                If Trim(sLine).Length = 0 Then Exit Do
            Loop
            aFileReader.Close()
        End Using
    End Sub

    Private Sub Frm_seekcanceljob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward by simulating Tab, and Up moves back with Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        ' Ctrl+L passes this form's name through the shared parameter to the language editor,
        ' except when myVersion is "SS".
        If e.Control = True And e.KeyCode = Keys.L Then ' Language
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim myFrm As New Frm_language
            myFrm.Location = New Point(129, 101)
            myFrm.ShowDialog()
        End If

    End Sub

    Private Sub Frm_seekcanceljob_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marking Return as handled stops any further default handling of Enter after KeyDown has
        ' already moved focus.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(System.Windows.Forms.Keys.Return) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets to date-range mode with both dates set to the current date and time.
    ''' </summary>
    Private Sub ClearText()
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Focus()
        Me.TxtBeginday.DateTime = Now()
        Me.TxtEndday.DateTime = Now()
        ' Visibility is set explicitly because checking RadioButton4 unchecks the previous button,
        ' whose CheckedChanged handler hides the date fields.
        Me.LbBegin.Visible = True
        Me.LbEnd.Visible = True
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtSeek.Visible = False
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handled on Click rather than CheckedChanged: when this button becomes checked, the sibling
    ''' being unchecked raises CheckedChanged and hides the dates, and this handler runs afterwards
    ''' to show them again.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Me.LbBegin.Visible = True
        Me.LbEnd.Visible = True
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtSeek.Visible = False
    End Sub
    ''' <summary>
    ''' The five text modes share TxtSeek; their handlers run on both checking and unchecking, and
    ''' always leave the date fields hidden.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Me.LbBegin.Visible = False
        Me.LbEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Me.LbBegin.Visible = False
        Me.LbEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Me.LbBegin.Visible = False
        Me.LbEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Me.LbBegin.Visible = False
        Me.LbEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Me.LbBegin.Visible = False
        Me.LbEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.TxtSeek.Visible = True
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()

    End Sub
    Private Sub SeekData()
        ' The provider is chosen from myDatabasetype (0, 1 or 2); any other value leaves myConn
        ' and myCmd as they were.
        Select Case myDatabasetype
            Case 0 'OleDb
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'sqlClient
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 ' mySqlClient
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mydata As DataSet
        Dim strSeek As String
        ' OleDb matches parameters by position with "?", while SqlClient and MySQL use the named
        ' marker "@Seek".
        Dim strParam As String = "@Seek"
        If myDatabasetype = 0 Then strParam = "?"

        ' Only date mode puts its values into the SQL text, through SeekDate; the other modes bind
        ' TxtSeek as a parameter. Between includes both end dates.
        If Me.RadioButton4.Checked = True Then ' ค้นจากวันที่
            strSeek = "Select * From Canceljob Where Days Between  "
            strSeek += SeekDate(Me.TxtBeginday.DateTime) + " And " + SeekDate(Me.TxtEndday.DateTime) + " "
            strSeek += " Order By Days,Docno"
        End If

        ' The WHERE clause comes from whichever single radio button is checked, and every mode
        ' sorts by Days and then Docno.
        If Me.RadioButton2.Checked Then 'เลขที่ใบรับงาน
            strSeek = "Select * From Canceljob  Where JobNo Like " + strParam + " "
            strSeek += " Order By Days,Docno"
        End If
        If Me.RadioButton3.Checked Then 'ชื่อลูกค้า
            strSeek = "Select * From Canceljob Where Arname Like " + strParam + " "
            strSeek += " Order By Days,Docno"
        End If
        If Me.RadioButton1.Checked Then 'เลขที่เอกสาร
            strSeek = "Select * From Canceljob  Where Docno Like " + strParam + " "
            strSeek += "  Order By Days,Docno"
        End If
        If Me.RadioButton5.Checked Then 'หมายเลขเครื่อง
            strSeek = "Select * From Canceljob Where Machineno Like " + strParam + " "
            strSeek += " Order By Days,Docno"
        End If
        If Me.RadioButton6.Checked Then 'สถานะ
            strSeek = "Select * From Canceljob Where Jobstatus Like " + strParam + " "
            strSeek += " Order By Days,Docno"
        End If

        Try
            With myConn
                ' The connection is closed first because its connection string cannot be changed
                ' while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' สร้างออปเจ็กไว้คุยกับตาราง
            Select Case myDatabasetype
                Case 0  'OleDb
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strSeek, myConn)
                Case 1  'sqlClient
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSeek, myConn)
                Case 2  'mySqlClient
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSeek, myConn)
            End Select
            ' The text is wrapped in % for a contains match: "123" becomes "%123%" and matches
            ' "A1234". Empty text gives "%%", which matches every non-null value.
            If Not Me.RadioButton4.Checked Then myAdapter.SelectCommand.Parameters.AddWithValue(strParam, "%" & Me.TxtSeek.Text & "%")
            mydata = New DataSet
            ' Fill loads the rows into a table named Canceljob, which the next line binds to the
            ' grid.
            myAdapter.Fill(mydata, "Canceljob")
            '-- ใส่ข้อมูลใน Grid
            Me.GridControl.DataSource = mydata.Tables("Canceljob")
            myConn.Close()
        Catch ex As Exception
            ' Err.Description shows the message of the exception just caught, and the grid keeps
            ' its previous rows.
            MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Runs on both success and failure; closing a connection that is already closed does
            ' nothing.
            If myConn IsNot Nothing Then myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The Docno of the focused row becomes the form's result, which the caller reads after
        ' Close.
        myFormParameterStrA = CStr(Me.GridView.GetFocusedRowCellValue("Docno"))
        Me.Close()
    End Sub


End Class
