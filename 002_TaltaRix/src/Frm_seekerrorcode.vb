''' <summary>
''' Searches the Errorcode table and hands one chosen code back to the caller. The user types text
''' and picks which columns to match with one of four radio buttons. SeekData then builds a LIKE
''' query for the configured database type and fills the grid. A double-click on a row returns its
''' Errorcode through the shared myFormParameterStrA and closes the form. On load, the language file
''' relabels controls and may replace the error prefix, the search is reset, and the search runs at
''' once when mySeekauto is "Y".
''' </summary>
Public Class Frm_seekerrorcode
    ''' <summary>
    ''' Prefix for the message shown when SeekData fails; SetLanguage replaces it when the language
    ''' file has an MSG line whose second field is ERR.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekerrorcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------On Load---------------------------'
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        Call ClearText()
        ' Cleared so that closing without a double-click gives the caller an empty code rather
        ' than a leftover value.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            Call SeekData()
        End If

    End Sub
    Public Sub SetLanguage()
        Dim mFile As String
        Dim strRec As String
        Dim chrfld() As String = Nothing
        Dim chrKey As String

        ' The language file is named after the form and sits in the Language folder under the
        ' startup path; without it the designer texts stay.
        mFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not IO.File.Exists(mFile) Then Exit Sub

        Using mStreamReadLanguageFile As IO.StreamReader = IO.File.OpenText(mFile)
            strRec = mStreamReadLanguageFile.ReadLine
            Do Until strRec Is Nothing
                ' The first comma-separated field picks the helper that applies the rest of the
                ' line, for example a line starting with BTN goes to ShowLangText.
                chrfld = Split(strRec, ",")
                chrKey = Trim(chrfld(0))
                If chrKey = "LAB" Or chrKey = "BTN" Or chrKey = "CHB" Or _
                chrKey = "TOT" Or chrKey = "GRB" Or chrKey = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, chrfld)
                End If
                If chrKey = "RBT" Then Call ShowLangRadio(Me, TabControl, chrfld)
                If chrKey = "CMB" Then Call ShowLangCombo(Me, TabControl, chrfld)
                If chrKey = "FRM" Then Call ShowLangForm(Me, chrfld)
                If chrKey = "TST" Or chrKey = "TSP" Then Call ShowLangToolStrip(Me, chrfld)
                If chrKey = "GRD" Then Call ShowLangGrid(Me, GridView, chrfld)
                If chrKey = "MSG" Then
                    If chrfld(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(chrfld(1), chrfld)

                    End If

                End If
                strRec = mStreamReadLanguageFile.ReadLine
                ' Reading stops at end of file or at the first blank line, so entries after a
                ' blank line are never applied.
                If Trim(strRec).Length = 0 Then Exit Do
            Loop
            mStreamReadLanguageFile.Close()
        End Using
    End Sub


    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub SeekData()
        Dim mSql As String = ""
        Dim myDataSet As DataSet
        ' The shared connection is recreated on each search to match myDatabasetype: 0 for OLE DB,
        ' 1 for SQL Server, 2 for MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        Dim mSeekParam As String = "@Seek"
        ' OLE DB binds positional ? markers, while the other providers bind the named @Seek, which
        ' may appear several times but needs only one parameter.
        If myDatabasetype = 0 Then mSeekParam = "?"

        If RadioButton1.Checked = True Then
            mSql = "Select * From Errorcode Where Errdes1 Like " + mSeekParam + " "
            mSql = mSql + " Or  Errdes2 Like " + mSeekParam + "  "
            mSql = mSql + " Or  Errdes3 Like " + mSeekParam + "  "
            mSql = mSql + " Or  Errdes4 Like " + mSeekParam + "  "
            mSql = mSql + " Order By Errorcode"

        End If
        If RadioButton2.Checked = True Then
            mSql = "Select * From Errorcode Where Repairdes1 Like " + mSeekParam + " "
            mSql = mSql + " Or  Repairdes2 Like " + mSeekParam + "  "
            mSql = mSql + " Or  Repairdes3 Like " + mSeekParam + "  "
            mSql = mSql + " Or  Repairdes4 Like " + mSeekParam + "  "
            mSql = mSql + " Or  Repairdes5 Like " + mSeekParam + "  "
            mSql = mSql + " Order By Errorcode"

        End If
        If RadioButton3.Checked = True Then
            mSql = "Select * From Errorcode Where Errorcode Like " + mSeekParam + " "
            mSql = mSql + " Order By Errorcode"
        End If

        If RadioButton4.Checked = True Then
            mSql = "Select * From Errorcode Where Brandcode Like " + mSeekParam + " "
            mSql = mSql + " Order By Errorcode"
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
            End Select

            Dim mSeekCommand As IDbCommand = myAdapter.SelectCommand
            Dim mSeekCount As Integer = 1
            ' OLE DB needs one parameter per marker: the RadioButton1 query holds four ?, so Split
            ' gives five pieces and four parameters are added; RadioButton3 gives one.
            If myDatabasetype = 0 Then mSeekCount = Split(mSql, "?").Length - 1
            For mIndex As Integer = 1 To mSeekCount
                Dim mParameter As IDbDataParameter = mSeekCommand.CreateParameter()
                mParameter.ParameterName = "@Seek"
                ' The % on both sides makes the text match anywhere in the column; an empty search
                ' box gives "%%", which matches every non-null value.
                mParameter.Value = "%" & TxtSeek.Text & "%"
                mSeekCommand.Parameters.Add(mParameter)
            Next

            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, "Errorcode")

            ' The grid shows the filled table, and its Errorcode column is what the double-click
            ' handler reads back.
            GridControl.DataSource = myDataSet.Tables("Errorcode")

            myConn.Close()
        Catch ex As Exception
            ' On any failure the prefix is joined with the exception text, and the connection is
            ' closed here as it is on success.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        If GridView.RowCount > 0 Then
            ' Only the focused row's Errorcode is returned; with an empty grid the form still
            ' closes and the caller gets the value set on load.
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Errorcode")
        End If
        Me.Close()

    End Sub


    Private Sub Frm_seekerrorcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward, and Up moves it back, by sending Tab or
            ' Shift+Tab.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F7 Then Call SeekData()
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' Ctrl+L opens the language editor unless myVersion is "SS", passing this form's name
        ' through the shared myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                Dim frmlanguage As Frm_language
                myFormParameterStrA = Me.Name
                frmlanguage = New Frm_language
                frmlanguage.Location = New Point(128 + 1, 100 + 1)
                frmlanguage.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_seekerrorcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, since KeyDown has already turned that key into a
        ' Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
End Class
