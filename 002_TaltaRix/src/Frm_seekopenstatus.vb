' Lets the user search View_open for records whose Openstatus is 'WT', then pick grid rows and
' return them to the caller as a table. SeekData reads the chosen search mode and the date range
' or text, then fills the DevExpress grid; SelectData turns the selected grid rows into a
' DataTable in the shared myDataset and closes the form. The connection, adapter and dataset
' objects are shared state (myConn, myAdapter, myDataset) that each method recreates for the
' current myDatabasetype. Labels and messages come from a per-form language file that Load applies
' before the first search.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Public Class Frm_seekopenstatus
    ''' <summary>
    ''' Prefix put before every exception message shown by SeekData and SelectData; an MSG,ERR line
    ''' in the language file replaces it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekopenstatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down send Tab and Up sends Shift+Tab to move focus between controls; each
        ' returns early, so the function keys below are checked only for other keys.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F7 Then
            SeekData()
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' The comparison binds before And, so this needs Ctrl held while L is pressed. The
        ' language dialog learns which form to edit through myFormParameterStrA, and it is skipped
        ' when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim ff As New Frm_language
                ff.Location = New Point(129, 101)
                ff.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_seekopenstatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled so that KeyDown's Tab navigation is the only effect
        ' of Enter.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_seekopenstatus_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The language file is generated first, then SetLanguage applies it, and only after that
        ' are the fields reset. The shared parameter is then emptied, and a search runs at once
        ' when mySeekauto is "Y".
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Public Sub SetLanguage()
        ' Reads Language\<form name>.ns, where each line holds comma-separated fields and the
        ' first field is a type code that picks the helper applying the line. With no file the
        ' form keeps its designer text.
        Dim filename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(filename) Then Exit Sub
        Using fs As StreamReader = System.IO.File.OpenText(filename)
            Dim Readrow As String = Nothing
            Readrow = fs.ReadLine()
            Dim mparts() As String
            Dim ty As String
            Do Until (Readrow Is Nothing)
                mparts = Split(Readrow, ",")
                ty = Trim(mparts(0))
                If ty = "LAB" Or ty = "BTN" Or ty = "CHB" Or ty = "TOT" Or ty = "GRB" Or ty = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mparts)
                End If
                If ty = "RBT" Then
                    ShowLangRadio(Me, TabControl, mparts)
                End If
                If ty = "CMB" Then
                    ShowLangCombo(Me, TabControl, mparts)
                End If
                If ty = "FRM" Then
                    ShowLangForm(Me, mparts)
                End If
                If ty = "TST" Or ty = "TSP" Then
                    ShowLangToolStrip(Me, mparts)
                End If
                If ty = "GRD" Then
                    ShowLangGrid(Me, GridView, mparts)
                End If
                If ty = "MSG" Then
                    ' Only the ERR message is used by this form; it becomes the prefix for error
                    ' dialogs.
                    If mparts(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mparts(1), mparts)
                    End If
                End If
                Readrow = fs.ReadLine
                ' Reading ends at end of file or at the first blank line, because VB's Trim turns
                ' Nothing into an empty string. Lines after a blank line are never applied.
                If Trim(Readrow).Length = 0 Then Exit Do

            Loop
            fs.Close()
        End Using

    End Sub
    
    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to the date-range mode with both dates set to today and the text box hidden.
    ''' It also empties myDataset, so a caller sees no selection until SelectData fills it again.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtSeek.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()
        myDataset = New DataSet
        myDataset.Tables.Clear()
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()

    End Sub
  
    Private Sub SeekData()
        ' A fresh connection object of the type chosen by myDatabasetype is made on each search: 0
        ' for OleDb, 1 for SQL Server and 2 for MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim mstr As String = ""
        Dim mparam As String = "@Seek"
        ' OleDb binds parameters by position and uses "?", while the other two providers use the
        ' named @Seek.
        If myDatabasetype = 0 Then mparam = "?"
        Dim museparam As Boolean = False
        If RadioButton1.Checked = True Then
            ' Date mode places both bounds in the SQL text as produced by SeekDate, so no
            ' parameter is added.
            mstr = "Select * From View_open  Where Days  Between " & SeekDate(TxtBeginday.DateTime) & " "
            mstr = mstr & " And  " & SeekDate(TxtEndday.DateTime) & " And Openstatus = 'WT' Order By Docno"
        End If
       
        If RadioButton2.Checked = True Then
            ' The three text modes differ only in the column they match. The typed text is wrapped
            ' in wildcards, so "AB" becomes "%AB%" and matches any value that contains AB.
            mstr = "Select * From View_open Where  Personname Like " & mparam & "  And "
            mstr = mstr & "Openstatus = 'WT' Order By Docno"
            museparam = True
        End If
        If RadioButton3.Checked = True Then
            mstr = "Select * From View_open Where  Docno Like " & mparam & "  And "
            mstr = mstr & "Openstatus = 'WT' Order By Docno"
            museparam = True
        End If

        If RadioButton4.Checked = True Then
            mstr = "Select * From View_open Where  JobNo Like " & mparam & "  And "
            mstr = mstr & "Openstatus = 'WT' Order By Docno"
            museparam = True
        End If
    
        ' If no mode set mstr, the empty command fails when the adapter fills, and the error
        ' appears in the message box below.
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    Dim mcmd0 As New OleDb.OleDbCommand(mstr, CType(myConn, OleDb.OleDbConnection))
                    If museparam Then mcmd0.Parameters.AddWithValue(mparam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = mcmd0
                Case 1
                    myAdapter = New SqlDataAdapter
                    Dim mcmd1 As New SqlClient.SqlCommand(mstr, CType(myConn, SqlClient.SqlConnection))
                    If museparam Then mcmd1.Parameters.AddWithValue(mparam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = mcmd1
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim mcmd2 As New MySqlCommand(mstr, CType(myConn, MySqlConnection))
                    If museparam Then mcmd2.Parameters.AddWithValue(mparam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = mcmd2
            End Select
            Dim myDataset2 As New DataSet
            myAdapter.Fill(myDataset2, "View_open")
            ' The results go into a local DataSet bound to the grid, which leaves myDataset
            ' untouched until rows are chosen.
            GridControl.DataSource = myDataset2.Tables("View_open")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripAdd.Click
        SelectData()
    End Sub
    ''' <summary>
    ''' Copies the display text of every visible cell in each selected row into one ListBox line,
    ''' with cells joined by ChrW(31). Those lines are then parsed back into typed rows. With no row
    ''' selected it returns at once and the form stays open; otherwise the form closes even after an
    ''' error.
    ''' </summary>
    Private Sub SelectData()
        myDataset = New DataSet
        myDataset.Tables.Clear()
        Dim mstr As String = ""
        ListBox.Items.Clear()
        If GridView.SelectedRowsCount = 0 Then Exit Sub
        ' Selected rows are read last to first; the order does not survive, because the table is
        ' sorted by Stcode at the end.
        For i As Integer = GridView.SelectedRowsCount - 1 To 0 Step -1
            Dim nRowHandle As Integer = GridView.GetSelectedRows()(i)
            For colIndex As Integer = 0 To GridView.VisibleColumns.Count - 1
                mstr = mstr & GridView.GetRowCellDisplayText(nRowHandle, GridView.VisibleColumns(colIndex))
                If colIndex <> GridView.VisibleColumns.Count - 1 Then mstr = mstr & ChrW(31)
            Next colIndex
            If Trim(mstr).Length > 0 Then
                ListBox.Items.Add(mstr)
            End If
            mstr = ""
        Next i
        If ListBox.Items.Count > 0 Then

            Select Case myDatabasetype
                Case 0
                    myConn = New OleDb.OleDbConnection
                Case 1
                    myConn = New SqlClient.SqlConnection
                Case 2
                    myConn = New MySqlConnection
            End Select
            Dim mtitle As String = ""

            ' The query only supplies the View_open column layout and types for dt1; every row
            ' added below comes from the grid selection.
            mtitle = "Select Days,Docno,JobNo,Stcode,Stdes,Quan,Stcount,Openstatus,Stcut,Item From View_open "
            mtitle = mtitle & "Where Docno='Blank' "
            Try
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mtitle, CType(myConn, OleDb.OleDbConnection))
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mtitle, CType(myConn, SqlClient.SqlConnection))
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mtitle, CType(myConn, MySqlConnection))
                End Select
                Dim myDataset2 As New DataSet
                myAdapter.Fill(myDataset, "View_open")
                Dim dt1 As DataTable = myDataset.Tables("View_open")
                Dim nl As DataRow
                Dim mline As String
                Dim mparts() As String
                ' Fields are matched to columns by position, so the grid's visible columns must
                ' appear in exactly this order. For example, Quan is the sixth visible cell,
                ' mparts(5), so a display text of "12.50" becomes the Decimal 12.50. A missing
                ' column or non-numeric text raises an error, and the message box shows it.
                For i As Integer = 0 To ListBox.Items.Count - 1
                    mline = ListBox.Items(i).ToString
                    mparts = Split(mline, ChrW(31))
                    nl = dt1.NewRow
                    nl("Days") = CDate(mparts(0))
                    nl("Docno") = mparts(1)
                    nl("JobNo") = mparts(2)
                    nl("Stcode") = mparts(3)
                    nl("Stdes") = mparts(4)
                    nl("Quan") = CDec(mparts(5))
                    nl("Stcount") = mparts(6)
                    nl("Openstatus") = mparts(7)
                    nl("Stcut") = CDec(mparts(8))
                    nl("Item") = CDec(mparts(9))

                    dt1.Rows.Add(nl)
                Next
                ' The sorted copy from dv.ToTable replaces the original table, so the caller finds
                ' one table ordered by Stcode in myDataset.
                Dim dv As DataView = New DataView(myDataset.Tables("View_open"))
                dv.Sort = "Stcode"
                myDataset.Tables.Clear()
                myDataset.Tables.Add(dv.ToTable)
                myConn.Close()


            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
            End Try
        End If
        Me.Close()
    End Sub

    Private Sub BtnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectAll.Click
        ' Select all and unselect set which rows SelectData will copy.
        GridView.SelectAll()
    End Sub

    Private Sub BtnUnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnselect.Click
        GridView.ClearSelection()
    End Sub

    ''' <summary>
    ''' Each radio handler shows the inputs its search mode needs: dates for RadioButton1, and the
    ''' text box for the other three.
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
