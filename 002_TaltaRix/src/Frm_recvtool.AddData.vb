' Saves a new tool-receiving document. It checks that the typed document number is unused and
' validates the grid rows. It can then replace that number with the next run number from the Docno
' table. Finally it inserts one Recvtoolhead row and one Recvtooldetail row for each grid row that
' has a tool code. The connection and command come from one of three providers chosen by
' myDatabasetype, and the header, details, counter update and log entry all run on the shared
' myConn, myCmd and myTr, so they commit or roll back together. Any exception shows mErrorMsg with
' the error text and rolls the transaction back, and the connection is closed on every exit.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        ' When mCanadd is "N" the method returns at once, with no message.
        If mCanadd = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Nothing touches the database until the user answers Yes.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' First Check Used the if document is not dupplicate
        Select Case myDatabasetype
            ' Values 0, 1 and 2 pick the OleDb, SqlClient or MySqlClient objects; any other value
            ' leaves myConn and myCmd as they already were.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                myDbType = OleDb.OleDbType.Empty
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = SqlDbType.BigInt
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = MySqlDbType.Decimal
        End Select
        Dim mStr As String = ""
        Try
            With myConn
                ' The connection is closed first because ADO.NET does not allow ConnectionString
                ' to change while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command sets Transaction to myTr, so nothing is saved until Commit after
            ' the log entry.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mStr = "Select * From Recvtoolhead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' HasRows is true when any row matches the typed Docno, whether or not Read found one,
            ' so a single existing header is enough to stop the save.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myCmd.Parameters.Clear()
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()

            Dim mChk As Boolean = False
            Dim mCount As Integer
            ' The save goes on only when mChk is True; when it is False, the mChkDes message stops
            ' the save.
            mChk = GridView.LocateByDisplayText(0, Toolcode, "")
            GridView.MoveFirst()

            If mChk = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' The grid is read through its focused row, so each pass starts at MoveFirst and moves
            ' one row per step; without this the pass would start wherever the previous loop left
            ' focus.
            GridView.MoveFirst()
            For mCount = 0 To GridView.RowCount - 1
                ' Rows with an empty tool code or a tool code of "-" skip both checks; every other
                ' row needs a Locationmain, and when its Toolsntype is "Y" it also needs an SN.
                If (GridView.GetFocusedRowCellValue("Toolcode").ToString.Length > 0) Then
                    If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").ToString.Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").ToString.Length = 0 Then
                                MessageBox.Show(mChkPutSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next


            GridView.MoveFirst()
            ' Unlike the pass above, this check applies to every row, including rows with an empty
            ' tool code.
            For mCount = 0 To GridView.RowCount - 1
                ' A row with Toolsntype "Y" may hold at most one unit. For example, Quan 2 stops
                ' the save.
                If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                    If GridView.GetFocusedRowCellValue("Quan") > 1 Then
                        MessageBox.Show(mChkSNCount, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
                GridView.MoveNext()
            Next

            GridView.MoveFirst()
            CheckSeries()
            ' The typed Docno is replaced only when both flags are "Y". The duplicate check above
            ' ran on the typed number, so the generated one is checked again below.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mStr = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the Recvtooldocref prefix followed by RunDigit of the
                        ' stored run plus one; for a stored run of 41, RunDigit receives 42.
                        TxtDocno.Text = mySqldr("Recvtooldocref") & myModule.RunDigit(mySqldr("Recvtooldocrun") + 1)
                        Dim mDocrun As Integer = mySqldr("Recvtooldocrun")
                        mDocrun = mDocrun + 1
                        mySqldr.Close()
                        ' The counter is written back inside the same transaction, so the Rollback
                        ' below also undoes this increment.
                        mStr = "Update Docno Set Recvtooldocrun=" & mDocrun & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mStr
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                            .CommandText = "Select Count(*) From Recvtoolhead Where Docno=@Docno"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                            ' A generated number that is already used rolls back the whole
                            ' transaction, counter update included, and shows the duplicate
                            ' message.
                            If CInt(.ExecuteScalar()) > 0 Then
                                .Parameters.Clear()
                                myTr.Rollback()
                                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                            .Parameters.Clear()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If
            Dim mAmount As Decimal
            mAmount = Sumcost.SummaryItem.SummaryValue

            mStr = "Insert Into Recvtoolhead(Docno,Refdoc,Days,Times,Apcode,Aptitle,Apname,Apaddr1,Apaddr2,Aptel,Apfax,"
            mStr = mStr & "Totalcost,Comments,Usercode)"
            mStr = mStr & " Values (@Docno,"
            mStr = mStr & "@Refdoc,"
            mStr = mStr & "@Days,"
            mStr = mStr & "@Times,"
            mStr = mStr & "@Apcode,"
            mStr = mStr & "@Aptitle,"
            mStr = mStr & "@Apname,"
            mStr = mStr & "@Apaddr1,"
            mStr = mStr & "@Apaddr2,"
            mStr = mStr & "@Aptel,"
            mStr = mStr & "@Apfax,"
            ' Totalcost is taken from the TxtTotalcost control and placed straight into the
            ' statement text. Every other header value is passed as a parameter.
            mStr = mStr & "" & TxtTotalcost.Value & ","
            mStr = mStr & "@Comments,"
            mStr = mStr & "@Usercode)"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Days", CheckDate(TxtDays.DateTime))
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .Parameters.AddWithValue("@Aptitle", TxtAptitle.Text)
                .Parameters.AddWithValue("@Apname", TxtApname.Text)
                .Parameters.AddWithValue("@Apaddr1", TxtApaddr1.Text)
                .Parameters.AddWithValue("@Apaddr2", TxtApaddr2.Text)
                .Parameters.AddWithValue("@Aptel", TxtAptel.Text)
                .Parameters.AddWithValue("@Apfax", TxtApfax.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' Only rows whose Toolcode is not empty get a detail row. A row with "-" is still
            ' inserted but skips AddStock.
            GridView.MoveFirst()          ' Add Detail Transaction
            Dim Toolsntype As String
            For mCount = 0 To GridView.RowCount - 1
                Toolsntype = GridView.GetFocusedRowCellValue("Toolsntype")
                If GridView.GetFocusedRowCellValue("Toolcode").ToString.Length > 0 Then
                    ' AddStock is called while the current row still has focus, before that row's
                    ' detail insert.
                    If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then AddStock()

                    mStr = "Insert Into Recvtooldetail(Docno,Item,Toolcode,Tooldes,Toolitem,Toolcount,Locationmain,Toolcut,Cuttype,"
                    mStr = mStr & "Toolsntype,SN,Quan,Addquan,Cost,Sumcost)"
                    mStr = mStr & " Values (@Docno,"
                    ' Item is the zero-based grid row index, not a running count of inserted rows.
                    ' With tool codes A, empty, B, the two detail rows get items 0 and 2.
                    mStr = mStr & "" & mCount & ","
                    mStr = mStr & "@Toolcode,"

                    mStr = mStr & "@Tooldes,"
                    mStr = mStr & "@Toolitem,"
                    mStr = mStr & "@Toolcount,"
                    mStr = mStr & "@Locationmain,"
                    mStr = mStr & "@Toolcut,"
                    mStr = mStr & "@Cuttype,"
                    mStr = mStr & "@Toolsntype,"
                    mStr = mStr & "@SN,"
                    mStr = mStr & "@Quan,"
                    mStr = mStr & "@Addquan,"
                    mStr = mStr & "@Cost,"
                    mStr = mStr & "@Sumcost)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Toolcode", "" & GridView.GetFocusedRowCellValue("Toolcode"))
                        .Parameters.AddWithValue("@Tooldes", "" & GridView.GetFocusedRowCellValue("Tooldes"))
                        .Parameters.AddWithValue("@Toolitem", GridView.GetFocusedRowCellValue("Toolitem"))
                        .Parameters.AddWithValue("@Toolcount", "" & GridView.GetFocusedRowCellValue("Toolcount"))
                        .Parameters.AddWithValue("@Locationmain", "" & GridView.GetFocusedRowCellValue("Locationmain"))
                        .Parameters.AddWithValue("@Toolcut", GridView.GetFocusedRowCellValue("Toolcut"))
                        ' Mid keeps only the first character, so a value such as "Yes" is stored
                        ' as "Y". This applies to both Cuttype and Toolsntype.
                        .Parameters.AddWithValue("@Cuttype", Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1))
                        .Parameters.AddWithValue("@Toolsntype", Mid(GridView.GetFocusedRowCellValue("Toolsntype"), 1, 1))
                        .Parameters.AddWithValue("@SN", "" & GridView.GetFocusedRowCellValue("SN"))
                        .Parameters.AddWithValue("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                        .Parameters.AddWithValue("@Addquan", GridView.GetFocusedRowCellValue("Addquan"))
                        .Parameters.AddWithValue("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                        .Parameters.AddWithValue("@Sumcost", GridView.GetFocusedRowCellValue("Sumcost"))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' The log call receives the same connection, command and open transaction, with action
            ' "A" and the final Docno. That number may be the generated one.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Commit comes only after the header, all detail rows and the log entry have
            ' succeeded.
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            'Module ClearText
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' The user sees the error text after mErrorMsg; nothing is retried.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' Rollback sits in its own empty Try so that a failing rollback does not raise a
                ' second exception over the first error.
                myTr.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' Finally also runs on each Exit Sub inside the Try block, so the connection is closed
            ' on every exit path, including the early ones.
            myConn.Close()
        End Try
    End Sub

End Class
