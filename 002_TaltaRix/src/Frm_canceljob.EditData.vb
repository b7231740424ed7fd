' Saves edits to an existing Canceljob record and keeps the Jobstatus history in step with it, on
' an OleDb, SQL Server or MySQL database chosen by myDatabasetype. EditData builds the matching
' connection and command and checks the form. Then, in one ReadCommitted transaction, it reads the
' stored job number, removes the Jobstatus row this document added for that job, rewrites the
' Canceljob row, adds a fresh Jobstatus row for the job now on the form, refreshes both jobs'
' current status and writes an edit log entry. Every statement clears the shared myCmd parameters
' and calls AddSqlParam while its SQL string is built, so placeholders and parameters line up in
' concatenation order.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_canceljob
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds mValue as a new parameter on the shared myCmd and returns the placeholder text to
    ''' splice into the SQL, so callers must call it in the same left-to-right order the
    ''' placeholders appear.
    ''' </summary>
    Private Function AddSqlParam(ByVal mValue As String) As String
        Dim mParam As Object
        Dim mParamName As String
        ' Names come from the current parameter count. After Parameters.Clear the first call gives
        ' @p0, the second @p1, and so on.
        mParamName = "@p" & myCmd.Parameters.Count
        mParam = myCmd.CreateParameter()
        mParam.ParameterName = mParamName
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
        ' OleDb commands bind parameters by position, so type 0 gets a bare question mark and
        ' relies on the add order alone.
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return mParamName
    End Function

    Private Sub EditData()
        Dim I As Integer
        Dim SqlStr As String
        Dim mJobNo As String
        Dim mySqlcr As OleDbDataReader
        Dim mySqlTr As OleDbTransaction
        Dim mySqlcrSQLServer As SqlDataReader
        Dim mySqlTrSQLServer As SqlTransaction
        Dim mySqlcrMySQL As MySqlDataReader
        Dim mySqlTrMySQL As MySqlTransaction
        ' An "N" edit flag leaves silently before any connection is created or any message is
        ' shown.
        If mCanedit = "N" Then
            Exit Sub
        End If

        ' Type 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any other value leaves myConn and myCmd
        ' as they were.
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
        ' The document number, job number and job status are checked in that order, and the first
        ' blank one stops the save with its own warning.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Trim(TxtJobNo.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If ComboJobstatus.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            With myConn
                ' Closing first lets a connection left open elsewhere be reopened with the current
                ' myStrConn.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below sets Transaction to myTr, so all changes commit or roll back
            ' together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myCmd.Parameters.Clear()
            SqlStr = "Select * From Canceljob Where Docno=" & AddSqlParam(TxtDocno.Text)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr


                mySqldr = .ExecuteReader

            End With

            ' Read moves to the first row, and HasRows then tells whether the document exists. A
            ' missing document exits inside Try, so the Finally block still runs.
            mySqldr.Read()


            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If

            ' Stays empty if the second read finds no row. The delete below then matches Docno
            ' against an empty value.
            mJobNo = ""
            myCmd.Parameters.Clear()
            SqlStr = "Select * From Canceljob Where Docno=" & AddSqlParam(TxtDocno.Text)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr


                mySqldr = .ExecuteReader

            End With

            mySqldr.Read()


            If mySqldr.HasRows = True Then
                ' This is the job number stored before the update, so the old job's history can be
                ' found even when the user changed TxtJobNo.
                mJobNo = mySqldr("JobNo")
            End If

            mySqldr.Close()

            myCmd.Parameters.Clear()
            ' Removes only the history row this document created. After Clear the placeholders are
            ' @p0 for the old job number, @p1 for the form's Name and @p2 for the document number.
            SqlStr = "Delete From Jobstatus" & " Where " & " Docno=" & AddSqlParam(mJobNo) & " And " & "Reftype=" & AddSqlParam(Name) & " And " & "Refdoc=" & AddSqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr

                .ExecuteNonQuery()

            End With


            ' Recomputes the old job's current status now that this document's row is gone from
            ' its history.
            SetJobCurrStatus(myConn, myTr, mJobNo)


            myCmd.Parameters.Clear()
            ' Days is written into the SQL as quoted text from CheckDate rather than as a
            ' parameter, so Times becomes @p0 and the closing Docno ends up as @p35. Mid keeps
            ' only the first two characters of the status combo and the first one of the service
            ' type combo.
            SqlStr = "Update Canceljob Set " & _
                "Days='" & CheckDate(TxtDays.DateTime) & "'," & _
                "Times=" & AddSqlParam(TxtTimes.Text) & "," & _
                "Jobstatus=" & AddSqlParam(Mid(ComboJobstatus.Text, 1, 2)) & "," & _
                "Jobdescript=" & AddSqlParam(TxtJobdescript.Text) & "," & _
                "Machinelocationcode=" & AddSqlParam(TxtMachinelocationcode.Text) & "," & _
                "Machinelocationdes=" & AddSqlParam(TxtMachinelocationdes.Text) & "," & _
                "Cancelcode=" & AddSqlParam(TxtCancelcode.Text) & "," & _
                "Canceldes1=" & AddSqlParam(TxtCanceldes1.Text) & "," & _
                "Canceldes2=" & AddSqlParam(TxtCanceldes2.Text) & "," & _
                "Comments=" & AddSqlParam(TxtComments.Text) & "," & _
                "JobNo=" & AddSqlParam(TxtJobNo.Text) & "," & _
                "Servicetype=" & AddSqlParam(Mid(ComboServicetype.Text, 1, 1)) & "," & _
                "Arcode=" & AddSqlParam(TxtArcode.Text) & "," & _
                "Artitle=" & AddSqlParam(TxtArtitle.Text) & "," & _
                "Arname=" & AddSqlParam(TxtArname.Text) & "," & _
                "Araddr1=" & AddSqlParam(TxtAraddr1.Text) & "," & _
                "Araddr2=" & AddSqlParam(TxtAraddr2.Text) & "," & _
                "Artel=" & AddSqlParam(TxtArtel.Text) & "," & _
                "Arfax=" & AddSqlParam(TxtArfax.Text) & "," & _
                "Armobile=" & AddSqlParam(TxtArmobile.Text) & "," & _
                "Pdcode=" & AddSqlParam(TxtPdcode.Text) & "," & _
                "Brandcode=" & AddSqlParam(TxtBrandcode.Text) & "," & _
                "Pdclass=" & AddSqlParam(TxtPdclass.Text) & "," & _
                "Machineno=" & AddSqlParam(TxtMachineno.Text) & "," & _
                "Errorcode=" & AddSqlParam(TxtErrorcode.Text) & "," & _
                "Errdes1=" & AddSqlParam(TxtErrdes1.Text) & "," & _
                "Errdes2=" & AddSqlParam(TxtErrdes2.Text) & "," & _
                "Errdes3=" & AddSqlParam(TxtErrdes3.Text) & "," & _
                "Errdes4=" & AddSqlParam(TxtErrdes4.Text) & "," & _
                "Accessory1=" & AddSqlParam(TxtAccessory1.Text) & "," & _
                "Accessory2=" & AddSqlParam(TxtAccessory2.Text) & "," & _
                "MachineENV1=" & AddSqlParam(TxtMachineENV1.Text) & "," & _
                "MachineENV2=" & AddSqlParam(TxtMachineENV2.Text) & "," & _
                "Personcode=" & AddSqlParam(TxtPersoncode.Text) & "," & _
                "Personname=" & AddSqlParam(TxtPersonname.Text) & "," & _
                "Customerpickup=" & AddSqlParam(ComboCustomerpickup.Text) & " " & _
                "Where Docno=" & AddSqlParam(TxtDocno.Text)


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTr

                .ExecuteNonQuery()

            End With


            ' This runs only with a non-blank job number, and the history row for the current job
            ' is then recreated with the new values.
            If Trim(TxtJobNo.Text).Length > 0 Then
                myCmd.Parameters.Clear()
                ' Reftype and Refdoc are filled with the form's Name and the document number,
                ' which are the same keys the delete above uses. A later edit can therefore find
                ' and replace this row.
                SqlStr = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname," & _
                    "Machinelocationcode,Machinelocationdes" & _
                    ") Values (" & _
                    AddSqlParam(TxtJobNo.Text) & "," & _
                     "'" & CheckDate(TxtDays.DateTime) & "'," & _
                    AddSqlParam(TxtTimes.Text) & "," & _
                    AddSqlParam(Mid(ComboJobstatus.Text, 1, 2)) & "," & _
                      AddSqlParam(TxtJobdescript.Text) & "," & _
                      AddSqlParam(Name) & "," & _
                      AddSqlParam(TxtDocno.Text) & "," & _
                      AddSqlParam(TxtPersoncode.Text) & "," & _
                      AddSqlParam(TxtPersonname.Text) & "," & _
                      AddSqlParam(TxtMachinelocationcode.Text) & "," & _
                        AddSqlParam(TxtMachinelocationdes.Text) & ")"


                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myConn
                    .Transaction = myTr

                    .ExecuteNonQuery()

                End With
                ' Recomputes the current status of the job now on the form after its new history
                ' row is added.
                SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)
            End If

            ' The log entry is written inside the same transaction, with "E" as its action code,
            ' through the helper for the active database type.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            ' Commits only after every statement and the log write succeed.
            myTr.Commit()

            ' The form fields are cleared only when the setting is "Y", and only after a
            ' successful commit.
            If myClearText = "Y" Then
                ClearText()
            End If


        Catch ex As Exception
            ' Any failure shows the message and then attempts a rollback. An exception from
            ' Rollback itself is swallowed, so only the original error reaches the user.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Try
                myTr.Rollback()
            Catch
                'do nothing.
            End Try
        Finally
            ' Runs on every path, including the not-found exit and errors.
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The Delete toolbar button only passes control to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()

    End Sub
End Class
