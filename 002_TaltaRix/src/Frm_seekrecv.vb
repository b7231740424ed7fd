' A search dialog over the Recvhead table. Results can be filtered by a Days date range, a
' supplier-name substring (Apname), a document-number substring (Docno) or a Dateline date range,
' and optionally narrowed by a status letter. SeekData builds the SQL and picks an OleDb,
' SqlClient or MySQL connection and adapter from the shared myDatabasetype. It then fills the
' grid. The Docno of a double-clicked row goes back to the caller through the shared
' myFormParameterStrA, which Load first resets to an empty string.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_seekrecv
    ''' <summary>
    ''' Prefix placed before every exception message shown by SeekData; a language-file line of the
    ''' form MSG,ERR,... replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' SetLanguage runs before ClearText because SetLanguage empties ComboStatus and ClearText then
    ''' selects its first item; with mySeekauto "Y" the grid is filled at once using today's date
    ''' range.
    ''' </summary>
    Private Sub Frm_seekrecv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Cleared so a caller reading it after the dialog closes gets an empty string unless a row
        ' was double-clicked.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub
    Public Sub SetLanguage()
        ' For example, the file is StartupPath\Language\Frm_seekrecv.ns; without it the form keeps
        ' its designer texts.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFileName) Then
            Exit Sub
        End If
        Dim vLineText As String
        Using vFileOpen As System.IO.StreamReader = System.IO.File.OpenText(mFileName)
            vLineText = vFileOpen.ReadLine
            Dim vStr() As String
            Dim vTagName As String
            ComboStatus.Items.Clear()
            Do Until vLineText Is Nothing
                ' Each line is comma-separated, and its first field is a tag that picks the helper
                ' that applies the line to the form's controls.
                vStr = Split(vLineText, ",")
                vTagName = Trim(vStr(0))
                If vTagName = "LAB" Or vTagName = "BTN" Or vTagName = "CHB" Or vTagName = "TOT" Or vTagName = "GRB" Or vTagName = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, vStr)
                End If
                If vTagName = "RBT" Then
                    ShowLangRadio(Me, TabControl, vStr)
                End If
                If vTagName = "CMB" Then
                    ShowLangCombo(Me, TabControl, vStr)
                End If
                If vTagName = "FRM" Then
                    ShowLangForm(Me, vStr)
                End If
                If vTagName = "TST" Or vTagName = "TSP" Then
                    ShowLangToolStrip(Me, vStr)
                End If
                If vTagName = "GRD" Then
                    ShowLangGrid(Me, GridView, vStr)
                End If
                If vTagName = "MSG" Then
                    ' Only MSG lines whose second field is ERR are used; other message kinds are
                    ' ignored here.
                    If vStr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(vStr(1), vStr)
                    End If
                End If
                vLineText = vFileOpen.ReadLine
                ' At end of file ReadLine gives Nothing, which VB's Trim turns into an empty
                ' string, so both end of file and the first blank line end the loop; lines after a
                ' blank line are never applied.
                If Trim(vLineText).Length = 0 Then Exit Do
            Loop
            vFileOpen.Close()
        End Using
    End Sub
    Private Sub Frm_seekrecv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward, Up moves it back with Shift+Tab; F4 clears, F7
        ' searches, F9 closes.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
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
        ' Opens the language editor for this form, passing the form name through the shared
        ' myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim dForm As New Frm_language
                dForm.Location = New System.Drawing.Point(129, 101)
                dForm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_seekrecv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' Swallows the Enter character after KeyDown has already moved focus, so it is not
            ' typed into the focused control.
            Case Chr(13)
                e.Handled = True
            Case Else
        End Select
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Index 0 means no status filter in SeekData.
        ComboStatus.SelectedIndex = 0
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
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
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
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    ''' <summary>
    ''' Builds one query from whichever radio button is checked, opens a fresh connection, runs the
    ''' query and binds the result to the grid.
    ''' </summary>
    Private Sub SeekData()
        ' A value outside 0 to 2 leaves myConn as whatever object it held before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim vSql As String = ""
        Dim vStatus = ""
        Dim vSeekText As String = Nothing
        Dim vParamName As String = "@SeekText"
        ' OleDb uses positional ? placeholders, while SqlClient and MySQL take the named
        ' @SeekText.
        If myDatabasetype = 0 Then
            vParamName = "?"
        End If
        ' Only the first character of the combo text is used, e.g. text "A..." gives Buystatus
        ' Like 'A%'; with index 0 vStatus stays empty, so the filter becomes Like '%'.
        If ComboStatus.SelectedIndex <> 0 Then
            vStatus = Mid(ComboStatus.Text, 1, 1)
        End If
        If RadioButton1.Checked = True Then
            ' BETWEEN includes both end dates; SeekDate turns each date into the literal placed in
            ' the SQL.
            vSql = "Select * From Recvhead  Where Days Between  " & SeekDate(TxtBeginday.DateTime) & ""
            vSql += " And " & SeekDate(TxtEndday.DateTime) & " "
            vSql += " And Buystatus Like '" & vStatus & "%' Order By Days,Docno"
        End If
        If RadioButton2.Checked = True Then
            ' The search text is wrapped for substring matching, e.g. "AB" becomes "%AB%", and is
            ' sent as a parameter rather than placed in the SQL.
            vSeekText = "%" & TxtSeek.Text & "%"
            vSql = "Select * From Recvhead  Where Apname Like " & vParamName & " "
            vSql += " And Buystatus Like '" & vStatus & "%' Order By Days,Docno"
        End If
        If RadioButton3.Checked = True Then
            vSeekText = "%" & TxtSeek.Text & "%"
            vSql = "Select * From Recvhead  Where Docno Like " & vParamName & " "
            vSql += " And Buystatus Like '" & vStatus & "%' Order By Days,Docno"
        End If
        If RadioButton4.Checked = True Then
            ' Same as the first option, but the range applies to Dateline instead of Days.
            vSql = "Select * From Recvhead  Where Dateline Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            vSql += " And Buystatus Like '" & vStatus & "%' Order By Days,Docno"
        End If
        Try
            With myConn
                ' ConnectionString can only be changed while the connection is closed.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(vSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(vSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(vSql, myConn)
            End Select
            ' vSeekText is set only for the name and document-number searches, so only those
            ' commands get a parameter.
            If vSeekText IsNot Nothing Then
                myAdapter.SelectCommand.Parameters.AddWithValue(vParamName, vSeekText)
            End If
            Dim objDs As New DataSet
            ' Each search builds a new DataSet and rebinds the grid to its View_recv table,
            ' replacing the earlier results.
            myAdapter.Fill(objDs, "View_recv")
            GridControl.DataSource = objDs.Tables("View_recv")
            myConn.Close()
        Catch ex As Exception
            ' On failure the grid keeps its previous data source.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With an empty grid the form closes and leaves myFormParameterStrA as it was.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = CStr(GridView.GetFocusedRowCellValue("Docno"))
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reruns the search on a status change; it has no Handles clause, so it fires only if attached
    ''' with AddHandler.
    ''' </summary>
    Private Sub ComboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SeekData()
    End Sub
End Class
