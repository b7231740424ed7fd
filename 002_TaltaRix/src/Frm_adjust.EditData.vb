Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Partial Public Class Frm_adjust

    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub

        If GridView.RowCount = 0 Then Exit Sub
        If Trim(Me.TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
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
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myCmd.Parameters.Clear()
            mySql = "Select * From Adjusthead  Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub

            End If
            mySqldr.Close()
            ReCalcQuan()
            Cutstock()
            myCmd.Parameters.Clear()
            mySql = "Update Adjusthead Set "
            mySql = mySql & "Days=" & AddParam(Convert.ToString(CheckDate(TxtDays.DateTime))) & ","
            mySql = mySql & "Times=" & AddParam(TxtTimes.Text) & ","
            mySql = mySql & "Keeptype=" & AddParam(Microsoft.VisualBasic.Mid(ComboKeeptype.Text, 1, 1)) & ","
            mySql = mySql & "Personcode=" & AddParam(TxtPersoncode.Text) & ","
            mySql = mySql & "Personname=" & AddParam(TxtPersonname.Text) & ","
            mySql = mySql & "Carcode=" & AddParam(TxtCarcode.Text) & ","
            mySql = mySql & "Carregno=" & AddParam(TxtCarregno.Text) & ","
            mySql = mySql & "Totalcost=" & TxtTotalcost.Value & ","
            mySql = mySql & "Comments=" & AddParam(TxtComments.Text) & " "
            mySql = mySql & "Where Docno=" & AddParam(TxtDocno.Text) & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()
            mySql = "Delete From Adjustdetail "
            mySql = mySql & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridView.MoveFirst()
            Dim i As Integer
            Dim mSumAdd, mOutBillquan As Decimal
            For i = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Quan") > 0 Then
                    mOutBillquan = 0
                    mSumAdd = 0
                    '---หายอดสั่งซื้อ

                    myCmd.Parameters.Clear()
                    mySql = "Select * From  Opendetail Where  Stcode=" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcode"))) & " "
                    mySql = mySql & " And Docno=" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Refdoc"))) & " "
                    mySql = mySql & " AND Item=" & AddParam(GridView.GetFocusedRowCellValue("RefID")) & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mOutBillquan = mySqldr.Item("Cutquan")
                    End If
                    mySqldr.Close()

                    '---เช็ครวมยอดคืน-----
                    myCmd.Parameters.Clear()
                    mySql = "Select Sum(Addquan) As Addquans  From View_adjust  Where  Stcode=" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcode"))) & " "
                    mySql = mySql & " And Docno=" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Refdoc"))) & " "
                    mySql = mySql & " AND Item=" & AddParam(GridView.GetFocusedRowCellValue("RefID")) & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If IsDBNull(mySqldr.Item("Addquans")) = False Then
                            mSumAdd = mySqldr.Item("Addquans")
                        Else
                            mSumAdd = 0
                        End If
                    End If

                    mySqldr.Close()


                    If mOutBillquan < (mSumAdd + GridView.GetFocusedRowCellValue("Addquan")) Then
                        MessageBox.Show(mChkReturn, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    CalcQuan()
                    AddStock()
                    myCmd.Parameters.Clear()
                    mySql = "Insert Into Adjustdetail(Docno,Item,Refdoc,RefID,Causecode,JobNo,Stcode,Stdes,Stitem,"
                    mySql = mySql & "Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,SNtype,SN,"
                    mySql = mySql & " Quan,Addquan,Cost,Price,Sumcost,Sumprice )"
                    mySql = mySql & " Values (" & AddParam(TxtDocno.Text) & ","
                    mySql = mySql & "'" & i + 1 & "',"
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Refdoc"))) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("RefID")) & ","
                    mySql = mySql & "" & AddParam(Mid(Convert.ToString(GridView.GetFocusedRowCellValue("Causecode")), 1, 2)) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("JobNo"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcode"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stdes"))) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcount"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Locationmain"))) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Layer"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Box"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Channel"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Cuttype"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Costtype"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("SNtype"))) & ","
                    mySql = mySql & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("SN"))) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("Addquan")) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("Price")) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    mySql = mySql & "" & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next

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
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub
End Class
