' Saves a new stock adjustment document. The form and grid are checked first. It then opens a
' connection and read-committed transaction for the chosen provider, optionally assigns the next
' running document number, rejects a document number that already exists, and inserts the header.
' Each grid row with a positive Quan is checked against its referenced open detail and earlier
' adjustments, then passed to CalcQuan and AddStock and written as a detail row. Every statement
' shares myCmd, myConn and myTr and is built through AddParam after the parameters are cleared;
' the log entry and commit come last.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        Dim mySqlcmd As String
        Dim i As Integer
        Dim myOutBillquan As Decimal
        Dim myQty As Decimal
        ' Without add permission the method returns silently, before any prompt or database work.
        If mCanadd = "N" Then
            Return
        End If
        ' An empty grid saves nothing and shows no message.
        If GridView.RowCount = 0 Then
            Return
        End If
        ' A document number must be typed even when running numbers will replace it later.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' 0 selects OleDb, 1 SqlClient and 2 MySQL; any other value leaves the previous connection
        ' and command objects in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myDbType = New OleDbType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select
        mySqlcmd = ""
        Try
            With myConn
                ' The connection is closed if open so its ConnectionString can be reassigned
                ' before reopening.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later statement, including the log write, joins this one transaction, so a
            ' failure anywhere undoes the number increment and all inserts together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '   Check and run Docno
            If myRunDoc = "Y" Then
                ' Running numbers are used only when both flags are "Y".
                If mChkrundoc = "Y" Then
                    mySqlcmd = "Select * From Docno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    ' On an empty Docno table Read finds nothing, HasRows is False and the typed
                    ' document number is kept.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Overwrites the typed number with the prefix followed by RunDigit of the
                        ' next counter value; with Adjustdocrun 41 the text uses 42.
                        TxtDocno.Text = mySqldr.Item("Adjustdocref") & RunDigit(mySqldr.Item("Adjustdocrun") + 1)
                        i = mySqldr.Item("Adjustdocrun")
                        i = i + 1

                        ' The reader must be closed before the same connection runs the update.
                        mySqldr.Close()
                        ' The counter has no filter, so every row in Docno receives the new value,
                        ' e.g. 42.
                        mySqlcmd = "Update Docno Set Adjustdocrun=" & i & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySqlcmd
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()

                End If
            End If

            ' Clearing restarts AddParam numbering at @p0 and drops values from the previous
            ' statement.
            myCmd.Parameters.Clear()
            mySqlcmd = "Select * From Adjusthead  Where Docno=" & AddParam(TxtDocno.Text)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlcmd
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' An existing header with this number stops the save without commit; the Finally block
            ' still closes the connection.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()

            myCmd.Parameters.Clear()
            mySqlcmd = "Insert Into Adjusthead(Docno,Days,Times,Keeptype,Personcode,Personname,"
            mySqlcmd = mySqlcmd & " Carcode,Carregno,Totalcost,Comments,Usercode )"
            mySqlcmd = mySqlcmd & " Values (" & AddParam(TxtDocno.Text) & ","
            mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(CheckDate(TxtDays.DateTime))) & ","
            mySqlcmd = mySqlcmd & "" & AddParam(TxtTimes.Text) & ","
            ' Only the first character of the combo text is stored as Keeptype.
            mySqlcmd = mySqlcmd & "" & AddParam(Mid(ComboKeeptype.Text, 1, 1)) & ","
            mySqlcmd = mySqlcmd & "" & AddParam(TxtPersoncode.Text) & ","
            mySqlcmd = mySqlcmd & "" & AddParam(TxtPersonname.Text) & ","
            mySqlcmd = mySqlcmd & "" & AddParam(TxtCarcode.Text) & ","
            mySqlcmd = mySqlcmd & "" & AddParam(TxtCarregno.Text) & ","
            mySqlcmd = mySqlcmd & "" & AddParam(TxtTotalcost.Value) & ","
            mySqlcmd = mySqlcmd & "" & AddParam(TxtComments.Text) & ","
            ' The eleven AddParam calls must follow the column order, because OleDb binds the "?"
            ' placeholders by position, not by name.
            mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(myUserCode)) & ")"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlcmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            '  Insert Detail
            GridView.MoveFirst()
            ' Rows are read through the focused row: MoveFirst before the loop and MoveNext at the
            ' end of each pass keep row i focused, so every GetFocusedRowCellValue below reads row
            ' i.
            For i = 0 To GridView.RowCount - 1
                ' Rows whose Quan is zero or less are skipped entirely, leaving gaps in Item
                ' numbers; with rows 1 and 3 filled, items 1 and 3 are written.
                If GridView.GetFocusedRowCellValue("Quan") > 0 Then
                    myOutBillquan = 0 : myQty = 0
                    myCmd.Parameters.Clear()
                    mySqlcmd = "Select * From  Opendetail Where  Stcode=" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcode"))) & " "
                    mySqlcmd = mySqlcmd & " And Docno=" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Refdoc"))) & " "
                    mySqlcmd = mySqlcmd & " AND Item=" & AddParam(GridView.GetFocusedRowCellValue("RefID")) & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The limit is Cutquan of the matching open detail (same Stcode, Refdoc
                        ' and RefID); with no match it stays 0 and any positive Addquan is
                        ' rejected.
                        myOutBillquan = mySqldr.Item("Cutquan")
                    End If
                    mySqldr.Close()

                    myCmd.Parameters.Clear()
                    ' Adds up Addquan already recorded in View_adjust for the same reference; a
                    ' NULL sum, as when nothing matches, counts as 0.
                    mySqlcmd = "Select Sum(Addquan) As Addquans  From View_adjust  Where  Stcode=" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcode"))) & " "
                    mySqlcmd = mySqlcmd & " And Docno=" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Refdoc"))) & " "
                    mySqlcmd = mySqlcmd & " AND Item=" & AddParam(GridView.GetFocusedRowCellValue("RefID")) & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("Addquans")) Then
                            myQty = mySqldr.Item("Addquans")
                        Else
                            myQty = 0
                        End If
                    End If
                    mySqldr.Close()
                    ' With Cutquan 10, earlier adjustments 6 and this row's Addquan 5, 11 exceeds
                    ' 10 and the whole save stops without commit; a total of exactly 10 passes.
                    If myOutBillquan < myQty + GridView.GetFocusedRowCellValue("Addquan") Then
                        MessageBox.Show(mChkReturn, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                    myCmd.Parameters.Clear()
                    ' Both run inside the open transaction while the current row is still focused,
                    ' after the parameters are cleared and before the detail insert.
                    CalcQuan()
                    AddStock()

                    myCmd.Parameters.Clear()
                    mySqlcmd = "Insert Into Adjustdetail(Docno,Item,Refdoc,RefID,Causecode,JobNo,Stcode,Stdes,Stitem,"
                    mySqlcmd = mySqlcmd & "Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,SNtype,SN,"
                    mySqlcmd = mySqlcmd & " Quan,Addquan,Cost,Price,Sumcost,Sumprice )"
                    mySqlcmd = mySqlcmd & " Values (" & AddParam(TxtDocno.Text) & ","
                    ' Item is written as a quoted literal of i + 1 rather than through AddParam,
                    ' so it adds no parameter and shifts no parameter numbers.
                    mySqlcmd = mySqlcmd & "'" & (i + 1) & "',"
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Refdoc"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("RefID")) & ","
                    ' Only the first two characters of Causecode are stored.
                    mySqlcmd = mySqlcmd & "" & AddParam(Mid(Convert.ToString(GridView.GetFocusedRowCellValue("Causecode")), 1, 2)) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("JobNo"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcode"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stdes"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcount"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Locationmain"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Layer"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Box"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Channel"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Cuttype"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Costtype"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("SNtype"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("SN"))) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("Addquan")) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("Price")) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    mySqlcmd = mySqlcmd & "" & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlcmd
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If

                GridView.MoveNext()
            Next
            ' The log entry is written through the same connection, command and transaction before
            ' commit, so it is undone together with the document on failure.
            myCmd.Parameters.Clear()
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
            ' After a successful save, focus returns to the first grid row.
            GridView.MoveFirst()
            ' Fields are cleared only when myClearText is "Y"; otherwise the saved values stay on
            ' screen.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            ' The rollback has its own Try so that a failing rollback, for example when no
            ' transaction was begun, is swallowed instead of escaping the handler.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit, including the early Exit Sub paths, restoring the cursor and
            ' closing the connection.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Function AddParam(ByVal value As Object) As String
        Dim myParam As IDbDataParameter = myCmd.CreateParameter()
        myParam.ParameterName = "@p" & myCmd.Parameters.Count
        myParam.Value = If(value Is Nothing, DBNull.Value, value)
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return myParam.ParameterName
    End Function

End Class
