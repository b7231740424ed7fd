' Builds a job bill report for the document number in TxtDocno and either previews it or opens it
' in the Stimulsoft designer. Each method checks a permission flag and opens a fresh connection
' for the configured provider (OleDb, SQL Server or MySQL). It then fills a DataSet from
' View_jobbill, loads an .mrt template chosen by tax type, sets report variables and shows or
' designs the report. Once that returns, it writes a print or design log entry in a ReadCommitted
' transaction. PrintDataNormal takes templates from fixed files under myReportPath, while
' PrintDataCustom reads template paths from the Company table. Both reassign the same form-level
' myConn, myCmd, myAdapter, myTr and mySqldr.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The argument "P" means preview; any other value opens the designer. The method returns
    ''' silently, with no message, when the matching flag, mCanprint or mCandesign, is "N".
    ''' </summary>
    Private Sub PrintDataNormal(ByVal mChkprintdata As String)
        Dim rsprint As DataSet
        Dim mReportName As String
        Dim StiReport1 As Stimulsoft.Report.StiReport
        Dim mSql As String
        Dim ts As OleDb.OleDbTransaction
        Dim tss As SqlClient.SqlTransaction
        Dim tsm As MySqlTransaction
        Dim ex As Exception
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Return
            End If
        Else
            If mCandesign = "N" Then
                Return
            End If
        End If
        'เลือกฐานข้อมูล
        Select Case myDatabasetype
            ' Values 0, 1 and 2 select OleDb, SqlClient and MySQL. The same index later selects
            ' the matching adapter type and SaveLog routine, so all three switches must stay in
            ' step.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        StiReport1 = New Stimulsoft.Report.StiReport
        mSql = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' ADO.NET does not allow ConnectionString to change on an open connection, so any
                ' connection left open is closed before myStrConn is assigned.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'เรียกรายงาน
            mSql = "Select * From View_jobbill Where Docno=@Docno Order by Item"
            ' Every provider binds TxtDocno.Text to @Docno. Rows come back ordered by Item, so the
            ' bill lines reach the report in item order.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End Select
            'Set Data Report Grid
            rsprint = New DataSet
            ' The table is named View_jobbill inside the DataSet, which is the name the row-count
            ' check below looks up.
            myAdapter.Fill(rsprint, "View_jobbill")

            ' Only printing stops on an empty result. In design mode the template still opens,
            ' with an empty table behind it.
            If mChkprintdata = "P" Then
                If rsprint.Tables("View_jobbill").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Returning here still runs Finally, which calls Close again and restores the
                    ' cursor. Closing an already closed ADO.NET connection does nothing.
                    myConn.Close()
                    Return
                End If
            End If

            ' Only the first character of the tax type text counts. For example, "3 ..." takes the
            ' branch below that uses the temp templates, and "1 ..." takes this branch with the
            ' tax templates.
            If Mid(ComboTaxtype.Text, 1, 1) <> "3" Then
                ' Doctype index 5 selects the jobbill layout and every other index selects the
                ' full layout. The other branch tests index 2 instead.
                If ComboDoctype.SelectedIndex = 5 Then
                    mReportName = myReportPath & "\Rep_servicetaxjobbill.mrt"
                Else
                    mReportName = myReportPath & "\Rep_servicetaxfull.mrt" 'ต้นฉบับ
                End If
                ' The script language is set before Load and Compile. The variables below are
                ' assigned after Compile, through the report indexer, so they reach the compiled
                ' instance that Show or Design uses.
                StiReport1.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                StiReport1.Load(mReportName)
                StiReport1.Compile()
                StiReport1("Companyname") = myCompanyName
                StiReport1("Printname") = myUserName
                StiReport1("Billhead") = ComboDoctype.Text
                StiReport1("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                StiReport1("CompanyTel") = myCompanyTel
                StiReport1("CompanyFax") = myCompanyFax
                StiReport1("CompanyReg") = myCompanyReg
                StiReport1("CompanyTax") = myCompanyTax
                ' The grand total goes in twice, as Thai words from ThaiBaht and as English words
                ' from EngBaht. EngBaht takes the total as a string plus the main and sub currency
                ' names.
                StiReport1("Thaibath") = ThaiBaht(TxtTotalall.Value)
                StiReport1("Engbath") = EngBaht(CStr(TxtTotalall.Value), myMaincurrency, mySubcurrency)
                ' RegData attaches the filled DataSet as the report's data source. It comes after
                ' the variables and before Show or Design.
                StiReport1.RegData(rsprint)
                If mChkprintdata = "P" Then
                    StiReport1.Show()
                Else
                    StiReport1.Design()
                End If
            Else
                If ComboDoctype.SelectedIndex = 2 Then
                    mReportName = myReportPath & "\Rep_servicetempjobbill.mrt"
                Else
                    mReportName = myReportPath & "\Rep_servicetempfull.mrt" 'ต้นฉบับ
                End If
                StiReport1.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                StiReport1.Load(mReportName)
                StiReport1.Compile()
                ' This branch sets CompanySName instead of Companyname. The other variables match
                ' the tax branch.
                StiReport1("CompanySName") = myCompanySName
                StiReport1("Printname") = myUserName
                StiReport1("Billhead") = ComboDoctype.Text
                StiReport1("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                StiReport1("CompanyTel") = myCompanyTel
                StiReport1("CompanyFax") = myCompanyFax
                StiReport1("CompanyReg") = myCompanyReg
                StiReport1("CompanyTax") = myCompanyTax
                StiReport1("Thaibath") = ThaiBaht(TxtTotalall.Value)
                StiReport1("Engbath") = EngBaht(CStr(TxtTotalall.Value), myMaincurrency, mySubcurrency)
                StiReport1.RegData(rsprint)
                If mChkprintdata = "P" Then
                    StiReport1.Show()
                Else
                    StiReport1.Design()
                End If
            End If

            '************************* Start Save log ************************
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The log is written only once the report has been shown or designed without an
            ' exception. The entry is keyed by TxtDocno and uses "P" for print and "S" for
            ' design.
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            ' Commit runs only after the SaveLog call returns. If that call throws, Commit is
            ' skipped and Catch shows the error.
            myTr.Commit()
            '************************* End Save log **************************
            myConn.Close()
        Catch ex
            ' The message is mErrorMsg with the exception text appended. Finally then restores the
            ' cursor and closes the connection on every path, early returns included.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as PrintDataNormal, with two differences. The template path comes from
    ''' the Company table instead of a fixed file name, and ComboDoctype does not affect which
    ''' template is used.
    ''' </summary>
    Private Sub PrintDataCustom(ByVal mChkprintdata As String)
        Dim rsprint As DataSet
        Dim mReportName As String
        Dim StiReport1 As Stimulsoft.Report.StiReport
        Dim mSql As String
        Dim ts As OleDb.OleDbTransaction
        Dim tss As SqlClient.SqlTransaction
        Dim tsm As MySqlTransaction
        Dim ex As Exception
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Return
            End If
        Else
            If mCandesign = "N" Then
                Return
            End If
        End If

        'เลือกฐานข้อมูล
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        StiReport1 = New Stimulsoft.Report.StiReport
        mSql = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'เรียกรายงาน
            mSql = "Select * From View_jobbill Where Docno=@Docno Order by Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                    myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End Select
            'Set Data Report Grid
            rsprint = New DataSet
            myAdapter.Fill(rsprint, "View_jobbill")
            ' Unlike PrintDataNormal, an empty result stops both preview and design.
            If rsprint.Tables("View_jobbill").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Return
            End If

            ' A tax type starting with "3" reads the Servicetmpfile column; any other tax type
            ' reads Servicetaxfile.
            If Mid(ComboTaxtype.Text, 1, 1) <> "3" Then
                mSql = "Select * From Company "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    ' myCmd is the provider command created at the top of the method. It is reused
                    ' here for the Company query and later passed to the SaveLog routine.
                    mySqldr = .ExecuteReader
                End With
                ' Only the first Company row is used. If the table is empty, the method returns
                ' without showing a report or writing a log entry, and Finally closes the
                ' connection.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mReportName = mySqldr.Item("Servicetaxfile")
                Else
                    mReportName = ""
                    Return
                End If
                ' The reader is closed before any further command runs on myConn. SqlClient
                ' without MARS and MySQL allow only one open reader per connection, so the log
                ' insert would otherwise fail.
                mySqldr.Close()
                StiReport1.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                ' The stored column value is loaded exactly as it is, without the myReportPath
                ' prefix used by PrintDataNormal. It must therefore be a path the report library
                ' can open directly.
                StiReport1.Load(mReportName)
                StiReport1.Compile()
                StiReport1("Companyname") = myCompanyName
                StiReport1("Printname") = myUserName
                StiReport1("Billhead") = ComboDoctype.Text
                StiReport1("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                StiReport1("CompanyTel") = myCompanyTel
                StiReport1("CompanyFax") = myCompanyFax
                StiReport1("CompanyReg") = myCompanyReg
                StiReport1("CompanyTax") = myCompanyTax
                StiReport1("Thaibath") = ThaiBaht(TxtTotalall.Value)
                StiReport1("Engbath") = EngBaht(CStr(TxtTotalall.Value), myMaincurrency, mySubcurrency)
                StiReport1.RegData(rsprint)
                If mChkprintdata = "P" Then
                    StiReport1.Show()
                Else
                    StiReport1.Design()
                End If
            Else
                mSql = "Select * From Company "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mReportName = mySqldr.Item("Servicetmpfile")
                Else
                    mReportName = ""
                    Return
                End If
                mySqldr.Close()
                StiReport1.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                StiReport1.Load(mReportName)
                StiReport1.Compile()
                ' As in PrintDataNormal, the temp template receives CompanySName rather than
                ' Companyname.
                StiReport1("CompanySName") = myCompanySName
                StiReport1("Printname") = myUserName
                StiReport1("Billhead") = ComboDoctype.Text
                StiReport1("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                StiReport1("CompanyTel") = myCompanyTel
                StiReport1("CompanyFax") = myCompanyFax
                StiReport1("CompanyReg") = myCompanyReg
                StiReport1("CompanyTax") = myCompanyTax
                StiReport1("Thaibath") = ThaiBaht(TxtTotalall.Value)
                StiReport1("Engbath") = EngBaht(CStr(TxtTotalall.Value), myMaincurrency, mySubcurrency)
                StiReport1.RegData(rsprint)
                If mChkprintdata = "P" Then
                    StiReport1.Show()
                Else
                    StiReport1.Design()
                End If
            End If

            '************************* Start Save log ************************
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The log entry has the same shape as in PrintDataNormal: TxtDocno as the key, "P" for
            ' preview and "S" for design, all on the transaction opened just above.
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            ' This Close ends the success path. Finally calls Close again, which has no effect on
            ' an already closed connection.
            myConn.Close()
            '************************* End Save log **************************

        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
