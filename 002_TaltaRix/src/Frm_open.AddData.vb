' Saves a new open document from this form, together with its grid lines, into the database
' selected by myDatabasetype: OleDb, SQL Server or MySQL. AddData checks the form fields and the
' grid rows, then opens a fresh connection and a ReadCommitted transaction. Inside that
' transaction it writes one Openhead row, one Opendetail row per grid line, optional Jobdetail and
' Jobstatus rows for the linked job, and a log entry, and then commits. AddParam is the shared
' helper for every parameterised statement: it appends values to the shared myCmd, so each
' statement clears the parameters first and calls AddParam in placeholder order. All work shares
' the form-level myConn, myCmd, myTr and mySqldr.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Function AddParam(ByVal mValue As Object) As String
        Dim mName As String
        ' Nothing or DBNull is stored as an empty string, so no parameter is ever added with a
        ' null value.
        If mValue Is Nothing OrElse IsDBNull(mValue) Then
            mValue = ""
        End If
        mName = "@p" & myCmd.Parameters.Count
        myCmd.Parameters.AddWithValue(mName, mValue)
        Return mName
    End Function

    ''' <summary>
    ''' Runs only when adding is allowed, the grid has rows and CheckDupSN reports no duplicate
    ''' serials. Every early exit after the Try begins still passes through Finally, which closes
    ''' the connection.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then
            Exit Sub
        End If
        If GridView.RowCount = 0 Then Exit Sub
        'Check in grid duplicate
        If CheckDupSN() Then Exit Sub
        Dim I As Integer
        Dim mSql As String
        Dim mydr As OleDbDataReader
        Dim myTrOle As OleDbTransaction
        Dim myDrSQL As SqlDataReader
        Dim myTrSQLCE As SqlTransaction
        Dim myDrMySQL As MySqlDataReader
        Dim myTrMySQL As MySqlTransaction
        Dim mChk As Boolean

        Dim mKeeptype, mKeepcode, mKeepdes As String
        Dim mMaxno As Integer
        Dim mDoctype As String
        Dim myCountitem As Integer
        Dim ex As Exception
        ' Keep type "2" never carries a job number, so the box is cleared before the checks below
        ' run.
        If Mid(ComboKeeptype.Text, 1, 1) = "2" Then
            TxtJobNo.Text = ""
        End If

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Trim(TxtPersoncode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Open type "1" is the job-linked case and cannot be saved without a job number.
        If Mid(ComboOpentype.Text, 1, 1) = "1" Then
            If Trim(TxtJobNo.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        If Mid(ComboKeeptype.Text, 1, 1) = "1" Then
            If Trim(TxtPersoncode.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        ' Keep type "2" requires a car code.
        If Mid(ComboKeeptype.Text, 1, 1) = "2" Then
            If Trim(TxtCarcode.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg5, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        ' Nothing touches the database until the user confirms.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Provider objects are picked by myDatabasetype: 0 is OleDb, 1 is SQL Server, 2 is MySQL.
        ' Any other value leaves the previous objects in place.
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
        mSql = ""
        Try
            ' The connection is reset and reopened from myStrConn, so each save starts on its own
            ' session.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every statement below is bound to myTr. Commit at the end makes all inserts
            ' permanent together, and the Catch rolls them back.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mChk = False
            ' When the grid search comes back False, the user sees mChkDes and nothing is saved.
            ' The grid is then moved back to the first row for the scan that follows.
            mChk = GridView.LocateByDisplayText(0, Stcode, "")
            GridView.MoveFirst()
            If mChk = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            GridView.MoveFirst()
            ' Validation pass that walks the grid by moving the focused row. Rows with an empty
            ' Stcode or a "-" code are skipped. Every other row must have a Locationmain, and rows
            ' with SNtype "Y" must also carry an SN.
            For I = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").Length = 0 Then
                                MessageBox.Show(mChkSNnumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If


                GridView.MoveNext()
            Next
            '----update/create docno------
            myCmd.Parameters.Clear()
            ' Refuses the save if an Openhead row with the typed document number already exists.
            mSql = "Select * From Openhead  Where Docno=" & AddParam(TxtDocno.Text) & ""
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader()
                .Parameters.Clear()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If

            ' Running numbers are used only when both myRunDoc and mChkrundoc are "Y". The number
            ' typed in the box, which was checked above, is replaced by the Opendocref prefix plus
            ' RunDigit of the next counter value. For example, Opendocrun 41 gives the prefix
            ' followed by RunDigit(42), and the counter is stored back as 42.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtDocno.Text = mySqldr.Item("Opendocref") & RunDigit(CInt(mySqldr.Item("Opendocrun") + 1))
                        myCountitem = mySqldr.Item("Opendocrun")
                        myCountitem = myCountitem + 1
                        mySqldr.Close()
                        ' This Update has no Where clause, so every row in Docno gets the new
                        ' counter.
                        mSql = "Update Docno Set Opendocrun=" & myCountitem & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If
            '----Update/Create Jobdetail column
            mMaxno = 0
            ' Finds the highest Jobdetail item for the job so new job lines continue the sequence.
            ' If the job has no lines yet, Max returns DBNull and mMaxno stays 0.
            If Trim(TxtJobNo.Text).Length > 0 Then
                myCmd.Parameters.Clear()
                mSql = "Select Max(item) As Chkmax From Jobdetail Where Docno=" & AddParam(TxtJobNo.Text) & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader()
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True AndAlso Not IsDBNull(mySqldr.Item("Chkmax")) Then
                    mMaxno = mySqldr.Item("Chkmax")
                End If
                mySqldr.Close()
            End If
            ' A job-linked open (type "1") is always saved with keep type "3". Any other open type
            ' stores the first character of the keep-type combo.
            If Mid(ComboOpentype.Text, 1, 1) = "1" Then
                mKeeptype = "3"
            Else
                mKeeptype = Mid(ComboKeeptype.Text, 1, 1)
            End If
            'create openhead
            myCmd.Parameters.Clear()
            ' Header insert. The date is placed in the SQL text as a quoted string from CheckDate,
            ' while every other value goes through AddParam in column order.
            mSql = "Insert Into Openhead(Docno,Days,Times,Opentype,JobNo,Arcode,Arname,Artel,"
            mSql = mSql & "Personcode,Personname,Keeptype,Carcode,Carregno,Totalcost,Comments,Usercode)"
            mSql = mSql & " Values (" & AddParam(TxtDocno.Text) & ","
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql & AddParam(TxtTimes.Text) & ","
            mSql = mSql & AddParam(Mid(ComboOpentype.Text, 1, 1)) & ","
            mSql = mSql & AddParam(TxtJobNo.Text) & ","
            mSql = mSql & AddParam(TxtArcode.Text) & ","
            mSql = mSql & AddParam(TxtArname.Text) & ","
            mSql = mSql & AddParam(TxtArtel.Text) & ","
            mSql = mSql & AddParam(TxtPersoncode.Text) & ","
            mSql = mSql & AddParam(TxtPersonname.Text) & ","
            mSql = mSql & AddParam(mKeeptype) & ","
            mSql = mSql & AddParam(TxtCarcode.Text) & ","
            mSql = mSql & AddParam(TxtCarregno.Text) & ","
            mSql = mSql & "" & AddParam(TxtTotalcost.Value) & ","
            mSql = mSql & AddParam(TxtComments.Text) & ","
            mSql = mSql & AddParam(myUserCode) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With


            'create opendetail
            If Mid(ComboOpentype.Text, 1, 1) = "1" Then
                mDoctype = "J"
            Else
                mDoctype = "Y"
            End If
            ' mKeepcode and mKeepdes start as pending ("PR") and are carried from row to row, so
            ' their value after the last row goes into Jobstatus. A row whose Openstatus is not
            ' "PR" switches them to waiting ("WT"). A row with Recvstatus "RE" sets them back to
            ' "PR". A "PR" row on its own leaves them unchanged. For example, rows WT, PR end as
            ' WT, while WT then a row with Recvstatus RE end as PR.
            mKeepcode = "PR"
            mKeepdes = mPendingMsg
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Stcode")) <> "-" Then
                        'check pending,waiting and cutstock
                        If Trim(GridView.GetFocusedRowCellValue("Openstatus")) = "PR" Then
                            ' Cutstock runs for a "PR" row before that row's Opendetail insert,
                            ' inside the open transaction.
                            Cutstock()
                        Else
                            mKeepcode = "WT"
                            mKeepdes = mWatingMsg
                        End If
                        If Trim(GridView.GetFocusedRowCellValue("Recvstatus")) = "RE" Then
                            mKeepcode = "PR"
                            mKeepdes = mPendingMsg
                        End If
                    End If
                    ' The "-" test above only controls the status and stock step. Every row with a
                    ' non-empty Stcode, including "-" rows, gets an Opendetail insert. The Item
                    ' and the other values come straight from the grid.
                    myCmd.Parameters.Clear()
                    mSql = "Insert Into Opendetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,"
                    mSql = mSql & "Channel,Cuttype,Costtype,SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Sttype,"
                    mSql = mSql & "Openstatus,Recvstatus,Returnquan,Addquan,Stockstatus)"
                    mSql = mSql & " Values (" & AddParam(TxtDocno.Text) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Item")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Stcode")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Stdes")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Stcount")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Locationmain")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Layer")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Box")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Channel")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Cuttype")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Costtype")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("SNtype")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("SN")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Price")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Sttype")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Openstatus")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Recvstatus")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Returnquan")) & ","
                    mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Addquan")) & ","
                    mSql = mSql & AddParam(mDoctype) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With

                    ' Only rows with Openstatus "PR" are copied into Jobdetail, and only when a
                    ' job number is set. Each copy takes the next item number: with an existing
                    ' max of 3, two copied rows become items 4 and 5.
                    If Trim(TxtJobNo.Text).Length > 0 Then
                        If Trim(GridView.GetFocusedRowCellValue("Openstatus")) = "PR" Then
                            mMaxno = mMaxno + 1
                            myCmd.Parameters.Clear()
                            mSql = "Insert Into Jobdetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                            mSql = mSql & " SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Reduceitempercent,Reduceitem,Amount, "
                            mSql = mSql & " Sttype,Docref,Docrefno,Repairposition)"
                            mSql = mSql & " Values (" & AddParam(TxtJobNo.Text) & ","
                            ' The item number is a counted integer placed directly into the SQL
                            ' text, not a parameter.
                            mSql = mSql & "" & mMaxno & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Stcode")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Stdes")) & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Stcount")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Locationmain")) & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Layer")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Box")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Channel")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Cuttype")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Costtype")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("SNtype")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("SN")) & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Price")) & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                            ' Both discount columns are fixed at 0, so Amount is simply Sumprice.
                            ' Docref records this form's name and Docrefno the open document
                            ' number, for tracing the line back.
                            mSql = mSql & "" & 0 & ","
                            mSql = mSql & "" & 0 & ","
                            mSql = mSql & "" & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                            mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Sttype")) & ","
                            mSql = mSql & AddParam(Me.Name) & ","
                            mSql = mSql & AddParam(TxtDocno.Text) & ","
                            mSql = mSql & "'')"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                                .Parameters.Clear()
                            End With
                        End If
                    End If


                End If
                GridView.MoveNext()
            Next
            'create jobstatus
            If Mid(ComboOpentype.Text, 1, 1) = "1" Then
                myCmd.Parameters.Clear()
                mSql = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                mSql = mSql & "Machinelocationcode,Machinelocationdes) Values ("
                mSql = mSql & AddParam(TxtJobNo.Text) & ","
                mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
                mSql = mSql & AddParam(TxtTimes.Text) & ","
                mSql = mSql & AddParam(mKeepcode) & ","
                mSql = mSql & AddParam(mKeepdes) & ","
                mSql = mSql & AddParam(Me.Name) & ","
                mSql = mSql & AddParam(TxtDocno.Text) & ","
                mSql = mSql & AddParam(TxtPersoncode.Text) & ","
                mSql = mSql & AddParam(TxtPersonname.Text) & ","
                mSql = mSql & "'',"
                mSql = mSql & "'')"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                ' Receives the same connection and transaction, so the job's current status is
                ' updated inside this save and is undone with it on rollback.
                SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)
            End If
            ' Writes an "A" log entry through the provider-specific logger, again inside the
            ' transaction.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select
            ' Commit happens only after the header, the details, any job rows and the log have all
            ' been written.
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' The form is cleared for the next entry only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex
            ' Any failure shows the message and rolls back all work done so far in this save.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The empty Catch keeps a failing rollback, such as one on an already closed
            ' connection, from raising a second error here.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every exit path, including the early Exit Sub calls inside the Try. It
            ' restores the cursor and closes the connection.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
