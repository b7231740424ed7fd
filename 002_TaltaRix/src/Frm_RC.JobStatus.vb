' Records status changes for repair jobs and keeps each job's current status in Jobhead in line
' with its newest Jobstatus row. UpdateJob logs a new status for the job focused in the grid, and
' ReUpdateJob recalculates the current status of every job listed on the document in TxtDocno.
' Both build a provider-specific command and share the form's connection, transaction, command and
' reader fields. They use ParamMarker with AddParam so the same SQL text runs on Access, SQL
' Server and MySQL. Each reader is closed before the next command runs on the shared connection.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form

    Private Function ParamMarker(ByVal name As String) As String
        If myDatabasetype = DatabaseType.Access Then
            Return "?"
        End If
        Return "@" & name
    End Function

    ''' <summary>
    ''' Every value is sent as a string through Convert.ToString, leaving type conversion to the
    ''' database; the name always gets the "@" prefix, which Access ignores because it binds by
    ''' position.
    ''' </summary>
    Private Sub AddParam(ByVal name As String, ByVal value As Object)
        Dim myParam As IDbDataParameter = myCmd.CreateParameter()
        myParam.ParameterName = "@" & name
        myParam.Value = Convert.ToString(value)
        myCmd.Parameters.Add(myParam)
    End Sub

    ''' <summary>
    ''' A database type outside these three cases leaves myCmd holding whatever command it held
    ''' before.
    ''' </summary>
    Private Sub UpdateJob()
        Select Case myDatabasetype
            Case DatabaseType.Access
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myCmd = New MySqlCommand
        End Select

        Dim SQLString As String
        Dim myMachinelocationdes As String = ""
        Dim myDocno As Object = GridView.GetFocusedRowCellValue("JobNo")
        Dim myCurrstatus As Object = GridView.GetFocusedRowCellValue("Currstatus")
        Dim myMachinelocationcode As Object = GridView.GetFocusedRowCellValue("Machinelocationcode")

        SQLString = "Select   *  From Machinelocationcode Where  Machinelocationcode=" & ParamMarker("Machinelocationcode") & " "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = SQLString
            .Parameters.Clear()
            AddParam("Machinelocationcode", myMachinelocationcode)
            .Connection = myConn
            .Transaction = myTr
            mySqldr = .ExecuteReader
        End With
        ' If no location row matches, the description stays empty and the insert below still runs.
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            myMachinelocationdes = mySqldr.Item("Machinelocationdes")
        End If
        mySqldr.Close()


        SQLString = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
        SQLString = SQLString & " Machinelocationcode,Machinelocationdes )"
        SQLString = SQLString & " Values (" & ParamMarker("Docno") & ","
        SQLString = SQLString & ParamMarker("Jobday") & ","
        SQLString = SQLString & ParamMarker("Jobtime") & ","
        ' The status code, description and reference type (the form's name) are written as
        ' literals, not parameters, so they add no markers and the AddParam order below skips
        ' them.
        SQLString = SQLString & "'" & "RC" & "',"
        SQLString = SQLString & "'" & "งานซ่อมเสร็จ" & "',"
        SQLString = SQLString & "'" & Me.Name & "',"
        SQLString = SQLString & ParamMarker("Refdoc") & ","
        SQLString = SQLString & ParamMarker("Jobpersoncode") & ","
        SQLString = SQLString & ParamMarker("Jobpersonname") & ","
        SQLString = SQLString & ParamMarker("Machinelocationcode") & ","
        SQLString = SQLString & ParamMarker("Machinelocationdes") & ")"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = SQLString
            .Parameters.Clear()
            ' This order follows the markers in the insert (Docno, Jobday, Jobtime, Refdoc, person
            ' code, person name, location code, location description), which Access requires.
            AddParam("Docno", myDocno)
            AddParam("Jobday", CheckDate(TxtDays.DateTime))
            AddParam("Jobtime", TxtTimes.Text)
            AddParam("Refdoc", TxtDocno.Text)
            AddParam("Jobpersoncode", TxtPersoncode.Text)
            AddParam("Jobpersonname", TxtPersonname.Text)
            AddParam("Machinelocationcode", myMachinelocationcode)
            AddParam("Machinelocationdes", myMachinelocationdes)
            .Connection = myConn
            .Transaction = myTr
            .ExecuteNonQuery()
        End With

        ' Currstatus is taken from the newest row by Jobday then Jobtime, not set straight to
        ' "RC"; if an existing row is dated after TxtDays, that row's status wins.
        SQLString = "Select * From Jobstatus Where Docno= " & ParamMarker("Docno") & "  Order By Jobday DESC ,Jobtime DESC "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = SQLString
            .Parameters.Clear()
            AddParam("Docno", myDocno)
            .Connection = myConn
            mySqldr = .ExecuteReader
        End With

        Dim myStatus As String
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            myStatus = mySqldr.Item("Jobstatus")
            ' The reader is closed before the update because the update runs on the same
            ' connection.
            mySqldr.Close()
            SQLString = "Update Jobhead Set Currstatus=" & ParamMarker("Currstatus") & " "
            SQLString = SQLString & "Where Docno=" & ParamMarker("Docno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQLString
                .Parameters.Clear()
                AddParam("Currstatus", myStatus)
                AddParam("Docno", myDocno)
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
        End If
        mySqldr.Close()

    End Sub
    Private Sub ReUpdateJob()
        Select Case myDatabasetype
            Case DatabaseType.Access
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myCmd = New MySqlCommand
        End Select
        Dim SQLString As String
        ' View_RC returns one row per line of the document; a JobNo of "-" marks a line with no
        ' job.
        SQLString = "Select   *  From View_RC Where  Docno=" & ParamMarker("Docno") & " "
        SQLString = SQLString & " Order by Docno"
        ' Indices 0 to 1000 hold at most 1001 job numbers; the loop below has no bound check.
        Dim myArray(1000) As String
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = SQLString
            .Parameters.Clear()
            AddParam("Docno", TxtDocno.Text)
            .Connection = myConn
            .Transaction = myTr
            mySqldr = .ExecuteReader
        End With
        Dim I, J As Integer
        I = 0
        Do While mySqldr.Read
            ' For example, rows with JobNo "J1", " - " and "J2" leave myArray holding J1 and J2
            ' with I = 2, so the next loop runs for J = 0 and 1.
            If Trim(mySqldr.Item("JobNo")) <> "-" Then
                myArray(I) = mySqldr.Item("JobNo")
                I = I + 1
            End If
        Loop
        ' All job numbers are gathered and the reader closed first, because each job's query below
        ' reuses the same command and reader.
        mySqldr.Close()
        Dim myStatus As String
        For J = 0 To I - 1
            SQLString = "Select * From Jobstatus Where Docno= " & ParamMarker("Docno") & "  Order By Jobday DESC ,Jobtime DESC "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQLString
                .Parameters.Clear()
                AddParam("Docno", myArray(J))
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A job with no Jobstatus rows keeps its existing Currstatus.
            If mySqldr.HasRows = True Then
                myStatus = mySqldr.Item("Jobstatus")
                mySqldr.Close()
                SQLString = "Update Jobhead Set Currstatus=" & ParamMarker("Currstatus") & " "
                SQLString = SQLString & "Where Docno=" & ParamMarker("Docno") & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SQLString
                    .Parameters.Clear()
                    AddParam("Currstatus", myStatus)
                    AddParam("Docno", myArray(J))
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            mySqldr.Close()
        Next

    End Sub


    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        ' The click only hands deletion to DeleteData.
        DeleteData()
    End Sub
End Class
