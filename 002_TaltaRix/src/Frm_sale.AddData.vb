' Saves a sale from the form in one database transaction. It checks the header and the grid rows,
' can take the next sale and tax document numbers from the Docno table, then writes one Salehead
' row, one Saledetail row per filled grid line, the Salepay rows for sale type 1, and a log entry
' before committing. myDatabasetype chooses OleDb, SqlClient or MySQL objects, which are kept in
' the shared myConn, myCmd and myTr fields that every statement uses. SqlParam binds each value as
' a parameter on myCmd and returns its placeholder, so the Parameters collection is cleared before
' each statement's text is built. An exception shows the error and attempts a rollback, and the
' Finally block closes the connection.
Imports MySql.Data.MySqlClient
Imports System.data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region "Transaction"
    ''' <summary>
    ''' Runs the checks in order and leaves without saving at the first one that fails, and a
    ''' connection is opened only after the user confirms. The item rows are validated inside the
    ''' transaction but before any write, so an early exit there leaves nothing to commit.
    ''' </summary>
    Private Sub AddData()
        'Save แบบหลายฟิลด์

        Dim I As Integer
        ' An mCanadd of "N" blocks saving without any message.
        If mCanadd = "N" Then Exit Sub

        If GridView.RowCount = 0 Then Exit Sub

        If CheckDupSN() = True Then Exit Sub ' เช็คว่ารายการขาย serial number ซ้ำกัน

        ' The sale type is the first character of the combo text. For type 1 the Paymoney total of
        ' the payment grid must equal the document total exactly, so 1,070.00 due against 1,000.00
        ' paid stops the save.
        If Mid(ComboSaletype.Text, 1, 1) = "1" Then
            Dim mSumpay As Decimal = 0
            ' Refreshes the footer summary so SummaryValue includes rows that were just edited.
            GridViewSalepay.UpdateTotalSummary()
            mSumpay = Paymoney.SummaryItem.SummaryValue
            If TxtTotalall.Value <> mSumpay Then
                MessageBox.Show(mChkSalepay, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If


        ' Both document numbers must be filled in even when they will be regenerated from Docno
        ' later, because these checks run before the numbering.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If TxtTaxdoc.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Type 2 sales need a customer code, and that type is also stored as Salestatus 2 further
        ' down.
        If Mid(ComboSaletype.Text, 1, 1) = "2" Then
            If TxtArcode.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        'msgbox ยืนยันการจัดเก็บข้อมูลนี้หรือไม่
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then

            Exit Sub
        End If

        'ประกาศ connection
        Select Case myDatabasetype
            ' Each database type gets the matching provider's connection and command. They are
            ' kept in shared fields because SqlParam and the log routines work on myCmd and
            ' myConn. A myDatabasetype outside 0 to 2 leaves the fields as they were.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select

        Dim M_Str As String = ""
        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' The ReadCommitted transaction wraps every read and write below, including the Docno
            ' counter updates, so they are committed or rolled back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Dim Blnfound As Boolean = False

            ' The result of this search on the Stcode column decides whether the sale may go on.
            ' When it is False the message is shown and the method leaves before any write.
            Blnfound = GridView.LocateByDisplayText(0, Stcode, "")

            GridView.MoveFirst()
            If Blnfound = False Then

                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Exit Sub
            End If

            GridView.MoveFirst()

            For I = 0 To GridView.RowCount - 1

                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then

                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then ' ไม่ใช้คิดเป็นค่าใช้จ่าย
                        If GridView.GetFocusedRowCellValue("Locationmain").Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If

                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").Length = 0 Then
                                MessageBox.Show(mChkSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                        End If

                    End If

                End If
                GridView.MoveNext()

            Next
            ' With both run-document flags set, the sale number comes from Docno. A Saledocrun of
            ' 41 gives TxtDocno as Saledocref followed by RunDigit(42), and the counter is written
            ' back as 42. The reader is closed before the Update runs on the same command and
            ' connection.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    M_Str = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = M_Str
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    ' Read is called before HasRows is checked. When Docno has no rows nothing
                    ' changes and TxtDocno keeps the typed value.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtDocno.Text = mySqldr.Item("Saledocref") & RunDigit(mySqldr.Item("Saledocrun") + 1)
                        Dim Xrun As Integer
                        Xrun = mySqldr.Item("Saledocrun")
                        Xrun = Xrun + 1
                        mySqldr.Close()

                        M_Str = "Update Docno Set Saledocrun=" & Xrun & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = M_Str
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()

                End If
            End If

           
            'เช็คเลขที่เอกสารซ้ำกันก่อนทำการบันทึก
            DirectCast(myCmd, IDbCommand).Parameters.Clear()
            ' This check runs after numbering, so it tests the number that will actually be saved.
            ' If that number already exists in Salehead the method leaves before Commit, and the
            ' counter increment above is never committed.
            M_Str = "Select * From Salehead Where Docno=" & SqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = M_Str
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                'msgbox ข้อมูลเลขที่เอกสารนี้มีอยู่แล้ว
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            DirectCast(myCmd, IDbCommand).Parameters.Clear()

            ' Tax document numbering follows the same pattern. Tax type 3 draws from the
            ' Tempdocref/Tempdocrun pair and any other tax type from Taxdocref/Taxdocrun.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    M_Str = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = M_Str
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                            TxtTaxdoc.Text = mySqldr.Item("Tempdocref") & RunDigit(mySqldr.Item("Tempdocrun") + 1)
                            Dim Xrun As Integer
                            Xrun = mySqldr.Item("Tempdocrun")
                            Xrun = Xrun + 1
                            mySqldr.Close()


                            M_Str = "Update Docno Set Tempdocrun=" & Xrun & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = M_Str
                                .Connection = myConn
                                .Transaction = myTr
                                mySqldr = .ExecuteReader
                            End With
                        Else
                            TxtTaxdoc.Text = mySqldr.Item("Taxdocref") & RunDigit(mySqldr.Item("Taxdocrun") + 1)
                            Dim Xrun As Integer
                            Xrun = mySqldr.Item("Taxdocrun")
                            Xrun = Xrun + 1
                            mySqldr.Close()


                            M_Str = "Update Docno Set Taxdocrun=" & Xrun & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = M_Str
                                .Connection = myConn
                                .Transaction = myTr
                                mySqldr = .ExecuteReader
                            End With
                        End If

                    End If
                    ' Closes the reader left by the counter update, or the Docno reader when the
                    ' table had no rows.
                    mySqldr.Close()

                End If
            End If

            ' The totals for cost, price and item discounts come from the grid footer summaries
            ' rather than from text boxes, so the summaries are refreshed first.
            GridView.UpdateTotalSummary()
            Dim myCost As Decimal = Sumcost.SummaryItem.SummaryValue
            Dim mySumprice As Decimal = Sumprice.SummaryItem.SummaryValue
            Dim myReduceitem As Decimal = Reduceitem.SummaryItem.SummaryValue

            'Sale head
            DirectCast(myCmd, IDbCommand).Parameters.Clear()
            ' Each SqlParam call adds the next parameter, so the order of values here must match
            ' the column list. After the Clear above, the first value becomes @p0, or the first ?
            ' for OleDb.
            M_Str = "Insert Into Salehead(Docno,Days,Times,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,Arfax,Artaxid,Arbranchcode,"
            M_Str = M_Str & "Arpricetype,Saletype,Dateline,Sendday,Taxtype,Taxdoc,Taxrate,Totalprice,Totalreduceitem, "
            M_Str = M_Str & "Totalamount,Reducepercent, Totalreduce,Totalall,Totalcost,Totaltrade,Totaltax,Comments, "
            M_Str = M_Str & "Salecode,Salename,Salestatus,Usercode,Recvmoney,Changemoney,MachineNo,Timecode)"
            M_Str = M_Str & " Values (" & SqlParam(TxtDocno.Text) & ","
            M_Str = M_Str & SqlParam(CheckDate(TxtDays.DateTime)) & ","
            M_Str = M_Str & SqlParam(TxtTimes.Text) & ","
            M_Str = M_Str & SqlParam(TxtArcode.Text) & ","
            M_Str = M_Str & SqlParam(TxtArtitle.Text) & ","
            M_Str = M_Str & SqlParam(TxtArname.Text) & ","
            M_Str = M_Str & SqlParam(TxtAraddr1.Text) & ","
            M_Str = M_Str & SqlParam(TxtAraddr2.Text) & ","
            M_Str = M_Str & SqlParam(TxtArtel.Text) & ","
            M_Str = M_Str & SqlParam(TxtArfax.Text) & ","
            M_Str = M_Str & SqlParam(TxtArtaxid.Text) & ","
            M_Str = M_Str & SqlParam(TxtArbranchcode.Text) & ","
            M_Str = M_Str & SqlParam(Mid(ComboArpricetype.Text, 1, 1)) & ","
            M_Str = M_Str & SqlParam(Mid(ComboSaletype.Text, 1, 1)) & ","
            M_Str = M_Str & SqlParam(CheckDate(TxtDateline.DateTime)) & ","
            M_Str = M_Str & SqlParam(CheckDate(TxtSendday.DateTime)) & ","
            M_Str = M_Str & SqlParam(Mid(ComboTaxtype.Text, 1, 1)) & ","
            M_Str = M_Str & SqlParam(TxtTaxdoc.Text) & ","
            M_Str = M_Str & SqlParam(TxtTaxrate.Value) & ","
            M_Str = M_Str & SqlParam(mySumprice) & ","
            M_Str = M_Str & SqlParam(myReduceitem) & ","
            M_Str = M_Str & SqlParam(TxtTotalamount.Value) & ","
            M_Str = M_Str & SqlParam(TxtReducepercent.Value) & ","
            M_Str = M_Str & SqlParam(TxtTotalreduce.Value) & ","
            M_Str = M_Str & SqlParam(TxtTotalall.Value) & ","
            M_Str = M_Str & SqlParam(myCost) & ","
            M_Str = M_Str & SqlParam(TxtTotaltrade.Value) & ","
            M_Str = M_Str & SqlParam(TxtTotaltax.Value) & ","
            M_Str = M_Str & SqlParam(TxtComments.Text) & ","
            M_Str = M_Str & SqlParam(TxtSalecode.Text) & ","
            M_Str = M_Str & SqlParam(TxtSalename.Text) & ","
            ' Salestatus is '2' only for sale type 2 and '1' for every other type.
            If Mid(ComboSaletype.Text, 1, 1) <> "2" Then
                M_Str = M_Str & "'1',"
            Else
                M_Str = M_Str & "'2',"
            End If

            M_Str = M_Str & SqlParam("" & myUserCode) & ","
            ' Received money and change are written as literal zeros rather than parameters. No
            ' parameter is created for them, so the numbering of the later values is unaffected.
            M_Str = M_Str & "" & 0 & ","
            M_Str = M_Str & "" & 0 & ","
            M_Str = M_Str & SqlParam("" & myMachineNo) & ","
            M_Str = M_Str & SqlParam("" & myTimecode) & ")"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = M_Str
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            DirectCast(myCmd, IDbCommand).Parameters.Clear()

            'Sale detail
            GridView.MoveFirst()

            ' Item is I + 1, the grid position, so a blank-Stcode row leaves a gap: with rows 0 to
            ' 2 and row 1 blank, items 1 and 3 are written. Cutstock is called only for rows whose
            ' Stcode is not "-".
            For I = 0 To GridView.RowCount - 1


                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then

                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then Cutstock() ' ไม่ใช้คิดเป็นค่าใช้จ่าย

                    ' Clearing again after Cutstock drops any parameters left on the shared
                    ' command, so this insert's placeholders start from @p0.
                    DirectCast(myCmd, IDbCommand).Parameters.Clear()
                    M_Str = "Insert Into Saledetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Layer,Box,Channel,Stcut,Cuttype,Costtype,"
                    M_Str = M_Str & "SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Reduceitempercent,Reduceitem,Amount,Sttype )"
                    M_Str = M_Str & " Values (" & SqlParam(TxtDocno.Text) & ","
                    M_Str = M_Str & SqlParam(I + 1) & ","
                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("Stcode")) & ","
                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("Stdes")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("Stcount")) & ","
                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("Locationmain")) & ","
                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("Layer")) & ","
                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("Box")) & ","
                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("Channel")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Stcut")) & ","

                    ' Cuttype, Costtype and SNtype are stored as their first character only.
                    M_Str = M_Str & SqlParam(Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1)) & ","
                    M_Str = M_Str & SqlParam(Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1)) & ","
                    M_Str = M_Str & SqlParam(Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1)) & ","

                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("SN")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Price")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Reduceitempercent")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Reduceitem")) & ","
                    M_Str = M_Str & SqlParam(GridView.GetFocusedRowCellValue("Amount")) & ","
                    M_Str = M_Str & SqlParam("" & GridView.GetFocusedRowCellValue("Sttype")) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = M_Str
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                    DirectCast(myCmd, IDbCommand).Parameters.Clear()
                End If
                GridView.MoveNext()

            Next
            GridView.MoveFirst()

            ' Payments are stored only for sale type 1, the same type whose payment total was
            ' checked against the document total. Rows with Paymoney 0 are skipped, and Item is
            ' taken from the payment grid, not from the loop counter.
            If Mid(ComboSaletype.Text, 1, 1) = "1" Then

                'บันทึกเก็บเงินของเอกสาร
                GridViewSalepay.MoveFirst()
                For I = 0 To GridViewSalepay.RowCount - 1
                    If GridViewSalepay.GetFocusedRowCellValue("Paymoney") <> 0 Then
                        DirectCast(myCmd, IDbCommand).Parameters.Clear()
                        M_Str = "Insert Into Salepay(Docno,Item,Paytype,Part,Accnumber,"
                        M_Str = M_Str & "Accdays,Paymoney)"
                        M_Str = M_Str & " Values (" & SqlParam(TxtDocno.Text) & ","
                        M_Str = M_Str & SqlParam(GridViewSalepay.GetFocusedRowCellValue("Item")) & ","
                        M_Str = M_Str & SqlParam(Mid(GridViewSalepay.GetFocusedRowCellValue("Paytype"), 1, 1)) & ","
                        M_Str = M_Str & SqlParam("" & GridViewSalepay.GetFocusedRowCellValue("Part")) & ","
                        M_Str = M_Str & SqlParam("" & GridViewSalepay.GetFocusedRowCellValue("Accnumber")) & ","
                        M_Str = M_Str & SqlParam("" & GridViewSalepay.GetFocusedRowCellValue("Accdays")) & ","
                        M_Str = M_Str & SqlParam(GridViewSalepay.GetFocusedRowCellValue("Paymoney")) & ")"

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = M_Str
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        DirectCast(myCmd, IDbCommand).Parameters.Clear()
                    End If
                    GridViewSalepay.MoveNext()
                Next
            End If

            ' The log routine for the active database receives the open transaction, so the log
            ' entry is committed or rolled back with the sale.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtSalecode.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtSalecode.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtSalecode.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Commit runs only after every insert and the log have succeeded. Afterwards the form
            ' is cleared only when myClearText is "Y".
            myTr.Commit()
            myConn.Close()

            If myClearText = "Y" Then ClearText()

        Catch ex As Exception

            ' The rollback has its own Try so that a failing rollback does not raise a second
            ' error after the original one has been shown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try

                myTr.Rollback()
            Catch
            End Try
        Finally

            ' Runs on every path out of the Try, including the early Exit Sub calls made after the
            ' connection was opened.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Function SqlParam(ByVal Value As Object) As String
        Dim Cmd As IDbCommand = DirectCast(myCmd, IDbCommand)
        Dim Prm As IDbDataParameter = Cmd.CreateParameter()
        Prm.ParameterName = "@p" & Cmd.Parameters.Count
        Prm.Value = Value
        Cmd.Parameters.Add(Prm)
        If myDatabasetype = 0 Then Return "?"
        Return Prm.ParameterName
    End Function
#End Region

End Class
