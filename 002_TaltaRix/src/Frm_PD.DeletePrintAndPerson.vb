' Deletes, previews or designs the report for the one document named in TxtDocno, and fills person
' and machine-location codes from lookups. Each database routine picks OleDb, SqlClient or MySql
' classes from myDatabasetype and stores them in the form-wide myConn, myCmd and myAdapter fields.
' It then opens a fresh connection from myStrConn and closes it before returning. Document and
' person codes pass through SqlText before they are placed inside quoted SQL literals. Lookup
' dialogs return their choice through the shared myFormParameterStrA field, which the caller reads
' after ShowDialog returns.
Imports MySql.Data
Imports Stimulsoft.Report


Partial Public Class Frm_PD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a '...' literal; for database type 2
    ''' (MySql) backslashes are doubled too, since that engine treats backslash as an escape
    ''' character by default. Example: O'Brien\A becomes O''Brien\\A on type 2 and O''Brien\A
    ''' otherwise.
    ''' </summary>
    Private Function SqlText(ByVal mText As String) As String
        SqlText = Replace(mText, "'", "''")
        If myDatabasetype = 2 Then SqlText = Replace(SqlText, "\", "\\")
    End Function
    ''' <summary>
    ''' Removes the document in TxtDocno. Does nothing when mCandelete is "N", warns on a blank
    ''' number, and asks for Yes/No confirmation before touching the database. The work runs in one
    ''' ReadCommitted transaction: Jobstatus entries, ReUpdateJob, PDhead, PDdetail, then commit and
    ''' ClearText.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim mSql As String
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' 0 selects OleDb, 1 SqlClient and 2 MySql; the connection and command become the
        ' form-wide fields that every later step of this method uses.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
            Case Else
        End Select
        mSql = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below is attached to this transaction, so the existence check and all
            ' deletes commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From PDhead Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' HasRows is tested after Read to detect a missing document; the Exit Sub still passes
            ' through Finally, which restores the cursor and closes the connection.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader is closed before the same connection runs the delete commands, because
            ' these providers allow only one open reader per connection by default.
            mySqldr.Close()

            mSql = "Delete From Jobstatus "
            ' Reftype uses the form's Name, so only job status rows tagged with this form type for
            ' this document are removed.
            mSql = mSql & "Where Refdoc ='" & SqlText(TxtDocno.Text) & "' And Reftype='" & Me.Name & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Runs after this document's Jobstatus rows are gone and before the header and detail
            ' rows are deleted.
            Call ReUpdateJob()

            mSql = "Delete From  PDhead "
            mSql = mSql & "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With


            mSql = "Delete From PDdetail "
            mSql = mSql & "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' ClearText runs only after a successful commit, so the form keeps the document number
            ' on screen if any step fails.
            myTr.Commit()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own empty Catch so a failure there, such as an error raised before
            ' the transaction began, does not throw again; the original error is already shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab to move between cells; setting Handled on the
    ''' arrows stops the grid from also processing them.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        Else
            ' Any other key is checked against the form shortcuts; F5 previews and F6 opens the
            ' designer through the same PrintData routine as the toolbar buttons.
            If e.KeyCode = Keys.F2 Then Call SaveData()
            If e.KeyCode = Keys.F3 Then Call DeleteData()
            If e.KeyCode = Keys.F4 Then Call ClearText()
            If e.KeyCode = Keys.F5 Then Call PrintData("P")
            If e.KeyCode = Keys.F6 Then Call PrintData("D")
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            ' VB evaluates the comparison before And, so this means Control held together with L;
            ' the form name is handed to Frm_language through myFormParameterStrA.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim FM As New Frm_language
                    FM.Location = New System.Drawing.Point(129, 101)
                    FM.ShowDialog()
                End If
            End If
        End If
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' Loads the PDhead and PDdetail rows for TxtDocno into one DataSet, binds it to Rep_PD.mrt and
    ''' previews it for "P" or opens the designer for any other value. Permission comes from
    ''' mCanprint for preview and mCandesign otherwise.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
            Case Else
        End Select
        Dim ds As New DataSet
        Dim ReportPath As String
        Dim mSql As String
        Dim Report As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From PDhead Where Docno='" & SqlText(TxtDocno.Text) & "' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                Case Else
            End Select
            ' The table names given to Fill are the names under which RegData registers the data,
            ' so they must match the data sources referenced in Rep_PD.mrt.
            myAdapter.Fill(ds, "PDhead")

            mSql = "Select * From PDdetail Where Docno='" & SqlText(TxtDocno.Text) & "'  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mSql, myConn)
                Case Else
            End Select
            myAdapter.Fill(ds, "PDdetail")

            ' Only preview stops on a missing header; the designer still opens even when both
            ' tables are empty.
            If mChkprintdata = "P" Then
                If ds.Tables("PDhead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            ReportPath = myReportPath & "\Rep_PD.mrt"

            Report.ScriptLanguage = StiReportLanguageType.VB
            Report.Load(ReportPath)
            ' The variables are assigned after Compile, so the values go to the compiled report
            ' instance that is shown or designed below.
            Report.Compile()
            Report("Companyname") = myCompanyName
            Report("Printname") = myUserName
            Report("Companyaddr1") = myCompanyAddr1
            Report("Companyaddr2") = myCompanyAddr2
            Report("CompanyTel") = myCompanyTel
            Report("CompanyFax") = myCompanyFax
            Report.RegData(ds)

            If mChkprintdata = "P" Then
                Report.Show()
            Else
                Report.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' An empty box skips the lookup; otherwise a matching record replaces the typed code and fills
    ''' the name.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text <> "" Then Call ShowPersoncode(TxtPersoncode.Text)
    End Sub
    Private Sub BtnSeekPersoncode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekPersoncode.Click
        Dim FormSeek As New Frm_seekpersoncode

        FormSeek.Location = New System.Drawing.Point(129, 101)
        FormSeek.ShowDialog(Me)

        ' The dialog reports its selection in myFormParameterStrA; an empty value makes
        ' ShowPersoncode return before opening a connection.
        Call ShowPersoncode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Fills TxtPersoncode and TxtPersonname from the Personcode row matching SeekCode; when no row
    ''' matches, both boxes keep their current text. Errors are shown in a message box and the
    ''' connection is closed.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
            Case Else
        End Select
        Dim mSql As String = ""
        Try
            ' The empty check sits inside Try but before Open, so a blank code returns without any
            ' database call.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Personcode Where Personcode='" & SqlText(SeekCode) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                mySqldr.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub RpMachine_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpMachine.ButtonClick
        Dim FormSeek As New Frm_seekmachinelocationcode

        FormSeek.Location = New System.Drawing.Point(129, 101)
        FormSeek.ShowDialog(Me)

        ' Writes the chosen code into the focused grid row's Machinelocationcode cell; an empty
        ' result leaves the row unchanged.
        If myFormParameterStrA <> "" Then GridView.SetFocusedRowCellValue(Me.GridView.Columns("Machinelocationcode"), myFormParameterStrA)
    End Sub
End Class
