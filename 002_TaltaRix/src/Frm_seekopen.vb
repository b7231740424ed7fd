' Provides a lookup dialog over the Openhead table, filtered by a date range or by a text match on
' Personname, Docno or JobNo. Load applies the language file, resets the controls to date mode
' with today as both bounds, clears the shared myFormParameterStrA and, when mySeekauto is "Y",
' runs the search at once. SeekData builds the query from whichever radio button is checked and
' binds the result to the grid. Double-clicking a row puts that row's Docno into
' myFormParameterStrA and closes the form, so callers read the choice from that shared variable
' after the dialog ends.
Imports System.io
Public Class Frm_seekopen
    ''' <summary>
    ''' Default prefix for error messages; SetLanguage replaces it when the language file has an MSG
    ''' line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekopen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText()
        ' Cleared before any search so that a caller sees an empty value unless a grid row is
        ' double-clicked.
        myFormParameterStrA = ""
        '---แสดงรายละเอียดทั้งหมดก่อน
        If mySeekauto = "Y" Then
            ' ClearText has just reset the dates, so an automatic search covers today to today.
            Call SeekData()
        End If
    End Sub
    Sub SetLanguage()
        ' The language file is named after the form, so each form reads its own file; with no
        ' file, the default captions stay.
        Dim mFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        '---
        If Not System.IO.File.Exists(mFile) Then Exit Sub
        Using myStream As StreamReader = File.OpenText(mFile)
            Dim myReadLine As String = myStream.ReadLine
            Dim mArray() As String
            Dim Id As String
            Do While Not myReadLine Is Nothing
                '---
                mArray = Split(myReadLine, ",")
                Id = Trim(mArray(0))
                If Id = "LAB" Or Id = "BTN" Or Id = "CHB" Or Id = "TOT" Or Id = "GRB" Or Id = "TAB" Then
                    Call ShowLangText(Me, Me.TabControl, Me.ToolTip, mArray)
                End If
                If Id = "RBT" Then Call ShowLangRadio(Me, Me.TabControl, mArray)
                If Id = "CMB" Then Call ShowLangCombo(Me, Me.TabControl, mArray)
                If Id = "FRM" Then Call ShowLangForm(Me, mArray)
                If Id = "TST" Or Id = "TSP" Then Call ShowLangToolStrip(Me, mArray)
                If Id = "GRD" Then Call ShowLangGrid(Me, Me.GridView, mArray)
                If Id = "MSG" Then If mArray(1) = "ERR" Then mErrorMsg = ShowLangMSG(mArray(1), mArray)
                '---
                myReadLine = myStream.ReadLine
                ' Reading stops at the first blank line, and also at end of file, since VB Trim
                ' turns Nothing into an empty string.
                If Trim(myReadLine).Length = 0 Then Exit Do
            Loop
            myStream.Close()
        End Using

    End Sub
    Private Sub Frm_seekopen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward and Up moves it back, by sending Tab or Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            '-----------------------
            If e.KeyCode = Keys.F4 Then
                Call ClearText()
            End If
            '----------------------
            If e.KeyCode = Keys.F7 Then
                '-----
                Call SeekData()
                '-----
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            '----------------------
            If e.Control And e.KeyCode = Keys.L Then
                ' When myVersion is "SS", Ctrl+L does not open the language editor.
                If myVersion = "SS" Then
                    Exit Sub
                End If
                ' The form name passes through the shared parameter so that the language dialog
                ' knows which form it is editing.
                myFormParameterStrA = Me.Name
                Dim frmS As New Frm_language
                frmS.Location = New Point(129, 101) 'กำหนดตำแหน่งบนฟอร์ม
                frmS.ShowDialog()
            End If
        End If

    End Sub
    Private Sub Frm_seekopen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        '---
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns the search to its starting state: date mode, both dates set to now, and an empty,
    ''' hidden text box.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now
        TxtSeek.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    Private Sub SeekData()
        '-----
        ' ---เปิดฐานข้อมูล กำหนด คอนเน็คชั่น และประกาศใช้ MyAdapter ง่าย และมี SQL ในตัว
        Select Case myDatabasetype
            ' A new connection object of the configured provider type is created on every search.
            Case 0 '--ACCESS
                myConn = New OleDb.OleDbConnection
            Case 1 '--SQL
                myConn = New System.Data.SqlClient.SqlConnection
            Case 2 '---MySQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        '----
        Dim mySQLcmd As String = ""
        Dim i As Integer = 0
        Dim mySeekParam As String = "@SeekText"
        ' Access through OleDb takes positional "?" placeholders, while SQL Server and MySQL take
        ' the named @SeekText.
        If myDatabasetype = 0 Then mySeekParam = "?"
        Dim mUseSeekParam As Boolean = False
        '------
        If RadioButton1.Checked = True Then
            mySQLcmd = "Select * From Openhead Where Days  Between " & SeekDate(TxtBeginday.DateTime) & " "
            mySQLcmd = mySQLcmd & " And  " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        '----
        If RadioButton2.Checked = True Then
            mySQLcmd = "Select * From Openhead Where  Personname Like " & mySeekParam & "  "
            mySQLcmd = mySQLcmd & " Order By Docno"
            mUseSeekParam = True
        End If
        '----
        If RadioButton3.Checked = True Then
            mySQLcmd = "Select * From Openhead Where  Docno Like " & mySeekParam & "  "
            mySQLcmd = mySQLcmd & " Order By Docno"
            mUseSeekParam = True
        End If
        '----
        If RadioButton4.Checked = True Then
            mySQLcmd = "Select * From Openhead Where  JobNo Like " & mySeekParam & "  "
            mySQLcmd = mySQLcmd & " Order By Docno"
            mUseSeekParam = True
        End If
        '------
        Try
            With myConn
                '--เช็คว่ามีการเปิดคอนเนคชั่นหรือไม่
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '
            Select Case myDatabasetype
                Case 0 '--ACCESS
                    myAdapter = New System.Data.OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mySQLcmd, myConn)
                Case 1 '--SQL
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQLcmd, myConn)
                Case 2 '---MySQL
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySQLcmd, myConn)
            End Select
            ' The text is wrapped in wildcards, so "AB" becomes "%AB%" and matches any value
            ' containing AB; an empty box gives "%%", which matches every non-null value.
            If mUseSeekParam Then myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, "%" & TxtSeek.Text & "%")
            Dim myDataset As New DataSet
            ' Rows land in a new DataSet table named Openhead, which is then bound to the grid as
            ' its data source.
            myAdapter.Fill(myDataset, "Openhead")
            GridControl.DataSource = myDataset.Tables("Openhead")
            myConn.Close()
            '-----
        Catch ex As Exception
            ' The connection is closed on the error path too, so a failed search does not leave it
            ' open.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' A double-click on an empty grid still closes the form, but myFormParameterStrA stays
        ' empty.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the date range fields and hides the text box; the other three buttons do the reverse
    ''' for the text-based searches.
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
