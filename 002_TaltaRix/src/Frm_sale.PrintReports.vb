' Shows the current sale document as a Stimulsoft report, either as a preview or in the report
' designer, and then writes an access-log entry for that action. Both methods take "P" to preview
' and any other value to open the designer. Each one checks the matching permission flag, opens a
' fresh connection of the configured database kind and loads the View_sale rows for the form's
' document number. It then picks a template by the first character of the tax type, fills the
' report's variables from company and form values, and logs inside a transaction on that same
' connection. PrintDataNormal loads fixed template files from the report folder, while
' PrintDataCustom reads template paths from the Company table. Both share the form-level
' connection, command, adapter, reader and transaction fields, so each call replaces whatever a
' previous call left in them.
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With "P" only mCanprint gates the call, and with any other value only mCandesign does. A
    ''' flag of "N" returns silently, before any connection is created.
    ''' </summary>
    Private Sub PrintDataNormal(ByVal mChkprintdata As String)
        Dim ResultSet As DataSet
        Dim mReportPath As String
        Dim oRepFile As New Stimulsoft.Report.StiReport
        Dim mSql As String = ""
        Dim mTr As OleDb.OleDbTransaction
        Dim mTrsql As SqlClient.SqlTransaction
        Dim mTrmysql As MySql.Data.MySqlClient.MySqlTransaction


        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' A myDatabasetype of 0, 1 or 2 selects OLE DB, SQL Server or MySQL objects, and the same
        ' number later picks the adapter and the log routine. Any other value leaves myConn and
        ' myCmd as an earlier call left them.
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

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' ConnectionString can only be changed on a closed connection, so a connection
                ' that is still open is closed first.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

            End With
            'ป้อนคำสั่ง SQL
            mSql = "Select * From View_sale Where Docno=@Docno Order by Item"

            'ประกาศ Dataset
            Select Case myDatabasetype
                ' The form's document number is bound to @Docno instead of being joined into the
                ' SQL text. Ordering by Item makes the report list the lines in item order.
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With

                Case 1

                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 2

                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
            End Select

            ' The table name "View_sale" given to Fill is the name that the Rows.Count check below
            ' looks up, and RegData later passes the whole DataSet to the report.
            ResultSet = New DataSet
            'เพิ่มข้อมูลใน DataSet
            myAdapter.Fill(ResultSet, "View_sale")

            'ตรวจสอบจำนวน Record
            If mChkprintdata = "P" Then
                ' The empty check applies in print mode only, so with no matching rows the
                ' designer still opens. This lets a template be edited without a saved sale. The
                ' connection closed here is closed again in Finally.
                If ResultSet.Tables("View_sale").Rows.Count < 1 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' Mid takes the first character of the tax type text. "3" selects
            ' Rep_billtempfull.mrt, and anything else, including empty text (Mid("",1,1) gives
            ' ""), selects Rep_billtaxfull.mrt.
            If Mid(ComboTaxtype.Text, 1, 1) <> "3" Then
                mReportPath = myReportPath & "\Rep_billtaxfull.mrt"

                oRepFile.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                oRepFile.Load(mReportPath)
                oRepFile.Compile()
                oRepFile("Companyname") = myCompanyName
                oRepFile("Printname") = myUserName
                ' The heading is the document type text as currently chosen in the combo box.
                oRepFile("Billhead") = ComboDoctype.Text
                oRepFile("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                oRepFile("CompanyTel") = myCompanyTel
                oRepFile("CompanyFax") = myCompanyFax
                oRepFile("CompanyReg") = myCompanyReg
                oRepFile("CompanyTax") = myCompanyTax

                ' ThaiBaht and EngBaht both receive the same TxtTotalall value, so the two
                ' wordings on the bill describe one amount. EngBaht also takes the main and sub
                ' currency names.
                oRepFile("Thaibath") = ThaiBaht(TxtTotalall.Value)
                oRepFile("Engbath") = EngBaht(TxtTotalall.Value, myMaincurrency, mySubcurrency)
                oRepFile.RegData(ResultSet)

                ' The report is shown or designed before the log is written, so an exception while
                ' loading, compiling or showing skips the log and the transaction.
                If mChkprintdata = "P" Then
                    oRepFile.Show()
                Else
                    oRepFile.Design()
                End If

            Else
                mReportPath = myReportPath & "\Rep_billtempfull.mrt"

                oRepFile.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                oRepFile.Load(mReportPath)
                oRepFile.Compile()
                ' This template receives CompanySName, where the tax template receives
                ' Companyname, so the two templates read different company-name variables.
                oRepFile("CompanySName") = myCompanySName
                oRepFile("Printname") = myUserName
                oRepFile("Billhead") = ComboDoctype.Text
                oRepFile("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                oRepFile("CompanyTel") = myCompanyTel
                oRepFile("CompanyFax") = myCompanyFax
                oRepFile("CompanyReg") = myCompanyReg
                oRepFile("CompanyTax") = myCompanyTax

                oRepFile("Thaibath") = ThaiBaht(TxtTotalall.Value)
                oRepFile("Engbath") = EngBaht(TxtTotalall.Value, myMaincurrency, mySubcurrency)
                oRepFile.RegData(ResultSet)

                If mChkprintdata = "P" Then
                    oRepFile.Show()
                Else
                    oRepFile.Design()
                End If

            End If

            ' The transaction starts only after the report step, on the connection still open from
            ' the query. Passing myConn, myCmd and myTr lets the log routine's write run inside
            ' it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Select Case myDatabasetype
                Case 0

                    If mChkprintdata = "P" Then
                        ' "P" records a print and "S" records a design. The logged key is the
                        ' sale number, as in the add, edit and delete logs.
                        SaveLogAccess(Me.Text, Me.Name, TxtSalecode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtSalecode.Text, "S", "", myConn, myCmd, myTr)
                    End If

                Case 1

                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtSalecode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtSalecode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2

                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtSalecode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtSalecode.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            ' Commit keeps the log entry. If the log call throws, Commit is skipped and the Catch
            ' shows the error instead.
            myTr.Commit()
            myConn.Close()

        Catch ex As Exception
            ' A failure in connecting, filling, the report step or logging ends up here as a
            ' single warning box, and nothing is rethrown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' Finally resets the cursor and closes the connection on every path, including the
            ' early exit when no rows are found.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same permission gate, connection setup and query as PrintDataNormal. The difference
    ''' is that template paths are read from the Company table and an empty result is refused in
    ''' both modes.
    ''' </summary>
    Private Sub PrintDataCustom(ByVal mChkprintdata As String)
        Dim ResultSet As DataSet
        Dim mReportPath As String
        Dim oRepFile As New Stimulsoft.Report.StiReport
        Dim mSql As String = ""
        Dim mTr As OleDb.OleDbTransaction
        Dim mTrsql As SqlClient.SqlTransaction
        Dim mTrmysql As MySql.Data.MySqlClient.MySqlTransaction

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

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

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()

            End With
            'ป้อนคำสั่ง SQL
            mSql = "Select * From View_sale Where Docno=@Docno Order by Item"

            'ประกาศ Dataset
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With

                Case 1

                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 2

                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
            End Select

            ResultSet = New DataSet
            'เพิ่มข้อมูลใน DataSet
            myAdapter.Fill(ResultSet, "View_sale")

            'ตรวจสอบจำนวน Record
            If ResultSet.Tables("View_sale").Rows.Count < 1 Then
                ' Unlike PrintDataNormal, this check runs in design mode as well, so the designer
                ' opens only for a document that has rows in View_sale.
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                myConn.Close()
                Exit Sub
            End If
            ' The template path comes from the Company row: Billtaxfile when the tax type does not
            ' start with "3", and Billtmpfile when it does. The stored value goes straight to
            ' Load, so it must name the .mrt file itself.
            If Mid(ComboTaxtype.Text, 1, 1) <> "3" Then
                mSql = "Select * From Company "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    ' myCmd was created without settings above, so its text, type and connection
                    ' are set here. No transaction is attached because BeginTransaction comes
                    ' later.
                    mySqldr = .ExecuteReader
                End With
                With mySqldr
                    ' Read is called once, so only the first Company row is used. With no rows the
                    ' method leaves without a report, a message or a log entry, and Finally still
                    ' closes the connection.
                    .Read()

                    If .HasRows = True Then
                        mReportPath = .Item("Billtaxfile")
                    Else
                        mReportPath = ""
                        Exit Sub
                    End If

                    ' The reader is closed before the transaction and the log command reuse this
                    ' connection.
                    .Close()
                End With

                oRepFile.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                oRepFile.Load(mReportPath)
                oRepFile.Compile()
                oRepFile("Companyname") = myCompanyName
                oRepFile("Printname") = myUserName
                oRepFile("Billhead") = ComboDoctype.Text
                oRepFile("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                oRepFile("CompanyTel") = myCompanyTel
                oRepFile("CompanyFax") = myCompanyFax
                oRepFile("CompanyReg") = myCompanyReg
                oRepFile("CompanyTax") = myCompanyTax

                oRepFile("Thaibath") = ThaiBaht(TxtTotalall.Value)
                oRepFile("Engbath") = EngBaht(TxtTotalall.Value, myMaincurrency, mySubcurrency)
                oRepFile.RegData(ResultSet)

                If mChkprintdata = "P" Then
                    oRepFile.Show()
                Else
                    oRepFile.Design()
                End If

            Else
                mSql = "Select * From Company "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                With mySqldr
                    .Read()

                    If .HasRows = True Then
                        mReportPath = .Item("Billtmpfile")
                    Else
                        mReportPath = ""
                        Exit Sub
                    End If

                    .Close()

                End With

                oRepFile.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                oRepFile.Load(mReportPath)
                oRepFile.Compile()
                ' As in PrintDataNormal, this branch sets CompanySName, while the other branch
                ' sets Companyname.
                oRepFile("CompanySName") = myCompanySName
                oRepFile("Printname") = myUserName
                oRepFile("Billhead") = ComboDoctype.Text
                oRepFile("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                oRepFile("CompanyTel") = myCompanyTel
                oRepFile("CompanyFax") = myCompanyFax
                oRepFile("CompanyReg") = myCompanyReg
                oRepFile("CompanyTax") = myCompanyTax

                oRepFile("Thaibath") = ThaiBaht(TxtTotalall.Value)
                oRepFile("Engbath") = EngBaht(TxtTotalall.Value, myMaincurrency, mySubcurrency)
                oRepFile.RegData(ResultSet)

                If mChkprintdata = "P" Then
                    oRepFile.Show()
                Else
                    oRepFile.Design()
                End If

            End If

            ' Logging again runs in its own transaction after the report has been shown or
            ' designed, so it is skipped if the report step throws.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0

                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtSalecode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtSalecode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1

                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtSalecode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtSalecode.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2

                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtSalecode.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtSalecode.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            ' The early exits above skip this close and rely on Finally, which also runs after
            ' this close.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub


End Class
