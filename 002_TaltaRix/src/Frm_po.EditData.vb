Imports MySql.Data

Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

    Private Sub EditData()
        Dim I As Integer, mSqlStr As String
        Dim mSumcost As Decimal, mReduceitem As Decimal
        If mCanedit = "N" Then Exit Sub
        If GridView.RowCount = 0 Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
                myDbType = New MySqlClient.MySqlDbType
        End Select
        mSqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSqlStr = "Select * From Pohead  Where Docno='" & Replace(TxtDocno.Text, "'", "''") & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                mySqldr.Close()
            End If

            mSumcost = Me.Sumcost.SummaryItem.SummaryValue
            mReduceitem = Me.Reduceitem.SummaryItem.SummaryValue
            mSqlStr = "Update Pohead Set "
            mSqlStr = mSqlStr & "Refdoc='" & Replace(TxtRefdoc.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            mSqlStr = mSqlStr & "Times='" & Replace(TxtTimes.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Apcode='" & Replace(TxtApcode.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Aptitle='" & Replace(TxtAptitle.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Apname='" & Replace(TxtApname.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Apaddr1='" & Replace(TxtApaddr1.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Apaddr2='" & Replace(TxtApaddr2.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Aptel='" & Replace(TxtAptel.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Apfax='" & Replace(TxtApfax.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Buytype='" & Replace(Mid(ComboBuytype.Text, 1, 1), "'", "''") & "',"
            mSqlStr = mSqlStr & "Aptaxid='" & Replace(TxtAptaxid.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Apbranchcode='" & Replace(TxtApbranchcode.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Dateline='" & CheckDate(TxtDateline.DateTime) & "',"
            mSqlStr = mSqlStr & "Sendday='" & CheckDate(TxtSendday.DateTime) & "',"
            mSqlStr = mSqlStr & "Taxtype='" & Replace(Mid(ComboTaxtype.Text, 1, 1), "'", "''") & "',"
            mSqlStr = mSqlStr & "Taxrate=" & TxtTaxrate.Value & ","
            mSqlStr = mSqlStr & "Totalcost=" & mSumcost & ","
            mSqlStr = mSqlStr & "TotalReduceitem=" & mReduceitem & ","
            mSqlStr = mSqlStr & "Totalamount=" & TxtTotalamount.Value & ","
            mSqlStr = mSqlStr & "Reducepercent=" & TxtReducepercent.Value & ","
            mSqlStr = mSqlStr & "Totalreduce=" & TxtTotalreduce.Value & ","
            mSqlStr = mSqlStr & "Totalall=" & TxtTotalall.Value & ","
            mSqlStr = mSqlStr & "Totaltrade=" & TxtTotaltrade.Value & ","
            mSqlStr = mSqlStr & "Totaltax=" & TxtTotaltax.Value & ","
            mSqlStr = mSqlStr & "Comments='" & Replace(TxtComments.Text, "'", "''") & "',"
            mSqlStr = mSqlStr & "Usercode='" & myUserCode & "' "
            mSqlStr = mSqlStr & "Where Docno='" & Replace(TxtDocno.Text, "'", "''") & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            mSqlStr = "Delete From Podetail "
            mSqlStr = mSqlStr & "Where Docno='" & Replace(TxtDocno.Text, "'", "''") & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            mSqlStr = "Delete From Porefer "
            mSqlStr = mSqlStr & "Where Docno='" & Replace(TxtDocno.Text, "'", "''") & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            For I = 0 To dsPorefer.Tables("Porefer").Rows.Count - 1
                mSqlStr = "Update Opendetail Set Openstatus='WT' Where "
                mSqlStr = mSqlStr & "Docno='" & Replace(dsPorefer.Tables("Porefer").Rows(I).Item("Opendoc") & "", "'", "''") & "' And "
                mSqlStr = mSqlStr & "Item=" & dsPorefer.Tables("Porefer").Rows(I).Item("Openitem") & " And "
                mSqlStr = mSqlStr & "Stcode='" & Replace(dsPorefer.Tables("Porefer").Rows(I).Item("Openstcode") & "", "'", "''") & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlStr
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            Next
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                If (GridView.GetFocusedRowCellValue("Stcode") & "").Length > 0 Then
                    mSqlStr = "Insert Into Podetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,"
                    mSqlStr = mSqlStr & "Channel,Cuttype,Costtype,SNtype,SN,Quan,Addquan,Cost,Sumcost ,Reduceitempercent,Reduceitem,Amount)"
                    mSqlStr = mSqlStr & " Values ('" & Replace(TxtDocno.Text, "'", "''") & "',"
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Item") & ","
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Stcode") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Stdes") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Stitem") & ","
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Stcount") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Locationmain") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Stcut") & ","
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Layer") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Box") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Channel") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Cuttype") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("Costtype") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("SNtype") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "'" & Replace(GridView.GetFocusedRowCellValue("SN") & "", "'", "''") & "',"
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Quan") & ","
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Addquan") & ","
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Cost") & ","
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Sumcost") & ","
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Reduceitempercent") & ","
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Reduceitem") & ","
                    mSqlStr = mSqlStr & "" & GridView.GetFocusedRowCellValue("Amount") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSqlStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            If dsPorefer.Tables("Porefer").Rows.Count > 0 Then
                For I = 0 To dsPorefer.Tables("Porefer").Rows.Count - 1
                    If dsPorefer.Tables("Porefer").Rows(I).Item("PoItem") < 9000 Then
                        mSqlStr = "Insert Into Porefer(Docno,Poitem,Opendoc,Jobno,Openstcode,Openquan,Openitem) "
                        mSqlStr = mSqlStr & " Values ('" & Replace(TxtDocno.Text, "'", "''") & "',"
                        mSqlStr = mSqlStr & "" & dsPorefer.Tables("Porefer").Rows(I).Item("PoItem") & ","
                        mSqlStr = mSqlStr & "'" & Replace(dsPorefer.Tables("Porefer").Rows(I).Item("Opendoc") & "", "'", "''") & "',"
                        mSqlStr = mSqlStr & "'" & Replace(dsPorefer.Tables("Porefer").Rows(I).Item("Jobno") & "", "'", "''") & "',"
                        mSqlStr = mSqlStr & "'" & Replace(dsPorefer.Tables("Porefer").Rows(I).Item("Openstcode") & "", "'", "''") & "',"
                        mSqlStr = mSqlStr & "" & dsPorefer.Tables("Porefer").Rows(I).Item("Openquan") & ","
                        mSqlStr = mSqlStr & "" & dsPorefer.Tables("Porefer").Rows(I).Item("Openitem") & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlStr
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        mSqlStr = "Update Opendetail Set Openstatus='PO' Where "
                        mSqlStr = mSqlStr & "Docno='" & Replace(dsPorefer.Tables("Porefer").Rows(I).Item("Opendoc") & "", "'", "''") & "' And "
                        mSqlStr = mSqlStr & "Item=" & dsPorefer.Tables("Porefer").Rows(I).Item("Openitem") & " And "
                        mSqlStr = mSqlStr & "Stcode='" & Replace(dsPorefer.Tables("Porefer").Rows(I).Item("Openstcode") & "", "'", "''") & "'"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlStr
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                Next
            End If
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()

            GridView.MoveFirst()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch

            End Try

        Finally
            Text = SetMode(mFormtext, "Add")
            myConn.Close()

        End Try
    End Sub

End Class
