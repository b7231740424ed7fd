' Deletes, prints and designs the document whose number is in TxtDocno, and maps grid keystrokes
' onto those actions. myDatabasetype picks the provider for every database call: 0 is OleDb, 1 is
' SqlClient and 2 is MySql. The shared fields myConn, myCmd, myTr, myAdapter and mySqldr are
' rebuilt at the start of each action and then reused by its later steps and by the SaveLog
' routines. A delete runs every statement in one transaction and commits only after the log entry
' is written. Printing reads the head and detail rows into a DataSet, hands them to a Stimulsoft
' report, and then logs the action in its own transaction.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

#Region "DeleteData"
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the head, detail and refer rows for TxtDocno and reopens the linked Opendetail
    ''' lines, all inside one ReadCommitted transaction. Any exception rolls everything back, so the
    ''' document is either removed completely or left unchanged.
    ''' </summary>
    Private Sub DeleteData()
        Dim mCommand As String
        Dim mRow As Integer
        ' A form-level permission flag of "N" cancels the delete silently, without showing any
        ' message.
        If mCandelete = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            ' There is no Case Else, so a database type other than 0, 1 or 2 leaves the connection
            ' and command objects from an earlier call in place.
            Select Case myDatabasetype
                Case 0
                    myConn = New System.Data.OleDb.OleDbConnection
                    myCmd = New System.Data.OleDb.OleDbCommand
                Case 1
                    myConn = New System.Data.SqlClient.SqlConnection
                    myCmd = New System.Data.SqlClient.SqlCommand
                Case 2
                    myConn = New MySql.Data.MySqlClient.MySqlConnection
                    myCmd = New MySql.Data.MySqlClient.MySqlCommand
            End Select
            mCommand = ""
            Try
                With myConn
                    ' The ConnectionString can only be replaced while the connection is closed, so
                    ' an open connection is closed first.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                '*** Check Data before delete***
                mCommand = "Select * From Pohead Where Docno=@Docno"
                ' This reader only confirms that the head row exists before anything is deleted.
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCommand
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    mySqldr = .ExecuteReader()
                End With
                ' HasRows is checked after Read; with no matching head row the user is warned and
                ' the sub exits, and the Finally block still closes the connection and resets the
                ' mode.
                mySqldr.Read()
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' The reader must be closed before another command can run on the same connection.
                mySqldr.Close()
                '*** Delete Table Head ***
                mCommand = "Delete From  Pohead "
                mCommand = mCommand & "Where Docno=@Docno"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCommand
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .ExecuteNonQuery()
                End With
                ' Detail rows are deleted in the same transaction as the head, so a failure here
                ' also undoes the head delete.
                mCommand = "Delete From Podetail "
                mCommand = mCommand & "Where Docno=@Docno"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCommand
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .ExecuteNonQuery()
                End With

                '*** Delete Table Refer ***
                mCommand = "Delete From Porefer "
                mCommand = mCommand & "Where Docno=@Docno"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCommand
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .ExecuteNonQuery()
                End With

                '*** Record Open Detail ***
                For mRow = 0 To dsPorefer.Tables("Porefer").Rows.Count - 1
                    mCommand = "Update Opendetail Set Openstatus='WT' Where "
                    mCommand = mCommand & "Docno=@Opendoc And "
                    mCommand = mCommand & "Item=@Openitem And "
                    mCommand = mCommand & "Stcode=@Openstcode"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mCommand
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Opendoc", dsPorefer.Tables("Porefer").Rows(mRow)("Opendoc"))
                        .Parameters.AddWithValue("@Openitem", dsPorefer.Tables("Porefer").Rows(mRow)("Openitem"))
                        .Parameters.AddWithValue("@Openstcode", dsPorefer.Tables("Porefer").Rows(mRow)("Openstcode"))
                        .ExecuteNonQuery()
                    End With
                Next
                ' Clears the parameters left from the last update so the log routine starts with
                ' an empty parameter list.
                myCmd.Parameters.Clear()

                ' The log call receives the open connection, command and transaction, so its entry
                ' is committed or rolled back together with the delete. Action code "D" marks a
                ' delete.
                Select Case myDatabasetype
                    Case 0
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                    Case 1
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                    Case 2
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                End Select

                ' The commit comes last, so a failure in any delete, update or log write rolls
                ' back every one of them.
                myTr.Commit()
                myConn.Close()

                ' The form is cleared only after a successful commit; after an error the entered
                ' data stays on screen.
                Call ClearText()
            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' A failed rollback is swallowed, for example when the error happened before
                ' BeginTransaction, so the first error message is the only one the user sees.
                Try
                    myTr.Rollback()
                Catch
                End Try
            Finally
                ' The form always returns to Add mode, whether the delete succeeded, failed or
                ' found no row.
                Me.Text = SetMode(mFormtext, "Add")
                myConn.Close()
            End Try
        End If

    End Sub
#End Region

#Region "GridView_KeyDown"
    ''' <summary>
    ''' Enter, Down and Up move between grid cells by sending Tab or Shift+Tab keystrokes. Down and
    ''' Up set Handled so the grid does not also move to another row.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        End If
        ' The function keys mirror the toolbar: F2 save, F3 delete, F4 clear, F5 preview, F6
        ' design, F9 close and F12 switch mode.
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            Call DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        ' In VB "=" binds tighter than And, so this reads as e.Control And (KeyCode = L), meaning
        ' Ctrl+L.
        If e.Control And e.KeyCode = Keys.L Then
            ' When myVersion is "SS" the language form is not opened.
            If myVersion = "SS" Then Exit Sub
            ' The form name is passed to Frm_language through a shared variable, not through a
            ' constructor argument.
            myFormParameterStrA = Me.Name
            Dim frm As New Frm_language
            frm.Location = New Point(129, 101)
            frm.ShowDialog()
        End If
    End Sub
#End Region

#Region "PrintData"
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' A mode of "P" previews the report; any other value opens the report designer. Both modes
    ''' read the same data and write a log entry afterwards.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim ds As DataSet
        Dim mReportName As String
        Dim report As New Stimulsoft.Report.StiReport
        Dim mSql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '*** Pohead ***
            mSql = "Select * From Pohead Where Docno=@Docno"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDbCommand(mSql, myConn)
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
            ds = New DataSet
            myAdapter.Fill(ds, "Pohead")

            '*** Podetail ***
            mSql = "Select * From Podetail Where Docno=@Docno  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDbCommand(mSql, myConn)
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
            myAdapter.Fill(ds, "Podetail")

            ' Only preview mode stops when no head row exists. Design mode goes on with empty
            ' tables, so the layout can still be edited.
            If mChkprintdata = "P" Then
                If ds.Tables("Pohead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The report layout file is always Rep_po.mrt in the folder held in myReportPath.
            mReportName = myReportPath & "\Rep_po.mrt"
            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(mReportName)
            ' The report is compiled before its variables are set.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report("Companyaddr1") = myCompanyAddr1
            report("Companyaddr2") = myCompanyAddr2
            report("Companytel") = myCompanyTel
            ' The total from TxtTotalall is turned into text by ThaiBaht, and by EngBaht with the
            ' main and sub currency names; the report gets both versions.
            report("Thaibaht") = ThaiBaht(TxtTotalall.Value)
            report("Engbaht") = EngBaht(CStr(TxtTotalall.Value), myMaincurrency, mySubcurrency)

            ' The report reaches the data through the registered DataSet, so its data sources
            ' depend on the table names "Pohead" and "Podetail".
            report.RegData(ds)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If
            ' A transaction is opened only now, after the report has been shown or designed, and
            ' it wraps nothing but the log write.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    ' A preview is logged with action code "P" and a design session with "S".
                    If mChkprintdata = "P" Then
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select

            ' An error while logging goes to the Catch block. No Rollback is called there, and the
            ' Finally block closes the connection.
            myTr.Commit()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
