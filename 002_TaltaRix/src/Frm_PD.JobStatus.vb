' Keeps each job's status history and its current status in step for the document on this form.
' UpdateJob takes the focused grid row and looks up its machine location description. It then adds
' a Jobstatus row and copies the newest Jobstatus value back into Jobhead.Currstatus. ReUpdateJob
' repeats only that last refresh for every job listed under the document. Both share the form's
' myCmd, myConn, myTr and mySqldr fields, rebuild myCmd for the provider chosen by myDatabaseType,
' and build their SQL with ParamName and AddParam.
Partial Public Class Frm_PD
    Inherits System.Windows.Forms.Form

    Private Function ParamName(ByVal Key As String) As String
        If myDatabaseType = 0 Then
            Return "?"
        End If
        Return "@" & Key
    End Function

    Private Sub AddParam(ByVal Key As String, ByVal Value As Object)
        myCmd.Parameters.AddWithValue("@" & Key, "" & Value)
    End Sub

    Private Sub UpdateJob()
        Select Case myDatabaseType
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim Str As String
        Dim Oldstatus
        Dim Jobnostr
        Dim Statusstr As String
        Dim Machinecode
        Dim Machineholdes As String = ""

        ' All three values come from the grid's focused row, so a row must be focused before this
        ' runs.
        Jobnostr = GridView.GetFocusedRowCellValue("JobNo")
        Oldstatus = GridView.GetFocusedRowCellValue("Currstatus")
        Machinecode = GridView.GetFocusedRowCellValue("Machinelocationcode")

        Str = "Select   *  From Machinelocationcode Where  Machinelocationcode=" & ParamName("Machinecode") & " "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Str
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            AddParam("Machinecode", Machinecode)
            mySqldr = .ExecuteReader
        End With
        ' If no location matches, Machineholdes keeps its empty default and the insert still runs
        ' with a blank description.
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            Machineholdes = mySqldr.Item("Machinelocationdes")
        End If
        mySqldr.Close()

        ' Jobstatus, Jobdescript and Reftype are literals in the SQL text, so only eight values
        ' are bound. They are added below in placeholder order, as OleDb requires.
        Str = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
        Str &= " Machinelocationcode,Machinelocationdes )"
        Str &= " Values (" & ParamName("Docno") & ","
        Str &= ParamName("Jobday") & ","
        Str &= ParamName("Jobtime") & ","
        Str &= "'PD',"
        Str &= "'งานอยู่ในระหว่างซ่อม',"
        Str &= "'" & Me.Name & "',"
        Str &= ParamName("Refdoc") & ","
        Str &= ParamName("Jobpersoncode") & ","
        Str &= ParamName("Jobpersonname") & ","
        Str &= ParamName("Machinelocationcode") & ","
        Str &= ParamName("Machinelocationdes") & ")"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Str
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            AddParam("Docno", Jobnostr)
            AddParam("Jobday", CheckDate(TxtDays.DateTime))
            AddParam("Jobtime", TxtTimes.Text)
            AddParam("Refdoc", TxtDocno.Text)
            AddParam("Jobpersoncode", TxtPersoncode.Text)
            AddParam("Jobpersonname", TxtPersonname.Text)
            AddParam("Machinelocationcode", Machinecode)
            AddParam("Machinelocationdes", Machineholdes)
            .ExecuteNonQuery()
        End With

        ' Sorted newest first, so the single Read takes the latest status by day and then by time.
        ' This need not be the row just inserted if a later one already exists.
        Str = "Select * From Jobstatus Where Docno= " & ParamName("Docno") & "  Order By Jobday DESC ,Jobtime DESC "

        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Str
            .Connection = myConn
            .Parameters.Clear()
            AddParam("Docno", Jobnostr)
        End With
        mySqldr = myCmd.ExecuteReader
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            Statusstr = mySqldr.Item("Jobstatus")
            ' Closed before myCmd is reused for the update, because the open reader still holds
            ' the connection.
            mySqldr.Close()
            Str = "Update Jobhead Set Currstatus=" & ParamName("Currstatus") & " "
            Str &= "Where Docno=" & ParamName("Docno") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("Currstatus", Statusstr)
                AddParam("Docno", Jobnostr)
                .ExecuteNonQuery()
            End With
        End If
        mySqldr.Close()
    End Sub
    ''' <summary>
    ''' Refreshes Jobhead.Currstatus for every job on the document in TxtDocno, using the same
    ''' newest-first Jobstatus lookup as UpdateJob.
    ''' </summary>
    Private Sub ReUpdateJob()

        Dim i As Integer
        Dim j As Integer
        Dim Str As String = "Select   *  From View_PD Where  Docno=" & ParamName("Docno") & " "
        Str &= " Order by Docno"

        Dim Statusstr As String

        Select Case myDatabaseType
            Case 0
                myCmd = New OleDb.OleDbCommand
            Case 1
                myCmd = New SqlClient.SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = Str
            .Connection = myConn
            .Transaction = myTr
            .Parameters.Clear()
            AddParam("Docno", TxtDocno.Text)
            mySqldr = .ExecuteReader
        End With

        Dim Jobcard(1000) As String
        i = 0
        While mySqldr.Read
            ' Rows whose trimmed JobNo is "-" are skipped. For example, rows J1, -, J2 give
            ' Jobcard(0)=J1, Jobcard(1)=J2 and i=2.
            If Trim(mySqldr.Item("JobNo")) <> "-" Then
                Jobcard(i) = mySqldr.Item("JobNo")
                i = i + 1
            End If

        End While
        mySqldr.Close()

        ' i is the count of job numbers collected, so if none were found the loop body never runs.
        For j = 0 To i - 1
            Str = "Select * From Jobstatus Where Docno= " & ParamName("Docno") & "  Order By Jobday DESC ,Jobtime DESC "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("Docno", Jobcard(j))
            End With
            mySqldr = myCmd.ExecuteReader
            mySqldr.Read()
            ' A job with no Jobstatus rows keeps its existing Currstatus.
            If mySqldr.HasRows = True Then
                Statusstr = mySqldr.Item("Jobstatus")
                mySqldr.Close()
                Str = "Update Jobhead Set Currstatus=" & ParamName("Currstatus") & " "
                Str &= "Where Docno=" & ParamName("Docno") & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParam("Currstatus", Statusstr)
                    AddParam("Docno", Jobcard(j))
                    .ExecuteNonQuery()
                End With
            End If
            mySqldr.Close()
        Next

    End Sub

    ''' <summary>
    ''' The toolbar's delete button hands off entirely to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
End Class
