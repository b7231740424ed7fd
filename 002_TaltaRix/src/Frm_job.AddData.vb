' Saves a new service job from this form to the database in a single transaction. AddData checks
' the form and its grids and can draw the next running document number. It then inserts the job
' header, one row for each filled line of the parts, person, status, sub-status and document-link
' grids, a memo row and a log entry, and commits. Each statement AddData runs is built as SQL
' text, and SqlText and SqlNumber turn control and cell values into literals for that text. The
' connection, command, reader and transaction are shared fields (myConn, myCmd, mySqldr, myTr)
' that AddData creates anew for the provider chosen by myDatabasetype.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient


Imports System


Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.Utils.Frames

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a control or cell value into the body of a quoted SQL string literal; the caller adds
    ''' the surrounding quotes. Nothing and DBNull both give an empty string, so an empty cell is
    ''' stored as '' and not as NULL. Single quotes are doubled for every provider, so O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim xText As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        xText = CStr(value)
        ' Only for MySQL (myDatabasetype 2), where a backslash inside a string literal acts as an
        ' escape. Doubling it stores C:\jobs as typed, because the literal is written as C:\\jobs.
        If myDatabasetype = 2 Then xText = xText.Replace("\", "\\")
        Return xText.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Used for numeric cells. An empty cell (Nothing, DBNull or blank text) gives 0; CDec throws on
    ''' non-numeric text, and inside AddData that exception rolls back the whole save.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        If Convert.ToString(value).Trim.Length = 0 Then Return "0"
        Return CStr(CDec(value))
    End Function

    ''' <summary>
    ''' Saves the form as a new job. Checks that return early run before the transaction starts, so
    ''' nothing has been written when they fail. After BeginTransaction, any exception, including a
    ''' non-numeric cell passed to SqlNumber, rolls back every insert and the running-number update
    ''' together. The grids are read by moving the focused row with MoveFirst and MoveNext, so each
    ''' grid's focus ends on its last row, or on the failing row when a check stops the save.
    ''' </summary>
    Private Sub AddData()

        Dim mSql As String
        Dim mTotalcost As Decimal
        Dim mTotalprice As Decimal
        Dim mTotalreduceitem As Decimal
        Dim mJobnodocrun As Integer
        Dim xTrantype As String
        Dim I As Integer
        Dim I2 As Integer
        ' Exits at once without a message when the form does not allow adding; this and the next
        ' checks run before the Try, so the Finally block does not reset the title for them.
        If mCanadd = "N" Then Exit Sub
        ' CheckDupSN is consulted only when the parts grid has rows; when it returns True the save
        ' stops here.
        If GridView.RowCount > 0 Then
            If CheckDupSN() Then Exit Sub
        End If


        ' Creates fresh provider objects on each save. The value 0 selects OleDb, 1 selects
        ' SqlClient and 2 selects MySQL. myDbType gets a provider-specific type value, although
        ' the inserts below build literal SQL text rather than typed parameters.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myDbType = OleDbType.Empty
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = SqlDbType.BigInt
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
                myDbType = MySqlDbType.Decimal
        End Select
        mSql = ""


        ' A document number is required even when a running number will replace it later, because
        ' the duplicate check below runs against the number typed here.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' Answering No cancels before any connection is opened.
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Closes the shared connection if an earlier use left it open, so that the
                ' connection string can be reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Looks for an existing job header with the typed document number. This check runs
            ' outside the transaction and before a running number is generated, so a generated
            ' number is not checked here.
            mSql = "Select * From Jobhead  Where Docno='" & SqlText(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' With no match, Read returns False and HasRows is False, so the save continues. Any
            ' matching row stops it with the duplicate message, and the Finally block still closes
            ' the connection.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()

            ' Validates each parts row before anything is written. Rows with a blank stock code
            ' are ignored, and rows whose code is "-" need no location or serial. Every other row
            ' needs a main location, and a row whose SNtype is Y also needs a serial number.
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").ToString().Length > 0 Then
                    If Not Trim(GridView.GetFocusedRowCellValue("Stcode")) = "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").ToString().Length = 0 Then
                            MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").ToString().Length = 0 Then
                                MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next

            ' Starts a ReadCommitted transaction. Every command from here on is given myTr, so the
            ' counter update and all inserts are committed or rolled back as one unit.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The running number is drawn only when both the global setting and this form's
            ' setting are Y; otherwise the typed document number is saved as is.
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
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the prefix in Jobnodocref followed by RunDigit of the
                        ' counter plus one. For a counter of 41, RunDigit receives 42, and 42 is
                        ' written back below. TxtDocno is overwritten before the commit, so every
                        ' later insert and the log use the generated number.
                        TxtDocno.Text = mySqldr.Item("Jobnodocref") & RunDigit(mySqldr.Item("Jobnodocrun") + 1)
                        mJobnodocrun = mySqldr.Item("Jobnodocrun")
                        mJobnodocrun = mJobnodocrun + 1
                        mySqldr.Close()

                        ' This UPDATE has no WHERE clause, so it sets Jobnodocrun on every row of
                        ' the Docno table. The read above used whichever row came first.
                        mSql = "Update Docno Set Jobnodocrun=" & mJobnodocrun & ""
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


            ' The three totals come from the footer summaries of the parts grid columns. The other
            ' header amounts come from the form's numeric editors.
            mTotalcost = Sumcost.SummaryItem.SummaryValue
            mTotalreduceitem = Reduceitem.SummaryItem.SummaryValue
            mTotalprice = Price.SummaryItem.SummaryValue

            ' Each new job starts with status BJ. The status becomes EA below if at least one
            ' person row is saved, and the header is then updated to match.
            TxtCurrstatus.Text = "BJ"
            mSql = "Insert Into Jobhead(Docno,Days,Times,Servicetype,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,Arfax,Armobile,"
            mSql = mSql & " Aremail,Arwebsite,Artaxid,Arbranchcode,Arpricetype,Pdcode,Brandcode,Pdclass,Machineno,Pdtype,Errorcode,Errdes1,Errdes2,"
            mSql = mSql & " Errdes3,Errdes4,Accessory1,Accessory2,MachineENV1,MachineENV2,Warrantytype,Warrantycardno,Warrantyexp,Transferjobno, "
            mSql = mSql & " Jobtype,Paytype,Maxmoney,Finalday,Finaltime,Joblevel,Jobrecvcode,Jobrecvname, "
            mSql = mSql & " Taxtype,Taxrate,Totalprice,Totalreduceitem,Totalamount,Reducepercent, Totalreduce,  "
            mSql = mSql & " Totalall,Totalcost,Totaltrade,Totaltax,Comments,Usercode,Currstatus,Servicevoice )"
            ' The columns here must stay in the same order as the column list above. Each combo
            ' box contributes only its first character, taken with Mid(...,1,1), so its text is
            ' expected to start with the stored code; the service-voice combo contributes its
            ' first three characters.
            mSql = mSql & " Values ('" & SqlText(TxtDocno.Text) & "',"
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql & "'" & SqlText(TxtTimes.Text) & "',"
            mSql = mSql & "'" & SqlText(Mid((ComboServicetype.Text), 1, 1)) & "',"

            mSql = mSql & "'" & SqlText(TxtArcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArtitle.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArname.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtAraddr1.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtAraddr2.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArtel.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArfax.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArmobile.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtAremail.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArwebsite.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArtaxid.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtArbranchcode.Text) & "',"
            mSql = mSql & "'" & SqlText(Mid((ComboArpricetype.Text), 1, 1)) & "',"

            mSql = mSql & "'" & SqlText(TxtPdcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtBrandcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtPdclass.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtMachineno.Text) & "',"
            mSql = mSql & "'" & SqlText(Mid((ComboPdtype.Text), 1, 1)) & "',"

            mSql = mSql & "'" & SqlText(TxtErrorcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrdes1.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrdes2.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrdes3.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtErrdes4.Text) & "',"

            mSql = mSql & "'" & SqlText(TxtAccessory1.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtAccessory2.Text) & "',"

            mSql = mSql & "'" & SqlText(TxtMachineENV1.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtMachineENV2.Text) & "',"
            mSql = mSql & "'" & SqlText(Mid((ComboWarrantytype.Text), 1, 1)) & "',"
            mSql = mSql & "'" & SqlText(TxtWarrantycardno.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtWarrantyexp.Text) & "',"

            mSql = mSql & "'" & SqlText(TxtTransferjobno.Text) & "',"
            mSql = mSql & "'" & SqlText(Mid((ComboJobtype.Text), 1, 1)) & "',"
            mSql = mSql & "'" & SqlText(Mid((ComboPaytype.Text), 1, 1)) & "',"
            ' Numeric editor values are appended without quotes and without SqlNumber. This
            ' literal and the other numeric values below rely on their string form being valid in
            ' SQL.
            mSql = mSql & "" & TxtMaxmoney.Value & ","
            mSql = mSql & "'" & CheckDate(TxtFinalday.DateTime) & "',"
            mSql = mSql & "'" & SqlText(TxtFinalTime.Text) & "',"
            mSql = mSql & "'" & SqlText(Mid(ComboJoblevel.Text, 1, 1)) & "',"

            mSql = mSql & "'" & SqlText(TxtJobrecvcode.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtJobrecvname.Text) & "',"
            mSql = mSql & "'" & SqlText(Mid(ComboTaxtype.Text, 1, 1)) & "',"
            mSql = mSql & "" & TxtTaxrate.Value & ","
            mSql = mSql & "" & mTotalprice & ","
            mSql = mSql & "" & mTotalreduceitem & ","
            mSql = mSql & "" & TxtTotalamount.Value & ","
            mSql = mSql & "" & TxtReducepercent.Value & ","
            mSql = mSql & "" & TxtTotalreduce.Value & ","
            mSql = mSql & "" & TxtTotalall.Value & ","
            mSql = mSql & "" & mTotalcost & ","
            mSql = mSql & "" & TxtTotaltrade.Value & ","
            mSql = mSql & "" & TxtTotaltax.Value & ","
            mSql = mSql & "'" & SqlText(TxtComments.Text) & "',"
            mSql = mSql & "'" & SqlText(myUserCode) & "',"
            ' Added without SqlText because its value at this point is the fixed code BJ set just
            ' above.
            mSql = mSql & "'" & TxtCurrstatus.Text & "',"
            mSql = mSql & "'" & SqlText(Mid((ComboServicevoice.Text), 1, 3)) & "')"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Writes one detail row for each parts row that has a stock code. A row whose code is
            ' "-" is still saved but does not affect stock.
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                xTrantype = GridView.GetFocusedRowCellValue("SNtype")
                If GridView.GetFocusedRowCellValue("Stcode").ToString().Length > 0 Then
                    If Not Trim(GridView.GetFocusedRowCellValue("Stcode")) = "-" Then
                        ' Cutstock is called while this row is the focused row, before the row's
                        ' own insert, and only for real stock codes.
                        Cutstock()
                    End If
                    mSql = "Insert Into Jobdetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                    mSql = mSql & " SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Reduceitempercent,Reduceitem,Amount, "
                    mSql = mSql & " Sttype,Docref,Docrefno,Repairposition)"
                    mSql = mSql & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    ' The item number is the 1-based grid position, not a count of saved rows, so
                    ' skipped rows leave gaps. For example, if rows 1 and 3 are filled and row 2
                    ' is blank, the saved items are 1 and 3.
                    mSql = mSql & "" & I + 1 & ","
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Stcode")) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Stdes")) & "',"
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Stcount")) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Locationmain")) & "',"
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Layer")) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Box")) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Channel")) & "',"
                    mSql = mSql & "'" & SqlText(Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1)) & "',"
                    mSql = mSql & "'" & SqlText(Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1)) & "',"
                    mSql = mSql & "'" & SqlText(Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1)) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("SN")) & "',"
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Quan")) & ","
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cutquan")) & ","

                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cost")) & ","
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Price")) & ","
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitempercent")) & ","
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitem")) & ","
                    mSql = mSql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Amount")) & ","
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Sttype")) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Docref")) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Docrefno")) & "',"
                    mSql = mSql & "'" & SqlText(GridView.GetFocusedRowCellValue("Repairposition")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' Saves each technician or staff row that has a person code; Labor and Commition go
            ' through SqlNumber, so blank cells are stored as 0.
            GridViewPerson.MoveFirst()
            For I2 = 0 To GridViewPerson.RowCount - 1
                If GridViewPerson.GetFocusedRowCellValue("Personcode").ToString().Length > 0 Then
                    mSql = "Insert Into Jobperson(Docno,Personcode,Personname,Labor,Commition)"
                    mSql = mSql & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    mSql = mSql & "'" & SqlText(GridViewPerson.GetFocusedRowCellValue("Personcode")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewPerson.GetFocusedRowCellValue("Personname")) & "',"
                    mSql = mSql & " " & SqlNumber(GridViewPerson.GetFocusedRowCellValue("Labor")) & " ,"
                    mSql = mSql & " " & SqlNumber(GridViewPerson.GetFocusedRowCellValue("Commition")) & " )"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                    ' Any saved person row marks the job as assigned (EA). The flag stays set for
                    ' the header update and the default status rows below.
                    TxtCurrstatus.Text = "EA"
                End If
                GridViewPerson.MoveNext()
            Next
            ' One memo row is written for every job, even when all five memo boxes are empty, in
            ' which case the values are stored as ''.
            mSql = "Insert Into Jobmemo(Docno,Jobmemo1,Jobmemo2,Jobmemo3,Jobmemo4,Jobmemo5)"
            mSql = mSql & " Values ('" & SqlText(TxtDocno.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtJobmemo1.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtJobmemo2.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtJobmemo3.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtJobmemo4.Text) & "',"
            mSql = mSql & "'" & SqlText(TxtJobmemo5.Text) & "') "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With


            ' The header was inserted with BJ, so it is updated only when person rows changed the
            ' status to EA.
            If TxtCurrstatus.Text = "EA" Then
                mSql = "Update Jobhead Set Currstatus='" & TxtCurrstatus.Text & "' "
                mSql = mSql & "Where Docno='" & SqlText(TxtDocno.Text) & "'"

                With myCmd

                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            End If
            ' xStatus becomes Y if any status row already has a status code. In that case the
            ' user's rows are saved unchanged and no default rows are generated.
            Dim xStatus As String
            xStatus = "N"
            GridViewStatus.MoveFirst()
            For I = 0 To GridViewStatus.RowCount - 1
                If GridViewStatus.GetFocusedRowCellValue("Jobstatus").ToString().Length > 0 Then
                    xStatus = "Y"
                End If
                GridViewStatus.MoveNext()
            Next
            If xStatus = "N" Then
                ' The loop bound is taken once from the starting row count, and each pass deletes
                ' whichever row is focused, to empty the grid before the default rows are added.
                For I = 0 To GridViewStatus.RowCount - 1
                    GridViewStatus.DeleteRow(GridViewStatus.FocusedRowHandle)
                Next
                ' For a job without people, the status grid receives a single BJ row stamped with
                ' the current date, TimenowPlus time, the receiver and the document number.
                ' mChkLoop is False while the cells are filled.
                If TxtCurrstatus.Text = "BJ" Then
                    mChkLoop = False
                    GridViewStatus.AddNewRow()
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobday"), DateTime.Now)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobtime"), myModule.TimenowPlus())
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobstatus"), "BJ")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes01)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Reftype"), "Jobhead")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Refdoc"), TxtDocno.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersoncode"), TxtJobrecvcode.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersonname"), TxtJobrecvname.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationcode"), "")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationdes"), "")
                    mChkLoop = True
                End If
                ' For a job with people, the grid receives a BJ row using description mDes01 and
                ' an EA row using description mDes02. Both rows carry the same receiver, reference
                ' and document number.
                If TxtCurrstatus.Text = "EA" Then
                    mChkLoop = False
                    GridViewStatus.AddNewRow()
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobday"), DateTime.Now)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobtime"), myModule.TimenowPlus())
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobstatus"), "BJ")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes01)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Reftype"), "Jobhead")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Refdoc"), TxtDocno.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersoncode"), TxtJobrecvcode.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersonname"), TxtJobrecvname.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationcode"), "")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationdes"), "")
                    GridViewStatus.AddNewRow()
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobday"), DateTime.Now)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobtime"), myModule.TimenowPlus())
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobstatus"), "EA")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobdescript"), mDes02)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Reftype"), "Jobhead")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Refdoc"), TxtDocno.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersoncode"), TxtJobrecvcode.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Jobpersonname"), TxtJobrecvname.Text)
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationcode"), "")
                    GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationdes"), "")
                    ' Adds a blank row and deletes it straight away through the focused row
                    ' handle, which leaves only the two filled rows in the grid.
                    GridViewStatus.AddNewRow()
                    GridViewStatus.DeleteRow(GridViewStatus.FocusedRowHandle)
                    mChkLoop = True
                End If
            End If
            ' Inserts every status row that has a status code, whether the user typed it or the
            ' code above generated it. Jobday goes through CheckDate, and the other cells go
            ' through SqlText.
            GridViewStatus.MoveFirst()
            For I = 0 To GridViewStatus.RowCount - 1
                If GridViewStatus.GetFocusedRowCellValue("Jobstatus").ToString().Length > 0 Then
                    mSql = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                    mSql = mSql & " Machinelocationcode,Machinelocationdes )"
                    mSql = mSql & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    mSql = mSql & "'" & CheckDate(GridViewStatus.GetFocusedRowCellValue("Jobday")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Jobtime")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Jobstatus")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Jobdescript")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Reftype")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Refdoc")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Jobpersoncode")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Jobpersonname")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Machinelocationcode")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewStatus.GetFocusedRowCellValue("Machinelocationdes")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewStatus.MoveNext()
            Next


            ' Sub-status rows are saved only when they have a description; rows with a blank
            ' description are skipped even if they have a code.
            GridViewSubstatus.MoveFirst()
            For I = 0 To GridViewSubstatus.RowCount - 1
                If GridViewSubstatus.GetFocusedRowCellValue("Substatusdes").ToString().Length > 0 Then
                    mSql = "Insert Into Jobsubstatuscode(Docno,Substatusday,Substatustime,Substatuscode,Substatusdes)"
                    mSql = mSql & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    mSql = mSql & "'" & CheckDate(GridViewSubstatus.GetFocusedRowCellValue("Substatusday")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewSubstatus.GetFocusedRowCellValue("Substatustime")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewSubstatus.GetFocusedRowCellValue("Substatuscode")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewSubstatus.GetFocusedRowCellValue("Substatusdes")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewSubstatus.MoveNext()
            Next

            ' Saves each document link that has a description. As with parts, Joblinkitem is the
            ' 1-based grid position, so rows with a blank description leave gaps in the numbering.
            GridViewDoclink.MoveFirst()
            For I = 0 To GridViewDoclink.RowCount - 1
                If GridViewDoclink.GetFocusedRowCellValue("Joblinkdes").ToString().Length > 0 Then
                    mSql = "Insert Into Jobdoclink(Docno,Joblinkitem,Joblinkdes,Joblinkfilepath )"
                    mSql = mSql & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    mSql = mSql & "" & I + 1 & ","
                    mSql = mSql & "'" & SqlText(GridViewDoclink.GetFocusedRowCellValue("Joblinkdes")) & "',"
                    mSql = mSql & "'" & SqlText(GridViewDoclink.GetFocusedRowCellValue("Joblinkfilepath")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewDoclink.MoveNext()
            Next

            ' The log writer is chosen by provider and receives the open connection, command and
            ' transaction. The action code "A" is passed for an add.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' The commit makes the header, detail rows, the counter change and the log visible
            ' together; refocusing the first parts row and clearing the form happen only after it
            ' succeeds.
            myTr.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            ' Shows the provider's message after the configured error prefix. The rollback also
            ' undoes the running-number update, but TxtDocno keeps the number generated in this
            ' attempt.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Any failure of the rollback itself is swallowed so that the Finally block still
                ' runs.
                myTr.Rollback()
            Catch ex2 As Exception
            End Try

        Finally
            ' Runs after a commit, after an error, and after any early exit inside the Try, such
            ' as a duplicate or a missing location. The form title is set back to Add mode, and
            ' the connection opened for this save is closed.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()

        End Try
    End Sub
End Class
