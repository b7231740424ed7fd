Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If GridView.RowCount = 0 Then Exit Sub
        If CheckDupSN() = True Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Trim(TxtPersoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Mid(ComboOpentype.Text, 1, 1) = "1" Then
            If Trim(TxtJobNo.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If Mid(ComboKeeptype.Text, 1, 1) = "1" Then
            If Trim(TxtPersoncode.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If Mid(ComboKeeptype.Text, 1, 1) = "2" Then
            If Trim(TxtCarcode.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg5, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        Dim tConfirmMsg As String
        tConfirmMsg = ""
        If BtnAdjust.Visible = True Then
            tConfirmMsg = mAdjustMsg
        Else
            tConfirmMsg = mEditMsg
        End If
        If MessageBox.Show(tConfirmMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub


        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select

        Dim mysqlstr As String
        Dim tStockstatus As String
        Dim t As Integer
        Dim mChk As Boolean
        Dim tOldJobNo As String, tDoctype As String
        Dim tKeeptype As String, tPendingcode As String, tPendingname As String

        mysqlstr = ""

        Try

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '*************Check Stcode********************
            mChk = GridView.LocateByDisplayText(0, Stcode, "")
            GridView.MoveFirst()
            If mChk = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            GridView.MoveFirst()
            For t = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").Length = 0 Then
                                MessageBox.Show(mChkSNnumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next

            '**************Delete Old Recall Stock*****************
            myCmd.Parameters.Clear()
            mysqlstr = "Select * From View_open  Where Docno=" + AddParam(TxtDocno.Text) + ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlstr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            tStockstatus = mySqldr.Item("Stockstatus")
            mySqldr.Close()

            If (Mid(ComboKeeptype.Text, 1, 1) = "1" Or Mid(ComboKeeptype.Text, 1, 1) = "2") Then
                If tStockstatus = "N" Then
                    MessageBox.Show(mWarningMsg6, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If

            RecallStock()

            tOldJobNo = ""
            myCmd.Parameters.Clear()
            mysqlstr = "Select * From Openhead Where Docno=" + AddParam(TxtDocno.Text) + ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlstr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                tOldJobNo = mySqldr.Item("JobNo")
            End If
            mySqldr.Close()

            myCmd.Parameters.Clear()
            mysqlstr = "Delete From Jobstatus Where  Docno=" + AddParam(tOldJobNo) + " And Reftype='" + Name + "'" +
                        " And Refdoc=" + AddParam(TxtDocno.Text) + ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlstr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            myCmd.Parameters.Clear()
            mysqlstr = "Delete From Jobdetail Where  Docno=" + AddParam(tOldJobNo) + " And Docref='" + Name + "'" +
                        " And Docrefno=" + AddParam(TxtDocno.Text) + ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlstr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            CalJobMoney(myConn, myTr, tOldJobNo)
            SetJobCurrStatus(myConn, myTr, tOldJobNo)

            '*****************************Open Detail*******************************
            Dim tItem As Integer
            tItem = 0
            If Trim(TxtJobNo.Text).Length > 0 Then
                myCmd.Parameters.Clear()
                mysqlstr = "Select Max(item) As Chkmax From Jobdetail Where Docno=" + AddParam(TxtJobNo.Text) + ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mysqlstr
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True AndAlso Not IsDBNull(mySqldr.Item("Chkmax")) Then
                    tItem = mySqldr.Item("Chkmax")
                End If
                mySqldr.Close()
            End If

            If Mid(ComboOpentype.Text, 1, 1) = "1" Then
                tKeeptype = "3"
            Else
                tKeeptype = Mid(ComboKeeptype.Text, 1, 1)
            End If



            '*****************************Open Head*********************************
            myCmd.Parameters.Clear()
            mysqlstr = "Update Openhead Set "
            mysqlstr = mysqlstr + "Days='" + CheckDate(TxtDays.DateTime) + "',"
            mysqlstr = mysqlstr + "Times=" + AddParam(TxtTimes.Text) + ","
            mysqlstr = mysqlstr + "Opentype=" + AddParam(Mid(ComboOpentype.Text, 1, 1)) + ","
            mysqlstr = mysqlstr + "JobNo=" + AddParam(TxtJobNo.Text) + ","
            mysqlstr = mysqlstr + "Arcode=" + AddParam(TxtArcode.Text) + ","
            mysqlstr = mysqlstr + "Arname=" + AddParam(TxtArname.Text) + ","
            mysqlstr = mysqlstr + "Artel=" + AddParam(TxtArtel.Text) + ","
            mysqlstr = mysqlstr + "Personcode=" + AddParam(TxtPersoncode.Text) + ","
            mysqlstr = mysqlstr + "Personname=" + AddParam(TxtPersonname.Text) + ","
            mysqlstr = mysqlstr + "Keeptype=" + AddParam(tKeeptype) + ","
            mysqlstr = mysqlstr + "Carcode=" + AddParam(TxtCarcode.Text) + ","
            mysqlstr = mysqlstr + "Carregno=" + AddParam(TxtCarregno.Text) + ","
            mysqlstr = mysqlstr + "Totalcost=" + AddParam(TxtTotalcost.Value) + ","
            mysqlstr = mysqlstr + "Comments=" + AddParam(TxtComments.Text) + ", "
            mysqlstr = mysqlstr + "Usercode=" + AddParam(myUserCode) + " "
            mysqlstr = mysqlstr + "Where Docno=" & AddParam(TxtDocno.Text) & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlstr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            myCmd.Parameters.Clear()
            mysqlstr = "Delete From Opendetail "
            mysqlstr = mysqlstr + "Where Docno=" & AddParam(TxtDocno.Text) & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlstr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            If Mid(ComboOpentype.Text, 1, 1) = "1" Then
                tDoctype = "J"
            Else
                tDoctype = "Y"
            End If

            '*****************************Stock detail*******************************
            tPendingcode = "PR"
            tPendingname = mPendingMsg
            GridView.MoveFirst()
            For t = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        If Trim(GridView.GetFocusedRowCellValue("Openstatus")) = "PR" Then
                            Cutstock()
                        Else
                            tPendingcode = "WT"
                            tPendingname = mWatingMsg
                        End If
                        If Trim(GridView.GetFocusedRowCellValue("Recvstatus")) = "RE" Then
                            tPendingcode = "PR"
                            tPendingname = mPendingMsg
                        End If


                    End If


                    myCmd.Parameters.Clear()
                    mysqlstr = "Insert Into Opendetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,"
                    mysqlstr += "Channel,Cuttype,Costtype,SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Sttype,"
                    mysqlstr += "Openstatus,Recvstatus,Returnquan,Addquan,Stockstatus)"
                    mysqlstr = mysqlstr + " Values (" + AddParam(TxtDocno.Text) + ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Item")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Stcode")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Stdes")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Stcount")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Locationmain")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Layer")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Box")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Channel")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Cuttype")) & ","

                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Costtype")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("SNtype")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("SN")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Price")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Sttype")) & ","

                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Openstatus")) & ","
                    mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Recvstatus")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Returnquan")) & ","
                    mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Addquan")) & ","
                    mysqlstr = mysqlstr + AddParam(tDoctype) + ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysqlstr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    '***********Insert Jobdetail*************
                    If Trim(TxtJobNo.Text).Length > 0 Then
                        If Trim(GridView.GetFocusedRowCellValue("Openstatus")) = "PR" Then
                            tItem = tItem + 1
                            myCmd.Parameters.Clear()
                            mysqlstr = "Insert Into Jobdetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                            mysqlstr += " SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Reduceitempercent,Reduceitem,Amount, "
                            mysqlstr += " Sttype,Docref,Docrefno,Repairposition)"
                            mysqlstr = mysqlstr + " Values (" + AddParam(TxtJobNo.Text) + ","
                            mysqlstr = mysqlstr & "" & tItem & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Stcode")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Stdes")) & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Stcount")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Locationmain")) & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Layer")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Box")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Channel")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Cuttype")) & ","

                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Costtype")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("SNtype")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("SN")) & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Price")) & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                            mysqlstr = mysqlstr & "" & 0 & ","
                            mysqlstr = mysqlstr & "" & 0 & ","
                            mysqlstr = mysqlstr & "" & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                            mysqlstr = mysqlstr & AddParam(GridView.GetFocusedRowCellValue("Sttype")) & ","
                            mysqlstr = mysqlstr + AddParam(Me.Name) + ","
                            mysqlstr = mysqlstr + AddParam(TxtDocno.Text) + ","
                            mysqlstr += "'')"

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mysqlstr
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        End If
                    End If

                End If
                GridView.MoveNext()
            Next

            '*****************************Jobstatus*****************************
            If Mid(ComboOpentype.Text, 1, 1) = "1" Then
                myCmd.Parameters.Clear()
                mysqlstr = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                mysqlstr += "Machinelocationcode,Machinelocationdes) Values ("
                mysqlstr = mysqlstr + AddParam(TxtJobNo.Text) + ","
                mysqlstr = mysqlstr + "'" + CheckDate(TxtDays.DateTime) + "',"
                mysqlstr = mysqlstr + AddParam(TxtTimes.Text) + ","
                mysqlstr = mysqlstr + AddParam(tPendingcode) + ","
                mysqlstr = mysqlstr + AddParam(tPendingname) + ","
                mysqlstr = mysqlstr + AddParam(Me.Name) + ","
                mysqlstr = mysqlstr + AddParam(TxtDocno.Text) + ","
                mysqlstr = mysqlstr + AddParam(TxtPersoncode.Text) + ","
                mysqlstr = mysqlstr + AddParam(TxtPersonname.Text) + ","
                mysqlstr += "'',"
                mysqlstr += "'')"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mysqlstr
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)
                CalJobMoney(myConn, myTr, TxtJobNo.Text)

            End If

            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select


            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

End Class
