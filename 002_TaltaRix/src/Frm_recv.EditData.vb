' Saves edits to an existing receiving document. After checks on the form and on each grid row, it
' rewrites the header and replaces the detail, reference and payment rows inside one database
' transaction. EditData picks OleDb, SQL Server or MySQL objects according to myDatabasetype, and
' every statement runs on the shared myCmd, myConn and myTr fields. SqlParam binds each value as a
' parameter on myCmd and returns its placeholder, so myCmd.Parameters must be cleared before each
' statement is built. Reference rows in dsRecvrefer are reallocated against the grid's received
' quantities in memory, then reinserted, and their linked Opendetail rows are reset and then
' marked again.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when editing is allowed, the grid has rows, a document number is present and the
    ''' user confirms; each failed check leaves before any database work starts.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If GridView.RowCount = 0 Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Matches the connection and command classes to the database type: 0 uses OleDb, 1 uses
        ' the SQL Server client and 2 uses the MySQL connector, all behind the same shared fields.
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
        Dim mySQL As String
        mySQL = ""
        Try
            With myConn
                ' ADO.NET does not let ConnectionString change while a connection is open, so a
                ' connection left open from an earlier call is closed first.
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below sets Transaction to myTr, so the header update, the deletes and
            ' the inserts commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim mRow As Integer
            Dim chkpass As Boolean = False
            ' Searches the Stcode column from row 0 for an empty display text and converts the
            ' result to Boolean; if it comes out False the edit is refused, and nothing has been
            ' written yet.
            chkpass = GridView.LocateByDisplayText(0, Stcode, "")
            GridView.MoveFirst()
            If chkpass = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Leaving inside the Try still runs the Finally block, which resets the form title
                ' and closes the connection.
                Exit Sub
            End If
            GridView.MoveFirst()
            ' Walks every row by moving the focus, since values are read only from the focused
            ' row. Rows whose Stcode is blank or "-" skip the checks; other rows need a
            ' Locationmain, and rows with SNtype "Y" also need an SN.
            For mRow = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Not Trim(GridView.GetFocusedRowCellValue("Stcode")) = "-" Then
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
            Next mRow
            GridView.MoveFirst()
            ' A serial-tracked row holds exactly one unit, so an SNtype "Y" row with Quan 2 stops
            ' the save with mChkSNQuan.
            For mRow = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                    If GridView.GetFocusedRowCellValue("Quan") > 1 Then
                        MessageBox.Show(mChkSNQuan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If
                GridView.MoveNext()
            Next mRow
            GridView.MoveFirst()
            Dim Stockcost, TotalReduceitem As Decimal
            ' The header totals come from the grid footer summaries, not from the text boxes; they
            ' are written to Totalcost and TotalReduceitem below.
            Stockcost = CDec(Sumcost.SummaryItem.SummaryValue)
            TotalReduceitem = CDec(Reduceitem.SummaryItem.SummaryValue)
            myCmd.Parameters.Clear()
            ' Confirms that the header row exists inside the transaction before anything is
            ' changed; a missing document shows mNotFoundMsg and nothing is written.
            mySQL = "Select * From Recvhead  Where Docno=" & SqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                myCmd.Parameters.Clear()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' Runs while the stored Recvdetail rows still exist, because they are deleted only
            ' after the header update; it uses the same shared myCmd, so parameters are cleared on
            ' both sides of the call.
            Cutstock()
            myCmd.Parameters.Clear()
            ' Combo fields store only their first character (Mid from position 1, length 1) as the
            ' code. Numeric totals are appended to the SQL as text, while string and date fields
            ' go through SqlParam.
            mySQL = "Update  Recvhead Set "
            mySQL = mySQL & "Refdoc=" & SqlParam(TxtRefdoc.Text) & ","
            mySQL = mySQL & "Podoc=" & SqlParam(TxtPodoc.Text) & ","
            mySQL = mySQL & "Days=" & SqlParam(CheckDate(TxtDays.DateTime)) & ","
            mySQL = mySQL & "Times=" & SqlParam(TxtTimes.Text) & ","
            mySQL = mySQL & "Apcode=" & SqlParam(TxtApcode.Text) & ","
            mySQL = mySQL & "Aptitle=" & SqlParam(TxtAptitle.Text) & ","
            mySQL = mySQL & "Apname=" & SqlParam(TxtApname.Text) & ","
            mySQL = mySQL & "Apaddr1=" & SqlParam(TxtApaddr1.Text) & ","
            mySQL = mySQL & "Apaddr2=" & SqlParam(TxtApaddr2.Text) & ","
            mySQL = mySQL & "Aptel=" & SqlParam(TxtAptel.Text) & ","
            mySQL = mySQL & "Apfax=" & SqlParam(TxtApfax.Text) & ","
            mySQL = mySQL & "Buytype=" & SqlParam(Mid(ComboBuytype.Text, 1, 1)) & ","
            mySQL = mySQL & "Aptaxid=" & SqlParam(TxtAptaxid.Text) & ","
            mySQL = mySQL & "Apbranchcode=" & SqlParam(TxtApbranchcode.Text) & ","
            mySQL = mySQL & "Dateline=" & SqlParam(CheckDate(TxtDateline.DateTime)) & ","
            mySQL = mySQL & "Taxtype=" & SqlParam(Mid(ComboTaxtype.Text, 1, 1)) & ","
            mySQL = mySQL & "Taxdoc=" & SqlParam(TxtTaxdoc.Text) & ","
            mySQL = mySQL & "Taxrate=" & TxtTaxrate.Value & ","
            mySQL = mySQL & "Totalcost=" & Stockcost & ","
            mySQL = mySQL & "TotalReduceitem=" & TotalReduceitem & ","
            mySQL = mySQL & "Totalamount=" & TxtTotalamount.Value & ","
            mySQL = mySQL & "Reducepercent=" & TxtReducepercent.Value & ","
            mySQL = mySQL & "Totalreduce=" & TxtTotalreduce.Value & ","
            mySQL = mySQL & "Totalall=" & TxtTotalall.Value & ","
            mySQL = mySQL & "Totaltrade=" & TxtTotaltrade.Value & ","
            mySQL = mySQL & "Totaltax=" & TxtTotaltax.Value & ","
            mySQL = mySQL & "Comments=" & SqlParam(TxtComments.Text) & ","
            mySQL = mySQL & "Buystatus=" & SqlParam(Mid(ComboBuystatus.Text, 1, 1)) & ","
            mySQL = mySQL & "Usercode=" & SqlParam(myUserCode) & " "
            mySQL = mySQL & " Where Docno=" & SqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Detail, reference and payment rows are replaced wholesale: the stored rows are
            ' deleted here and rebuilt from the grids and dsRecvrefer further down.
            mySQL = "Delete From Recvdetail "
            mySQL = mySQL & "Where Docno=" & SqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            mySQL = "Delete From Recvrefer "
            mySQL = mySQL & "Where Docno=" & SqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Resets every Opendetail line referenced by the in-memory Recvrefer table to '-'.
            ' Lines still fully received are set to 'RE' again after the reference rows are
            ' reinserted, so removed links end up unmarked.
            For mRow = 0 To dsRecvrefer.Tables("Recvrefer").Rows.Count - 1
                mySQL = "Update Opendetail Set Recvstatus='-' Where "
                mySQL = mySQL & "Docno=" & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Opendoc")) & " And "
                mySQL = mySQL & "Item=" & dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Openitem") & " And "
                mySQL = mySQL & "Stcode=" & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Openstcode"))
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
            Next mRow
            GridView.MoveFirst()
            ' For each row with a non-blank Stcode, AddStock runs only when the Stcode is not "-",
            ' while the Recvdetail insert happens for both. The stored Item is the 0-based grid
            ' position mRow, not the grid's Item column.
            For mRow = 0 To GridView.RowCount - 1
                Dim oSNtype As String
                oSNtype = GridView.GetFocusedRowCellValue("SNtype")
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Not Trim(GridView.GetFocusedRowCellValue("Stcode")) = "-" Then
                        AddStock()
                    End If
                    ' Parameters are cleared after the column list is built and before the first
                    ' SqlParam call, so this insert's placeholders are numbered from @p0.
                    mySQL = "Insert Into Recvdetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Layer,Box,Channel,Stcut,Cuttype,Costtype,"
                    mySQL = mySQL & "SNtype,SN,Quan,Addquan,Cost,Sumcost,Reduceitempercent,Reduceitem,Amount )"
                    myCmd.Parameters.Clear()
                    mySQL = mySQL & " Values (" & SqlParam(TxtDocno.Text) & ","
                    mySQL = mySQL & "" & mRow & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("Stcode")) & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("Stdes")) & ","
                    mySQL = mySQL & "" & GridView.GetFocusedRowCellValue("Stitem") & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("Stcount")) & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("Locationmain")) & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("Layer")) & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("Box")) & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("Channel")) & ","
                    mySQL = mySQL & "" & GridView.GetFocusedRowCellValue("Stcut") & ","
                    mySQL = mySQL & SqlParam(Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1)) & ","
                    mySQL = mySQL & SqlParam(Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1)) & ","
                    mySQL = mySQL & SqlParam(Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1)) & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("SN")) & ","
                    mySQL = mySQL & "" & GridView.GetFocusedRowCellValue("Quan") & ","
                    mySQL = mySQL & "" & GridView.GetFocusedRowCellValue("Addquan") & ","
                    mySQL = mySQL & "" & GridView.GetFocusedRowCellValue("Cost") & ","
                    mySQL = mySQL & "" & GridView.GetFocusedRowCellValue("Sumcost") & ","
                    mySQL = mySQL & SqlParam(GridView.GetFocusedRowCellValue("Reduceitempercent")) & ","
                    mySQL = mySQL & "" & GridView.GetFocusedRowCellValue("Reduceitem") & ","
                    mySQL = mySQL & "" & GridView.GetFocusedRowCellValue("Amount") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                ' Spreads the row's Addquan across its matching reference rows in table order.
                ' Example: Addquan 10 against Openquan 6 then 8 gives Recvquan 6 with status "0",
                ' then Recvquan 4 with status "1". This runs even for rows with a blank Stcode.
                Dim oTb As DataTable
                Dim oRecvquan, oOpenquan As Decimal
                oTb = dsRecvrefer.Tables("Recvrefer")
                oRecvquan = GridView.GetFocusedRowCellValue("Addquan")
                oOpenquan = 0
                For nn As Integer = 0 To dsRecvrefer.Tables("Recvrefer").Rows.Count - 1
                    ' A reference row belongs to this grid row when its RecvItem equals the grid's
                    ' Item column and its Openstcode equals the row's Stcode.
                    If dsRecvrefer.Tables("Recvrefer").Rows(nn)("RecvItem") = GridView.GetFocusedRowCellValue("Item") Then
                        If dsRecvrefer.Tables("Recvrefer").Rows(nn)("Openstcode") = GridView.GetFocusedRowCellValue("Stcode") Then
                            oOpenquan = CDec(dsRecvrefer.Tables("Recvrefer").Rows(nn)("Openquan"))
                            Dim dRows As System.Data.DataRow
                            dRows = oTb.Rows(nn)
                            dRows.BeginEdit()
                            ' When the remaining received quantity covers the open quantity, the
                            ' line counts as fully received (status "0"); otherwise it takes what
                            ' is left and is marked partial (status "1").
                            If oRecvquan >= oOpenquan Or oRecvquan = oOpenquan Then
                                dRows("Recvquan") = oOpenquan
                                dRows("Remainstatus") = "0"
                            Else
                                dRows("Recvquan") = oRecvquan
                                dRows("Remainstatus") = "1"
                            End If
                            dRows.EndEdit()
                            ' Only the allocated amount is taken off, so a later matching
                            ' reference row receives the remainder, and once the remainder reaches
                            ' 0 any further matches get Recvquan 0 with status "1".
                            oRecvquan = oRecvquan - CDec(dRows("Recvquan"))
                        End If
                    End If
                Next nn
                GridView.MoveNext()
            Next mRow
            myCmd.Parameters.Clear()
            mySQL = "Delete From Recvpay "
            mySQL = mySQL & "Where Docno=" & SqlParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            GridViewRecvpay.MoveFirst()
            For mRow = 0 To GridViewRecvpay.RowCount - 1
                ' Payment lines with Paymoney equal to 0 are dropped; the others are reinserted
                ' using the Item value from the payment grid.
                If GridViewRecvpay.GetFocusedRowCellValue("Paymoney") <> 0 Then
                    mySQL = "Insert Into Recvpay(Docno,Item,Paytype,Part,Accnumber,"
                    mySQL = mySQL & "Accdays,Paymoney)"
                    myCmd.Parameters.Clear()
                    mySQL = mySQL & " Values (" & SqlParam(TxtDocno.Text) & ","
                    mySQL = mySQL & "" & GridViewRecvpay.GetFocusedRowCellValue("Item") & ","
                    mySQL = mySQL & SqlParam(Mid(GridViewRecvpay.GetFocusedRowCellValue("Paytype"), 1, 1)) & ","
                    mySQL = mySQL & SqlParam(GridViewRecvpay.GetFocusedRowCellValue("Part")) & ","
                    mySQL = mySQL & SqlParam(GridViewRecvpay.GetFocusedRowCellValue("Accnumber")) & ","
                    mySQL = mySQL & SqlParam(GridViewRecvpay.GetFocusedRowCellValue("Accdays")) & ","
                    mySQL = mySQL & "" & GridViewRecvpay.GetFocusedRowCellValue("Paymoney") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridViewRecvpay.MoveNext()
            Next mRow
            If dsRecvrefer.Tables("Recvrefer").Rows.Count > 0 Then
                For mRow = 0 To dsRecvrefer.Tables("Recvrefer").Rows.Count - 1
                    ' Only reference rows with Recvitem below 9000 are written back; the others
                    ' stay in dsRecvrefer but are not stored.
                    If dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Recvitem") < 9000 Then
                        mySQL = "Insert Into Recvrefer(Docno,Recvitem,Podoc,Poitem,Opendoc,Jobno,Openitem,Openstcode,Openquan,Recvquan,Remainstatus) "
                        myCmd.Parameters.Clear()
                        mySQL = mySQL & " Values (" & SqlParam(TxtDocno.Text) & ","
                        mySQL = mySQL & "" & dsRecvrefer.Tables("Recvrefer").Rows(mRow)("RecvItem") & ","
                        mySQL = mySQL & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Podoc")) & ","
                        mySQL = mySQL & "" & dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Poitem") & ","
                        mySQL = mySQL & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Opendoc")) & ","
                        mySQL = mySQL & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Jobno")) & ","
                        mySQL = mySQL & "" & dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Openitem") & ","
                        mySQL = mySQL & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Openstcode")) & ","
                        mySQL = mySQL & "" & dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Openquan") & ","
                        ' Recvquan and Remainstatus come from the allocation loop above, so that
                        ' loop has to finish before these inserts run.
                        mySQL = mySQL & "" & dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Recvquan") & ","
                        mySQL = mySQL & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Remainstatus")) & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                        ' Marks the Opendetail line 'RE' only when it is fully received; partial
                        ' lines keep the '-' set earlier in this method.
                        If dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Remainstatus") = "0" Then
                            mySQL = "Update Opendetail Set Recvstatus='RE' Where "
                            mySQL = mySQL & "Docno=" & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Opendoc")) & " And "
                            mySQL = mySQL & "Item=" & dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Openitem") & " And "
                            mySQL = mySQL & "Stcode=" & SqlParam(dsRecvrefer.Tables("Recvrefer").Rows(mRow)("Openstcode"))
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mySQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        End If
                    End If
                Next mRow
            End If
            ' The log entry with action "E" is written through the same connection, command and
            ' transaction, so it commits only with the data.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            ' Commit is the last database step; an exception anywhere before it goes to the Catch
            ' block and the rollback.
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' The form is cleared after a successful save only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is attempted after the error message is shown, and any failure of the
            ' rollback itself is ignored.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit from the Try, including the early Exit Sub checks: the form title
            ' is reset to Add mode and the connection is closed.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Function SqlParam(ByVal value As Object) As String
        Dim pName As String = "@p" & myCmd.Parameters.Count
        Dim prm As System.Data.IDbDataParameter = myCmd.CreateParameter()
        prm.ParameterName = pName
        ' Every value is bound as a string, including dates and numbers passed in, so the database
        ' has to convert it to the column type.
        prm.Value = Convert.ToString(value)
        myCmd.Parameters.Add(prm)
        ' OleDb binds parameters by position and uses "?" markers, so the order of SqlParam calls
        ' must match the order of the placeholders in the SQL text; the other providers use the
        ' named @p placeholder.
        If myDatabasetype = 0 Then Return "?"
        Return pName
    End Function
End Class
