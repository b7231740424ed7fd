' Saves a returned-goods document as one header row and its detail rows in a single transaction on
' whichever backend myDatabasetype selects (0 OleDb, 1 SQL Server, 2 MySQL). AddData checks the
' form and every grid row, may assign the next running document number, rejects duplicates, then
' inserts the header and each detail row, calling AddStock per stock row, and writes a log entry
' before committing. AddParam builds every value into the shared myCmd's parameter list, so each
' statement clears the list first and adds values in column order.
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_cameback
    Private Sub AddData()
        Dim iRow As Integer
        Dim iStr As String
        Dim myOledbdr As OleDbDataReader
        Dim myOledbTr As OleDbTransaction
        Dim mySqlsdr As SqlDataReader
        Dim mySqlTr As SqlTransaction
        Dim myMySqldr As MySqlDataReader
        Dim myMySqlTr As MySqlTransaction
        Dim iLocate As Boolean
        Dim iSumcost As Decimal
        Dim iRunno As Integer
        Dim iSNtype As String
        'Insert
        If mCanadd = "N" Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtRefdoc.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Nothing touches the database until the user answers Yes.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The connection and command types follow myDatabasetype, and AddParam later reads the
        ' same value to choose the placeholder style.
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
        Try

            With myConn
                ' An open connection left over from earlier work is closed, so the new connection
                ' string and transaction always start fresh.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every statement below joins this one ReadCommitted transaction, so the running
            ' number, header, details, stock changes and log commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '------------------------- Insert Detail-----------------------------'
            iLocate = False
            ' If the search on the Stcode column for an empty display text fails, the save stops
            ' with mChkDes before any validation or write.
            iLocate = GridView.LocateByDisplayText(0, Stcode, "")
            GridView.MoveFirst()
            If iLocate = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Check Stcode 
            GridView.MoveFirst()
            ' Each pass reads the focused row and MoveNext advances it, so the loop depends on
            ' MoveFirst having placed focus on row 0. Rows with a blank Stcode or a Stcode of "-"
            ' are not checked here.
            For iRow = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        ' A real stock row needs a main location, so the detail insert and stock
                        ' update have somewhere to book the goods.
                        If GridView.GetFocusedRowCellValue("Locationmain").ToString.Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        ' An item whose SNtype starts with "Y" must carry a serial number.
                        If Mid("" & GridView.GetFocusedRowCellValue("SNtype"), 1, 1) = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").ToString.Length = 0 Then
                                MessageBox.Show(mChkSNnumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next
            '-----------------------Insert Docno----------------------------------
            If myRunDoc = "Y" Then
                ' The number is assigned only when both myRunDoc and mChkrundoc are "Y"; otherwise
                ' the number typed in TxtDocno is kept.
                If mChkrundoc = "Y" Then
                    iStr = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = iStr
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the Camebackdocref prefix plus RunDigit of the stored
                        ' counter plus one. For example, a stored counter of 41 yields the prefix
                        ' followed by RunDigit(42), and the table is then set to 42.
                        TxtDocno.Text = mySqldr.Item("Camebackdocref") & RunDigit(mySqldr.Item("Camebackdocrun") + 1)
                        iRunno = mySqldr.Item("Camebackdocrun")
                        iRunno += 1
                        mySqldr.Close()
                        ' This update has no Where clause, so it sets the counter on every Docno
                        ' row. Because it runs inside the transaction, a later failure rolls the
                        ' counter back as well.
                        iStr = "Update Docno Set Camebackdocrun=" & iRunno & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = iStr
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                    End If
                    mySqldr.Close()

                End If
            End If

            ' Clearing the list restarts parameter names at @p0, so the names match this
            ' statement's placeholders.
            myCmd.Parameters.Clear()
            iStr = "Select * From Camebackhead  Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = iStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' An existing header with the same Docno stops the save with mDupMsg, so the same
            ' number is never inserted twice.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()
            '--------------------------------------------------------------------------------------
            iSumcost = 0
            ' The grid total is refreshed first, but the header's Totalcost ends up being the
            ' value in TxtTotalcost.
            GridView.UpdateTotalSummary()
            iSumcost = Sumcost.SummaryItem.SummaryValue
            iSumcost = TxtTotalcost.Value
            '----------------------------------------------
            myCmd.Parameters.Clear()
            ' The AddParam calls below must follow the 18 columns in this exact order, because
            ' OleDb binds "?" placeholders by position and not by name.
            iStr = "Insert Into Camebackhead(Docno,Days,Times,Refdoc,Apcode,Aptitle,Apname,Apaddr1,Apaddr2,Aptel,Apfax,"
            iStr &= "Dateline,Personcode,Persontitle,Personname,Totalcost,Comments,Usercode)"
            iStr &= " Values (" & AddParam(TxtDocno.Text) & ","
            iStr &= AddParam(CheckDate(TxtDays.DateTime)) & ","
            iStr &= AddParam(TxtTimes.Text) & ","
            iStr &= AddParam(TxtRefdoc.Text) & ","
            iStr &= AddParam(TxtApcode.Text) & ","
            iStr &= AddParam(TxtAptitle.Text) & ","
            iStr &= AddParam(TxtApname.Text) & ","
            iStr &= AddParam(TxtApaddr1.Text) & ","
            iStr &= AddParam(TxtApaddr2.Text) & ","
            iStr &= AddParam(TxtAptel.Text) & ","
            iStr &= AddParam(TxtApfax.Text) & ","
            iStr &= AddParam(CheckDate(TxtDateline.DateTime)) & ","
            iStr &= AddParam(TxtPersoncode.Text) & ","
            iStr &= AddParam(TxtPersontitle.Text) & ","
            iStr &= AddParam(TxtPersonname.Text) & ","
            iStr &= AddParam(iSumcost) & ","
            iStr &= AddParam(TxtComments.Text) & ","
            iStr &= AddParam(myUserCode) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = iStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            '----------------------Insert Detail ----------------------------------
            GridView.MoveFirst()
            ' Rows with a blank Stcode are skipped entirely. Rows whose Stcode is "-" are still
            ' saved as detail lines but do not call AddStock.
            For iRow = 0 To GridView.RowCount - 1

                '-----------------------------------------------------------------
                iSNtype = GridView.GetFocusedRowCellValue("SNtype")
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        AddStock()
                    End If
                    ' AddStock runs before this clear, so the detail statement's parameters start
                    ' again at @p0 whatever AddStock left in the shared command.
                    myCmd.Parameters.Clear()
                    iStr = "Insert Into Camebackdetail(Docno,Item,JobNo,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                    iStr &= "SNtype,SN,Quan,Addquan,Cost,Sumcost )"
                    iStr &= " Values (" & AddParam(TxtDocno.Text) & ","
                    iStr &= AddParam(GridView.GetFocusedRowCellValue("Item")) & ","
                    ' Convert.ToString turns a missing cell into an empty string, but the values
                    ' passed raw, such as Item, Stitem, Stcut, Quan and Cost, reach AddParam as
                    ' they are, and Nothing is stored as DBNull.
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("JobNo"))) & ","
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcode"))) & ","
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stdes"))) & ","
                    iStr &= AddParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Stcount"))) & ","
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Locationmain"))) & ","
                    iStr &= AddParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Layer"))) & ","
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Box"))) & ","
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("Channel"))) & ","
                    ' Cuttype, Costtype and SNtype keep only their first character, matching the
                    ' one-letter SNtype test used in the validation loop.
                    iStr &= AddParam(Mid(CStr(GridView.GetFocusedRowCellValue("Cuttype")), 1, 1)) & ","
                    iStr &= AddParam(Mid(CStr(GridView.GetFocusedRowCellValue("Costtype")), 1, 1)) & ","
                    iStr &= AddParam(Mid(CStr(GridView.GetFocusedRowCellValue("SNtype")), 1, 1)) & ","
                    iStr &= AddParam(Convert.ToString(GridView.GetFocusedRowCellValue("SN"))) & ","
                    iStr &= AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                    iStr &= AddParam(GridView.GetFocusedRowCellValue("Addquan")) & ","
                    iStr &= AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                    iStr &= AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = iStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' Save Log
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' Commit happens only after the header, all details and the log have succeeded; an
            ' exception at any earlier step goes to the Catch.
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' The form is cleared after a save only when myClearText is "Y"; otherwise the saved
            ' values stay on screen.
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' The error text is shown to the user first. Any exception from the rollback itself is
            ' discarded, so the message box is the only report.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Finally also runs on each Exit Sub inside the Try block, so the cursor is reset and
            ' the connection closed on every way out.
            Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Function AddParam(ByVal iValue As Object) As String
        Dim iParam As IDbDataParameter = myCmd.CreateParameter()
        Dim iName As String = "@p" & myCmd.Parameters.Count
        iParam.ParameterName = iName
        If iValue Is Nothing Then
            iParam.Value = DBNull.Value
        Else
            iParam.Value = iValue
        End If
        myCmd.Parameters.Add(iParam)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return iName
    End Function

End Class
