Option Strict Off
Option Explicit On
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.Components
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTab
Imports System.Management
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        Dim i, j, X, G As Integer
        Dim SqlC As String
        Dim Sqldr As OleDb.OleDbDataReader
        Dim SqlTr As OleDb.OleDbTransaction
        Dim SqldrSvr As SqlClient.SqlDataReader
        Dim SqlTrSvr As SqlClient.SqlTransaction
        Dim SqldrMySql As MySql.Data.MySqlClient.MySqlDataReader
        Dim SqlTrMySql As MySql.Data.MySqlClient.MySqlTransaction
        Dim chkpass As Boolean
        Dim VRecvquan, VOpenquan, VTotalcost, VTotalReduceitem As Decimal
        Dim VCurrentrun As Integer
        Dim VSNtype As String
        Dim dr As DataRow
        Dim dt As DataTable
        If mCanadd = "N" Then
            Exit Sub
        End If
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        'เพื่อเปิดการเชื่อมต่อใหม่
        Select Case myDatabasetype
            Case Is = 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                myDbType = New OleDb.OleDbType
            Case Is = 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case Is = 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
                myDbType = New MySql.Data.MySqlClient.MySqlDbType
        End Select
        SqlC = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'Check Description Exist
            chkpass = False
            chkpass = GridView.LocateByDisplayText(0, Stcode, "")
            GridView.MoveFirst()
            If chkpass = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").ToString.Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").ToString.Length = 0 Then
                                MessageBox.Show(mChkSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next i
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                    If GridView.GetFocusedRowCellValue("Quan") > 1 Then
                        MessageBox.Show(mChkSNQuan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If
                GridView.MoveNext()
            Next i
            GridView.MoveFirst()
            'Check Series
            CheckSeries()
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    SqlC = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlC
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtDocno.Text = mySqldr("Recvdocref") & RunDigit(mySqldr("Recvdocrun") + 1)
                        VCurrentrun = mySqldr("Recvdocrun")
                        VCurrentrun = VCurrentrun + 1
                        mySqldr.Close()
                        SqlC = "Update Docno Set Recvdocrun=" & VCurrentrun & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SqlC
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If
            SqlC = "Select * From Recvhead " _
            & " Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlC
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
            Else
                mySqldr.Close()
                VTotalcost = Sumcost.SummaryItem.SummaryValue
                VTotalReduceitem = Reduceitem.SummaryItem.SummaryValue
                SqlC = "Insert Into Recvhead(Docno,Refdoc,Podoc,Days,Times,Apcode,Aptitle,Apname,Apaddr1,Apaddr2,Aptel,Apfax," _
                & "Buytype,Aptaxid,Apbranchcode,Dateline,Taxtype,Taxdoc,Taxrate,Totalcost,TotalReduceitem,Totalamount,Reducepercent,Totalreduce," _
                & "Totalall,Totaltrade,Totaltax,Comments,Buystatus,Usercode)" _
                & " Values ('" & SqlText(TxtDocno.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtRefdoc.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtPodoc.Text) & "',"
                SqlC = SqlC & "'" & CheckDate(TxtDays.DateTime) & "',"
                SqlC = SqlC & "'" & SqlText(TxtTimes.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtApcode.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtAptitle.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtApname.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtApaddr1.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtApaddr2.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtAptel.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtApfax.Text) & "',"
                SqlC = SqlC & "'" & Mid(ComboBuytype.Text, 1, 1) & "',"
                SqlC = SqlC & "'" & SqlText(TxtAptaxid.Text) & "',"
                SqlC = SqlC & "'" & SqlText(TxtApbranchcode.Text) & "',"
                SqlC = SqlC & "'" & CheckDate(TxtDateline.DateTime) & "',"
                SqlC = SqlC & "'" & Mid(ComboTaxtype.Text, 1, 1) & "',"
                SqlC = SqlC & "'" & SqlText(TxtTaxdoc.Text) & "',"
                SqlC = SqlC & "" & TxtTaxrate.Value & ","
                SqlC = SqlC & "" & VTotalcost & ","
                SqlC = SqlC & "" & VTotalReduceitem & ","
                SqlC = SqlC & "" & TxtTotalamount.Value & ","
                SqlC = SqlC & "" & TxtReducepercent.Value & ","
                SqlC = SqlC & "" & TxtTotalreduce.Value & ","
                SqlC = SqlC & "" & TxtTotalall.Value & ","
                SqlC = SqlC & "" & TxtTotaltrade.Value & ","
                SqlC = SqlC & "" & TxtTotaltax.Value & ","
                SqlC = SqlC & "'" & SqlText(TxtComments.Text) & "',"
                SqlC = SqlC & "'" & Mid(ComboBuystatus.Text, 1, 1) & "',"
                SqlC = SqlC & "'" & myUserCode & "')"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlC
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                GridView.MoveFirst()
                For i = 0 To GridView.RowCount - 1
                    VSNtype = GridView.GetFocusedRowCellValue("SNtype")
                    If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                        If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                            AddStock()
                        End If
                        SqlC = "Insert Into Recvdetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Layer,Box,Channel,Stcut,Cuttype,Costtype," _
                        & "SNtype,SN,Quan,Addquan,Cost,Sumcost,Reduceitempercent,Reduceitem,Amount )" _
                        & " Values ('" & SqlText(TxtDocno.Text) & "',"
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Item") & ","
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("Stcode")) & "',"
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("Stdes")) & "',"
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Stitem") & ","
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("Stcount")) & "',"
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("Locationmain")) & "',"
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("Layer")) & "',"
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("Box")) & "',"
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("Channel")) & "',"
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Stcut") & ","
                        SqlC = SqlC & "'" & Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1) & "',"
                        SqlC = SqlC & "'" & Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1) & "',"
                        SqlC = SqlC & "'" & Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1) & "',"
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("SN")) & "',"
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Quan") & ","
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Addquan") & ","
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Cost") & ","
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Sumcost") & ","
                        SqlC = SqlC & "'" & SqlText(GridView.GetFocusedRowCellValue("Reduceitempercent")) & "',"
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Reduceitem") & ","
                        SqlC = SqlC & "" & GridView.GetFocusedRowCellValue("Amount") & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SqlC
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    'Update Remainstatus
                    dt = dsRecvrefer.Tables("Recvrefer")
                    VRecvquan = GridView.GetFocusedRowCellValue("Addquan")
                    VOpenquan = 0
                    For j = 0 To dsRecvrefer.Tables("Recvrefer").Rows.Count - 1

                        If dsRecvrefer.Tables("Recvrefer").Rows(j).Item("RecvItem") = GridView.GetFocusedRowCellValue("Item") Then
                            If dsRecvrefer.Tables("Recvrefer").Rows(j).Item("Openstcode") = GridView.GetFocusedRowCellValue("Stcode") Then
                                VOpenquan = dsRecvrefer.Tables("Recvrefer").Rows(j).Item("Openquan")

                                dr = dt.Rows(j)
                                dr.BeginEdit()
                                If (VRecvquan > VOpenquan) Or (VRecvquan = VOpenquan) Then
                                    dr("Recvquan") = VOpenquan
                                    dr("Remainstatus") = "0"
                                Else
                                    dr("Recvquan") = VRecvquan
                                    dr("Remainstatus") = "1"
                                End If
                                dr.EndEdit()
                                VRecvquan = VRecvquan - CDec(dr("Recvquan"))
                            End If
                        End If
                    Next j
                    GridView.MoveNext()
                Next i
                'Save RecvPay
                GridViewRecvpay.MoveFirst()
                For i = 0 To GridViewRecvpay.RowCount - 1
                    If GridViewRecvpay.GetFocusedRowCellValue("Paymoney") <> 0 Then
                        SqlC = "Insert Into Recvpay(Docno,Item,Paytype,Part,Accnumber," _
                        & "Accdays,Paymoney)" _
                        & " Values ('" & SqlText(TxtDocno.Text) & "',"
                        SqlC = SqlC & "" & GridViewRecvpay.GetFocusedRowCellValue("Item") & ","
                        SqlC = SqlC & "'" & Mid(GridViewRecvpay.GetFocusedRowCellValue("Paytype"), 1, 1) & "',"
                        SqlC = SqlC & "'" & SqlText(GridViewRecvpay.GetFocusedRowCellValue("Part")) & "',"
                        SqlC = SqlC & "'" & SqlText(GridViewRecvpay.GetFocusedRowCellValue("Accnumber")) & "',"
                        SqlC = SqlC & "'" & SqlText(GridViewRecvpay.GetFocusedRowCellValue("Accdays")) & "',"
                        SqlC = SqlC & "" & GridViewRecvpay.GetFocusedRowCellValue("Paymoney") & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SqlC
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    GridViewRecvpay.MoveNext()
                Next i

                'Save Reference
                If dsRecvrefer.Tables("Recvrefer").Rows.Count > 0 Then
                    For i = 0 To dsRecvrefer.Tables("Recvrefer").Rows.Count - 1
                        If dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Recvitem") < 9000 Then
                            SqlC = "Insert Into Recvrefer(Docno,Recvitem,Podoc,Poitem,Opendoc,Jobno,Openitem,Openstcode,Openquan,Recvquan,Remainstatus) "
                            SqlC = SqlC & " Values ('" & SqlText(TxtDocno.Text) & "',"
                            SqlC = SqlC & "" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("RecvItem") & ","
                            SqlC = SqlC & "'" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Podoc") & "',"
                            SqlC = SqlC & "" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Poitem") & ","
                            SqlC = SqlC & "'" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Opendoc") & "',"
                            SqlC = SqlC & "'" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Jobno") & "',"
                            SqlC = SqlC & "" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Openitem") & ","
                            SqlC = SqlC & "'" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Openstcode") & "',"
                            SqlC = SqlC & "" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Openquan") & ","
                            SqlC = SqlC & "" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Recvquan") & ","
                            SqlC = SqlC & "'" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Remainstatus") & "')"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = SqlC
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                            If dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Remainstatus") = "0" Then
                                SqlC = "Update Opendetail Set Recvstatus='RE' Where "
                                SqlC = SqlC & "Docno='" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Opendoc") & "' And "
                                SqlC = SqlC & "Item=" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Openitem") & " And "
                                SqlC = SqlC & "Stcode='" & dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Openstcode") & "'"
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = SqlC
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                            End If
                        End If
                    Next i
                End If
                Select Case myDatabasetype
                    Case Is = 0
                        Call SaveLogAccess(Text, Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                    Case Is = 1
                        Call SaveLogSQLServer(Text, Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                    Case Is = 2
                        Call SaveLogMySQL(Text, Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                myConn.Close()
                GridView.MoveFirst()
                If myClearText = "Y" Then Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
