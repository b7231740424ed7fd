' Saves edits to an existing sale document. It first validates the detail grid, the payment grid
' and the required header fields, then asks the user to confirm. It then opens a connection of the
' kind selected by myDatabasetype and starts one read-committed transaction. Inside that
' transaction it checks that the document exists, rewrites the Salehead row, replaces the
' Saledetail rows and, for sale type 1, the Salepay rows, then writes a log entry and commits.
' Every statement is built by concatenation through EscapeSqlText and SqlNumber and runs on the
' shared myConn, myCmd and myTr fields. Grid rows are read through the focused row, so each loop
' starts with MoveFirst and advances with MoveNext.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Validation happens in two stages: form-level checks before any connection is opened, and
    ''' row-level checks after the transaction has begun.
    ''' </summary>
    Private Sub EditData()

        ' A value of "N" in mCanedit blocks editing entirely, with no message.
        If mCanedit = "N" Then
            Exit Sub
        End If
        ' An empty detail grid leaves nothing to save.
        If GridView.RowCount = 0 Then
            Exit Sub
        End If
        ' A True result from CheckDupSN aborts before any database work.
        If CheckDupSN() = True Then
            Exit Sub
        End If

        ' The sale type is the first character of the combo text. For type "1" the payment rows
        ' must add up exactly to TxtTotalall. For example, with a total of 1000 and payments of
        ' 600 and 300, the sum is 900, so the warning shows and nothing is saved.
        If Mid(ComboSaletype.Text, 1, 1) = "1" Then
            Dim mSumpay As Decimal
            mSumpay = 0
            ' The footer summary is refreshed first so that Paymoney reflects cells edited since
            ' the last recalculation.
            GridViewSalepay.UpdateTotalSummary()
            mSumpay = CDec(Paymoney.SummaryItem.SummaryValue)
            If TxtTotalall.Value <> mSumpay Then
                MessageBox.Show(mChkSalepay, "Message", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", _
             MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If TxtTaxdoc.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", _
             MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Type "2" sales cannot be saved without a value in TxtArcode.
        If Mid(ComboSaletype.Text, 1, 1) = "2" Then
            If TxtArcode.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", _
                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        ' Answering No stops here, before any connection is made.
        If MessageBox.Show(mEditMsg, "Message", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Provider objects are chosen by myDatabasetype: 0 is OleDb, 1 is SqlClient and 2 is
        ' MySQL. With any other value the fields keep whatever they held before.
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
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select

        Dim strSql As String = ""

        Dim i, j As Integer
        Dim mSumcost, mSumprice, mTotalreduceitem As Decimal
        Dim mSNQuan As Integer


        Try
            With myConn
                ' A connection left open from earlier is closed before its connection string is
                ' reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The header update, both deletes, all inserts and the log entry share this
            ' transaction, so they commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            strSql = "Select * From Salehead Where Docno='" & EscapeSqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            ' After a single Read, HasRows tells whether any Salehead row carries this Docno. If
            ' none does, the edit stops with mNotFoundMsg.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", _
             MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader is closed so that myCmd can run the following statements on the same
            ' connection.
            mySqldr.Close()

            Dim chk As Boolean = False

            ' The result of the locate call on the Stcode column decides whether saving continues.
            ' False shows mChkDes and stops.
            chk = GridView.LocateByDisplayText(0, Stcode, "")

            GridView.MoveFirst()

            If chk = False Then
                MessageBox.Show(mChkDes, "Message", _
                         MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub


            End If


            ' Row checks apply to each row whose Stcode is non-empty and not "-". Such a row needs
            ' Locationmain, and when SNtype is "Y" it also needs SN. Rows with "-" skip these
            ' checks and, later, Cutstock.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then

                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", _
                             MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then


                            If GridView.GetFocusedRowCellValue("SN").Length = 0 Then
                                MessageBox.Show(mChkSN, "Message", _
                                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If


                    End If
                End If
                GridView.MoveNext()


            Next

            ' The summaries are refreshed so that the Sumcost, Sumprice and Reduceitem totals
            ' match the grid. These three become Totalcost, Totalprice and Totalreduceitem; the
            ' other totals come straight from the editors.
            GridView.UpdateTotalSummary()

            mSumcost = CDec(Sumcost.SummaryItem.SummaryValue)
            mSumprice = CDec(Sumprice.SummaryItem.SummaryValue)
            mTotalreduceitem = CDec(Reduceitem.SummaryItem.SummaryValue)

            ' Return Stock Before Delete Detail
            RecallStock()

            ' Dates pass through CheckDate, text through EscapeSqlText, and combo-based codes keep
            ' only their first character. Numeric editor values are concatenated unquoted.
            strSql = "Update  Salehead Set "

            strSql = strSql & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            strSql = strSql & "Times='" & EscapeSqlText(TxtTimes.Text) & "',"
            strSql = strSql & "Arcode='" & EscapeSqlText(TxtArcode.Text) & "',"
            strSql = strSql & "Artitle='" & EscapeSqlText(TxtArtitle.Text) & "',"
            strSql = strSql & "Arname='" & EscapeSqlText(TxtArname.Text) & "',"
            strSql = strSql & "Araddr1='" & EscapeSqlText(TxtAraddr1.Text) & "',"
            strSql = strSql & "Araddr2='" & EscapeSqlText(TxtAraddr2.Text) & "',"
            strSql = strSql & "Artel='" & EscapeSqlText(TxtArtel.Text) & "',"
            strSql = strSql & "Arfax='" & EscapeSqlText(TxtArfax.Text) & "',"
            strSql = strSql & "Artaxid='" & EscapeSqlText(TxtArtaxid.Text) & "',"
            strSql = strSql & "Arbranchcode='" & EscapeSqlText(TxtArbranchcode.Text) & "',"
            strSql = strSql & "Arpricetype='" & EscapeSqlText(Mid(ComboArpricetype.Text, 1, 1)) & "',"
            strSql = strSql & "Saletype='" & EscapeSqlText(Mid(ComboSaletype.Text, 1, 1)) & "',"
            strSql = strSql & "Dateline='" & CheckDate(TxtDateline.DateTime) & "',"
            strSql = strSql & "Sendday='" & CheckDate(TxtSendday.DateTime) & "',"
            strSql = strSql & "Taxtype='" & EscapeSqlText(Mid(ComboTaxtype.Text, 1, 1)) & "',"
            strSql = strSql & "Taxdoc='" & EscapeSqlText(TxtTaxdoc.Text) & "',"
            strSql = strSql & "Taxrate=" & TxtTaxrate.Value & ","
            strSql = strSql & "Totalprice=" & mSumprice & ","
            strSql = strSql & "Totalreduceitem=" & mTotalreduceitem & ","
            strSql = strSql & "Totalamount=" & TxtTotalamount.Value & ","
            strSql = strSql & "Reducepercent=" & TxtReducepercent.Value & ","
            strSql = strSql & "Totalreduce=" & TxtTotalreduce.Value & ","
            strSql = strSql & "Totalall=" & TxtTotalall.Value & ","
            strSql = strSql & "Totalcost=" & mSumcost & ","
            strSql = strSql & "Totaltrade=" & TxtTotaltrade.Value & ","
            strSql = strSql & "Totaltax=" & TxtTotaltax.Value & ","
            strSql = strSql & "Comments='" & EscapeSqlText(TxtComments.Text) & "',"
            strSql = strSql & "Salecode='" & EscapeSqlText(TxtSalecode.Text) & "',"
            strSql = strSql & "Salename='" & EscapeSqlText(TxtSalename.Text) & "',"


            ' Salestatus becomes '2' only for sale type 2 and '1' for every other type.
            If Mid(ComboSaletype.Text, 1, 1) <> "2" Then
                strSql = strSql & "Salestatus='1',"
            Else
                strSql = strSql & "Salestatus='2',"
            End If
            ' The editing user, machine and time code overwrite the ones stored on the header.
            strSql = strSql & "Usercode='" & EscapeSqlText(myUserCode) & "',"
            strSql = strSql & "MachineNo='" & EscapeSqlText(myMachineNo) & "', "
            strSql = strSql & "Timecode='" & EscapeSqlText(myTimecode) & "' "
            strSql = strSql & " Where Docno='" & EscapeSqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With


            ' Detail rows are replaced wholesale rather than updated: all rows for the Docno are
            ' deleted, then the grid rows are reinserted. This runs after RecallStock, and
            ' Cutstock runs again for each reinserted stock row.
            strSql = "Delete From Saledetail "
            strSql = strSql & "Where Docno='" & EscapeSqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridView.MoveFirst()

            ' Item numbers come from the loop index as i + 1. Rows with an empty Stcode are
            ' skipped without renumbering, so if only rows 1 and 3 are filled, the saved items are
            ' 1 and 3.
            For i = 0 To GridView.RowCount - 1

                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then

                    ' Cutstock runs while this row is focused and before its insert, and only for
                    ' real stock codes.
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then Cutstock()


                    strSql = "Insert Into Saledetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                    strSql = strSql & "SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Reduceitempercent,Reduceitem,Amount,Sttype)"


                    strSql = strSql & " Values ('" & EscapeSqlText(TxtDocno.Text) & "',"
                    strSql = strSql & "" & i + 1 & ","
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Stcode")) & "',"
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Stdes")) & "',"
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Stcount")) & "',"
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Locationmain")) & "',"
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Layer")) & "',"
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Box")) & "',"
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Channel")) & "',"
                    strSql = strSql & "'" & EscapeSqlText(Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1)) & "',"
                    strSql = strSql & "'" & EscapeSqlText(Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1)) & "',"
                    strSql = strSql & "'" & EscapeSqlText(Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1)) & "',"
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("SN")) & "',"
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Quan")) & ","
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cost")) & ","
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Price")) & ","
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                    ' Reduceitempercent is written as quoted text, while the other amounts go
                    ' through SqlNumber unquoted.
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Reduceitempercent")) & "',"
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitem")) & ","
                    strSql = strSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Amount")) & ","
                    strSql = strSql & "'" & EscapeSqlText(GridView.GetFocusedRowCellValue("Sttype")) & "')"


                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If
                GridView.MoveNext()

            Next


            ' Payments are deleted for every sale type but reinserted only for type 1. Changing a
            ' sale to another type therefore leaves it with no Salepay rows.
            strSql = "Delete From Salepay "
            strSql = strSql & "Where Docno='" & EscapeSqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With


            If Mid(ComboSaletype.Text, 1, 1) = "1" Then
                GridViewSalepay.MoveFirst()

                For i = 0 To GridViewSalepay.RowCount - 1
                    ' Rows with zero Paymoney are not stored. Item is taken from the row's own
                    ' Item column rather than from the loop index.
                    If GridViewSalepay.GetFocusedRowCellValue("Paymoney") <> 0 Then

                        strSql = "Insert Into Salepay(Docno,Item,Paytype,Part,Accnumber,"
                        strSql = strSql & "Accdays,Paymoney)"
                        strSql = strSql & " Values ('" & EscapeSqlText(TxtDocno.Text) & "',"
                        strSql = strSql & "" & SqlNumber(GridViewSalepay.GetFocusedRowCellValue("Item")) & ","
                        strSql = strSql & "'" & EscapeSqlText(Mid(GridViewSalepay.GetFocusedRowCellValue("Paytype"), 1, 1)) & "',"
                        strSql = strSql & "'" & EscapeSqlText(GridViewSalepay.GetFocusedRowCellValue("Part")) & "',"
                        strSql = strSql & "'" & EscapeSqlText(GridViewSalepay.GetFocusedRowCellValue("Accnumber")) & "',"
                        strSql = strSql & "'" & EscapeSqlText(GridViewSalepay.GetFocusedRowCellValue("Accdays")) & "',"
                        strSql = strSql & "" & SqlNumber(GridViewSalepay.GetFocusedRowCellValue("Paymoney")) & ")"

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    GridViewSalepay.MoveNext()

                Next
            End If


            ' The log entry, with action "E", goes through the routine for the active database
            ' type inside the same transaction, so a rollback removes it too.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtSalecode.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtSalecode.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtSalecode.Text, "E", "", myConn, myCmd, myTr)
            End Select


            ' The form is cleared after a successful commit only when myClearText is "Y".
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then
                ClearText()
            End If


        Catch ex As Exception

            ' The exception text is appended to mErrorMsg. The rollback has its own Try so that a
            ' failing rollback cannot raise a second error out of the handler.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch : End Try

        Finally
            ' Runs on every exit from the Try, including the early Exit Sub paths. It resets the
            ' caption to Add mode and closes the connection.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns "" for Nothing or DBNull. For MySQL (type 2) backslashes are doubled first, then
    ''' single quotes are doubled for every database. For example, O'Brien\ becomes O''Brien\\ on
    ''' MySQL and O''Brien\ elsewhere.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Dim result As String = CStr(value)
        If myDatabasetype = 2 Then result = Replace(result, "\", "\\")
        Return Replace(result, "'", "''")
    End Function

    ''' <summary>
    ''' Converts through CDec and the default ToString. A cell that cannot convert, such as DBNull,
    ''' throws, and the Catch in EditData turns that into a rollback.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As Object) As String
        Return CDec(value).ToString()
    End Function

End Class
