Imports System.Data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form
    Private Sub AddData()
        Dim i As Integer
        Dim strSql As String
        Dim mySqlDr1 As OleDbDataReader
        Dim mySqlTr As OleDbTransaction
        Dim mySqlDr3 As SqlDataReader
        Dim mySqlTr3 As SqlTransaction
        Dim mySqlDr4 As MySqlDataReader
        Dim mySqlTr4 As MySqlTransaction
        Dim dSumcost As Decimal
        Dim dReduceitem As Decimal
        Dim myrow As Integer
        Dim Docrun As Integer


        If mCanadd = "N" Then Exit Sub
        If GridView.RowCount = 0 Then Exit Sub

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Exit Sub
        End If

        Select Case MessageBox.Show(mAddMsg, "Message", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
            Case Windows.Forms.DialogResult.No
                Exit Sub
        End Select
        Select Case myDatabasetype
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
        strSql = ""
        Try
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            strSql = "Select * From Pohead " & _
                     " Where Docno='" & Replace(TxtDocno.Text, "'", "''") & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                mySqlDr = .ExecuteReader
            End With
            mySqlDr.Read()
            If mySqlDr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                mySqlDr.Close()
                Exit Sub
            End If
            mySqlDr.Close()
            ''เพิ่มเลขอัตโนมัติ' 
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    strSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqlDr = .ExecuteReader
                    End With
                    mySqlDr.Read()
                    If mySqlDr.HasRows = True Then
                        TxtDocno.Text = mySqlDr.Item("Podocref") & RunDigit(mySqlDr.Item("Podocrun") + 1)
                        Docrun = mySqlDr.Item("Podocrun")
                        Docrun = Docrun + 1
                        mySqlDr.Close()
                        strSql = "Update Docno Set Podocrun=" & Docrun & ""
                        'อัพเดทข้อมูลลง table
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqlDr.Close()
                End If
            End If
            ''เพิ่มเลขอัตโนมัติ
            dSumcost = Sumcost.SummaryItem.SummaryValue
            dReduceitem = Reduceitem.SummaryItem.SummaryValue
            strSql = "Insert Into Pohead(Docno,Refdoc,Days,Times,Apcode,Aptitle,Apname,Apaddr1,Apaddr2,Aptel,Apfax,"
            strSql = strSql & "Buytype,Aptaxid,Apbranchcode,Dateline,Sendday,Taxtype,Taxrate,Totalcost,TotalReduceitem,"
            strSql = strSql & "Totalamount,Reducepercent,Totalreduce,Totalall,Totaltrade,Totaltax,Comments,Usercode)"
            strSql = strSql & " Values ('" & Replace(TxtDocno.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtRefdoc.Text, "'", "''") & "',"
            strSql = strSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            strSql = strSql & "'" & Replace(TxtTimes.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtApcode.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtAptitle.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtApname.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtApaddr1.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtApaddr2.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtAptel.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtApfax.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(Mid(ComboBuytype.Text, 1, 1), "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtAptaxid.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(TxtApbranchcode.Text, "'", "''") & "',"
            strSql = strSql & "'" & CheckDate(TxtDateline.DateTime) & "',"
            strSql = strSql & "'" & CheckDate(TxtSendday.DateTime) & "',"
            strSql = strSql & "'" & Replace(Mid(ComboTaxtype.Text, 1, 1), "'", "''") & "',"
            strSql = strSql & "" & TxtTaxrate.Value & ","
            strSql = strSql & "" & dSumcost & ","
            strSql = strSql & "" & dReduceitem & ","
            strSql = strSql & "" & TxtTotalamount.Value & ","
            strSql = strSql & "" & TxtReducepercent.Value & ","
            strSql = strSql & "" & TxtTotalreduce.Value & ","
            strSql = strSql & "" & TxtTotalall.Value & ","
            strSql = strSql & "" & TxtTotaltrade.Value & ","
            strSql = strSql & "" & TxtTotaltax.Value & ","
            strSql = strSql & "'" & Replace(TxtComments.Text, "'", "''") & "',"
            strSql = strSql & "'" & Replace(myUserCode, "'", "''") & "')"
            'อัพเดทข้อมูลลง table
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If (GridView.GetFocusedRowCellValue("Stcode") & "").Length > 0 Then
                    If Not (Trim(GridView.GetFocusedRowCellValue("Stcode")) = "") Then
                        strSql = "Insert Into Podetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,"
                        strSql = strSql & "Channel,Cuttype,Costtype,SNtype,SN,Quan,Addquan,Cost,Sumcost,"
                        strSql = strSql & "Reduceitempercent,Reduceitem,Amount)"
                        strSql = strSql & " Values ('" & Replace(TxtDocno.Text, "'", "''") & "',"
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Item") & ","
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Stcode") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Stdes") & "", "'", "''") & "',"
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Stitem") & ","
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Stcount") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Locationmain") & "", "'", "''") & "',"
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Stcut") & ","
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Layer") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Box") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Channel") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Cuttype") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("Costtype") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("SNtype") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(GridView.GetFocusedRowCellValue("SN") & "", "'", "''") & "',"
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Quan") & ","
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Addquan") & ","
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Cost") & ","
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Sumcost") & ","
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Reduceitempercent") & ","
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Reduceitem") & ","
                        strSql = strSql & "" & GridView.GetFocusedRowCellValue("Amount") & ")"
                        'อัพเดทข้อมูลลง table

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                    End If
                End If
                GridView.MoveNext()
            Next
            If dsPorefer.Tables("Porefer").Rows.Count > 0 Then
                For myrow = 0 To dsPorefer.Tables("Porefer").Rows.Count - 1
                    If dsPorefer.Tables("Porefer").Rows(myrow)("PoItem") < 9000 Then
                        strSql = "Insert Into Porefer(Docno,Poitem,Opendoc,Jobno,Openstcode,Openquan,Openitem) "
                        strSql = strSql & " Values ('" & Replace(TxtDocno.Text, "'", "''") & "',"
                        strSql = strSql & "" & dsPorefer.Tables("Porefer").Rows(myrow)("PoItem") & ","
                        strSql = strSql & "'" & Replace(dsPorefer.Tables("Porefer").Rows(myrow)("Opendoc") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(dsPorefer.Tables("Porefer").Rows(myrow)("Jobno") & "", "'", "''") & "',"
                        strSql = strSql & "'" & Replace(dsPorefer.Tables("Porefer").Rows(myrow)("Openstcode") & "", "'", "''") & "',"
                        strSql = strSql & "" & dsPorefer.Tables("Porefer").Rows(myrow)("Openquan") & ","
                        strSql = strSql & "" & dsPorefer.Tables("Porefer").Rows(myrow)("Openitem") & ")"

                        'อัพเดทข้อมูลลง table
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        strSql = "Update Opendetail Set Openstatus='PO' Where "
                        strSql = strSql & "Docno='" & Replace(dsPorefer.Tables("Porefer").Rows(myrow)("Opendoc") & "", "'", "''") & "' And "
                        strSql = strSql & "Item=" & dsPorefer.Tables("Porefer").Rows(myrow)("Openitem") & " And "
                        strSql = strSql & "Stcode='" & Replace(dsPorefer.Tables("Porefer").Rows(myrow)("Openstcode") & "", "'", "''") & "'"
                        'อัพเดทข้อมูลลง table
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                Next
            End If

            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select


            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()

            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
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
