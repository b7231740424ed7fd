' Handles deleting, printing and person or machine lookup for an EA document on the Frm_EA form.
' Each database routine builds its own connection and command in the shared myConn, myCmd, myTr,
' mySqldr and myAdapter members, with myDatabasetype choosing OleDb (0), SQL Server (1) or MySQL
' (2). Delete checks that the header exists, then removes the job-status, header and detail rows
' in one transaction. Print loads the header and detail into a DataSet for the Rep_EA report. The
' lookup dialogs pass the chosen code back through myFormParameterStrA, which the form reads after
' ShowDialog returns.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Escapes a value for a single-quoted SQL literal, so O'Brien becomes O''Brien. For MySQL,
    ''' backslashes are doubled first because MySQL treats them as escapes inside literals, so a\b
    ''' becomes a\\b before the quotes are doubled. Nothing is turned into an empty string so the
    ''' query can still be concatenated.
    ''' </summary>
    Private Function SqlQuote(ByVal mValue As String) As String
        If mValue Is Nothing Then Return ""
        If myDatabasetype = 2 Then mValue = mValue.Replace("\", "\\")
        Return mValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Stops silently without delete permission and warns on a blank document number. After a
    ''' confirmation it runs the existence check, the Jobstatus delete, ReUpdateJob and the header
    ''' and detail deletes on one connection and transaction, then commits and clears the form.
    ''' </summary>
    Private Sub DeleteData()
        Dim mSql As String
        Dim mOledbDr As OleDbDataReader
        Dim mOledbTr As OleDbTransaction
        Dim mSqlDr As SqlDataReader
        Dim mSqlTr As SqlTransaction
        Dim mMySqlDr As MySqlDataReader
        Dim mMySqlTr As MySqlTransaction
        Dim I As Integer

        If mCandelete = "N" Then Exit Sub

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        mSql = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' ReadCommitted transaction shared by the check and all three deletes, so they commit
            ' or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '--- Check If have in the database ?
            mSql = "Select * From EAhead Where Docno='" + SqlQuote(TxtDocno.Text) + "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' A single Read is enough to learn whether the document exists. On the not-found path,
            ' Exit Sub still runs the Finally block, which closes the connection.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                ' The reader must be closed before the same connection can run the next command.
                mySqldr.Close()
            End If

            mSql = "Delete From Jobstatus "
            ' Job-status rows are matched on both the document number and this form's Name, so
            ' only rows whose Reftype equals that name are removed.
            mSql = mSql & "Where Refdoc ='" & SqlQuote(TxtDocno.Text) & "' And Reftype='" & Me.Name & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '--- Update jobstatus ---
            ReUpdateJob()

            mSql = "Delete From  EAhead "
            mSql = mSql & "Where Docno='" & SqlQuote(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mSql = "Delete From EAdetail "
            mSql = mSql & "Where Docno='" & SqlQuote(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' Commit is reached only if every delete succeeded; any exception skips it and the
            ' form is not cleared.
            myTr.Commit()

            '--- Clear text Box
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try because it can itself throw, and that failure is
            ' ignored after the error message has been shown.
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
    ''' Down and Up set Handled so the grid does not move rows itself; all three navigation keys are
    ''' turned into Tab or Shift+Tab so focus moves cell by cell. Enter does not set Handled.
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
        ElseIf e.KeyCode = Keys.F2 Then
            ' Function keys mirror the toolbar: F2 saves, F3 deletes, F4 clears, F5 previews, F6
            ' opens the designer, F9 closes and F12 switches the title mode.
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f2 As New Frm_language
                f2.Location = New Point(129, 101)
                f2.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report and any other value opens the designer, each gated by its own
    ''' permission flag. Both queries fill one DataSet with tables named EAhead and EAdetail, which
    ''' is what RegData hands to the report.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        Dim mReportname As String
        Dim mSQL As String
        Dim mDataset As DataSet
        Dim I As Integer

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim myReport As New Stimulsoft.Report.StiReport

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From EAhead Where Docno='" + SqlQuote(TxtDocno.Text) + "' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
            End Select
            mDataset = New DataSet
            myAdapter.Fill(mDataset, "EAhead")

            mSQL = "Select * From EAdetail Where Docno='" & SqlQuote(TxtDocno.Text) & "'  "

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSQL, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSQL, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSQL, myConn)
            End Select
            myAdapter.Fill(mDataset, "EAdetail")

            ' Only preview needs an existing header. Design mode opens even with empty tables so
            ' the layout can still be edited.
            If mChkprintdata = "P" And mDataset.Tables("EAhead").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            Else
                mReportname = myReportPath + "\Rep_EA.mrt"
                myReport.ScriptLanguage = StiReportLanguageType.VB
                myReport.Load(mReportname)
                ' The report is compiled before its variables are assigned through the indexer.
                ' Company details and the printing user are passed in as report variables rather
                ' than as data.
                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("Companyaddr1") = myCompanyAddr1
                myReport("Companyaddr2") = myCompanyAddr2
                myReport("CompanyTel") = myCompanyTel
                myReport("CompanyFax") = myCompanyFax
                myReport.RegData(mDataset)

                If mChkprintdata = "P" Then
                    myReport.Show()
                Else
                    myReport.Design()
                End If

                myConn.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' The lookup is skipped when the box is empty, so leaving a blank field does not query the
        ' database.
        If Me.TxtPersoncode.Text <> "" Then
            ShowPersoncode(Me.TxtPersoncode.Text)
        End If
    End Sub

    Private Sub BtnSeekPersoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPersoncode.Click
        Dim f3 As New Frm_seekpersoncode
        f3.Location = New Point(129, 101)
        f3.ShowDialog(Me)
        ' The seek dialog returns its choice in myFormParameterStrA. If that is empty,
        ' ShowPersoncode returns at its length check.
        ShowPersoncode(myFormParameterStrA)
    End Sub

    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String
        mSql = ""
        Dim mOledbDr As OleDbDataReader
        Dim mSqlDr As SqlDataReader
        Dim mMySqlDr As MySqlDataReader
        Dim I As Integer
        Try

            ' An empty code exits before any connection is opened.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Personcode Where Personcode='" & SqlQuote(SeekCode) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            ' On a match, both the code and the name are overwritten with the stored values. On no
            ' match, both text boxes keep whatever they held.
            If mySqldr.HasRows = True Then
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub RpMachine_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpMachine.ButtonClick
        Dim f3 As New Frm_seekmachinelocationcode
        f3.Location = New Point(129, 101)
        f3.ShowDialog(Me)
        ' The focused grid row's Machinelocationcode cell is set only when the dialog returned a
        ' code, so cancelling leaves the cell unchanged.
        If myFormParameterStrA <> "" Then
            GridView.SetFocusedRowCellValue(GridView.Columns("Machinelocationcode"), myFormParameterStrA)
        End If

    End Sub

End Class
