' Lets the user look up document headers by date range, person name, person code or document
' number, shows the matches in a grid, and returns the chosen document number through the shared
' myFormParameterStrA when a row is double-clicked. The caller's form name, placed in LabelForm
' before Load, decides which query runs. For Frm_returntool the form reads View_opentool, limited
' to Stockstatus 'Y' and Opentype '1'; for any other caller it reads Opentoolhead, filtered by the
' type combo. Load applies the language file, resets the inputs with ClearText and, when
' mySeekauto is 'Y', searches at once. Both search methods open a connection for the provider
' chosen by myDatabasetype and bind the filled table to GridControl.
Imports System.Data.SqlClient
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Public Class Frm_seekopentool
    ''' <summary>
    ''' Prefix of every error message box; SetLanguage replaces it when the language file has an MSG
    ''' line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back with Shift+Tab. F7 always calls
    ''' SeekData, even when the caller is Frm_returntool, whereas BtnSeek chooses the query by
    ''' caller.
    ''' </summary>
    Private Sub Frm_seekopentool_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language editor is not offered when myVersion is 'SS'; otherwise it receives
            ' this form's name through myFormParameterStrA.
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim fLang As New Frm_language
                fLang.Location = New Point(129, 101)
                fLang.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swallows the Enter character after KeyDown has already turned it into a Tab, so the focused
    ''' control does not also act on it.
    ''' </summary>
    Private Sub Frm_seekopentool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub Frm_seekopentool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SetLanguage clears ComboOpentype and ShowLangCombo refills it, so ClearText must run
        ' after it; ClearText sets SelectedIndex 0, which needs the list filled.
        ' The language file's captions must not replace the caller's form name in LabelForm.
        Dim mOpener As String = LabelForm.Text
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        LabelForm.Text = mOpener
        Call ClearText()
        ' Reset here so that closing without double-clicking a row leaves the caller an empty
        ' value rather than a leftover one.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            ' The type combo is hidden for Frm_returntool because that query fixes Opentype to '1'
            ' and ignores the combo.
            If LabelForm.Text = "Frm_returntool" Then
                Label2.Visible = False
                ComboOpentype.Visible = False
                Call SeekDataforstockstatus()
            Else
                Call SeekData()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder line by line. Each line is
    ''' comma separated, and its first field is a tag that picks the helper applying the rest of the
    ''' line. A missing file leaves the designer captions and combo items as they are.
    ''' </summary>
    Sub SetLanguage()
        Dim langFile As String = Application.StartupPath & "\" & "Language" & "\" & Me.Name & ".ns"
        If Not File.Exists(langFile) Then
            Return
        End If
        Dim lineStr As String
        Dim controlName As String
        Dim langsplit() As String

        Using sr As StreamReader = File.OpenText(langFile)
            lineStr = sr.ReadLine
            ComboOpentype.Items.Clear()
            Do While Not lineStr Is Nothing
                langsplit = Split(lineStr, ",")
                controlName = Trim(langsplit(0))
                ' Tags not listed in these tests are skipped without error.
                If controlName = "LAB" Or controlName = "BTN" Or controlName = "CHB" Or controlName = "TOT" Or controlName = "GRB" Or controlName = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, langsplit)
                End If
                If controlName = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, langsplit)
                End If
                If controlName = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, langsplit)
                End If
                If controlName = "FRM" Then
                    Call ShowLangForm(Me, langsplit)
                End If
                If controlName = "TST" Or controlName = "TSP" Then
                    Call ShowLangToolStrip(Me, langsplit)
                End If
                If controlName = "GRD" Then
                    Call ShowLangGrid(Me, GridView, langsplit)
                End If
                If controlName = "MSG" Then
                    ' The ERR message is the only message this form takes from the file.
                    If langsplit(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(langsplit(1), langsplit)
                    End If
                End If
                lineStr = sr.ReadLine()
                ' Reading stops at end of file or at the first blank line, because Trim of Nothing
                ' gives an empty string; lines after a blank line are never applied.
                If Trim(lineStr).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to date-range mode for today with all open types, where index 0 means no
    ''' type filter. Checking RadioButton1 unchecks any other radio in its group, and that radio's
    ''' CheckedChanged handler hides the date pickers, so the visibility lines below must come after
    ''' it.
    ''' </summary>
    Private Sub ClearText()
        ComboOpentype.SelectedIndex = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles Click, so checking RadioButton1 from code does not run it; this is why ClearText
    ''' repeats these lines.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' Runs when RadioButton2 is checked and also when it is unchecked, so either change switches
    ''' to text-search mode; only RadioButton1's Click switches back.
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

    ''' <summary>
    ''' Chooses the query by the caller name kept in LabelForm, the same test Load uses for its
    ''' automatic search.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        If LabelForm.Text = "Frm_returntool" Then
            Call SeekDataforstockstatus()
        Else
            Call SeekData()
        End If
    End Sub
    ''' <summary>
    ''' Queries Opentoolhead in the mode of the checked radio and replaces the grid's data source
    ''' with the result.
    ''' </summary>
    Private Sub SeekData()
        If myDatabasetype = 0 Then
            myConn = New OleDbConnection
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlConnection
        ElseIf myDatabasetype = 2 Then
            myConn = New MySqlConnection
        End If
        Dim mSql As String = ""
        Dim mOpentype As String = ""
        Dim mParam As String = "@Seek"
        ' OLE DB placeholders are positional '?' marks, while SqlClient and MySQL use the named
        ' @Seek.
        If myDatabasetype = 0 Then mParam = "?"
        ' Index 0 leaves mOpentype empty, so Opentype Like '%' matches every non-null type.
        ' Otherwise the first character of the item text is used, e.g. an item reading '2 ...'
        ' gives Opentype Like '2%'.
        If ComboOpentype.SelectedIndex <> 0 Then mOpentype = Mid(ComboOpentype.Text, 1, 1)
        If RadioButton1.Checked = True Then
            ' Dates go into the SQL text through SeekDate rather than a parameter, so this mode
            ' needs no parameter.
            mSql = "Select * From Opentoolhead Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            mSql = mSql & " And Opentype Like '" & mOpentype & "%' Order By Days,Docno"
        End If
        If RadioButton2.Checked = True Then
            mSql = "Select * From Opentoolhead Where Personname Like " & mParam & "  "
            mSql = mSql & " And Opentype Like '" & mOpentype & "%' Order By Days,Docno"
        End If
        If RadioButton3.Checked = True Then
            mSql = "Select * From Opentoolhead  Where Personcode Like " & mParam & "  "
            mSql = mSql & " And Opentype Like '" & mOpentype & "%' Order By Days,Docno"
        End If
        If RadioButton4.Checked = True Then
            mSql = "Select * From Opentoolhead  Where Docno Like " & mParam & "  "
            mSql = mSql & " And Opentype Like '" & mOpentype & "%' Order By Days,Docno"

        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If myDatabasetype = 0 Then
                myAdapter = New OleDbDataAdapter
                myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
            ElseIf myDatabasetype = 1 Then
                myAdapter = New SqlDataAdapter
                myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
            ElseIf myDatabasetype = 2 Then
                myAdapter = New MySqlDataAdapter
                myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End If
            ' Only the text modes have a placeholder, so the value is added only for them. It is
            ' wrapped in % for a contains match: 'ab' becomes '%ab%', and an empty box gives '%%',
            ' which matches every non-null value.
            If Not RadioButton1.Checked Then myAdapter.SelectCommand.Parameters.AddWithValue(mParam, "%" & TxtSeek.Text & "%")

            Dim ds1 As New DataSet
            myAdapter.Fill(ds1, "Opentoolhead")
            With GridControl
                .DataSource = ds1.Tables("Opentoolhead")
            End With
            ' The connection is closed on both the success path and the error path.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as SeekData but reads View_opentool. Group By over every selected
    ''' column keeps one row per distinct combination, so repeated view rows for a document appear
    ''' once.
    ''' </summary>
    Private Sub SeekDataforstockstatus()
        If myDatabasetype = 0 Then
            myConn = New OleDbConnection
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlConnection
        ElseIf myDatabasetype = 2 Then
            myConn = New MySqlConnection
        End If
        Dim mSql As String = ""
        Dim mOpentype As String = ""
        Dim mParam As String = "@Seek"
        If myDatabasetype = 0 Then mParam = "?"
        ' mOpentype is computed here, but the WHERE clauses below fix Opentype to '1'.
        If ComboOpentype.SelectedIndex <> 0 Then mOpentype = Mid(ComboOpentype.Text, 1, 1)
        If RadioButton1.Checked = True Then
            mSql = "Select Docno,Days,Personcode,Personname,Totalcost,Opentype From View_opentool Where Stockstatus = 'Y' And "
            mSql = mSql & "Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            mSql = mSql & " And Opentype='1' "
            mSql = mSql & "Group by Docno,Days,Personcode,Personname,Totalcost,Opentype Order By Days,Docno "
        End If
        If RadioButton2.Checked = True Then
            mSql = "Select Docno,Days,Personcode,Personname,Totalcost,Opentype From View_opentool Where Stockstatus = 'Y' And "
            mSql = mSql & "Personname Like " & mParam & "  "
            mSql = mSql & " And Opentype='1' "
            mSql = mSql & "Group by Docno,Days,Personcode,Personname,Totalcost,Opentype Order By Days,Docno "
        End If
        If RadioButton3.Checked = True Then
            mSql = "Select Docno,Days,Personcode,Personname,Totalcost,Opentype From View_opentool Where Stockstatus = 'Y' And "
            mSql = mSql & "Personcode Like " & mParam & "  "
            mSql = mSql & " And Opentype='1' "
            mSql = mSql & "Group by Docno,Days,Personcode,Personname,Totalcost,Opentype Order By Days,Docno "
        End If
        If RadioButton4.Checked = True Then
            mSql = "Select Docno,Days,Personcode,Personname,Totalcost,Opentype From View_opentool Where Stockstatus = 'Y' And "
            mSql = mSql & "Docno Like " & mParam & " "
            mSql = mSql & " And Opentype='1' "
            mSql = mSql & "Group by Docno,Days,Personcode,Personname,Totalcost,Opentype Order By Days,Docno "
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If myDatabasetype = 0 Then
                myAdapter = New OleDbDataAdapter
                myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
            ElseIf myDatabasetype = 1 Then
                myAdapter = New SqlDataAdapter
                myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
            ElseIf myDatabasetype = 2 Then
                myAdapter = New MySqlDataAdapter
                myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End If
            If Not RadioButton1.Checked Then myAdapter.SelectCommand.Parameters.AddWithValue(mParam, "%" & TxtSeek.Text & "%")

            Dim ds1 As New DataSet
            ' The result table is named Opentoolhead, as in SeekData, so the grid receives the
            ' same table name whichever query ran.
            myAdapter.Fill(ds1, "Opentoolhead")
            With GridControl
                .DataSource = ds1.Tables("Opentoolhead")
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' When the grid has rows, the focused row's Docno is handed back. With no rows the form still
    ''' closes, and myFormParameterStrA keeps its current value.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        If GridView.RowCount > 0 Then myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Docno"))
        Me.Close()
    End Sub
End Class
