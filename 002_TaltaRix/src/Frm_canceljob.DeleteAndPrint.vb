' Deletes and prints cancel-job documents against one of three database back ends, chosen by
' myDatabasetype: 0 for OLE DB, 1 for SQL Server and 2 for MySQL. Each action puts a new
' connection and command of the matching provider into the shared myConn and myCmd fields, then
' opens the connection with myStrConn. DeleteData reads the linked job number from the Canceljob
' row and removes that job's Jobstatus entry. It then recomputes the job status and deletes the
' Canceljob row, all in one transaction. PrintData loads the Canceljob row into a DataSet for a
' Stimulsoft report, shown either as a preview or in the designer, and each action writes an audit
' log row in a transaction.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_canceljob
    Inherits System.Windows.Forms.Form

    Private Function ParamMark(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

#Region "Delete"
    ''' <summary>
    ''' Runs in one ReadCommitted transaction, so an exception anywhere, including inside
    ''' SetJobCurrStatus or the log call, rolls back every delete made before it.
    ''' </summary>
    Private Sub DeleteData()
        Dim strSql As String
        Dim sqlDr As OleDbDataReader
        Dim NgTran As OleDbTransaction
        Dim sqlDrSql As SqlDataReader
        Dim NgTranSql As SqlTransaction
        Dim sqlDrMySql As MySqlDataReader
        Dim NgTranMySql As MySqlTransaction
        Dim mJob As String
        ' A permission flag of "N" blocks the delete silently, with no message shown.
        If mCandelete = "N" Then Exit Sub

        ' The provider objects are replaced before the input checks, so even an early exit leaves
        ' new, unopened objects in myConn and myCmd.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        ' A blank or whitespace-only document number shows a warning and stops before the
        ' confirmation prompt.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Get Myjob Docno
            '------------------------------------------
            mJob = ""
            ' The Canceljob row is read first to learn which job this document belongs to. If no
            ' row matches, mJob stays an empty string and is passed on as that.
            strSql = "Select * From Canceljob Where Docno=" & ParamMark("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            ' JobNo is assigned to a String, so a DBNull value there raises an exception, and the
            ' catch block then rolls back.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mJob = mySqldr.Item("JobNo")
            End If
            ' The reader must be closed before the same connection runs the next command.
            mySqldr.Close()
            myCmd.Parameters.Clear()
            '------------------------------------------

            strSql = "Delete From Jobstatus Where  Docno=" & ParamMark("Docno") & " And Reftype=" & _
                     ParamMark("Reftype") & " And Refdoc=" & ParamMark("Refdoc")
            ' Removes the Jobstatus entry that matches the job number, this form's Name as
            ' Reftype, and this document as Refdoc. The parameters are added in marker order
            ' because OLE DB binds by position.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", mJob)
                .Parameters.AddWithValue("@Reftype", Me.Name)
                .Parameters.AddWithValue("@Refdoc", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The job's current status is recomputed on the same connection and transaction, so it
            ' commits or rolls back together with the deletes.
            SetJobCurrStatus(myConn, myTr, mJob)

            ' The Canceljob row is deleted last, after its JobNo has already been used above.
            strSql = "Delete From Canceljob "
            strSql = strSql & "Where Docno=" & ParamMark("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The "D" log entry uses the same command and transaction, so the audit row is kept
            ' only if the deletes commit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()

            ' The form is cleared only after a successful commit; on failure the entered values
            ' stay on screen.
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any error from Rollback is swallowed, for example when the failure came before
            ' BeginTransaction and myTr holds no usable transaction.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path, including success, error and rollback.
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Print"
    ''' <summary>
    ''' Mode "P" previews the report; the Design button passes "D".
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Any mode other than "P" is handled as design: it checks mCandesign, opens the designer and
    ''' logs "S". Print mode checks mCanprint and logs "P".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim Rptds As DataSet
        Dim ReportFile, strSql As String
        Dim sqlDr As OleDbDataReader
        Dim sqlDrSql As SqlDataReader
        Dim sqlDrMySql As MySqlDataReader
        Dim Report As Stimulsoft.Report.StiReport
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        ' The report object is created before the Try, so it exists even when the document number
        ' check exits early.
        Report = New Stimulsoft.Report.StiReport()
        Try
            If Trim(TxtDocno.Text).Length = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strSql = "Select * From Canceljob Where Docno=" & ParamMark("Docno") & " "

            ' Every provider gets a parameter named "@Docno". For OLE DB only its position
            ' matters, because the SQL holds "?".
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDbCommand(strSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 1
                    myAdapter = New SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlCommand(strSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 2
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(strSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
            End Select
            Rptds = New DataSet
            myAdapter.Fill(Rptds, "Canceljob")

            ' Only print mode stops on an empty result; design mode goes on and registers an empty
            ' Canceljob table.
            If mChkprintdata = "P" Then
                If Rptds.Tables("Canceljob").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            ' The layout file is loaded from myReportPath. The Companyname and Printname variables
            ' are set after Compile, and the data is registered before the report is shown or
            ' designed.
            ReportFile = myReportPath & "\Rep_canceljob.mrt"

            Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            Report.Load(ReportFile)

            Report.Compile()
            Report("Companyname") = myCompanyName
            Report("Printname") = myUserName
            Report.RegData(Rptds)
            If mChkprintdata = "P" Then
                Report.Show()
            Else
                Report.Design()
            End If

            ' The log transaction starts only after the report is displayed, so an exception in
            ' Load, Compile or Show skips the log entry.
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
            ' The connection is closed here after the commit and again in Finally, which runs on
            ' every path.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Indexes 0 to 2 map to mJobdes1 to mJobdes3. Any other index, such as -1 when nothing is
    ''' selected, leaves the description unchanged.
    ''' </summary>
    Private Sub ComboJobstatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboJobstatus.SelectedIndexChanged
        If ComboJobstatus.SelectedIndex = 0 Then
            TxtJobdescript.Text = mJobdes1
        ElseIf ComboJobstatus.SelectedIndex = 1 Then
            TxtJobdescript.Text = mJobdes2
        ElseIf ComboJobstatus.SelectedIndex = 2 Then
            TxtJobdescript.Text = mJobdes3
        End If
    End Sub

    ''' <summary>
    ''' Opens the barcode form modally and passes this form's Name through LabelChkFrm. After the
    ''' dialog closes, a nonblank myFormParameterStrA is loaded as the job number through ShowJobNo.
    ''' </summary>
    Private Sub BtnBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarcode.Click
        Dim mCallfrm As New Frm_barcodejob
        mCallfrm.LabelChkFrm.Text = Me.Name
        mCallfrm.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowJobNo(myFormParameterStrA)
        End If
    End Sub

End Class
