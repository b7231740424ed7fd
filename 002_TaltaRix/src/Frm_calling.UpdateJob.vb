' Records customer-notification steps for service jobs and keeps each job header's current status
' in line with its newest status history row, on OleDb, SQL Server or MySQL as selected by
' myDatabasetype. UpdateJob works on the job focused in GridView. It looks up the machine location
' description and appends a C2 or C1 history row, depending on the job's current status. It then
' copies the newest history status back into Jobhead. ReUpdateJob repeats that last resync for
' every job under the document in TxtDocno. Both share the form's myCmd, myConn, myTr and mySqldr,
' so a reader is closed before the same command object runs again.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports System
Partial Public Class Frm_calling
    Inherits System.Windows.Forms.Form

    Private Function JobParamMark(ByVal name As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        Else
            Return "@" & name
        End If
    End Function

    ''' <summary>
    ''' cmd is late bound so one helper serves all three command types. The "@" prefix is added even
    ''' for OleDb, where binding follows call order instead, so callers must add parameters in the
    ''' same order as the markers appear in the SQL. Every value is sent as a string, and
    ''' Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Sub AddJobParam(ByVal cmd As Object, ByVal name As String, ByVal value As Object)
        cmd.Parameters.AddWithValue("@" & name, Convert.ToString(value))
    End Sub

    Private Sub UpdateJob()
        ' Creates a fresh command for the provider matching myDatabasetype; any other value leaves
        ' myCmd as it was.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim LocationDes As String = ""
        Dim JobNumber As Object
        Dim Jobstatus As Object
        Dim Jobstatus1 As String
        Dim LocationCode As Object
        Dim myReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim mySqlReader As OleDb.OleDbDataReader
        Dim sqlClientReader As SqlClient.SqlDataReader
        ' All three values come from the grid's focused row, so a row must be focused before this
        ' runs.
        JobNumber = GridView.GetFocusedRowCellValue("JobNo")
        Jobstatus = GridView.GetFocusedRowCellValue("Currstatus")
        LocationCode = GridView.GetFocusedRowCellValue("Machinelocationcode")
        Dim myCmdstr As String = "Select   *  From Machinelocationcode Where  Machinelocationcode=" & JobParamMark("Machinelocationcode") & " "

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = myCmdstr
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            AddJobParam(myCmd, "Machinelocationcode", LocationCode)
            mySqldr = .ExecuteReader
        End With

        ' If the location code has no row, HasRows is False and LocationDes stays empty; that
        ' empty text is then written into the history row.
        mySqldr.Read()
        If mySqldr.HasRows = True Then LocationDes = mySqldr.Item("Machinelocationdes")
        mySqldr.Close()

        ' The status moves one step forward. CL or C2 logs C2 and RC or C1 logs C1, each with its
        ' own fixed description. Any other status adds no row, but the header is still resynced
        ' below.
        If Jobstatus = "CL" _
            Or Jobstatus = "C2" Then
            'Update Job status
            myCmdstr = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
            myCmdstr = myCmdstr & " Machinelocationcode,Machinelocationdes )"
            myCmdstr = myCmdstr & " Values (" & JobParamMark("Docno") & ","
            ' Jobday is embedded as a quoted literal from CheckDate rather than a parameter, so it
            ' adds no marker and takes no place in the parameter order.
            myCmdstr = myCmdstr & "'" & CheckDate(TxtDays.DateTime) & "',"
            myCmdstr = myCmdstr & JobParamMark("Jobtime") & ","
            myCmdstr = myCmdstr & "'C2',"
            myCmdstr = myCmdstr & "'แจ้งลูกค้าให้มารับเครื่องคืน',"
            ' Name here is the form's own Name property, stored in the Reftype column.
            myCmdstr = myCmdstr & "'" & Name & "',"
            myCmdstr = myCmdstr & JobParamMark("Refdoc") & ","
            myCmdstr = myCmdstr & JobParamMark("Jobpersoncode") & ","
            myCmdstr = myCmdstr & JobParamMark("Jobpersonname") & ","
            myCmdstr = myCmdstr & JobParamMark("Machinelocationcode") & ","
            myCmdstr = myCmdstr & JobParamMark("Machinelocationdes") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' Added in the exact order of the markers above (Docno, Jobtime, Refdoc,
                ' Jobpersoncode, Jobpersonname, Machinelocationcode, Machinelocationdes), which
                ' OleDb relies on.
                AddJobParam(myCmd, "Docno", JobNumber)
                AddJobParam(myCmd, "Jobtime", TxtTimes.Text)
                AddJobParam(myCmd, "Refdoc", TxtDocno.Text)
                AddJobParam(myCmd, "Jobpersoncode", TxtPersoncode.Text)
                AddJobParam(myCmd, "Jobpersonname", TxtPersonname.Text)
                AddJobParam(myCmd, "Machinelocationcode", LocationCode)
                AddJobParam(myCmd, "Machinelocationdes", LocationDes)
                .ExecuteNonQuery()
            End With
        ElseIf Jobstatus = "RC" _
                Or Jobstatus = "C1" Then
            'Update Job status
            myCmdstr = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
            myCmdstr = myCmdstr & " Machinelocationcode,Machinelocationdes )"
            myCmdstr = myCmdstr & " Values (" & JobParamMark("Docno") & ","
            myCmdstr = myCmdstr & "'" & CheckDate(TxtDays.DateTime) & "',"
            myCmdstr = myCmdstr & JobParamMark("Jobtime") & ","
            ' Same statement as the C2 branch except for the status code and description, so
            ' column changes must be made in both branches with matching parameter order.
            myCmdstr = myCmdstr & "'C1',"
            myCmdstr = myCmdstr & "'แจ้งลูกค้าให้ทราบว่างานเสร็จ',"
            myCmdstr = myCmdstr & "'" & Name & "',"
            myCmdstr = myCmdstr & JobParamMark("Refdoc") & ","
            myCmdstr = myCmdstr & JobParamMark("Jobpersoncode") & ","
            myCmdstr = myCmdstr & JobParamMark("Jobpersonname") & ","
            myCmdstr = myCmdstr & JobParamMark("Machinelocationcode") & ","
            myCmdstr = myCmdstr & JobParamMark("Machinelocationdes") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddJobParam(myCmd, "Docno", JobNumber)
                AddJobParam(myCmd, "Jobtime", TxtTimes.Text)
                AddJobParam(myCmd, "Refdoc", TxtDocno.Text)
                AddJobParam(myCmd, "Jobpersoncode", TxtPersoncode.Text)
                AddJobParam(myCmd, "Jobpersonname", TxtPersonname.Text)
                AddJobParam(myCmd, "Machinelocationcode", LocationCode)
                AddJobParam(myCmd, "Machinelocationdes", LocationDes)
                .ExecuteNonQuery()
            End With
        End If

        ''''       อัพเดทสถานะงาน 
        myCmdstr = "Select * From Jobstatus Where Docno= " & JobParamMark("Docno") & " " & _
                 " Order By Jobday DESC ,Jobtime DESC "
        ' The newest history row for the job, sorted by day and then time descending, decides the
        ' header status, so a row inserted above is copied only if it sorts first.
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = myCmdstr
            .Connection = myConn
            .Parameters.Clear()
            AddJobParam(myCmd, "Docno", JobNumber)
            mySqldr = .ExecuteReader
        End With

        mySqldr.Read()
        ' With no history rows the header is left unchanged. The reader is closed before the
        ' update because the same command and connection run it.
        If mySqldr.HasRows = True Then
            Jobstatus1 = mySqldr.Item("Jobstatus")
            mySqldr.Close()
            myCmdstr = "Update Jobhead Set Currstatus=" & JobParamMark("Currstatus") & " "
            myCmdstr = myCmdstr & "Where Docno=" & JobParamMark("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddJobParam(myCmd, "Currstatus", Jobstatus1)
                AddJobParam(myCmd, "Docno", JobNumber)
                .ExecuteNonQuery()
            End With
        End If

        ' This second close covers the no-rows path, where the reader is still open at this point.
        mySqldr.Close()

    End Sub

    ''' <summary>
    ''' Resyncs Jobhead.Currstatus for every job under the document in TxtDocno, using the same
    ''' newest-row rule as the end of UpdateJob.
    ''' </summary>
    Private Sub ReUpdateJob()
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim myCmdstr As String
        Dim myReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim mySqlReader As OleDb.OleDbDataReader
        Dim sqlClientReader As SqlClient.SqlDataReader
        ' Fixed arrays with indices 0 to 1000, so up to 1001 job numbers fit. All numbers are
        ' gathered and the reader closed before any further command runs on the shared connection.
        Dim JobNos(1000) As String
        Dim CurrentS(1000) As String
        Dim JobCount, i As Integer

        myCmdstr = "Select   *  From View_calling Where  Docno=" & JobParamMark("Docno")
        myCmdstr = myCmdstr & " Order by Docno"

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = myCmdstr
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            AddJobParam(myCmd, "Docno", TxtDocno.Text)
            mySqldr = .ExecuteReader
        End With
        JobCount = 0
        Do While (mySqldr.Read())
            ' Rows whose JobNo is "-" are skipped; for example, rows A1, -, A2 store A1 and A2 and
            ' leave JobCount at 2.
            If Trim(mySqldr.Item("JobNo")) <> "-" Then
                JobNos(JobCount) = mySqldr.Item("JobNo")
                CurrentS(JobCount) = mySqldr.Item("Currstatus")
                JobCount += 1
            End If
        Loop
        mySqldr.Close()


        Dim Jobstatus As String
        ' When JobCount is 0 the loop body never runs and nothing is updated.
        For i = 0 To JobCount - 1
            myCmdstr = "Select * From Jobstatus Where Docno= " & JobParamMark("Docno") & " " & _
                     " Order By Jobday DESC ,Jobtime DESC "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myCmdstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddJobParam(myCmd, "Docno", JobNos(i))
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Jobstatus = mySqldr.Item("Jobstatus")
                mySqldr.Close()
                myCmdstr = "Update Jobhead Set Currstatus=" & JobParamMark("Currstatus") & " "
                myCmdstr = myCmdstr & "Where Docno=" & JobParamMark("Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myCmdstr
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddJobParam(myCmd, "Currstatus", Jobstatus)
                    AddJobParam(myCmd, "Docno", JobNos(i))
                    .ExecuteNonQuery()
                End With
            End If

            ' Closes the reader on the no-rows path so the next iteration's ExecuteReader can run
            ' on the same connection.
            mySqldr.Close()
        Next
    End Sub

    ''' <summary>
    ''' The delete toolbar button hands all of its work to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

End Class
