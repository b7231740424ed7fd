' Saves a new job bill from this form to the database as one transaction. After checking the add
' permission and the required fields, and after the user confirms, it opens the shared connection
' for the configured provider. It can take the next service and tax document numbers from the
' Docno counter table, and it rejects a document number that already exists in Jobbillhead. It
' then inserts the header, a job status row, one detail row per filled GridView row and one
' payment row per filled GridViewPay row, writes a log entry and commits. Any exception shows a
' message and rolls back, and Finally always restores the cursor and closes the connection.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_jobbill
    ''' <summary>
    ''' Works through form-level fields that the rest of the class shares: myConn, myCmd, myTr and
    ''' mySqldr are reassigned here, and one command object runs every statement, so each step sets
    ''' Connection and Transaction again before executing. Drawing numbers, checking for a duplicate
    ''' and inserting all run inside myTr, so a later failure also undoes the counter increments.
    ''' </summary>
    Private Sub AddData()
        Dim mySql As String
        Dim myReader3 As OleDbDataReader
        Dim myTR3 As OleDbTransaction
        Dim myReader4 As SqlDataReader
        Dim myTR4 As SqlTransaction
        Dim myReader5 As MySqlDataReader
        Dim myTR5 As MySqlTransaction

        Dim i, icount, iupdate, insert As Integer
        Dim n As Integer

        Dim sumtotalcost As Decimal
        Dim sumtotalredeceitem As Decimal
        Dim sumtotalprice As Decimal

        ' The permission flag is tested before any connection object is created, so leaving here
        ' needs no cleanup.
        If mCanadd = "N" Then
            Exit Sub
        End If
        ' The provider picked here fixes the concrete types of myConn and myCmd for the rest of
        ' this call; 0 uses OleDb, 1 uses SqlClient and 2 uses the MySQL client.
        Select Case myDatabasetype

            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand


            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand

            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand

        End Select

        mySql = ""
        ' Only the document number is trimmed before its length is tested. A job number or tax
        ' document made only of spaces passes the checks below. The document number must be filled
        ' in even when automatic numbering will replace it.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If TxtJobNo.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If TxtServicetaxdoc.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The sale type is judged by the first character of the combo text; a type starting with
        ' "2" needs a customer code, and other types may be saved without one.
        If Mid(ComboSaletype.Text, 1, 1) = "2" Then
            If TxtArcode.Text.Length = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            Cursor.Current = Cursors.WaitCursor
            ' Closing first lets the same connection object be reopened with myStrConn even if an
            ' earlier call left it open.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every later command, SetJobCurrStatus and the log writers receive this transaction,
            ' so all writes commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            ' Automatic service numbering needs both the global flag and the form flag set to "Y";
            ' otherwise the typed document number is saved unchanged.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then

                    'update Servicedoc
                    mySql = "Select * From Docno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader()
                    End With

                    ' Only the first Docno row is read, so the table is treated as a single row of
                    ' counters.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new number is the stored prefix followed by RunDigit of the counter
                        ' plus one. For example, with a counter of 41, RunDigit(42) is appended
                        ' and the update below stores 42, so the number on screen and the saved
                        ' counter agree.
                        TxtDocno.Text = mySqldr.Item("Servicedocref") & RunDigit(mySqldr.Item("Servicedocrun") + 1)
                        i = mySqldr.Item("Servicedocrun")
                        i = i + 1
                        ' The reader is closed before the UPDATE runs on the same connection,
                        ' because providers such as SqlClient without MARS allow only one open
                        ' reader per connection.
                        mySqldr.Close()
                        'update
                        mySql = "Update Docno Set Servicedocrun=" & i & ""

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' This second Close covers the branch where Docno returned no row.
                    mySqldr.Close()
                End If
            End If

            'DUP
            mySql = "Select * From Jobbillhead " & _
                         " Where Docno='" & SqlQuote(TxtDocno.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader()
            End With

            mySqldr.Read()
            ' On a duplicate the method leaves through Finally, which closes the connection
            ' without a commit, so the counter increment above is not kept.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If

            'update taxdoc
            If myRunDoc = "Y" Then
                ' Tax numbering has its own flag. A tax type starting with "3" draws from the
                ' Servicetemp counters, and any other tax type draws from the Servicetaxdoc
                ' counters, each built the same way as the service number.
                If mChkruntax = "Y" Then

                    mySql = "Select * From Docno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader()
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                            TxtServicetaxdoc.Text = mySqldr.Item("Servicetempdocref") & RunDigit(mySqldr.Item("Servicetempdocrun") + 1)
                            i = mySqldr.Item("Servicetempdocrun")
                            i = i + 1
                            mySqldr.Close()
                            'update
                            mySql = "Update Docno Set Servicetempdocrun=" & i & ""

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mySql
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        Else
                            TxtServicetaxdoc.Text = mySqldr.Item("Servicetaxdocref") & RunDigit(mySqldr.Item("Servicetaxdocrun") + 1)
                            i = mySqldr.Item("Servicetaxdocrun")
                            i = i + 1
                            mySqldr.Close()
                            'update
                            mySql = "Update Docno Set Servicetaxdocrun=" & i & ""

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mySql
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If

                    End If
                    mySqldr.Close()
                End If
            End If


            ''------Head
            sumtotalcost = Sumcost.SummaryItem.SummaryValue
            sumtotalredeceitem = Reduceitem.SummaryItem.SummaryValue
            sumtotalprice = Price.SummaryItem.SummaryValue

            ' Each column named here gets exactly one value appended below, in the same order, so
            ' adding or moving a column means changing both lists together.
            mySql = "Insert Into Jobbillhead(Docno,Days,Times,JobNo,Servicetype,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,Arfax,Armobile,"
            mySql = mySql & " Aremail,Arwebsite,Artaxid,Arbranchcode,Arpricetype,Pdcode,Brandcode,Pdclass,Machineno,Errorcode,Errdes1,Errdes2,Errdes3,Errdes4,"
            mySql = mySql & " Accessory1,Accessory2,MachineENV1,MachineENV2,Warrantytype,Warrantycardno,Warrantyexp,Transferjobno, "
            mySql = mySql & " Jobtype,Paytype,Machinelocationcode,Machinelocationdes,Taxtype ,Saletype, Dateline, Sendday ,Servicetaxdoc ,"
            mySql = mySql & " Taxrate,Totalprice, Totalreduceitem ,Totalamount ,Reducepercent ,Totalreduce ,Totalall ,Totalcost  ,Totaltrade ,Totaltax ,"
            mySql = mySql & " Comments ,Usercode ,Salestatus )"

            mySql = mySql & " Values ('" & SqlQuote(TxtDocno.Text) & "',"
            mySql = mySql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mySql = mySql & "'" & SqlQuote(TxtTimes.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtJobNo.Text) & "',"

            ' Coded combo boxes store only the first character of their text.
            mySql = mySql & "'" & Mid(ComboServicetype.Text, 1, 1) & "',"
            mySql = mySql & "'" & SqlQuote(TxtArcode.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtArtitle.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtArname.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtAraddr1.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtAraddr2.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtArtel.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtArfax.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtArmobile.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtAremail.Text) & "',"

            mySql = mySql & "'" & SqlQuote(TxtArwebsite.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtArtaxid.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtArbranchcode.Text) & "',"
            mySql = mySql & "'" & Mid(ComboArpricetype.Text, 1, 1) & "',"

            mySql = mySql & "'" & SqlQuote(TxtPdcode.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtBrandcode.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtPdclass.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtMachineno.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtErrorcode.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtErrdes1.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtErrdes2.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtErrdes3.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtErrdes4.Text) & "',"

            mySql = mySql & "'" & SqlQuote(TxtAccessory1.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtAccessory2.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtMachineENV1.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtMachineENV2.Text) & "',"
            mySql = mySql & "'" & Mid(ComboWarrantytype.Text, 1, 1) & "',"
            mySql = mySql & "'" & SqlQuote(TxtWarrantycardno.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtWarrantyexp.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtTransferjobno.Text) & "',"

            mySql = mySql & "'" & Mid(ComboJobtype.Text, 1, 1) & "',"
            mySql = mySql & "'" & Mid(ComboPaytype.Text, 1, 1) & "',"
            mySql = mySql & "'" & SqlQuote(TxtMachinelocationcode.Text) & "',"
            mySql = mySql & "'" & SqlQuote(TxtMachinelocationdes.Text) & "',"
            mySql = mySql & "'" & Mid(ComboTaxtype.Text, 1, 1) & "',"
            mySql = mySql & "'" & Mid(ComboSaletype.Text, 1, 1) & "',"
            mySql = mySql & "'" & CheckDate(TxtDateline.DateTime) & "',"
            mySql = mySql & "'" & CheckDate(TxtSendday.DateTime) & "',"
            mySql = mySql & "'" & SqlQuote(TxtServicetaxdoc.Text) & "',"

            ' Numeric values are added without quotes, using the default string conversion of each
            ' value.
            mySql = mySql & "" & TxtTaxrate.Value & ","
            mySql = mySql & "" & sumtotalprice & ","
            mySql = mySql & "" & sumtotalredeceitem & ","
            mySql = mySql & "" & TxtTotalamount.Value & ","
            mySql = mySql & "" & TxtReducepercent.Value & ","
            mySql = mySql & "" & TxtTotalreduce.Value & ","
            mySql = mySql & "" & TxtTotalall.Value & ","
            mySql = mySql & "" & sumtotalcost & ","
            mySql = mySql & "" & TxtTotaltrade.Value & ","
            mySql = mySql & "" & TxtTotaltax.Value & ","

            mySql = mySql & "'" & SqlQuote(TxtComments.Text) & "',"
            mySql = mySql & "'" & SqlQuote(myUserCode) & "',"


            ' The checkbox takes priority. Only when it is unchecked does the sale type decide
            ' between "1" and "2", with "2" used for sale types starting with "2".
            If CheckBoxSalestatus.Checked = True Then
                mySql = mySql & "'3' )" ''to Packing 

            Else
                If Mid(ComboSaletype.Text, 1, 1) <> "2" Then

                    mySql = mySql & "'1' )" ''Open Cash
                Else
                    mySql = mySql & "'2' )" ''Open Credit
                End If

            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The status row is keyed by the job number, not the bill number; Reftype holds the
            ' form's Name and Refdoc holds the bill number, which links the status back to this
            ' bill.
            If Trim(TxtJobNo.Text).Length > 0 Then

                mySql = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                mySql = mySql & "Machinelocationcode,Machinelocationdes) Values ("
                mySql = mySql & "'" & SqlQuote(TxtJobNo.Text) & "',"
                mySql = mySql & "'" & CheckDate(TxtDays.DateTime) & "',"
                mySql = mySql & "'" & SqlQuote(TxtTimes.Text) & "',"

                ' A fixed status code and a fixed description literal are written for every bill.
                mySql = mySql & "'DC',"
                mySql = mySql & "'ปิดงาน',"
                mySql = mySql & "'" & Me.Name & "',"
                mySql = mySql & "'" & SqlQuote(TxtDocno.Text) & "',"

                mySql = mySql & "'" & SqlQuote(myUserCode) & "',"
                mySql = mySql & "'" & SqlQuote(myUserName) & "',"

                ' The machine location columns of the status row are written as empty strings.
                mySql = mySql & "'',"

                mySql = mySql & "'')"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                ' SetJobCurrStatus receives the same connection and transaction, so whatever it
                ' writes is part of this commit.
                SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)
            End If
            ''---detail

            GridView.MoveFirst()

            For icount = 0 To GridView.RowCount - 1
                ' A row is saved only when Stcode has text. Item is icount + 1, so skipped rows
                ' leave gaps; with rows 1 and 3 filled and row 2 blank, the items saved are 1 and
                ' 3.
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then

                    mySql = "Insert Into Jobbilldetail(Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                    mySql = mySql & " SNtype,SN,Quan,Cutquan,Cost,Price,Sumcost,Sumprice,Reduceitempercent,Reduceitem,Amount,Sttype ) "

                    mySql = mySql & " Values ('" & SqlQuote(TxtDocno.Text) & "',"
                    mySql = mySql & "" & icount + 1 & ","

                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Stcode")) & "',"
                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Stdes")) & "',"
                    ' Numeric grid columns go through SqlNumber and are written unquoted, while
                    ' text columns go through SqlQuote inside quotes.
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stitem")) & ","

                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Stcount")) & "',"
                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Locationmain")) & "',"

                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Layer")) & "',"
                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Box")) & "',"

                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Channel")) & "',"
                    ' Coded grid columns keep only their first character, like the coded combos in
                    ' the header.
                    mySql = mySql & "'" & Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1) & "',"
                    mySql = mySql & "'" & Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1) & "',"

                    mySql = mySql & "'" & Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1) & "',"
                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("SN")) & "',"

                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Quan")) & ","
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cutquan")) & ","
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Cost")) & ","
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Price")) & ","
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Sumprice")) & ","
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitempercent")) & ","
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Reduceitem")) & ","
                    mySql = mySql & "" & SqlNumber(GridView.GetFocusedRowCellValue("Amount")) & ","

                    mySql = mySql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Sttype")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With


                End If
                GridView.MoveNext()
            Next
            '-------paydetail

            GridViewPay.MoveFirst()

            ' Payment rows are filtered on Part. Unlike detail rows, Item comes from the grid's
            ' own Item column, and Item and Paymoney are added as they are, without SqlNumber.
            For icount = 0 To GridViewPay.RowCount - 1
                If GridViewPay.GetFocusedRowCellValue("Part").ToString.Length > 0 Then

                    mySql = "Insert Into Jobbillpay(Docno,Item,Paytype,Part,Accnumber,Accdays,Paymoney)"

                    mySql = mySql & " Values ('" & SqlQuote(TxtDocno.Text) & "',"
                    mySql = mySql & "" & GridViewPay.GetFocusedRowCellValue("Item") & ","
                    mySql = mySql & "'" & Mid(GridViewPay.GetFocusedRowCellValue("Paytype"), 1, 1) & "',"

                    mySql = mySql & "'" & SqlQuote(GridViewPay.GetFocusedRowCellValue("Part")) & "',"
                    mySql = mySql & "'" & SqlQuote(GridViewPay.GetFocusedRowCellValue("Accnumber")) & "',"
                    mySql = mySql & "'" & SqlQuote(GridViewPay.GetFocusedRowCellValue("Accdays")) & "',"
                    mySql = mySql & "" & GridViewPay.GetFocusedRowCellValue("Paymoney") & ") "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPay.MoveNext()
            Next
            ' The log writer matches the provider and records action "A" with this bill number,
            ' inside the same transaction.
            Select Case myDatabasetype

                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            ' The commit happens only after every insert, the status update and the log entry have
            ' succeeded.
            myTr.Commit()

            ' Focus returns to the first grid row. Fields are cleared only when myClearText is
            ' "Y"; otherwise the form keeps the saved values, including any generated numbers.
            GridView.MoveFirst()

            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' The message shows the exception text. The rollback is wrapped in its own Try, so an
            ' error from the rollback does not replace this report.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try

                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Finally runs on every exit from the Try, including the duplicate Exit Sub, so the
            ' wait cursor is always reset and the connection closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty string for Nothing or DBNull. Otherwise it converts the value with CStr and
    ''' doubles each apostrophe, so O'Neil becomes O''Neil and can sit inside a single-quoted
    ''' literal. The caller adds the surrounding quotes.
    ''' </summary>
    Private Function SqlQuote(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        End If
        Return Replace(CStr(value), "'", "''")
    End Function
End Class
