Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds value as the next parameter of myCmd and returns its placeholder. Nothing becomes
    ''' DBNull. OleDb matches "?" by position, so for Access, AddParam must be called in the same
    ''' order as the placeholders appear in the SQL text. myCmd.Parameters is cleared before each
    ''' statement is built.
    ''' </summary>
    Private Function AddParam(ByVal value As Object) As String
        Dim myParam As IDbDataParameter = myCmd.CreateParameter()
        myParam.ParameterName = "@p" & myCmd.Parameters.Count
        myParam.Value = If(value Is Nothing, DBNull.Value, value)
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return myParam.ParameterName
    End Function

    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If GridView.RowCount > 0 Then If CheckDupSN() = True Then Exit Sub
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myDbType = New OleDbType
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '*************************  Edit Data
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            Dim I As Integer
            Dim mNewcost As Decimal
            Dim mNewprice As Decimal
            Dim mTotReduceitem As Decimal
            Dim myType As String
            Dim rowfound As Boolean
            Cursor.Current = Cursors.WaitCursor
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mysqlcmd As String
            rowfound = False
            rowfound = GridView.LocateByDisplayText(0, Stcode)
            GridView.MoveFirst()
            If rowfound = False Then
                MessageBox.Show("ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ''' Check Data in Detail
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Not (Trim(GridView.GetFocusedRowCellValue("Stcode")) = "-") Then
                        ''' Check Locationmain
                        If GridView.GetFocusedRowCellValue("Locationmain").ToString.Length = 0 Then
                            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        'check serialnumber
                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").ToString.Length = 0 Then
                                MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If

                    End If
                End If
                GridView.MoveNext()
            Next I
            '*** End Check Data in Detail
            mNewcost = Sumcost.SummaryItem.SummaryValue
            mTotReduceitem = Reduceitem.SummaryItem.SummaryValue
            mNewprice = Price.SummaryItem.SummaryValue
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Parameters.Clear()
            mysqlcmd = "Select * From Jobhead " & _
                        " Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlcmd
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mySqldr.Close()
            '*****ReCall Stock   เอา Stock คงเหลือของวันที่เอกสารมา
            RecallStock()

            myCmd.Parameters.Clear()
            mysqlcmd = "Update  Jobhead Set "
            mysqlcmd = mysqlcmd & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            mysqlcmd = mysqlcmd & "Times=" & AddParam(TxtTimes.Text) & ","
            mysqlcmd = mysqlcmd & "Servicetype=" & AddParam(Mid(ComboServicetype.Text, 1, 1)) & ","
            mysqlcmd = mysqlcmd & "Arcode=" & AddParam(TxtArcode.Text) & ","
            mysqlcmd = mysqlcmd & "Artitle=" & AddParam(TxtArtitle.Text) & ","
            mysqlcmd = mysqlcmd & "Arname=" & AddParam(TxtArname.Text) & ","
            mysqlcmd = mysqlcmd & "Araddr1=" & AddParam(TxtAraddr1.Text) & ","
            mysqlcmd = mysqlcmd & "Araddr2=" & AddParam(TxtAraddr2.Text) & ","
            mysqlcmd = mysqlcmd & "Artel=" & AddParam(TxtArtel.Text) & ","
            mysqlcmd = mysqlcmd & "Arfax=" & AddParam(TxtArfax.Text) & ","
            mysqlcmd = mysqlcmd & "Armobile=" & AddParam(TxtArmobile.Text) & ","
            mysqlcmd = mysqlcmd & "Aremail=" & AddParam(TxtAremail.Text) & ","
            mysqlcmd = mysqlcmd & "Arwebsite=" & AddParam(TxtArwebsite.Text) & ","
            mysqlcmd = mysqlcmd & "Artaxid=" & AddParam(TxtArtaxid.Text) & ","
            mysqlcmd = mysqlcmd & "Arbranchcode=" & AddParam(TxtArbranchcode.Text) & ","
            mysqlcmd = mysqlcmd & "Arpricetype=" & AddParam(Mid(ComboArpricetype.Text, 1, 1)) & ","
            mysqlcmd = mysqlcmd & "Pdcode=" & AddParam(TxtPdcode.Text) & ","
            mysqlcmd = mysqlcmd & "Brandcode=" & AddParam(TxtBrandcode.Text) & ","
            mysqlcmd = mysqlcmd & "Pdclass=" & AddParam(TxtPdclass.Text) & ","
            mysqlcmd = mysqlcmd & "Machineno=" & AddParam(TxtMachineno.Text) & ","
            mysqlcmd = mysqlcmd & "Pdtype=" & AddParam(Mid(ComboPdtype.Text, 1, 1)) & ","
            mysqlcmd = mysqlcmd & "Errorcode=" & AddParam(TxtErrorcode.Text) & ","
            mysqlcmd = mysqlcmd & "Errdes1=" & AddParam(TxtErrdes1.Text) & ","
            mysqlcmd = mysqlcmd & "Errdes2=" & AddParam(TxtErrdes2.Text) & ","
            mysqlcmd = mysqlcmd & "Errdes3=" & AddParam(TxtErrdes3.Text) & ","
            mysqlcmd = mysqlcmd & "Errdes4=" & AddParam(TxtErrdes4.Text) & ","
            mysqlcmd = mysqlcmd & "Accessory1=" & AddParam(TxtAccessory1.Text) & ","
            mysqlcmd = mysqlcmd & "Accessory2=" & AddParam(TxtAccessory2.Text) & ","
            mysqlcmd = mysqlcmd & "MachineENV1=" & AddParam(TxtMachineENV1.Text) & ","
            mysqlcmd = mysqlcmd & "MachineENV2=" & AddParam(TxtMachineENV2.Text) & ","
            mysqlcmd = mysqlcmd & "Warrantytype=" & AddParam(Mid(ComboWarrantytype.Text, 1, 1)) & ","
            mysqlcmd = mysqlcmd & "Warrantycardno=" & AddParam(TxtWarrantycardno.Text) & ","
            mysqlcmd = mysqlcmd & "Warrantyexp=" & AddParam(TxtWarrantyexp.Text) & ","
            mysqlcmd = mysqlcmd & "Transferjobno=" & AddParam(TxtTransferjobno.Text) & ","
            mysqlcmd = mysqlcmd & "Jobtype=" & AddParam(Mid(ComboJobtype.Text, 1, 1)) & ","
            mysqlcmd = mysqlcmd & "Paytype=" & AddParam(Mid(ComboPaytype.Text, 1, 1)) & ","
            mysqlcmd = mysqlcmd & "Maxmoney=" & TxtMaxmoney.Value & ","
            mysqlcmd = mysqlcmd & "Finalday='" & CheckDate(TxtFinalday.DateTime) & "',"
            mysqlcmd = mysqlcmd & "FinalTime=" & AddParam(TxtFinalTime.Text) & ","
            mysqlcmd = mysqlcmd & "Joblevel=" & AddParam(Mid(ComboJoblevel.Text, 1, 1)) & ","
            mysqlcmd = mysqlcmd & "Jobrecvcode=" & AddParam(TxtJobrecvcode.Text) & ","
            mysqlcmd = mysqlcmd & "Jobrecvname=" & AddParam(TxtJobrecvname.Text) & ","
            mysqlcmd = mysqlcmd & "Taxtype=" & AddParam(Mid(ComboTaxtype.Text, 1, 1)) & ","
            mysqlcmd = mysqlcmd & "Taxrate=" & TxtTaxrate.Value & ","
            mysqlcmd = mysqlcmd & "Totalprice =" & mNewprice & ","
            mysqlcmd = mysqlcmd & "Totalreduceitem=" & mTotReduceitem & ","
            mysqlcmd = mysqlcmd & "Totalamount=" & TxtTotalamount.Value & ","
            mysqlcmd = mysqlcmd & "Reducepercent=" & TxtReducepercent.Value & ","
            mysqlcmd = mysqlcmd & "Totalreduce=" & TxtTotalreduce.Value & ","
            mysqlcmd = mysqlcmd & "Totalall=" & TxtTotalall.Value & ","
            mysqlcmd = mysqlcmd & "Totalcost=" & mNewcost & ","
            mysqlcmd = mysqlcmd & "Totaltrade=" & TxtTotaltrade.Value & ","
            mysqlcmd = mysqlcmd & "Totaltax=" & TxtTotaltax.Value & ","
            mysqlcmd = mysqlcmd & "Comments=" & AddParam(TxtComments.Text) & ","
            mysqlcmd = mysqlcmd & "UserCode=" & AddParam(myUserCode) & ","
            mysqlcmd = mysqlcmd & "Currstatus=" & AddParam(TxtCurrstatus.Text) & ","
            mysqlcmd = mysqlcmd & "Servicevoice=" & AddParam(Mid(ComboServicevoice.Text, 1, 3)) & " "
            mysqlcmd = mysqlcmd & " Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlcmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            '** ลบ Detail เดิม
            myCmd.Parameters.Clear()
            mysqlcmd = "Delete From Jobdetail "
            mysqlcmd = mysqlcmd & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlcmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ''' Add Detail ใหม่
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                myType = GridView.GetFocusedRowCellValue("SNtype")
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Not (Trim(GridView.GetFocusedRowCellValue("Stcode")) = "-") Then
                        Cutstock()
                    End If
                    myCmd.Parameters.Clear()
                    mysqlcmd = "Insert Into Jobdetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                    mysqlcmd = mysqlcmd & " SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Reduceitempercent,Reduceitem,Amount, "
                    mysqlcmd = mysqlcmd & " Sttype,Docref,Docrefno,Repairposition)"
                    mysqlcmd = mysqlcmd & " Values (" & AddParam(TxtDocno.Text) & ","
                    mysqlcmd = mysqlcmd & "" & I + 1 & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Stcode") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Stdes") & "") & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Stcount") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Locationmain") & "") & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Layer") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Box") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Channel") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1)) & ","
                    mysqlcmd = mysqlcmd & AddParam(Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1)) & ","
                    mysqlcmd = mysqlcmd & AddParam(Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1)) & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("SN") & "") & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Quan")) & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cost")) & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Price")) & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitempercent")) & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitem")) & ","
                    mysqlcmd = mysqlcmd & "" & SqlNumber(GridView.GetFocusedRowCellValue("Amount")) & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Sttype") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Docref") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Docrefno") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridView.GetFocusedRowCellValue("Repairposition") & "") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridView.MoveNext()
            Next I
            ''' Delete in table JobpPerson 
            myCmd.Parameters.Clear()
            mysqlcmd = "Delete From Jobperson "
            mysqlcmd = mysqlcmd & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlcmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Add New table JobPerson
            GridViewPerson.MoveFirst()
            For I = 0 To GridViewPerson.RowCount - 1
                If GridViewPerson.GetFocusedRowCellValue("Personcode").ToString.Length > 0 Then
                    myCmd.Parameters.Clear()
                    mysqlcmd = "Insert Into Jobperson(Docno,Personcode,Personname,Labor,Commition)"
                    mysqlcmd = mysqlcmd & " Values (" & AddParam(TxtDocno.Text) & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewPerson.GetFocusedRowCellValue("Personcode") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewPerson.GetFocusedRowCellValue("Personname") & "") & ","
                    mysqlcmd = mysqlcmd & "" & GridViewPerson.GetFocusedRowCellValue("Labor") & ","
                    mysqlcmd = mysqlcmd & "" & GridViewPerson.GetFocusedRowCellValue("Commition") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPerson.MoveNext()
            Next I
            '**** Update Jobmemo
            myCmd.Parameters.Clear()
            mysqlcmd = "Update Jobmemo Set "
            mysqlcmd = mysqlcmd & "Jobmemo1=" & AddParam(TxtJobmemo1.Text) & ","
            mysqlcmd = mysqlcmd & "Jobmemo2=" & AddParam(TxtJobmemo2.Text) & ","
            mysqlcmd = mysqlcmd & "Jobmemo3=" & AddParam(TxtJobmemo3.Text) & ","
            mysqlcmd = mysqlcmd & "Jobmemo4=" & AddParam(TxtJobmemo4.Text) & ","
            mysqlcmd = mysqlcmd & "Jobmemo5=" & AddParam(TxtJobmemo5.Text) & " "
            mysqlcmd = mysqlcmd & " Where Docno=" & AddParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlcmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()

            End With
            '** Delete JobStatus
            myCmd.Parameters.Clear()
            mysqlcmd = "Delete From Jobstatus "
            mysqlcmd = mysqlcmd & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlcmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()

            End With
            '** Add new jobstatus
            GridViewStatus.MoveFirst()
            For I = 0 To GridViewStatus.RowCount - 1
                If GridViewStatus.GetFocusedRowCellValue("Jobstatus").ToString.Length > 0 Then
                    myCmd.Parameters.Clear()
                    mysqlcmd = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                    mysqlcmd = mysqlcmd & " Machinelocationcode,Machinelocationdes )"
                    mysqlcmd = mysqlcmd & " Values (" & AddParam(TxtDocno.Text) & ","
                    mysqlcmd = mysqlcmd & "'" & CheckDate(GridViewStatus.GetFocusedRowCellValue("Jobday")) & "',"
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Jobtime") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Jobstatus") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Jobdescript") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Reftype") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Refdoc") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Jobpersoncode") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Jobpersonname") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Machinelocationcode") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewStatus.GetFocusedRowCellValue("Machinelocationdes") & "") & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewStatus.MoveNext()
            Next I
            '** Delete Substatus
            myCmd.Parameters.Clear()
            mysqlcmd = "Delete From Jobsubstatuscode "
            mysqlcmd = mysqlcmd & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlcmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()

            End With
            'Add new Substatuscode
            GridViewSubstatus.MoveFirst()
            For I = 0 To GridViewSubstatus.RowCount - 1
                If GridViewSubstatus.GetFocusedRowCellValue("Substatusdes").ToString.Length > 0 Then
                    myCmd.Parameters.Clear()
                    mysqlcmd = "Insert Into Jobsubstatuscode(Docno,Substatusday,Substatustime,Substatuscode,Substatusdes)"
                    mysqlcmd = mysqlcmd & " Values (" & AddParam(TxtDocno.Text) & ","
                    mysqlcmd = mysqlcmd & "'" & CheckDate(GridViewSubstatus.GetFocusedRowCellValue("Substatusday")) & "',"
                    mysqlcmd = mysqlcmd & AddParam(GridViewSubstatus.GetFocusedRowCellValue("Substatustime") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewSubstatus.GetFocusedRowCellValue("Substatuscode") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewSubstatus.GetFocusedRowCellValue("Substatusdes") & "") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewSubstatus.MoveNext()
            Next I

            '** Delete Jobdoclink
            myCmd.Parameters.Clear()
            mysqlcmd = "Delete From Jobdoclink "
            mysqlcmd = mysqlcmd & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysqlcmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()

            End With
            'Add new Doclink
            GridViewDoclink.MoveFirst()
            For I = 0 To GridViewDoclink.RowCount - 1
                If GridViewDoclink.GetFocusedRowCellValue("Joblinkdes").ToString.Length > 0 Then
                    myCmd.Parameters.Clear()
                    mysqlcmd = "Insert Into Jobdoclink(Docno,Joblinkitem,Joblinkdes,Joblinkfilepath )"
                    mysqlcmd = mysqlcmd & " Values (" & AddParam(TxtDocno.Text) & ","
                    mysqlcmd = mysqlcmd & "" & I + 1 & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewDoclink.GetFocusedRowCellValue("Joblinkdes") & "") & ","
                    mysqlcmd = mysqlcmd & AddParam(GridViewDoclink.GetFocusedRowCellValue("Joblinkfilepath") & "") & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDoclink.MoveNext()
            Next I
            SetJobCurrStatus(myConn, myTr, TxtDocno.Text)
            '****** Save Log
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            '***************************
            myTr.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            Me.Text = SetMode(mFormtext, "Add")
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
