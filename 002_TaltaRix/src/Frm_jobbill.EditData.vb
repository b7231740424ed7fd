' Saves edits to an existing job bill from the form back into the database. It checks edit rights
' and required fields, asks for confirmation, and then confirms that the bill's header row exists
' and reads the job number it was last saved under. Inside one transaction it swaps that job's
' status row for one on the current job, rewrites the header, and replaces every detail and
' payment row with what the two grids now hold. It then writes an "E" log entry and commits.
' SqlText and SqlNumber turn form and grid values into text that is spliced straight into the SQL
' strings.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.TextEditController
Imports DevExpress.Utils

Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

#Region "Edit"
    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling each single quote; when
    ''' myDatabasetype is 2 (the MySQL provider) backslashes are doubled first as well, so O'Neil\
    ''' becomes O''Neil\\. Nothing becomes an empty string through Convert.ToString.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim s As String = Convert.ToString(value)
        If myDatabasetype = 2 Then
            s = s.Replace("\", "\\")
        End If
        Return s.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Gives a grid value as SQL number text. An empty cell gives 0.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        ' Convert.ToString gives "" for Nothing and for DBNull, so empty cells fall into the "0"
        ' branch. Whitespace-only text also gives "0", but other text is returned untrimmed,
        ' exactly as the cell formats it.
        Dim s As String = Convert.ToString(value)
        If s.Trim.Length = 0 Then
            Return "0"
        End If
        Return s
    End Function

    ''' <summary>
    ''' Depends on shared form state: myConn, myCmd, myTr and mySqldr are fields that are reused
    ''' here, and myDatabasetype picks the provider classes (0 OleDb, 1 SqlClient, 2 MySql).
    ''' </summary>
    Private Sub EditData()
        ' Having no edit right makes it leave quietly without any message.
        If mCanedit = "N" Then
            GoTo EventExitSub
        End If
        Dim sql As String
        ' The connection and command are created again on each call so that they match the
        ' configured provider. A myDatabasetype outside 0 to 2 leaves whatever objects were
        ' already held.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        sql = ""
        ' Only the document number is trimmed before the check. A job number or service tax
        ' document made only of spaces passes these checks.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo EventExitSub
        End If
        If TxtJobNo.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo EventExitSub
        End If
        If TxtServicetaxdoc.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            GoTo EventExitSub
        End If
        ' A sale type whose text begins with "2" also needs a customer code.
        If Mid(ComboSaletype.Text, 1, 1) = "2" Then
            If TxtArcode.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo EventExitSub
            End If
        End If

        Dim i As Integer
        ' Answering No stops here, before any connection is opened.
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            GoTo EventExitSub
        End If


        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Closes a connection left open by an earlier call, so the connection string can
                ' be set and opened again.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From Jobbillhead  Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            ' Read is called before HasRows is tested. A missing document shows the not-found
            ' message and leaves through the Finally block, which still resets the form's mode
            ' text.
            mySqldr.Read()
            Dim mjobno As String
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GoTo EventExitSub
            End If
            mySqldr.Close()
            mjobno = ""


            ' This second read gets the job number stored on the header before the update. That
            ' lets the status row written by the last save be found, even if the user has since
            ' changed TxtJobNo.
            sql = "Select * From Jobbillhead Where Docno='" & SqlText(TxtDocno.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' If no row comes back, mjobno stays "" and the delete below matches job number "".
            If mySqldr.HasRows = True Then
                mjobno = mySqldr.Item("JobNo")
            End If

            mySqldr.Close()
            ' Every write from here on passes myTr, so the header, status, detail, payment and log
            ' changes commit or roll back as one unit.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'เอาสถานะงานเก่าออก
            sql = "Delete From Jobstatus Where  Docno='" & SqlText(mjobno) & "' And Reftype='" & Me.Name & "' And Refdoc='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Runs after the delete and within myTr, so whatever it reads for the old job no
            ' longer includes this bill's row.
            SetJobCurrStatus(myConn, myTr, mjobno)

            Dim jobSumcost As Decimal
            Dim Jobtotalprice As Decimal
            Dim Jobtotalreduceitem As Decimal

            ' The header totals for cost, item discount and price come from the footer summaries
            ' of those grid columns, not from the text boxes.
            jobSumcost = Sumcost.SummaryItem.SummaryValue
            Jobtotalreduceitem = Reduceitem.SummaryItem.SummaryValue
            Jobtotalprice = Price.SummaryItem.SummaryValue

            sql = "Update  Jobbillhead Set "
            sql = sql & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            sql = sql & "Times='" & SqlText(TxtTimes.Text) & "',"
            sql = sql & "JobNo='" & SqlText(TxtJobNo.Text) & "',"
            ' Combo fields keep only the first character of their text as the stored code. For
            ' example, text "2 ..." is saved as '2'.
            sql = sql & "Servicetype='" & Mid(ComboServicetype.Text, 1, 1) & "',"
            sql = sql & "Arcode='" & SqlText(TxtArcode.Text) & "',"
            sql = sql & "Artitle='" & SqlText(TxtArtitle.Text) & "',"
            sql = sql & "Arname='" & SqlText(TxtArname.Text) & "',"
            sql = sql & "Araddr1='" & SqlText(TxtAraddr1.Text) & "',"
            sql = sql & "Araddr2='" & SqlText(TxtAraddr2.Text) & "',"
            sql = sql & "Artel='" & SqlText(TxtArtel.Text) & "',"
            sql = sql & "Arfax='" & SqlText(TxtArfax.Text) & "',"
            sql = sql & "Armobile='" & SqlText(TxtArmobile.Text) & "',"
            sql = sql & "Aremail='" & SqlText(TxtAremail.Text) & "',"
            sql = sql & "Arwebsite='" & SqlText(TxtArwebsite.Text) & "',"
            sql = sql & "Artaxid='" & SqlText(TxtArtaxid.Text) & "',"
            sql = sql & "Arbranchcode='" & SqlText(TxtArbranchcode.Text) & "',"
            sql = sql & "Arpricetype='" & Mid(ComboArpricetype.Text, 1, 1) & "',"
            sql = sql & "Pdcode='" & SqlText(TxtPdcode.Text) & "',"
            sql = sql & "Brandcode='" & SqlText(TxtBrandcode.Text) & "',"
            sql = sql & "Pdclass='" & SqlText(TxtPdclass.Text) & "',"
            sql = sql & "Machineno='" & SqlText(TxtMachineno.Text) & "',"
            sql = sql & "Errorcode='" & SqlText(TxtErrorcode.Text) & "',"
            sql = sql & "Errdes1='" & SqlText(TxtErrdes1.Text) & "',"
            sql = sql & "Errdes2='" & SqlText(TxtErrdes2.Text) & "',"
            sql = sql & "Errdes3='" & SqlText(TxtErrdes3.Text) & "',"
            sql = sql & "Errdes4='" & SqlText(TxtErrdes4.Text) & "',"
            sql = sql & "Accessory1='" & SqlText(TxtAccessory1.Text) & "',"
            sql = sql & "Accessory2='" & SqlText(TxtAccessory2.Text) & "',"
            sql = sql & "MachineENV1='" & SqlText(TxtMachineENV1.Text) & "',"
            sql = sql & "MachineENV2='" & SqlText(TxtMachineENV2.Text) & "',"
            sql = sql & "Warrantytype='" & Mid(ComboWarrantytype.Text, 1, 1) & "',"
            sql = sql & "Warrantycardno='" & SqlText(TxtWarrantycardno.Text) & "',"
            sql = sql & "Warrantyexp='" & SqlText(TxtWarrantyexp.Text) & "',"
            sql = sql & "Transferjobno='" & SqlText(TxtTransferjobno.Text) & "',"
            sql = sql & "Jobtype='" & Mid(ComboJobtype.Text, 1, 1) & "',"
            sql = sql & "Paytype='" & Mid(ComboPaytype.Text, 1, 1) & "',"
            sql = sql & "Machinelocationcode='" & SqlText(TxtMachinelocationcode.Text) & "',"
            sql = sql & "Machinelocationdes='" & SqlText(TxtMachinelocationdes.Text) & "',"
            sql = sql & "Saletype='" & Mid(ComboSaletype.Text, 1, 1) & "',"
            sql = sql & "Dateline='" & CheckDate(TxtDateline.DateTime) & "',"
            sql = sql & "Sendday='" & CheckDate(TxtSendday.DateTime) & "',"
            sql = sql & "Servicetaxdoc='" & SqlText(TxtServicetaxdoc.Text) & "',"
            sql = sql & "Taxtype='" & Mid(ComboTaxtype.Text, 1, 1) & "',"
            ' Numeric boxes and summary values are joined in as unquoted numbers, using the
            ' Decimal's default string form.
            sql = sql & "Taxrate=" & TxtTaxrate.Value & ","
            sql = sql & "Totalprice =" & Jobtotalprice & ","
            sql = sql & "Totalreduceitem=" & Jobtotalreduceitem & ","
            sql = sql & "Totalamount=" & TxtTotalamount.Value & ","
            sql = sql & "Reducepercent=" & TxtReducepercent.Value & ","
            sql = sql & "Totalreduce=" & TxtTotalreduce.Value & ","
            sql = sql & "Totalall=" & TxtTotalall.Value & ","
            sql = sql & "Totalcost=" & jobSumcost & ","
            sql = sql & "Totaltrade=" & TxtTotaltrade.Value & ","
            sql = sql & "Totaltax=" & TxtTotaltax.Value & ","
            sql = sql & "Comments='" & SqlText(TxtComments.Text) & "',"
            sql = sql & "UserCode='" & SqlText(myUserCode) & "',"
            ' Salestatus is set like this: a checked box gives '3'; otherwise sale type "2" gives
            ' '2' and any other sale type gives '1'. For example, an unchecked box with sale type
            ' "1 ..." stores '1'.
            If CheckBoxSalestatus.Checked = True Then
                sql = sql & "Salestatus='" & "3" & "'  "
            Else
                If Mid(ComboSaletype.Text, 1, 1) <> "2" Then
                    sql = sql & "Salestatus='" & "1" & "'  "
                Else
                    sql = sql & "Salestatus='" & "2" & "'  "
                End If
            End If

            ' The update is keyed on the document number alone, so the number itself can't be
            ' changed through this path.
            sql = sql & " Where Docno='" & SqlText(TxtDocno.Text) & "' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' A status row is added only when a job number is filled in. Its status code 'DC' and
            ' the fixed text are stored under this form's name and this bill's number. If the job
            ' number changed, the old job lost its row above and the new job gets one here.
            If Trim(TxtJobNo.Text).Length > 0 Then
                sql = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                sql = sql & "Machinelocationcode,Machinelocationdes) Values ("
                sql = sql & "'" & SqlText(TxtJobNo.Text) & "',"
                sql = sql & "'" & CheckDate(TxtDays.DateTime) & "',"
                sql = sql & "'" & SqlText(TxtTimes.Text) & "',"
                sql = sql & "'" & "DC" & "',"
                sql = sql & "'" & "ปิดงาน" & "',"
                sql = sql & "'" & Me.Name & "',"
                sql = sql & "'" & SqlText(TxtDocno.Text) & "',"
                sql = sql & "'" & SqlText(myUserCode) & "',"
                sql = sql & "'" & SqlText(myUserName) & "',"
                ' Machine location code and description are stored empty on this status row.
                sql = sql & "'" & "" & "',"
                sql = sql & "'" & "" & "')"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

                ' Called with the job number now on the form, after the new status row is
                ' inserted, so it sees that row inside the same transaction.
                SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)

            End If


            ' Details are replaced rather than matched: all stored rows for the bill are deleted
            ' and the grid's rows are inserted again. Rows removed from the grid therefore
            ' disappear from the database.
            sql = "Delete From Jobbilldetail "
            sql = sql & "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The loop moves the grid's focus row by row and reads cells with
            ' GetFocusedRowCellValue. MoveFirst is needed so that reading starts at the top row.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                ' Rows with an empty stock code are skipped, but they still use up their Item
                ' number.
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    sql = "Insert Into Jobbilldetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                    sql = sql & " SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Reduceitempercent,Reduceitem,Amount,Sttype ) "
                    sql = sql & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    ' Item is the grid position plus one. With rows A, blank, C, the stored items
                    ' are 1 and 3.
                    sql = sql & "" & i + 1 & ","
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("Stcode")) & "'," & ""
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("Stdes")) & "'," & ""
                    ' Numeric cells go through SqlNumber, so an empty cell becomes 0 instead of
                    ' leaving a gap between commas.
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stitem")) & "," & ""
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("Stcount")) & "'," & ""
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("Locationmain")) & "'," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stcut")) & "," & ""
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("Layer")) & "'," & ""
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("Box")) & "'," & ""
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("Channel")) & "'," & ""
                    ' The type columns keep only their first character, as the header combos do.
                    sql = sql & "" & "'" & Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1) & "'," & ""
                    sql = sql & "" & "'" & Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1) & "'," & ""
                    sql = sql & "" & "'" & Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1) & "'," & ""
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("SN")) & "'," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Quan")) & "," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cutquan")) & "," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cost")) & "," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Price")) & "," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumcost")) & "," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumprice")) & "," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitempercent")) & "," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitem")) & "," & ""
                    sql = sql & "" & "" & SqlNumber(GridView.GetFocusedRowCellValue("Amount")) & "," & ""
                    sql = sql & "" & "'" & SqlText(GridView.GetFocusedRowCellValue("Sttype")) & "')"


                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                ' The focus moves on whether or not the row was saved, so the focused row stays in
                ' step with i.
                GridView.MoveNext()
            Next

            ' Payment lines are replaced the same way as the detail rows: delete all, then
            ' reinsert the rows whose Part is not empty.
            sql = "Delete From Jobbillpay "
            sql = sql & "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewPay.MoveFirst()
            For i = 0 To GridViewPay.RowCount - 1
                If GridViewPay.GetFocusedRowCellValue("Part").ToString.Length > 0 Then

                    sql = "Insert Into Jobbillpay(Docno,Item,Paytype,Part,Accnumber,Accdays,Paymoney)"
                    sql = sql & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    ' Unlike the detail rows, the payment Item comes from the grid's own Item
                    ' column and not from the loop counter.
                    sql = sql & "" & "" & GridViewPay.GetFocusedRowCellValue("Item") & "," & ""
                    sql = sql & "" & "'" & Mid(GridViewPay.GetFocusedRowCellValue("Paytype"), 1, 1) & "'," & ""
                    sql = sql & "" & "'" & SqlText(GridViewPay.GetFocusedRowCellValue("Part")) & "'," & ""
                    sql = sql & "" & "'" & SqlText(GridViewPay.GetFocusedRowCellValue("Accnumber")) & "'," & ""
                    sql = sql & "" & "'" & SqlText(GridViewPay.GetFocusedRowCellValue("Accdays")) & "'," & ""
                    ' Paymoney is joined in as it stands, without SqlNumber.
                    sql = sql & "" & "" & GridViewPay.GetFocusedRowCellValue("Paymoney") & ") "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPay.MoveNext()
            Next


            ' The log call for the matching provider runs before the commit and inside myTr, so
            ' the "E" log entry is saved or lost together with the edit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            ' Focus goes back to the first detail row after the loops have left it on the last
            ' row.
            GridView.MoveFirst()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' On any failure the error text is shown and the transaction is rolled back. The
            ' rollback sits in its own Try, so a failed rollback doesn't hide the first error.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
            GoTo EventExitSub
        Finally
            ' The Finally block runs on success, on failure and on the not-found exit, but not for
            ' the checks made before the Try. Each of these paths leaves the form titled in Add
            ' mode with its connection closed.
            Text = SetMode(mFormtext, "Add")
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
EventExitSub:
    End Sub

#End Region
End Class
