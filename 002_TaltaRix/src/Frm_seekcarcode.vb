''' <summary>
''' Lets the user search the Carcode table by free text and returns the chosen car code through the
''' shared myFormParameterStrA variable, which is cleared on load and set only by double-clicking a
''' grid row before the form closes. SeekData picks the connection, adapter and parameter style from
''' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySql) and binds the result to the grid. SetLanguage
''' reads a per-form .ns file to relabel controls and may replace the error-message prefix. Keyboard
''' shortcuts mirror the toolbar actions.
''' </summary>
Public Class Frm_seekcarcode
    ''' <summary>
    ''' Default prefix for error dialogs; a MSG,ERR line in the language file replaces it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekcarcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)

        SetLanguage()

        ClearText()
        ' Cleared so that closing without picking a row leaves an empty result.
        myFormParameterStrA = ""
        ' Auto-search on open only when the global mySeekauto flag is "Y".
        If mySeekauto = "Y" Then SeekData()
    End Sub

    Public Sub SetLanguage()
        Dim StrFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(StrFile) Then Exit Sub

        'get language from file
        Using sr As IO.StreamReader = IO.File.OpenText(StrFile)
            Dim s, typ, lang() As String
            s = sr.ReadLine()
            ' Each line is comma-separated with the control type code first; reading stops at end
            ' of file or at the first blank line, since Trim of Nothing yields an empty string.
            Do While Not s Is Nothing
                lang = Split(s, ",")
                typ = Trim(lang(0))

                If typ = "LAB" Or typ = "BTN" Or typ = "CHB" Or typ = "TOT" Or typ = "GRB" Or typ = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lang)
                If typ = "RBT" Then ShowLangRadio(Me, TabControl, lang)
                If typ = "CMB" Then ShowLangCombo(Me, TabControl, lang)
                If typ = "FRM" Then ShowLangForm(Me, lang)

                If typ = "TST" Or typ = "TSP" Then ShowLangToolStrip(Me, lang)
                If typ = "GRD" Then ShowLangGrid(Me, GridView, lang)
                If typ = "MSG" Then
                    If lang(1) = "ERR" Then  'Error message
                        mErrorMsg = ShowLangMSG(lang(1), lang)
                    End If
                End If

                s = sr.ReadLine()
                If Trim(s).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New Data.OleDb.OleDbConnection
            Case 1
                myConn = New Data.SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim MyDs As DataSet
        Dim strSQL As String = ""
        ' OleDb only supports positional "?" markers, while SqlClient and MySql use the named
        ' @Seek marker.
        Dim mSeekMark As String = "@Seek"
        If myDatabasetype = 0 Then mSeekMark = "?"
        ' Wraps the input for a contains-match, e.g. "ABC" becomes "%ABC%" and matches "XABCY"; an
        ' empty box gives "%%", which matches every non-null value.
        Dim mSeekText As String = "%" & TxtSeek.Text & "%"

        ' First option searches five descriptive columns, and the second searches only the code
        ' column.
        If RadioButton1.Checked = True Then
            strSQL = " Select * From Carcode Where (Carbrand Like " & mSeekMark & " "
            strSQL &= " Or Carclass Like " & mSeekMark & "  "
            strSQL &= " Or Carmodel Like " & mSeekMark & "  "
            strSQL &= " Or Carcolor Like " & mSeekMark & "  "
            strSQL &= " Or Carregno Like " & mSeekMark & " ) "
            strSQL &= " Order By Carcode "
        End If
        If RadioButton2.Checked = True Then
            strSQL = "Select * From Carcode Where Carcode Like " & mSeekMark & " Order By Carcode"
        End If

        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Select Case myDatabasetype
                Case 0
                    myAdapter = New Data.OleDb.OleDbDataAdapter
                    Dim cmdOle As New Data.OleDb.OleDbCommand(strSQL, myConn)
                    ' Adds one positional parameter per "?" in the SQL (Split length minus one):
                    ' five for the multi-column search and one for the code search.
                    For i As Integer = 1 To strSQL.Split("?"c).Length - 1
                        cmdOle.Parameters.AddWithValue("?", mSeekText)
                    Next
                    myAdapter.SelectCommand = cmdOle
                Case 1
                    myAdapter = New Data.SqlClient.SqlDataAdapter
                    Dim cmdSql As New Data.SqlClient.SqlCommand(strSQL, myConn)
                    ' A single named parameter covers every @Seek occurrence in the query.
                    cmdSql.Parameters.AddWithValue("@Seek", mSeekText)
                    myAdapter.SelectCommand = cmdSql
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim cmdMy As New MySql.Data.MySqlClient.MySqlCommand(strSQL, myConn)
                    cmdMy.Parameters.AddWithValue("@Seek", mSeekText)
                    myAdapter.SelectCommand = cmdMy
            End Select

            MyDs = New DataSet
            myAdapter.Fill(MyDs, "Carcode")
            ' The table is named Carcode so the grid column of the same name can be read on
            ' double-click.
            GridControl.DataSource = MyDs.Tables("Carcode")
            myConn.Close()

        Catch ex As Exception
            ' Errors are shown to the user and the connection is closed, so the grid keeps its
            ' previous data.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        TxtSeek.Focus()
    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Reads the focused row only when the grid has rows; the form closes either way.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Carcode")
        End If
        Me.Close()
    End Sub
    Private Sub Frm_seekcarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter and Down move focus forward and Up moves it back, by sending Tab or Shift+Tab.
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

        End If
        ' Ctrl+L opens the language editor, passing this form's name through the same shared
        ' variable, except when myVersion is "SS".
        If e.Control = True And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmLang As New Frm_language()
                frmLang.Location = New Point(129, 101)
                frmLang.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_seekcarcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character so it is not processed again after KeyDown has already
        ' turned it into a Tab.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
End Class
