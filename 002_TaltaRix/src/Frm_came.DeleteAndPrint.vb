' Deletes and prints documents stored in the Camehead and Camedetail tables, for whichever of
' three database providers myDatabasetype selects. Both routines rebuild the shared myConn and
' myCmd fields for that provider and open them with myStrConn. They then write an audit entry
' through the matching SaveLog routine inside a ReadCommitted transaction held in myTr. DeleteData
' checks permission, input and confirmation, then recalls stock and removes header and detail rows
' in one transaction. The toolbar Print and Design buttons both route to PrintData, which fills a
' dataset from View_came and hands it to a Stimulsoft report.
Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    Private Sub DeleteData()
        ' A value of "N" in mCandelete ends the delete silently, with no message shown.
        If mCandelete = "N" Then : Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Type 0 is OleDb, 1 is SQL Server and 2 is MySQL; any other value leaves myConn and myCmd
        ' as earlier code set them.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command from here, including the log write, runs in this one transaction, so a
            ' failure at any step is undone by the rollback in the Catch block.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Camehead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row; HasRows then tells whether the document number exists
            ' at all before anything is deleted.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Leaving here still runs the Finally block, which resets the form title and
                ' closes the connection.
                Exit Sub
            End If
            ' The reader has to be closed before the same connection and command run further
            ' statements.
            mySqldr.Close()
            myCmd.Parameters.Clear()

            ' RecallStock runs while this document's Camedetail rows still exist, since they are
            ' deleted only after it returns.
            RecallStock()

            mSql = "Delete From  Camehead "
            mSql &= "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            ' Header and detail deletes share the transaction, so neither is kept unless both
            ' succeed and the log write succeeds too.
            mSql = "Delete From Camedetail "
            mSql &= "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            'Save Log
            Select Case myDatabasetype
                Case 0
                    ' Action code "D" marks a delete; the log uses the same connection, command
                    ' and transaction, so it commits or rolls back together with the deletes.
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select
            ' ClearText empties the form only after a successful commit; on error the entered data
            ' stays on screen.
            myTr.Commit()
            myConn.Close()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A failing rollback, for example when myTr was never begun because Open threw, is
            ' swallowed so the user sees only the original error.
            Try
                myTr.Rollback()
            Catch
            End Try

            Exit Sub
        Finally
            ' Runs on success, failure and early exits alike, returning the title to Add mode
            ' through SetMode.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" shows the finished report and logs a print.
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' "D" opens the report designer instead; PrintData logs it with action code "S".
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' Only the value "P" selects print mode; every other value falls through to the designer
    ''' branch and the "S" log code.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myDs As DataSet
        Dim mReportName As String
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mSql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Rows come ordered by Item, so report lines follow item order; with a single
            ' parameter, OleDb's position-based binding still matches.
            mSql = "Select * From View_came Where Docno=@Docno Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
            End Select
            myDs = New DataSet
            With myAdapter
                ' The filled table is named View_came, which is the name the report receives
                ' through RegData.
                .Fill(myDs, "View_came")
            End With
            ' Only print mode rejects a blank document number; design mode goes on with whatever
            ' rows were filled, possibly none.
            If mChkprintdata = "P" Then
                ' Trim makes a number of only spaces count as blank, unlike DeleteData, which
                ' tests the raw length.
                If Trim(TxtDocno.Text).Length = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            mReportName = myReportPath & "\Rep_came.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(mReportName)
            myReport.Compile()
            ' These report variables are assigned after Compile, through the compiled report's
            ' variable indexer.
            myReport("Companyname") = myCompanyName
            myReport("Companyaddr1") = myCompanyAddr1
            myReport("Companyaddr2") = myCompanyAddr2
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            ' Both amount-in-words values come from TxtTotalcost's current value on the form, not
            ' from the filled dataset.
            myReport("Thaibaht") = ThaiBaht(TxtTotalcost.Value)
            myReport("Engbaht") = EngBaht(CStr(TxtTotalcost.Value), myMaincurrency, mySubcurrency)
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            ' This transaction exists only for the log entry and is opened after the viewer or
            ' designer call returns.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            ' Errors from loading the report, filling data or writing the log all end here with a
            ' message; the log is then not committed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' Closing again here also covers the blank-number exit and any error path.
            myConn.Close()
        End Try
    End Sub

End Class
