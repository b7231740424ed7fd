Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form

    Private Sub UpdateJob()

        Select Case myDatabasetype

            Case 0
                myCmd = New OleDb.OleDbCommand

            Case 1
                myCmd = New SqlClient.SqlCommand

            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select
        Dim Jobstatus, Docno, Machinecode As Object
        Dim Laststatus As String
        Dim mySQL As String
        Dim Machinedes As String = ""
        Docno = GridView.GetFocusedRowCellValue("JobNo")
        Jobstatus = GridView.GetFocusedRowCellValue("Currstatus")
        Machinecode = GridView.GetFocusedRowCellValue("Machinelocationcode")
        '-------------------------------------------------
        mySQL = "Select   *  From Machinelocationcode Where  Machinelocationcode='" & Machinecode & "' "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mySQL
            .Connection = myConn
            .Transaction = myTr
            mySqldr = .ExecuteReader
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            Machinedes = mySqldr.Item("Machinelocationdes")
        End If
        mySqldr.Close()
        '------------------------------------------------------
        mySQL = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
        mySQL += " Machinelocationcode,Machinelocationdes )"
        mySQL += " Values ('" & Docno & "',"
        mySQL += "'" & CheckDate(TxtDays.DateTime) & "',"
        mySQL += "'" & SqlQuote(TxtTimes.Text) & "',"
        mySQL += "'EA',"
        mySQL += "'กำหนดช่างผู้รับผิดชอบงาน',"
        mySQL += "'" & Name & "',"
        mySQL += "'" & SqlQuote(TxtDocno.Text) & "',"
        mySQL += "'" & SqlQuote(TxtPersoncode.Text) & "',"
        mySQL += "'" & SqlQuote(TxtPersonname.Text) & "',"
        mySQL += "'" & Machinecode & "',"
        mySQL += "'" & Machinedes & "')"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mySQL
            .Connection = myConn
            .Transaction = myTr
            .ExecuteNonQuery()
        End With
        '-----------------------------------------------------
        mySQL = "Insert Into Jobperson(Docno,Personcode,Personname,Labor,Commition) Values ("
        mySQL += "'" & Docno & "',"
        mySQL += "'" & SqlQuote(TxtPersoncode.Text) & "',"
        mySQL += "'" & SqlQuote(TxtPersonname.Text) & "',"
        mySQL += "0,0) "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mySQL
            .Connection = myConn
            .Transaction = myTr
            .ExecuteNonQuery()
        End With

        '---หาสถานะล่าสุด

        mySQL = "Select * From Jobstatus Where Docno= '" & Docno & "'  Order By Jobday DESC ,Jobtime DESC "
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mySQL
            .Connection = myConn
            mySqldr = .ExecuteReader
        End With
        mySqldr.Read()
        If mySqldr.HasRows = True Then
            Laststatus = mySqldr.Item("Jobstatus")
            mySqldr.Close()
            mySQL = "Update Jobhead Set Currstatus='" & Laststatus & "' "
            mySQL += "Where Docno='" & Docno & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
        End If

        mySqldr.Close()
    End Sub

    Private Sub ReUpdateJob()

        Select Case myDatabasetype

            Case 0
                myCmd = New OleDb.OleDbCommand

            Case 1
                myCmd = New SqlClient.SqlCommand

            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand

        End Select

        Dim mySQL As String
        Dim Jobstatus As String
        mySQL = "Select   *  From View_EA Where  Docno='" & SqlQuote(TxtDocno.Text) & "' "
        mySQL += " Order by Docno"
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = mySQL
            .Connection = myConn
            .Transaction = myTr
            mySqldr = .ExecuteReader
        End With
        Dim Jobnolist(1000) As String
        Dim ix As Integer = 0
        Dim loopq As Integer
        Do While mySqldr.Read
            If Trim(mySqldr.Item("JobNo")) <> "-" Then
                Jobnolist(ix) = mySqldr.Item("JobNo")
                ix = ix + 1
            End If
        Loop
        mySqldr.Close()
        '----------------------------------------------------------------------------------
        For loopq = 0 To ix - 1
            mySQL = "Delete From Jobperson "
            mySQL += "Where Docno ='" & Jobnolist(loopq) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '---หาสถานะล่าสุด

            mySQL = "Select * From Jobstatus Where Docno= '" & Jobnolist(loopq) & "'  Order By Jobday DESC ,Jobtime DESC "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Jobstatus = mySqldr.Item("Jobstatus")
                mySqldr.Close()
                mySQL = "Update Jobhead Set Currstatus='" & Jobstatus & "' "
                mySQL += "Where Docno='" & Jobnolist(loopq) & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            mySqldr.Close()
        Next

    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub


End Class
