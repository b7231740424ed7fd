' A search dialog for looking up stock group codes, either by description or by code, that hands
' the chosen code back through the shared myFormParameterStrA. On load it applies translated
' captions, resets the criteria, clears the return value and, when mySeekauto is "Y", runs a
' search at once. SeekData picks the connection, adapter and command classes from myDatabasetype
' (0 Access, 1 SQL Server, 2 MySQL), connects with myStrConn and binds the results to the grid.
' Double-clicking a row stores its Stgroupcode and closes the form. Keys F4, F7 and F9 repeat the
' toolbar actions.
Imports DevExpress.XtraGrid.Views.Grid

Public Class Frm_seekstgroupcode

    ''' <summary>
    ''' Default prefix for error messages; SetLanguage replaces it when the language file has a MSG
    ''' line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekstgroupcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CreateLanguageFileWithGrid(Me, TabControl, GridControl)

        SetLanguage()

        ClearText()

        ' Cleared so the caller gets an empty value if the form closes without a row being picked.
        myFormParameterStrA = ""

        If mySeekauto = "Y" Then SeekData()

    End Sub

    ''' <summary>
    ''' Reads comma-separated lines from Language\&lt;form name&gt;.ns and passes each one to a
    ''' helper chosen by its first field. If the file is missing, the designer captions stay.
    ''' </summary>
    Sub SetLanguage()

        Dim sFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If IO.File.Exists(sFile) Then
        Else
            Exit Sub
        End If

        Dim sStr As String
        Dim sTmp As String()
        Dim sId As String

        Using oReader As System.IO.StreamReader = IO.File.OpenText(sFile)

            sStr = oReader.ReadLine

            Do While sStr IsNot Nothing

                sTmp = Split(sStr, ",")
                sId = Trim(sTmp(0))

                Select Case sId
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        ShowLangText(Me, TabControl, ToolTip, sTmp)
                    Case "RBT"
                        ShowLangRadio(Me, TabControl, sTmp)
                    Case "CMB"
                        ShowLangCombo(Me, TabControl, sTmp)
                    Case "FRM"
                        ShowLangForm(Me, sTmp)
                    Case "TST", "TSP"
                        ShowLangToolStrip(Me, sTmp)
                    Case "GRD"
                        ShowLangGrid(Me, GridView, sTmp)
                    Case "MSG"
                        If sTmp(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(sTmp(1), sTmp)
                        End If
                End Select

                sStr = oReader.ReadLine
                ' Reading stops at end of file, where Trim turns Nothing into an empty string, or
                ' at the first blank line, so lines after a blank line are never applied.
                If Trim(sStr).Length = 0 Then Exit Do

            Loop

            oReader.Close()

        End Using

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back with Shift+Tab. Ctrl+L opens the
    ''' language editor for this form, with the form name passed in the shared parameter, unless
    ''' myVersion is "SS".
    ''' </summary>
    Private Sub Frm_seekstgroupcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FrmNew As New Frm_language
                FrmNew.Location = New Point(129, 101)
                FrmNew.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_seekstgroupcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so it gets no further default processing after KeyDown has turned
        ' it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click

        SeekData()

    End Sub

    Private Sub SeekData()

        Select Case myDatabasetype
            Case 0 'Databasetype is Access
                myConn = New OleDb.OleDbConnection
            Case 1 'Databasetype is SqlServer
                myConn = New SqlClient.SqlConnection
            Case 2 'Databasetype is MySQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim miSql As String = ""
        ' OLE DB for Access uses the positional "?" placeholder, while the other two providers use
        ' the named @Seek. The single parameter added below is named @Seek and fills either form.
        Dim miSeek As String = If(myDatabasetype = 0, "?", "@Seek")
        ' Option 1 searches descriptions and option 2 searches codes; both results are sorted by
        ' code.
        If RadioButton1.Checked = True Then miSql = "Select * From Stgroupcode Where Stgroupdes Like " & miSeek & " Order By Stgroupcode"
        If RadioButton2.Checked = True Then miSql = "Select * From Stgroupcode Where Stgroupcode Like " & miSeek & " Order By Stgroupcode"

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(miSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(miSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(miSql, myConn)
            End Select
            ' Wrapping the text in % makes it a contains match: "AB" becomes "%AB%" and matches
            ' "XABY". Empty text gives "%%", which returns every row.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            Dim myDataSet As New DataSet
            myAdapter.Fill(myDataSet, "Stgroupcode")
            ' A new DataSet is bound on each search, so the grid shows only the latest results,
            ' with columns taken from Select *.
            GridControl.DataSource = myDataSet.Tables("Stgroupcode")
            myConn.Close()

        Catch ex As Exception
            ' Shows the localized prefix followed by the exception text, then closes the
            ' connection so the next search can open it again.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick

        ' With an empty grid nothing is stored, so closing leaves the empty value set on load.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Stgroupcode")
        End If

        Me.Close()

    End Sub

End Class
