' EditData saves changes to an existing cameback document in one transaction. It first checks the
' form fields, asks the user to confirm, opens a connection for the configured provider and makes
' sure the header row exists. It then checks each grid row, calls Cutstock, updates the header,
' deletes every detail row and re-inserts them from the grid (calling AddStock for each real stock
' line), writes an edit log and commits. The fields myConn, myCmd, myTr and mySqldr are shared
' with the helpers. AddParameter always builds its parameters from the current myCmd, so the
' command must be created before any parameter is added.
Imports System.Data.OleDb
Imports System.data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

#Region "EditData"
    Private Sub EditData()
        ' When mCanedit is "N" the edit is refused silently, with no message.
        If mCanedit = "N" Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TxtRefdoc.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' These early exits come before the Try, so the Finally block that resets the title and
        ' closes the connection does not run for them.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Connection and command are created as a matching pair for the provider, because
        ' AddParameter creates parameters from myCmd and they must suit myConn.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                myDbType = New OleDb.OleDbType
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select
        Dim mStr As String = ""
        Try
            With myConn
                ' ConnectionString can only be assigned on a closed connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' This query only checks that the document exists; no column of the row is read.
            mStr = "Select * From Camebackhead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.Clear()
                AddParameter("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' The result of Read is ignored and HasRows decides, so an unknown Docno shows
            ' mNotFoundMsg. The reader is closed on both paths because the same connection runs
            ' the later commands.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()
            Dim iCount As Integer
            Dim C1 As Boolean = False

            ' C1 is True when LocateByDisplayText returns anything other than 0; otherwise mChkDes
            ' is shown and nothing is written.
            C1 = GridView.LocateByDisplayText(0, Stcode, "") <> 0
            GridView.MoveFirst()
            If C1 = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            GridView.MoveFirst()
            ' Rows are walked by moving the focused row, and each check reads the focused row.
            ' Rows with an empty Stcode or a Stcode of "-" skip the checks. The first failing row
            ' exits before any transaction starts.
            For iCount = 0 To GridView.RowCount - 1 Step 1
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").ToString.Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        ' When a line's SNtype starts with "Y", its SN cell must not be empty.
                        If Mid("" & GridView.GetFocusedRowCellValue("SNtype"), 1, 1) = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").ToString.Length = 0 Then
                                MessageBox.Show(mChkSNnumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next
            Dim mSNtypeCa As String
            Dim mTotalcost As Decimal
            mTotalcost = 0
            ' The summary is refreshed before reading so Totalcost matches the current grid; for
            ' example, Sumcost cells of 10, 20 and 5 give 35.
            GridView.UpdateTotalSummary()
            mTotalcost = Sumcost.SummaryItem.SummaryValue

            ' Every write from here to Commit uses myTr, so an error anywhere rolls all of them
            ' back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'Save new Head
            Call Cutstock()
            ' Docno is only the key in the Where clause and is never changed by this update.
            mStr = "Update  Camebackhead Set "
            mStr = mStr & "Days=@Days,"
            mStr = mStr & "Times=@Times,"
            mStr = mStr & "Refdoc=@Refdoc,"
            mStr = mStr & "Apcode=@Apcode,"
            mStr = mStr & "Aptitle=@Aptitle,"
            mStr = mStr & "Apname=@Apname,"
            mStr = mStr & "Apaddr1=@Apaddr1,"
            mStr = mStr & "Apaddr2=@Apaddr2,"
            mStr = mStr & "Aptel=@Aptel,"
            mStr = mStr & "Apfax=@Apfax,"
            mStr = mStr & "Dateline=@Dateline,"
            mStr = mStr & "Personcode=@Personcode,"
            mStr = mStr & "Persontitle=@Persontitle,"
            mStr = mStr & "Personname=@Personname,"
            mStr = mStr & "Totalcost=@Totalcost,"
            mStr = mStr & "Comments=@Comments,"
            mStr = mStr & "Usercode=@Usercode "
            mStr = mStr & " Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' AddParameter calls run in the same order as the placeholders in the SQL, which
                ' matters for OleDb because it binds parameters by position, not by name.
                AddParameter("@Days", "" & CheckDate(TxtDays.DateTime))
                AddParameter("@Times", TxtTimes.Text)
                AddParameter("@Refdoc", TxtRefdoc.Text)
                AddParameter("@Apcode", TxtApcode.Text)
                AddParameter("@Aptitle", TxtAptitle.Text)
                AddParameter("@Apname", TxtApname.Text)
                AddParameter("@Apaddr1", TxtApaddr1.Text)
                AddParameter("@Apaddr2", TxtApaddr2.Text)
                AddParameter("@Aptel", TxtAptel.Text)
                AddParameter("@Apfax", TxtApfax.Text)
                AddParameter("@Dateline", "" & CheckDate(TxtDateline.DateTime))
                AddParameter("@Personcode", TxtPersoncode.Text)
                AddParameter("@Persontitle", TxtPersontitle.Text)
                AddParameter("@Personname", TxtPersonname.Text)
                AddParameter("@Totalcost", mTotalcost)
                AddParameter("@Comments", TxtComments.Text)
                AddParameter("@Usercode", "" & myUserCode)
                AddParameter("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            'Delete Stockdetail
            mStr = "Delete From Camebackdetail "
            mStr = mStr & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            'Save new Stockdetail
            GridView.MoveFirst()
            ' A row with an empty Stcode is not saved at all. A row whose Stcode is "-" is
            ' inserted but does not trigger AddStock. Any other row triggers AddStock and is then
            ' inserted.
            For iCount = 0 To GridView.RowCount - 1 Step 1
                mSNtypeCa = GridView.GetFocusedRowCellValue("SNtype")
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        Call AddStock()
                    End If
                    mStr = "Insert Into Camebackdetail(Docno,Item,JobNo,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                    mStr = mStr & "SNtype,SN,Quan,Addquan,Cost,Sumcost)"
                    mStr = mStr & " Values (@Docno,@Item,@JobNo,@Stcode,@Stdes,@Stitem,@Stcount,@Locationmain,@Stcut,@Layer,@Box,@Channel,@Cuttype,@Costtype,"
                    mStr = mStr & "@SNtype,@SN,@Quan,@Addquan,@Cost,@Sumcost)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mStr
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        AddParameter("@Docno", TxtDocno.Text)
                        ' Values prefixed with "" & are stored as empty strings when the cell is
                        ' empty. Raw values such as Item, Quan and Cost become DBNull through
                        ' AddParameter instead.
                        AddParameter("@Item", GridView.GetFocusedRowCellValue("Item"))
                        AddParameter("@JobNo", "" & GridView.GetFocusedRowCellValue("JobNo"))
                        AddParameter("@Stcode", "" & GridView.GetFocusedRowCellValue("Stcode"))
                        AddParameter("@Stdes", "" & GridView.GetFocusedRowCellValue("Stdes"))
                        AddParameter("@Stitem", GridView.GetFocusedRowCellValue("Stitem"))
                        AddParameter("@Stcount", "" & GridView.GetFocusedRowCellValue("Stcount"))
                        AddParameter("@Locationmain", "" & GridView.GetFocusedRowCellValue("Locationmain"))
                        AddParameter("@Stcut", GridView.GetFocusedRowCellValue("Stcut"))
                        AddParameter("@Layer", "" & GridView.GetFocusedRowCellValue("Layer"))
                        AddParameter("@Box", "" & GridView.GetFocusedRowCellValue("Box"))
                        AddParameter("@Channel", "" & GridView.GetFocusedRowCellValue("Channel"))
                        ' Only the first character of Cuttype, Costtype and SNtype is stored; for
                        ' example, a cell starting with "Y" is saved as "Y".
                        AddParameter("@Cuttype", "" & Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1))
                        AddParameter("@Costtype", "" & Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1))
                        AddParameter("@SNtype", "" & Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1))
                        AddParameter("@SN", "" & GridView.GetFocusedRowCellValue("SN"))
                        AddParameter("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                        AddParameter("@Addquan", GridView.GetFocusedRowCellValue("Addquan"))
                        AddParameter("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                        AddParameter("@Sumcost", GridView.GetFocusedRowCellValue("Sumcost"))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' The log entry, with action "E", is written inside the same transaction, so it
            ' commits or rolls back with the data.
            Select Case myDatabasetype
                Case DatabaseType.Access
                    Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case DatabaseType.SqlServer
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case DatabaseType.MySql
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            ' Commit runs only after the header, the delete, every insert and the log have all
            ' succeeded.
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' The form is cleared after a successful save only when myClearText is "Y".
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            ' The inner Try keeps a failing rollback, such as when the error happened before
            ' BeginTransaction, from raising a second exception.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This block runs after success, after an error and after the early exits inside the
            ' Try, so the title always returns to Add mode and the connection is closed.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' AddParameter builds a provider-neutral parameter through IDbDataParameter and appends it to
    ''' myCmd, so callers must clear Parameters before each new statement. Nothing is turned into
    ''' DBNull.Value so an empty cell is written as SQL NULL.
    ''' </summary>
    Private Sub AddParameter(ByVal name As String, ByVal value As Object)
        Dim mParam As IDbDataParameter = myCmd.CreateParameter()
        mParam.ParameterName = name
        mParam.Value = If(value Is Nothing, DBNull.Value, value)
        myCmd.Parameters.Add(mParam)
    End Sub
#End Region
End Class
