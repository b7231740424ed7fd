' Saves a new presale document from the form into whichever database `myDatabasetype` selects, as
' one transaction. `AddData` runs these steps in order: it checks the form, optionally issues the
' next document number from the Docno counter, rejects a number already in Presalehead, and
' inserts the header. It then optionally writes a Jobstatus entry, inserts one Presaledetail row
' per grid line that has a stock code, and writes the log. The shared `myConn`, `myCmd` and `myTr`
' carry every statement. `AddParam` builds the grid rows' parameters on that same `myCmd`, and
' `SqlText` escapes the values pasted into the other statements.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

    Private Sub AddData()
        ' The method quietly does nothing when `mCanadd` is "N", with no message.
        If mCanadd = "N" Then Return
        ' A blank document number is rejected even when numbering is on, so the box must hold
        ' something before a new number is issued.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            Return
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Return
        ' Picks the provider pair: 0 is OleDb, 1 is SqlClient and 2 is MySql. Any other value
        ' leaves `myConn` and `myCmd` as they were last set.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mRunDigit As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An open connection is closed first because ADO.NET does not allow
                ' `ConnectionString` to be changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Each later command sets `.Transaction = myTr`, because a command on a connection
            ' with a pending transaction must join it. That way the counter, header, job, detail
            ' and log writes commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            ' Numbering runs only when both `myRunDoc` and `mChkrundoc` are "Y". Otherwise the
            ' number typed in `TxtDocno` is used as it is.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    ' `HasRows` reports whether the result has any row, whatever `Read` returned.
                    ' The values come from the first row read.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' For example, if Presaledocrun is 41, the box shows Presaledocref
                        ' followed by `RunDigit(42)`, and 42 is written back below.
                        TxtDocno.Text = mySqldr.Item("Presaledocref") & RunDigit(mySqldr.Item("Presaledocrun") + 1)
                        mRunDigit = mySqldr.Item("Presaledocrun")
                        mRunDigit = mRunDigit + 1
                        ' The reader is closed before the update because the same connection runs
                        ' the next command.
                        mySqldr.Close()
                        ' The update has no Where clause, so every Docno row gets the new counter.
                        ' It is inside the transaction, so a later failure also undoes the
                        ' increment.
                        mSql = "Update Docno Set Presaledocrun=" & mRunDigit & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' This second close covers the path where Docno returned no rows.
                    mySqldr.Close()
                End If
            End If

            mSql = "Select * From Presalehead  Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' On a duplicate, `Return` leaves through `Finally`, which closes the connection
            ' without a commit, so nothing from this call is kept.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                mySqldr.Close()
                Return
            End If
            mySqldr.Close()

            ' This stays empty when the sale code matches no Personcode row, and an empty name is
            ' then stored.
            Dim mPersonname As String = ""
            '----- ชื่อพนักงาน
            mSql = "Select * From Personcode Where Personcode='" & SqlText(TxtSalecode.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mPersonname = mySqldr.Item("Personname")
            End If
            mySqldr.Close()

            mSql = "Insert Into Presalehead(Docno,Days,Times,JobNo,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,Arfax,"
            mSql = mSql & "Pdcode,Pddes,Brandcode,Pdclass,Pdmodel,PdSN,Errorcode,Errdes1,Errdes2,Errdes3,Errdes4,"
            mSql = mSql & "Arpricetype,Saletype,Dateline,Sendday,Sendtime,Taxtype,Taxrate,Totalprice,TotalReduceitem,"
            mSql = mSql & "Totalamount,Reducepercent,Totalreduce,Totalall,Totalcost,Totaltrade,Totaltax,Comments,Condition1,"
            mSql = mSql & "Condition2,Condition3,Salecode,Salename,Usercode,Presalestatus)"
            mSql = mSql & " Values ('" & SqlText(TxtDocno.Text) & "',"
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime()) & "',"
            mSql = mSql & "'" & SqlText(TxtTimes.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtJobNo.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArtitle.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArname.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtAraddr1.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtAraddr2.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArtel.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArfax.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtPdcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtPddes.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtBrandcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtPdclass.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtPdmodel.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtPdSN.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrorcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrdes1.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrdes2.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrdes3.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrdes4.Text) & "',"
            ' Only the first character of each combo's text is stored. An empty combo gives an
            ' empty string.
            mSql = mSql & "'" & SqlText(Mid(ComboArpricetype.Text, 1, 1)) & "',"
            mSql = mSql & "'" & SqlText(Mid(ComboSaletype.Text, 1, 1)) & "',"
            mSql = mSql & "'" & CheckDate(TxtDateline.DateTime()) & "',"
            mSql = mSql & "'" & CheckDate(TxtSendday.DateTime()) & "',"
            mSql = mSql & "'" & SqlText(TxtSendtime.Text) & "',"
            mSql = mSql & "'" & SqlText(Mid(ComboTaxtype.Text, 1, 1)) & "',"
            ' The numeric totals are concatenated without quotes, using their default string form.
            mSql = mSql & "" & TxtTaxrate.Value & ","
            mSql = mSql & "" & TxtTotalprice.Value & ","
            mSql = mSql & "" & TxtTotalreduceitem.Value & ","
            mSql = mSql & "" & TxtTotalamount.Value & ","
            mSql = mSql & "" & TxtReducepercent.Value & ","
            mSql = mSql & "" & TxtTotalreduce.Value & ","
            mSql = mSql & "" & TxtTotalall.Value & ","
            mSql = mSql & "" & TxtTotalcost.Value & ","
            mSql = mSql & "" & TxtTotaltrade.Value & ","
            mSql = mSql & "" & TxtTotaltax.Value & ","
            mSql = mSql & "'" & SqlText(TxtComments.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtCondition1.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtCondition2.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtCondition3.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtSalecode.Text) & "',"
            mSql = mSql & "'" & SqlText(mPersonname) & "',"
            mSql = mSql & "'" & SqlText(myUserCode) & "',"
            mSql = mSql & "'" & SqlText(Mid(ComboPresalestatus.Text, 1, 1)) & "')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The job entry is written only if `TxtJobNo` is non-blank after trimming. The
            ' untrimmed text is what gets stored.
            If Trim(TxtJobNo.Text).Length > 0 Then
                mSql = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                mSql = mSql & "Machinelocationcode,Machinelocationdes) Values ("
                mSql = mSql & "'" & SqlText(TxtJobNo.Text) & "',"
                mSql = mSql & "'" & CheckDate(TxtDays.DateTime()) & "',"
                mSql = mSql & "'" & SqlText(TxtTimes.Text) & "',"
                ' The status code "QT" and the description are fixed. Reftype is the form's
                ' `Name`, and Refdoc links back to this document number.
                mSql = mSql & "'" & "QT" & "',"
                mSql = mSql & "'" & "ออกใบเสนอราคา" & "',"
                mSql = mSql & "'" & Me.Name & "',"
                mSql = mSql & "'" & SqlText(TxtDocno.Text) & "',"
                mSql = mSql & "'" & SqlText(TxtSalecode.Text) & "',"
                mSql = mSql & "'" & SqlText(mPersonname) & "',"
                mSql = mSql & "'" & "" & "',"
                mSql = mSql & "'" & "" & "')"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                ' It gets the same connection and transaction, so whatever it writes shares this
                ' call's commit or rollback.
                SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)
            End If

            ' The loop reads the focused row, so it must start at the first row and call
            ' `MoveNext` on every pass, including passes for rows that are skipped. `RowCount`
            ' sets how many passes run.
            GridView.MoveFirst()
            For mRow As Integer = 0 To GridView.RowCount - 1
                ' Grid lines with an empty or null Stcode are not saved.
                If CellText(GridView.GetFocusedRowCellValue("Stcode")).Length > 0 Then
                    ' Clearing first matters because `AddParam` names each parameter from
                    ' `Parameters.Count`. With a clean list, Docno becomes @p0, Item @p1, and so
                    ' on through Sttype at @p24.
                    myCmd.Parameters.Clear()
                    ' The order of the `AddParam` calls must match the column list, because OleDb
                    ' binds "?" placeholders by position.
                    mSql = "Insert Into Presaledetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,"
                    mSql = mSql & "Channel,Cuttype,Costtype,SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,"
                    mSql = mSql & "Reduceitempercent,Reduceitem,Amount,Sttype)"
                    mSql = mSql & " Values (" & AddParam(TxtDocno.Text) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Item")) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Stcode"))) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Stdes"))) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Stcount"))) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Locationmain"))) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Layer"))) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Box"))) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Channel"))) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Cuttype"))) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Costtype"))) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("SNtype"))) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("SN"))) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Price")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Reduceitempercent")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Reduceitem")) & ","
                    mSql = mSql & AddParam(GridView.GetFocusedRowCellValue("Amount")) & ","
                    mSql = mSql & AddParam(CellText(GridView.GetFocusedRowCellValue("Sttype"))) & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next

            ' The log entry uses action "A" and is written through the same transaction, so the
            ' document and its log are committed together.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Me.Name, TxtDocno.Text, "A", "", CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "A", "", CType(myConn, SqlClient.SqlConnection), CType(myCmd, SqlClient.SqlCommand), CType(myTr, SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "A", "", CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select

            ' Commit happens only after every insert above has succeeded.
            myTr.Commit()
            GridView.MoveFirst()
            ' The form is reset only when `myClearText` is "Y". Otherwise the saved values stay on
            ' screen.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback errors are swallowed so that the message shown is the one from the first
            ' failure.
            Try
                myTr.Rollback()
            Catch
            End Try
            Return
        Finally
            ' This runs on every exit, including the early `Return`s, so the cursor is always
            ' restored and the connection always closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a parameter to the shared `myCmd` and returns the placeholder text to paste into the
    ''' SQL. It must be called before that command runs, and after its parameter list has been
    ''' cleared. `CreateParameter` makes the parameter type match the active provider.
    ''' </summary>
    Private Function AddParam(ByVal value As Object) As String
        Dim mParam As IDbDataParameter = myCmd.CreateParameter()
        Dim mName As String = "@p" & myCmd.Parameters.Count
        mParam.ParameterName = mName
        ' `Nothing` becomes `DBNull.Value`, so an empty grid cell is stored as a database null.
        mParam.Value = If(value Is Nothing, DBNull.Value, value)
        myCmd.Parameters.Add(mParam)
        ' OleDb takes only positional "?" markers, but the name is still set and counted so the
        ' numbering stays the same for every provider.
        If myDatabasetype = 0 Then Return "?"
        Return mName
    End Function

    ''' <summary>
    ''' Turns an empty grid cell, either `Nothing` or `DBNull`, into "" so that length checks and
    ''' string parameters never see a null.
    ''' </summary>
    Private Function CellText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value)
    End Function

    ''' <summary>
    ''' Prepares a value for pasting inside single quotes. A null gives "", and each quote is
    ''' doubled, so it's becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Dim mText As String = CStr(value).Replace("'", "''")
        ' On MySql a backslash is also doubled, because MySQL reads backslash as an escape inside
        ' string literals by default. For example, a\b is sent as a\\b.
        If myDatabasetype = 2 Then mText = mText.Replace("\", "\\")
        Return mText
    End Function
End Class
