' Lookup dialog for job bill header records. It filters Jobbillhead rows by date range, customer
' name, customer code or document number, plus an optional status, and shows the matches in a
' grid. A double-click returns the chosen Docno to the caller through the shared
' myFormParameterStrA and closes the form. Load applies the language file, resets the filters,
' empties the return value and searches at once when mySeekauto is "Y". SeekData is the single
' query path, called from load, the button and the status combo; it picks OleDb, SqlClient or
' MySQL objects by myDatabasetype and reuses the shared myConn and myAdapter.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class Frm_seekjobbill
    ''' <summary>
    ''' Error message prefix; SetLanguage replaces it when the language file has an MSG line whose
    ''' second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekjobbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        Call ClearText()
        ' Emptying the shared return value here means that closing without a double-click hands
        ' the caller an empty string, meaning nothing was picked.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then Call SeekData()
    End Sub
    Sub SetLanguage()
        Dim mFile As String
        Dim objReader As System.IO.StreamReader
        ' Each form has its own language file, named after the form, under the startup folder;
        ' when it is missing the designer texts stay as they are.
        mFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(mFile) = False Then
        Else
            ' The status items are cleared only when the file exists, so that a CMB line can
            ' refill them from the file.
            ComboStatus.Items.Clear()
            objReader = IO.File.OpenText(mFile)
            Using objReader
                Dim mString As String
                Dim mString1 As String
                Dim mStr() As String
                mString = objReader.ReadLine
                Do While Not (mString Is Nothing)
                    ' Each line is comma-separated, and its first field is a tag that decides
                    ' which helper applies the remaining fields.
                    mStr = Split(mString, ",")
                    mString1 = Trim(mStr(0))
                    If mString1 = "LAB" Or mString1 = "BTN" Or mString1 = "CHB" Or mString1 = "TOT" Or mString1 = "GRB" Or mString1 = "TAB" Then Call ShowLangText(Me, TabControl, ToolTip, mStr)
                    If mString1 = "RBT" Then Call ShowLangRadio(Me, TabControl, mStr)
                    If mString1 = "CMB" Then Call ShowLangCombo(Me, TabControl, mStr)
                    If mString1 = "FRM" Then Call ShowLangForm(Me, mStr)
                    If mString1 = "TST" Or mString1 = "TSP" Then Call ShowLangToolStrip(Me, mStr)
                    If mString1 = "GRD" Then Call ShowLangGrid(Me, GridView, mStr)
                    If mString1 = "MSG" Then If mStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(mStr(1), mStr)
                    mString = objReader.ReadLine
                    ' Reading stops at the first blank line as well as at end of file, so any
                    ' lines after a blank one are ignored.
                    If Trim(mString).Length = 0 Then Exit Do
                Loop
                objReader.Close()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward, Up moves it back with Shift+Tab, F4 resets the filters
    ''' and F9 closes the form. Ctrl+L opens the language editor unless myVersion is "SS".
    ''' </summary>
    Private Sub Frm_seekjobbill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekjobbill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the carriage-return character, so an Enter already turned into Tab by KeyDown
        ' is not also delivered to the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' Index 0 means all statuses in SeekData; if the index was not already 0, this raises
        ' SelectedIndexChanged, which runs a search.
        ComboStatus.SelectedIndex = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        ' These lines come after RadioButton1 is checked because unchecking another radio button
        ' runs its CheckedChanged handler, which hides the date fields.
        LbBegin.Visible = True
        LbEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Click is raised after the checked state changes, so this undoes the hiding done by the
    ''' CheckedChanged handler of the radio button being unchecked.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbBegin.Visible = True
        LbEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' This also runs when RadioButton2 is unchecked; the RadioButton1 Click handler or ClearText
    ''' then shows the date fields again.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LbBegin.Visible = False
        LbEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LbBegin.Visible = False
        LbEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        LbBegin.Visible = False
        LbEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    ''' <summary>
    ''' Builds one SELECT from whichever radio button is checked, opens the shared connection and
    ''' binds the result to the grid.
    ''' </summary>
    Private Sub SeekData()
        Select Case (myDatabasetype)
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select
        Dim mySelect As String = ""
        Dim mString As String
        Dim mParam As String = "@Seek"
        ' OleDb takes positional ? placeholders, while SqlClient and MySQL take the named @Seek.
        If myDatabasetype = 0 Then mParam = "?"
        ' Takes the first character of the status text, so text starting with "A" gives LIKE
        ' '%A%'; at index 0 mySelect stays empty and '%%' matches any non-null status.
        If ComboStatus.SelectedIndex <> 0 Then mySelect = Mid(ComboStatus.Text, 1, 1)
        Dim mStr As String

        If RadioButton1.Checked = True Then
            mStr = "Select * From Jobbillhead Where Days Between  "
            ' The Between range includes both ends, so equal begin and end dates return a single
            ' day.
            mString = mStr & SeekDate(Me.TxtBeginday.DateTime) & " And " & SeekDate(Me.TxtEndday.DateTime) & " "
            mString = mString & " And Salestatus Like '%" & mySelect & "%' Order By Days,Docno"
        End If
        If RadioButton2.Checked = True Then
            mStr = "Select * From Jobbillhead Where Arname Like " & mParam & " "
            mString = mStr & " And Salestatus Like '%" & mySelect & "%' Order By Days,Docno"
        End If
        If RadioButton3.Checked = True Then
            mStr = "Select * From Jobbillhead  Where Arcode Like " & mParam & " "
            mString = mStr & " And Salestatus Like '%" & mySelect & "%' Order By Days,Docno"
        End If
        If RadioButton4.Checked = True Then
            mStr = "Select * From Jobbillhead  Where Docno Like " & mParam & " "
            mString = mStr & " And Salestatus Like '%" & mySelect & "%' Order By Days,Docno"
        End If
        Try
            With myConn
                ' A connection left open by an earlier call is closed first, because its
                ' connection string cannot be changed while it is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case (myDatabasetype)
                Case 0 : myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mString, myConn)
                Case 1 : myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mString, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mString, myConn)
            End Select
            If RadioButton2.Checked Or RadioButton3.Checked Or RadioButton4.Checked Then
                ' The text is wrapped in % so that it can match anywhere: "12" finds "JB0012". The
                ' date search adds no parameter.
                myAdapter.SelectCommand.Parameters.AddWithValue(mParam, "%" & Me.TxtSeek.Text & "%")
            End If
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Jobbillhead")
            ' Each search binds a new table, replacing the grid's earlier results.
            GridControl.DataSource = ds.Tables("Jobbillhead")
            myConn.Close()
        Catch
            MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' An empty grid leaves the return value empty, yet the form still closes.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Me.Close()
    End Sub

    Private Sub ComboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboStatus.SelectedIndexChanged
        ' A new status choice reruns the search with the current criteria.
        SeekData()
    End Sub

End Class
