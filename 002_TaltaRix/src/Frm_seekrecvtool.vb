' Lets the user find Recvtoolhead rows, either by a date range or by a contains-match on Apname,
' Docno or Apcode, and shows the results in a grid. Double-clicking a row returns its Docno
' through the shared myFormParameterStrA and closes the form. On load the form builds and applies
' its language file, resets the inputs, clears the return parameter and, when mySeekauto is "Y",
' searches at once. SeekData uses the shared myConn, myAdapter, myDatabasetype and myStrConn, and
' the radio button handlers switch between the date inputs and the text box.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls


Public Class Frm_seekrecvtool
    ''' <summary>
    ''' Prefix put in front of the exception text in SeekData's warning box; SetLanguage replaces it
    ''' with the text from a MSG,ERR line of the language file.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    '----------------------------------------------------------------
    Private Sub Frm_seekrecvtool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is created first so that SetLanguage, which only reads it, has entries
        ' to apply.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        '--------------------------------------------------------------
        ClearText()
        ' Cleared so that closing the form without double-clicking a row leaves no Docno behind.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    ''' <summary>
    ''' Reads the form's .ns file line by line and splits each line on commas. The first field picks
    ''' which helper applies the rest of the fields. If the file is missing, the designer text stays
    ''' as it is.
    ''' </summary>
    Public Sub SetLanguage()
        Dim FName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(FName) Then
            Exit Sub
        End If
        '-----------------------------------------
        Using tmpRd As System.IO.StreamReader = System.IO.File.OpenText(FName)
            Dim Line As String
            Line = tmpRd.ReadLine()
            Do While Not Line Is Nothing
                Dim Tmps() As String = Split(Line, ",")
                Dim TypeName As String = Trim(Tmps(0))
                If TypeName = "LAB" Or TypeName = "BTN" Or TypeName = "CHB" Or TypeName = "TOT" Or TypeName = "GRB" Or TypeName = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, Tmps)
                End If
                If TypeName = "RBT" Then
                    ShowLangRadio(Me, TabControl, Tmps)
                End If
                If TypeName = "CMB" Then
                    ShowLangCombo(Me, TabControl, Tmps)
                End If
                If TypeName = "FRM" Then
                    ShowLangForm(Me, Tmps)
                End If
                If TypeName = "TST" Or TypeName = "TSP" Then
                    ShowLangToolStrip(Me, Tmps)
                End If
                If TypeName = "GRD" Then
                    ShowLangGrid(Me, GridView, Tmps)
                End If
                If TypeName = "MSG" Then
                    If Tmps(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(Tmps(1), Tmps)
                    End If
                End If
                Line = tmpRd.ReadLine()
                ' Trim turns Nothing into an empty string, so this ends the loop at the end of the
                ' file as well as at the first blank line.
                If Trim(Line).Length = 0 Then Exit Do
            Loop
            tmpRd.Close()
        End Using
    End Sub
    '-------------------------------------------------------
    Private Sub Frm_seekrecvtool_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward, and Up sends Shift+Tab to move it back. F4 clears the
        ' inputs, F7 searches and F9 closes the form.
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
                Dim Lang As New Frm_language
                Lang.Location = New Drawing.Point(129, 101)
                Lang.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_seekrecvtool_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, since KeyDown has already turned Enter into a Tab.
        If e.KeyChar = (ChrW(Keys.Enter)) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    '------------------------------------------------------------------
    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = System.DateTime.Now
        TxtEndday.DateTime = System.DateTime.Now
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    ''' <summary>
    ''' Builds one query for the selected radio button and runs it on the provider chosen by
    ''' myDatabasetype: 0 for OleDb, 1 for SqlClient and 2 for MySQL.
    ''' </summary>
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim Str As String = ""
        Dim SeekParam As String = "@SeekText"
        ' OleDb matches parameters by position through "?", so the placeholder text also serves as
        ' the parameter name.
        If myDatabasetype = 0 Then SeekParam = "?"
        If RadioButton1.Checked = True Then
            ' The dates are formatted by SeekDate and written straight into the SQL rather than
            ' bound as parameters. Between includes both ends, so with both dates today it returns
            ' only today's rows.
            Str = "Select * From Recvtoolhead Where Days  Between " & SeekDate(TxtBeginday.DateTime) & " "
            Str &= " And  " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        If RadioButton2.Checked = True Then
            Str = "Select * From Recvtoolhead Where  Apname Like " & SeekParam & "  "
            Str &= " Order By Docno"
        End If
        If RadioButton3.Checked = True Then
            Str = "Select * From Recvtoolhead Where  Docno Like " & SeekParam & "  "
            Str &= " Order By Docno"
        End If
        If RadioButton4.Checked = True Then
            Str = "Select * From Recvtoolhead Where  Apcode Like " & SeekParam & "  "
            Str &= " Order By Docno"
        End If
        '-----------------------------------------
        Try
            With myConn
                ' The connection object is shared, so it is closed first in case an earlier use
                ' left it open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-----------------
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    Dim Cmd As New OleDbCommand(Str, myConn)
                    ' Wraps the text in % signs for a contains-match, so "AB" becomes "%AB%" and
                    ' matches "XABY". An empty text box gives "%%", which matches every non-null
                    ' value.
                    If Not RadioButton1.Checked Then Cmd.Parameters.AddWithValue(SeekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = Cmd
                Case 1
                    myAdapter = New SqlDataAdapter
                    Dim Cmd As New SqlCommand(Str, myConn)
                    If Not RadioButton1.Checked Then Cmd.Parameters.AddWithValue(SeekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = Cmd
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim Cmd As New MySqlCommand(Str, myConn)
                    If Not RadioButton1.Checked Then Cmd.Parameters.AddWithValue(SeekParam, "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = Cmd
            End Select
            Dim ds As New DataSet
            ' The filled table is named Recvtoolhead and bound directly to the grid, so the grid's
            ' columns follow whatever the query returns.
            myAdapter.Fill(ds, "Recvtoolhead")
            GridControl.DataSource = ds.Tables("Recvtoolhead")
            '-----------------
            myConn.Close()
        Catch ex As Exception
            ' A failure in opening, the query or binding shows the localized prefix plus the
            ' exception message, and the connection is still closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The check skips an empty grid, so myFormParameterStrA stays as it was; the form closes
        ' either way.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shows the date-range inputs used by the Between query that RadioButton1 selects in SeekData.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label01.Visible = True
        Label02.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    ''' <summary>
    ''' Switches to the text box used by the Apname Like query.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label01.Visible = False
        Label02.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    ''' <summary>
    ''' Switches to the text box used by the Docno Like query.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label01.Visible = False
        Label02.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    ''' <summary>
    ''' Switches to the text box used by the Apcode Like query.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label01.Visible = False
        Label02.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
End Class
