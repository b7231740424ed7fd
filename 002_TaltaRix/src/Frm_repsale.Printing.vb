' Builds this form's sales reports from Salehead, View_sale and their payment and lookup tables,
' and either shows each report or opens its template in the designer. PrintData checks the user's
' right and opens the shared connection myConn for the provider set by myDatabasetype. It then
' runs the branch for the selected tab and radio button, which builds SQL text with SeekDate dates
' and optional filters, fills a new DataSet through a matching adapter, and registers it with a
' freshly loaded and compiled Stimulsoft template. The two payment reports build their rows in
' code from one aggregate query per payment type, and several reports fill a name or location
' column row by row through lookups on myCmd and mySqldr. SqlParam writes each placeholder and
' AddSqlParams or AddCodeRangeParams binds the values, so the number and order of marks and bound
' values must agree.
Imports MySql.Data
Imports Stimulsoft.Report

Partial Public Class Frm_repsale
    Inherits Form

    ''' <summary>
    ''' Builds the report chosen by the selected tab and radio button. It shows the report when
    ''' mChkprintdata is "P" and opens it in the designer for any other value. The user's print or
    ''' design right is checked first, and "N" ends the call before any connection is made. Each
    ''' branch fills its own DataSet, registers it with a freshly loaded template, and closes the
    ''' shared connection.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Holds the data handed to the report. Each branch assigns a new DataSet before filling
        ' it, so only the tables of the branch that ran reach RegData.
        Dim mDataset As DataSet
        ' Full path of the .mrt template, built from myReportPath plus a fixed file name. The two
        ' payment branches set it after their data is built rather than before the query.
        Dim mReportfile As String
        ' Row under construction in the two payment reports. It is created from the schema table
        ' with NewRow, filled column by column, and only then added with Rows.Add.
        Dim myrowf As DataRow
        ' Day index in the per-day payment loop. It is also written to ProgressBar.Value, so it
        ' runs from 0 to the day count minus one.
        Dim i As Integer
        ' Running payment total for one document in the per-document report. It becomes that row's
        ' Sumtotal.
        Dim mTotalgrand As Decimal
        ' Document index in the per-document payment loop, also written to ProgressBar.Value.
        Dim j As Integer
        ' Running payment total for one day in the per-day report. It becomes that row's Sumtotal.
        Dim mTotalnet As Decimal
        ' Holds the Saleheadpay list of documents that the per-document loop walks.
        Dim mDatasetg As DataSet
        ' Holds the Saleheadpay list of days that the per-day loop walks.
        Dim mDatasett As DataSet
        ' Row indexes for the lookup loops: n for the summary user report, p and q for the two
        ' location-based detail reports.
        Dim n, p, q As Integer
        ' Row index for the name lookup loop of the detail user report.
        Dim x As Integer

        ' Only "P" is checked against mCanprint. Every other value counts as a design request and
        ' is checked against mCandesign, so a caller passing "p" or "" takes the design path.
        If mChkprintdata = "P" Then
            ' This Exit Sub comes before the Try block. No cursor has been changed, no connection
            ' exists to close, and the user sees no message.
            If mCanprint = "N" Then Exit Sub
        Else
            ' A refused design request also returns silently, before any connection object is
            ' created.
            If mCandesign = "N" Then Exit Sub
        End If
        ' myDatabasetype picks the provider: 0 OleDb, 1 SqlClient, 2 MySQL. The same value later
        ' picks the adapter and command classes and the placeholder style in SqlParam, so all
        ' three must stay in step. For any other value myConn keeps whatever object it already
        ' held.
        Select Case myDatabasetype
            Case 0
                ' OleDb connection. With this provider SqlParam writes unnamed '?' marks, and
                ' bound values are matched by position.
                myConn = New OleDb.OleDbConnection
            Case 1
                ' SqlClient connection. SqlParam writes named '@p0', '@p1' marks, and AddSqlParams
                ' binds values under those same names.
                myConn = New SqlClient.SqlConnection
            Case 2
                ' MySQL connection from the MySql.Data library imported above. It uses the same
                ' '@p' naming as SqlClient.
                myConn = New MySqlClient.MySqlConnection
        End Select
        ' The report object is created outside Try, so a failure here reaches neither the Catch
        ' nor the Finally below. One StiReport serves the whole call, and the branch that runs
        ' loads its template into it.
        Dim mReport As StiReport = New StiReport
        ' Reused for every SQL text in the call, including the lookup and payment queries built
        ' inside loops. Each query overwrites the previous text.
        Dim mySql As String = ""
        Try
            ' Set before the connection opens. Each not-found exit and the Finally block put the
            ' default cursor back.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' In ADO.NET, ConnectionString can only be changed on a closed connection. A
                ' connection left open by an earlier call is closed first so the string can be
                ' reassigned.
                If .State = ConnectionState.Open Then .Close()
                ' myStrConn is the shared connection string and must suit the provider chosen by
                ' myDatabasetype above.
                .ConnectionString = myStrConn
                ' The connection stays open for the whole branch. The adapters' Fill calls and the
                ' lookup readers all run on this one connection.
                .Open()
            End With
            ' Tab 0 reports read TxtBeginday, TxtEndday, TxtCode1, TxtCode2 and the combos without
            ' a 2 suffix. Tab 1 reports read TxtBeginday2, TxtEndday2, TxtCode3, TxtCode4 and the
            ' suffixed combos. Any other tab index builds no report.
            If TabControl.SelectedIndex = 0 Then
                ' Each radio button has its own If rather than an ElseIf chain. How many reports
                ' are built therefore depends on which buttons are checked at the time of the
                ' call.
                If RadioButton1.Checked Then
                    ' Daily listing: all Salehead rows in the date range, with no code filter.
                    mReportfile = myReportPath & "\Rep_salebyday.mrt"
                    ' Select * hands every Salehead column to the template, so the template can
                    ' bind to any of them.
                    mySql = "Select * From Salehead "
                    ' Dates go into the SQL text through SeekDate rather than as bound values.
                    ' Bound parameters in these queries therefore start at index 0 with the code
                    ' fields.
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                    ' Every report query in this method leaves out rows with Salestatus '3'. A new
                    ' report needs the same condition so its totals agree with the other reports.
                    mySql = mySql & " And Salestatus <> '3' "
                    ' Sorting by Days and then Docno lists documents in date order, and by number
                    ' within one day.
                    mySql = mySql & "Order By Days,Docno"
                    ' The adapter and command come from the same provider as myConn. A command
                    ' constructor from one provider will not take another provider's connection,
                    ' so this test must match the Select Case that created myConn.
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' A new DataSet is made on each run, so no table from an earlier report is
                    ' carried into this one.
                    mDataset = New DataSet
                    ' Fill runs on the connection opened above. Because the connection was already
                    ' open, Fill leaves it open for the later steps of the branch.
                    myAdapter.Fill(mDataset, "Salehead")
                    ' The empty-result message applies only to printing. In design mode the
                    ' template opens even with no rows, so its layout can still be edited against
                    ' an empty data set.
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            ' The message box is modal, so the method waits here until the user
                            ' closes it, then releases the connection and returns.
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' Variables set through Item are set on the compiled report, so Load and
                    ' Compile must come first. RegData exposes each table under the name given to
                    ' Fill, "Salehead" here, and the template's data source must use that same
                    ' name.
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        ' The file name must match a template in myReportPath. A missing or
                        ' unreadable file raises an exception, which the Catch block reports.
                        .Load(mReportfile)
                        .Compile()
                        ' Companyname and Printname are passed to every template in this method,
                        ' together with a condition text built for the branch.
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Shows the filter in words, built from the label captions and the boxes'
                        ' text. With Label1 reading 'From' and Label2 'To', the result reads
                        ' 'From: <begin text> To: <end text>'.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & ""
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            ' Show displays the rendered report in a viewer. Design, below, opens
                            ' the template in the designer with the data already registered.
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    ' Closing here and again in Finally causes no error, because Close on an
                    ' already closed ADO.NET connection does nothing.
                    myConn.Close()
                End If

                If RadioButton2.Checked Then
                    ' Arcode listing: the same Salehead rows as the daily listing, narrowed by an
                    ' Arcode filter from TxtCode1 and TxtCode2.
                    mReportfile = myReportPath & "\Rep_salebyarcode.mrt"
                    mySql = "Select * From Salehead "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    ' Both codes filled gives a Between range. A code in only one box, either box,
                    ' gives an equality test on the first placeholder. Both boxes empty adds no
                    ' code filter. AddCodeRangeParams binds values in exactly this shape, so the
                    ' two must change together.
                    If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                        ' Between includes both end values. With TxtCode1 'A100' and TxtCode2
                        ' 'A200', rows with Arcode A100 and A200 are kept along with those between
                        ' them, in the database's string order. If TxtCode1 sorts after TxtCode2,
                        ' no row qualifies.
                        mySql = mySql & " And Arcode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                        ' Only TxtCode2 filled: its value still goes into the first placeholder,
                        ' because AddCodeRangeParams binds whichever single box is filled as the
                        ' first value.
                        mySql = mySql & " And Arcode=" & SqlParam(0) & " "
                    ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                        ' Only TxtCode1 filled gives the same equality test, bound with TxtCode1's
                        ' value.
                        mySql = mySql & " And Arcode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' Binds values for the placeholders written above: two for a range, one for a
                    ' single code, none when both boxes are empty. The text test and this call
                    ' must read the same two boxes. A placeholder left without a value makes Fill
                    ' fail.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode1.Text, TxtCode2.Text)
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' The code captions and boxes are added even when a box is empty. The
                        ' condition text can therefore end with a caption and ': ' followed by
                        ' nothing.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label3.Text & ": " & TxtCode1.Text & " " & Label4.Text & ": " & TxtCode2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton3.Checked Then
                    ' Taxtype summary taken from ComboTaxtype, with no code boxes involved.
                    mReportfile = myReportPath & "\Rep_salebytaxtype.mrt"
                    mySql = "Select * From Salehead "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                    ' Mid(…, 1, 1) takes the first character of the combo text as the stored
                    ' Taxtype code. Every item in ComboTaxtype must therefore start with its
                    ' one-character code. That character is written into the SQL text directly,
                    ' not bound.
                    mySql = mySql & " And Taxtype ='" & Mid(ComboTaxtype.Text, 1, 1) & "' "
                    ' An empty ComboTaxtype text makes Mid return an empty string. The condition
                    ' above then reads Taxtype = '' and keeps only rows stored with an empty code.
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & "Order By Days,Docno"
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' The full combo text, not just its first character, goes into the
                        ' condition, so the reader sees the entry as listed in the combo.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label5.Text & ": " & ComboTaxtype.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton4.Checked Then
                    ' Saletype summary from ComboSaletype. It follows the same pattern as the
                    ' Taxtype report.
                    mReportfile = myReportPath & "\Rep_salebysaletype.mrt"
                    mySql = "Select * From Salehead "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                    ' The stored Saletype code is the first character of ComboSaletype's text.
                    ' Items in that combo must keep their code as the first character.
                    mySql = mySql & " And Saletype ='" & Mid(ComboSaletype.Text, 1, 1) & "' "
                    mySql = mySql & " And Salestatus <> '3' "

                    mySql = mySql & "Order By Days,Docno"

                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Label6 and the full ComboSaletype text supply the filter caption and
                        ' value.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label6.Text & ": " & ComboSaletype.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton5.Checked Then
                    ' Stcode summary, filtered by TxtCode1 and TxtCode2 under the two-box rule.
                    mReportfile = myReportPath & "\Rep_salebystcode.mrt"
                    ' This report reads View_sale but still fills a table named "Salehead". The
                    ' template binds to that table name, not to the view name.
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                        ' The range applies to Stcode, and its placeholders are bound by
                        ' AddCodeRangeParams after the command is created.
                        mySql = mySql & " And Stcode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                        mySql = mySql & " And Stcode=" & SqlParam(0) & " "
                    ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                        mySql = mySql & " And Stcode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' Binds the same two boxes the text test read, in the order the marks appear.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode1.Text, TxtCode2.Text)
                    mDataset = New DataSet
                    ' The name 'Salehead' is also what the empty check below reads, so both must
                    ' change together.
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label3.Text & ": " & TxtCode1.Text & " " & Label4.Text & ": " & TxtCode2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton6.Checked Then
                    ' Salecode summary, using TxtCode1 and TxtCode2 as the Salecode range.
                    mReportfile = myReportPath & "\Rep_salebysalecode.mrt"
                    mySql = "Select * From Salehead "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                        mySql = mySql & " And Salecode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                        mySql = mySql & " And Salecode=" & SqlParam(0) & " "
                    ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                        mySql = mySql & " And Salecode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' Same binding as the other code-range reports. Under OleDb the values fill
                    ' the two '?' marks in text order.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode1.Text, TxtCode2.Text)
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label3.Text & ": " & TxtCode1.Text & " " & Label4.Text & ": " & TxtCode2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton7.Checked Then
                    ' Usercode summary, with each row's person name added after the fill.
                    mReportfile = myReportPath & "\Rep_salebyusercode.mrt"
                    ' Arname As Personname exists only to create a Personname column in the filled
                    ' table. The Personcode lookup below overwrites every value in it before the
                    ' report sees the data.
                    mySql = "Select Salehead.* , Arname As Personname From Salehead "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                        ' Usercode range from TxtCode1 and TxtCode2, under the same two-box rule
                        ' as the other code reports.
                        mySql = mySql & " And Usercode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                        mySql = mySql & " And Usercode=" & SqlParam(0) & " "
                    ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                        mySql = mySql & " And Usercode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' The range values are bound on the adapter's own command, not on myCmd. The
                    ' lookup loop below therefore does not disturb them.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode1.Text, TxtCode2.Text)
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' Runs one query per report row. The row's Usercode is bound as the single
                    ' parameter, and the matching Personcode row supplies the name. A Usercode
                    ' with no Personcode row gets an empty name. AddSqlParams clears the shared
                    ' myCmd on every pass, so only the current row's value is bound.
                    For n = 0 To mDataset.Tables("Salehead").Rows.Count - 1
                        ' The lookup text is rebuilt on each pass but comes out the same. Only the
                        ' bound value changes from row to row.
                        mySql = "Select * From Personcode Where Personcode=" & SqlParam(0) & "  "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            ' The Usercode value is passed as stored. A DBNull Usercode is bound
                            ' as null, an equality test with null matches no row, and that row
                            ' gets an empty name.
                            AddSqlParams(myCmd, mDataset.Tables("Salehead").Rows(n).Item("Usercode"))
                            mySqldr = .ExecuteReader
                        End With
                        ' Read is called before HasRows is tested. When there is no row, the Else
                        ' branch runs without reading any column. When several Personcode rows
                        ' match, only the first one's name is used.
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' Personname comes from the Personcode table's own Personname column.
                            ' It replaces the Arname copy that the query placed in the column.
                            mDataset.Tables("Salehead").Rows(n).Item("Personname") = mySqldr.Item("Personname")
                        Else
                            mDataset.Tables("Salehead").Rows(n).Item("Personname") = ""
                        End If
                        mySqldr.Close()
                    Next
                    ' Leaves the shared myCmd with no parameters, so its next use does not carry a
                    ' value from this loop.
                    myCmd.Parameters.Clear()
                    ' The template is loaded only after the names are in place, so RegData hands
                    ' over the completed table.
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label3.Text & ": " & TxtCode1.Text & " " & Label4.Text & ": " & TxtCode2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton8.Checked Then
                    ' Arpricetype summary from ComboArpricetype.
                    mReportfile = myReportPath & "\Rep_salebyarpricetype.mrt"
                    mySql = "Select * From Salehead "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                    ' The stored Arpricetype code is the first character of ComboArpricetype's
                    ' text, with the same rule as the other code combos.
                    mySql = mySql & " And Arpricetype ='" & Mid(ComboArpricetype.Text, 1, 1) & "' "
                    mySql = mySql & " And Salestatus <> '3' "

                    mySql = mySql & "Order By Days,Docno"

                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Label7 and the full ComboArpricetype text supply the filter caption and
                        ' value.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label7.Text & ": " & ComboArpricetype.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton9.Checked Then
                    ' Profit report: per-document totals with cost, profit and cost percentage
                    ' computed in SQL.
                    mReportfile = myReportPath & "\Rep_salebyprofit.mrt"
                    ' Totalprofits is Totalall minus Totalcost. Percents is Totalcost as a share
                    ' of Totalall. For example, Totalall 1000 and Totalcost 600 give Totalprofits
                    ' 400 and Percents 60.
                    mySql = "Select Docno,Days,Salestatus,Arcode,Artitle,Taxdoc,Arname,Saletype,(Totalall-Totalcost) As Totalprofits,Totalcost,Totalall, "
                    mySql = mySql & "((Totalcost  / Totalall) * 100)  As Percents "
                    mySql = mySql & " From Salehead "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    ' The status filter comes before Group By, so excluded rows never reach the
                    ' grouping.
                    mySql = mySql & " And Salestatus <> '3' "
                    ' Group By lists every column the computed values come from. Rows that agree
                    ' on all of these columns collapse into one report row.
                    mySql = mySql & " Group By Docno,Days,Salestatus,Arcode,Artitle,Arname,Taxdoc,Saletype,Totalall,Totalcost "
                    ' Sorted by Docno first and then Days, unlike the listings that sort by date
                    ' first.
                    mySql = mySql & " Order By Docno,Days"
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    ' Totalprofits and Percents arrive as ordinary columns of the filled table, so
                    ' the template reads them like stored fields.
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Only the date range is shown, as this report has no other filter.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton10.Checked Then
                    ' Profit report narrowed by an Arcode range from TxtCode1 and TxtCode2.
                    mReportfile = myReportPath & "\Rep_salebyprofitarcode.mrt"
                    ' Same profit query as the previous report, with the Arcode filter added under
                    ' the two-box rule.
                    mySql = "Select Docno,Days,Salestatus,Arcode,Artitle,Arname,Taxdoc,Saletype,(Totalall-Totalcost)As Totalprofits,Totalcost,Totalall, "
                    mySql = mySql & "((Totalcost  / Totalall) * 100)  As Percents "
                    mySql = mySql & " From Salehead "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                        ' The Arcode condition comes before the status condition and Group By, so
                        ' it narrows the rows before they are grouped.
                        mySql = mySql & " And Arcode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                        mySql = mySql & " And Arcode=" & SqlParam(0) & " "
                    ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                        mySql = mySql & " And Arcode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Group By Docno,Days,Salestatus,Arcode,Artitle,Arname,Taxdoc,Saletype,Totalall,Totalcost "
                    mySql = mySql & " Order By Docno,Days"
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' Binds the Arcode values for the placeholders written above.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode1.Text, TxtCode2.Text)
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "Salehead")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' The condition lists the code captions and boxes, as in the other
                        ' code-range reports.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label3.Text & ": " & TxtCode1.Text & " " & Label4.Text & ": " & TxtCode2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton11.Checked Then
                    ' Item totals per Stcode across the date range, read from View_sale.
                    mReportfile = myReportPath & "\Rep_saletotalbystcode.mrt"
                    ' Stdes and Stcount are not aggregated, so they must stay in Group By. Totals
                    ' are per item over the date range. For example, two sale lines of quantity 2
                    ' and 3 give Quans 5.
                    mySql = "Select Stcode, Stdes, Stcount, Sum(Quan) As Quans, Sum(Amount) As Amounts, Sum(Sumcost) As Sumcosts "
                    mySql = mySql & " From View_sale "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Group By Stcode, Stdes, Stcount Order by Stcode "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    ' Unlike most of the summary reports, the table here is named 'View_sale'.
                    ' This template and the empty check below use that name.
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Only the date range appears in the condition, since this report has no
                        ' other filter.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton12.Checked Then
                    ' Sttype is part of Group By, so an item recorded under two stock types gives
                    ' two total rows. Rows are ordered by Stcode, not by Sttype.
                    mReportfile = myReportPath & "\Rep_saletotalbysttype.mrt"
                    ' Same item totals as the previous report, with Sttype added as an output
                    ' column and a grouping column.
                    mySql = "Select  Sttype,Stcode, Stdes, Stcount, Sum(Quan) As Quans,  "
                    mySql = mySql & " Sum(Amount) As Amounts, Sum(Sumcost) As Sumcosts From View_sale "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    ' SelectedIndex 0 means all stock types, so no Sttype condition is added. Any
                    ' other index filters on the first character of the combo text.
                    If ComboSttype.SelectedIndex <> 0 Then
                        ' SelectedIndex -1, with no entry chosen, is not 0. The filter is then
                        ' still added, using the first character of whatever text the combo shows.
                        mySql = mySql & " And Sttype = '" & Mid(ComboSttype.Text, 1, 1) & "'"
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Group By Sttype, Stcode, Stdes, Stcount Order by Stcode "

                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    ' The table is named 'View_sale', like the table of the previous item-totals
                    ' report.
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Label8 and the full ComboSttype text name the chosen stock type,
                        ' including the all-types entry at index 0.
                        .Item("ShowCondition") = Label1.Text & ": " & TxtBeginday.Text & " " & Label2.Text & ": " & TxtEndday.Text & " " & Label8.Text & ": " & ComboSttype.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                ' Payment breakdown per day. Only Saletype '1' sales are counted, both in the list
                ' of days and in every payment total. Days that have only other sale types do not
                ' appear.
                If RadioButton13.Checked Then
                    ' This Fill is used for the table's shape. The aliases give Days, Cash,
                    ' Credit, Cheque, Trans, Other and Sumtotal the column definitions of Days and
                    ' Totalcost, and the loop below adds one row per day to this table. Anything
                    ' this query itself returns stays in the table ahead of those rows, and the
                    ' report shows it too.
                    mySql = "Select Days,Totalcost As Cash,Totalcost As Credit,Totalcost As Cheque,"
                    mySql = mySql & "Totalcost As Trans,Totalcost As Other,Totalcost As Sumtotal From Salehead "
                    mySql = mySql & " Where Docno ='XXXXBLACKXXXX' "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    ' The table is created under the name 'Salehead'. The loop adds its rows to
                    ' this table, and the empty check and template both use this name.
                    myAdapter.Fill(mDataset, "Salehead")
                    ' Group by Days lists each qualifying day once. The loop below builds one
                    ' report row per day from five aggregate queries.
                    mySql = "Select Days From Salehead "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    ' Saletype '1' is fixed here and again in each payment query, so the day list
                    ' and the totals cover the same sales.
                    mySql = mySql & " And Salestatus <> '3' And Saletype = '1'"
                    mySql = mySql & " Group by Days "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDatasett = New DataSet
                    ' The list of days lives in its own DataSet. Rows added to mDataset inside the
                    ' loop therefore never change the loop's bound.
                    myAdapter.Fill(mDatasett, "Saleheadpay")
                    ' A ProgressBar does not accept a negative Maximum. With zero days the bar is
                    ' left as it was instead of being set to -1. Value i then runs from 0 to
                    ' Count-1 and never passes Maximum.
                    If mDatasett.Tables("Saleheadpay").Rows.Count > 0 Then
                        ' Example: three days gives Maximum 2, and the loop sets Value to 0, 1 and
                        ' 2, ending with a full bar.
                        ProgressBar.Maximum = mDatasett.Tables("Saleheadpay").Rows.Count - 1
                        ProgressBar.Value = 0
                    End If
                    For i = 0 To mDatasett.Tables("Saleheadpay").Rows.Count - 1
                        ' mTotalnet starts again at 0 for each day and collects only the sums that
                        ' are not NULL. Sumtotal therefore equals Cash + Credit + Cheque + Trans +
                        ' Other for that day. For example, cash 500, no credit lines, cheque 200
                        ' and nothing else gives Sumtotal 700.
                        mTotalnet = 0
                        ' NewRow copies the columns of the schema table. Days and all six amount
                        ' columns are set before Rows.Add below.
                        myrowf = mDataset.Tables("Salehead").NewRow
                        ' Days is copied from the day list. The same value is passed through
                        ' SeekDate for each payment query of this day.
                        myrowf.Item("Days") = mDatasett.Tables("Saleheadpay").Rows(i).Item("Days")
                        'เงินสด
                        mySql = "Select Sum(Salepay.Paymoney) As Totalcash "
                        ' An aggregate with no Group By always returns one row. HasRows is
                        ' therefore True even when no payment matches, and the sum arrives as
                        ' DBNull. The IsDBNull test turns that case into 0, and the missing amount
                        ' is not added to mTotalnet.
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno"
                        ' Days is matched exactly against the listed day, so the totals cover the
                        ' date the row shows.
                        mySql = mySql & " Where Days = " & SeekDate(mDatasett.Tables("Saleheadpay").Rows(i).Item("Days")) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1'"
                        ' Each Paytype code fills one column: '1' Cash, '2' Credit, '3' Cheque,
                        ' '4' Trans, '5' Other. Payments with any other code appear in no column
                        ' and in no Sumtotal. Adding a code needs a new column in the schema query
                        ' above and one more block like these.
                        mySql = mySql & " And Paytype='1' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            ' These per-day queries bind no values and depend on myCmd carrying no
                            ' parameters. Their dates are placed in the text through SeekDate.
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Totalcash")) Then
                                myrowf.Item("Cash") = mySqldr.Item("Totalcash")
                                ' mySqldr.Item returns an Object. The addition converts it to a
                                ' number at run time before adding it to the Decimal total.
                                mTotalnet = mTotalnet + mySqldr.Item("Totalcash")
                            Else
                                myrowf.Item("Cash") = 0.0
                            End If
                        Else
                            myrowf.Item("Cash") = 0.0
                        End If
                        ' The reader is closed before the next ExecuteReader on the same
                        ' connection. ADO.NET allows only one open reader per connection here, so
                        ' a reader left open would make the next query fail.
                        mySqldr.Close()
                        'เครดิต
                        mySql = "Select Sum(Paymoney) As Totalcredit "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno"
                        mySql = mySql & " Where Days = " & SeekDate(mDatasett.Tables("Saleheadpay").Rows(i).Item("Days")) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1' "
                        ' Credit totals use the same join and filters as the cash query, changing
                        ' only Paytype to '2'.
                        mySql = mySql & " And Paytype='2' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Totalcredit")) Then
                                myrowf.Item("Credit") = mySqldr.Item("Totalcredit")
                                mTotalnet = mTotalnet + mySqldr.Item("Totalcredit")
                            Else
                                myrowf.Item("Credit") = 0.0
                            End If
                        Else
                            myrowf.Item("Credit") = 0.0
                        End If
                        mySqldr.Close()
                        'เช็ค
                        mySql = "Select Sum(Paymoney) As Totalcheque "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno "
                        mySql = mySql & " Where Days = " & SeekDate(mDatasett.Tables("Saleheadpay").Rows(i).Item("Days")) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1' "
                        ' Cheque totals: the same query shape with Paytype '3'.
                        mySql = mySql & " And Paytype='3' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Totalcheque")) Then
                                myrowf.Item("Cheque") = mySqldr.Item("Totalcheque")
                                mTotalnet = mTotalnet + mySqldr.Item("Totalcheque")
                            Else
                                myrowf.Item("Cheque") = 0.0
                            End If
                        Else
                            myrowf.Item("Cheque") = 0.0
                        End If
                        mySqldr.Close()
                        'เงินโอน
                        mySql = "Select Sum(Paymoney) As Totaltrans "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno "
                        mySql = mySql & " Where Days = " & SeekDate(mDatasett.Tables("Saleheadpay").Rows(i).Item("Days")) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1' "
                        ' Transfer totals: the same query shape with Paytype '4'.
                        mySql = mySql & " And Paytype='4' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Totaltrans")) Then
                                myrowf.Item("Trans") = mySqldr.Item("Totaltrans")
                                mTotalnet = mTotalnet + mySqldr.Item("Totaltrans")
                            Else
                                myrowf.Item("Trans") = 0.0
                            End If
                        Else
                            myrowf.Item("Trans") = 0.0
                        End If
                        mySqldr.Close()
                        'อื่นๆ
                        mySql = "Select Sum(Paymoney) As Totalother "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno "
                        mySql = mySql & " Where Days = " & SeekDate(mDatasett.Tables("Saleheadpay").Rows(i).Item("Days")) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1' "
                        ' Other totals: the same query shape with Paytype '5'.
                        mySql = mySql & " And Paytype='5' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Totalother")) Then
                                myrowf.Item("Other") = mySqldr.Item("Totalother")
                                mTotalnet = mTotalnet + mySqldr.Item("Totalother")
                            Else
                                myrowf.Item("Other") = 0.0
                            End If
                        Else
                            myrowf.Item("Other") = 0.0
                        End If
                        mySqldr.Close()
                        ' Example: cash 500 and credit 250, with cheque, transfer and other sums
                        ' NULL, give Sumtotal 750. Cheque, Trans and Other show 0.0.
                        myrowf.Item("Sumtotal") = mTotalnet
                        ' A row is added for every listed day, even when all five totals are 0.
                        mDataset.Tables("Salehead").Rows.Add(myrowf)
                        ' Value moves to the current day index after that day's row is added.
                        ProgressBar.Value = i
                    Next
                    ' This check runs after the loop has built the rows. With no qualifying days
                    ' it stops before any template is loaded.
                    If mChkprintdata = "P" Then
                        ' With no days in the list the loop added nothing, so the table is empty
                        ' and printing stops here.
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The template path is set only after the data is built. This branch does not
                    ' close the connection itself and leaves that to Finally.
                    mReportfile = myReportPath & "\Rep_salebydaypaytype.mrt"
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        ' The template is loaded only after all per-day queries have finished, so
                        ' a template error shows up only after that work is done.
                        .Load(mReportfile)
                        .Compile()
                        ' Within this method, only the two payment-type templates receive
                        ' Companytel.
                        .Item("Showcondition") = Label1.Text & ": " & TxtBeginday.DateTime.Date & "  " & Label2.Text & ": " & TxtEndday.DateTime.Date
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        ' RegData passes the schema-built table, with its added rows, under the
                        ' name 'Salehead'.
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If

                If RadioButton14.Checked Then
                    ' Works the same way as the per-day table but has one row per document. The
                    ' five count columns borrow Arname's column definition and the five amount
                    ' columns borrow Totalcost's. If either source column's type changes, the type
                    ' the template receives for counts or amounts changes with it.
                    mySql = "Select Docno,Days,Arname As CountCash,Totalcost As Cash,Arname As CountCredit,Totalcost As Credit,"
                    mySql = mySql & "Arname As CountCheque,Totalcost As Cheque,Arname As CountTrans,Totalcost As Trans, "
                    mySql = mySql & "Arname As CountOther,Totalcost As Other,Totalcost As Sumtotal From Salehead"
                    mySql = mySql & " Where Docno ='XXXXBLANKXXXX' "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    ' Until the loop adds document rows, the new DataSet holds only this schema
                    ' table.
                    myAdapter.Fill(mDataset, "Salehead")
                    'กรณีที่ใบเสร็จรับเงิน มากกว่า 1 ใบ
                    mySql = "Select Days,Docno From Salehead "
                    ' Gives one row per document with Saletype '1' in the date range. Group by
                    ' Docno, Days removes duplicates. TxtCode1 and TxtCode2 here act as a Docno
                    ' range under the same two-box rule.
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                    If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                        mySql = mySql & " And Docno  Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                        mySql = mySql & " And Docno  = " & SqlParam(0) & " "
                    ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                        mySql = mySql & " And Docno  = " & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' And Saletype = '1'"
                    mySql = mySql & " Group by Docno,Days"
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' Binds TxtCode1 and TxtCode2 as Docno values for the placeholders above.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode1.Text, TxtCode2.Text)
                    ' The document list is kept in its own DataSet, so adding rows to mDataset
                    ' does not change the loop's bound.
                    mDatasetg = New DataSet
                    myAdapter.Fill(mDatasetg, "Saleheadpay")
                    If mDatasetg.Tables("Saleheadpay").Rows.Count > 0 Then
                        ' Example: five documents gives Maximum 4, and Value reaches 4 on the last
                        ' row.
                        ProgressBar.Maximum = mDatasetg.Tables("Saleheadpay").Rows.Count - 1
                        ProgressBar.Value = 0
                    End If
                    For j = 0 To mDatasetg.Tables("Saleheadpay").Rows.Count - 1
                        ' mTotalgrand starts again at 0 for each document. Sumtotal is the sum of
                        ' that document's five non-null payment totals.
                        mTotalgrand = 0
                        ' NewRow takes its columns from the schema table. Docno, Days and all ten
                        ' count and amount columns are set before Rows.Add.
                        myrowf = mDataset.Tables("Salehead").NewRow
                        ' Docno and Days come from the document list. Docno is also the value
                        ' bound in the five payment queries below.
                        myrowf.Item("Docno") = mDatasetg.Tables("Saleheadpay").Rows(j).Item("Docno")
                        myrowf.Item("Days") = mDatasetg.Tables("Saleheadpay").Rows(j).Item("Days")
                        'เงินสด
                        mySql = "Select Count(Salehead.Docno)  As Countcash,Sum(Paymoney) As Totalcash "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno "
                        mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                        ' The date range is applied again on top of the exact Docno. AddSqlParams
                        ' binds the current document's Docno afresh for each of the five queries.
                        mySql = mySql & " And Salehead.Docno =" & SqlParam(0) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1'"
                        mySql = mySql & " And Paytype='1' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            ' AddSqlParams clears myCmd's parameters first, so the Docno from the
                            ' previous query or document is replaced rather than added to.
                            AddSqlParams(myCmd, mDatasetg.Tables("Saleheadpay").Rows(j).Item("Docno"))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Countcash")) Then
                                myrowf.Item("CountCash") = mySqldr.Item("Countcash")
                            Else
                                myrowf.Item("CountCash") = 0
                            End If

                            If Not IsDBNull(mySqldr.Item("Totalcash")) Then
                                myrowf.Item("Cash") = mySqldr.Item("Totalcash")
                                ' Only a non-null sum is added, so a payment type with no lines
                                ' adds nothing to Sumtotal.
                                mTotalgrand = mTotalgrand + mySqldr.Item("Totalcash")
                            Else
                                myrowf.Item("Cash") = 0.0
                            End If
                        Else
                            ' Both cash columns get a value on the no-row path too, so the row is
                            ' complete for this payment type before it is added.
                            myrowf.Item("Cash") = 0.0
                            myrowf.Item("CountCash") = 0
                        End If
                        mySqldr.Close()
                        'เครดิต
                        mySql = "Select Count(Salehead.Docno) As Countcredit,Sum(Paymoney) As Totalcredit "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno "
                        mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                        mySql = mySql & " And Salehead.Docno =" & SqlParam(0) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1'"
                        ' Credit uses Paytype '2' with the same document and date filters.
                        mySql = mySql & " And Paytype='2' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            AddSqlParams(myCmd, mDatasetg.Tables("Saleheadpay").Rows(j).Item("Docno"))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Countcredit")) Then
                                myrowf.Item("CountCredit") = mySqldr.Item("Countcredit")
                            Else
                                myrowf.Item("CountCredit") = 0
                            End If
                            If Not IsDBNull(mySqldr.Item("Totalcredit")) Then
                                myrowf.Item("Credit") = mySqldr.Item("Totalcredit")
                                mTotalgrand = mTotalgrand + mySqldr.Item("Totalcredit")
                            Else
                                myrowf.Item("Credit") = 0.0
                            End If
                        Else
                            myrowf.Item("Credit") = 0.0
                            myrowf.Item("CountCredit") = 0
                        End If
                        mySqldr.Close()
                        'เช็ค
                        mySql = "Select Count(Salehead.Docno) As Countcheque,Sum(Paymoney) As Totalcheque "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno "
                        mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                        mySql = mySql & " And Salehead.Docno =" & SqlParam(0) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1'"
                        ' Cheque uses Paytype '3' with the same document and date filters.
                        mySql = mySql & " And Paytype='3' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            AddSqlParams(myCmd, mDatasetg.Tables("Saleheadpay").Rows(j).Item("Docno"))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Countcheque")) Then
                                myrowf.Item("CountCheque") = mySqldr.Item("Countcheque")
                            Else
                                myrowf.Item("CountCheque") = 0
                            End If
                            If Not IsDBNull(mySqldr.Item("Totalcheque")) Then
                                myrowf.Item("Cheque") = mySqldr.Item("Totalcheque")
                                mTotalgrand = mTotalgrand + mySqldr.Item("Totalcheque")
                            Else
                                myrowf.Item("Cheque") = 0.0
                            End If
                        Else
                            myrowf.Item("Cheque") = 0.0
                            myrowf.Item("CountCheque") = 0
                        End If
                        mySqldr.Close()
                        'เงินโอน
                        mySql = "Select Count(Salehead.Docno) As Counttrans,Sum(Paymoney) As Totaltrans "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno "
                        mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                        mySql = mySql & " And Salehead.Docno =" & SqlParam(0) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1'"
                        ' Transfer uses Paytype '4' with the same document and date filters.
                        mySql = mySql & " And Paytype='4' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            AddSqlParams(myCmd, mDatasetg.Tables("Saleheadpay").Rows(j).Item("Docno"))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Counttrans")) Then
                                myrowf.Item("CountTrans") = mySqldr.Item("Counttrans")
                            Else
                                myrowf.Item("CountTrans") = 0
                            End If
                            If Not IsDBNull(mySqldr.Item("Totaltrans")) Then
                                myrowf.Item("Trans") = mySqldr.Item("Totaltrans")
                                mTotalgrand = mTotalgrand + mySqldr.Item("Totaltrans")
                            Else
                                myrowf.Item("Trans") = 0.0
                            End If
                        Else
                            myrowf.Item("Trans") = 0.0
                            myrowf.Item("CountTrans") = 0
                        End If
                        mySqldr.Close()
                        'อื่นๆ
                        mySql = "Select Count(Salehead.Docno) As Countother,Sum(Paymoney) As Totalother "
                        mySql = mySql & "FROM Salehead INNER JOIN Salepay ON Salehead.Docno = Salepay.Docno "
                        mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
                        mySql = mySql & " And Salehead.Docno =" & SqlParam(0) & " "
                        mySql = mySql & " And Salestatus <> '3' And Saletype = '1'"
                        ' Other uses Paytype '5' with the same document and date filters.
                        mySql = mySql & " And Paytype='5' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            AddSqlParams(myCmd, mDatasetg.Tables("Saleheadpay").Rows(j).Item("Docno"))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If Not IsDBNull(mySqldr.Item("Countother")) Then
                                myrowf.Item("CountOther") = mySqldr.Item("Countother")
                            Else
                                myrowf.Item("CountOther") = 0
                            End If
                            If Not IsDBNull(mySqldr.Item("Totalother")) Then
                                myrowf.Item("Other") = mySqldr.Item("Totalother")
                                mTotalgrand = mTotalgrand + mySqldr.Item("Totalother")
                            Else
                                myrowf.Item("Other") = 0.0
                            End If
                        Else
                            myrowf.Item("Other") = 0.0
                            myrowf.Item("CountOther") = 0
                        End If
                        mySqldr.Close()
                        ' Example: Totalcash 500 and Totalcheque 250, with the other three sums
                        ' NULL, give Sumtotal 750.
                        myrowf.Item("Sumtotal") = mTotalgrand
                        mDataset.Tables("Salehead").Rows.Add(myrowf)
                        ' Value follows the document index after that document's row is added.
                        ProgressBar.Value = j
                    Next
                    ' Leaves the shared myCmd empty after the last per-document query.
                    myCmd.Parameters.Clear()
                    If mChkprintdata = "P" Then
                        ' With no matching documents no rows were added, and printing stops here.
                        If mDataset.Tables("Salehead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' The template path is set after the data is built, as in the per-day payment
                    ' report.
                    mReportfile = myReportPath & "\Rep_salebydaydocno.mrt"
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        ' Shows the dates through DateTime.Date, then the Docno range boxes with
                        ' the Label3 and Label4 captions.
                        .Item("Showcondition") = Label1.Text & ": " & TxtBeginday.DateTime.Date & "  " & Label2.Text & ": " & TxtEndday.DateTime.Date & Label3.Text & ": " & TxtCode1.Text & " " & Label4.Text & ": " & TxtCode2.Text
                        .Item("Companyname") = myCompanyName
                        ' Companytel is passed here as in the per-day payment report.
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                End If
            ElseIf TabControl.SelectedIndex = 1 Then
                ' The tab 1 detail reports read View_sale and name their table "View_sale". Most
                ' tab 0 reports name theirs "Salehead". Each template expects the name its own
                ' branch uses.
                If RadioButton15.Checked Then
                    ' Daily detail listing: all View_sale rows in the range from TxtBeginday2 to
                    ' TxtEndday2.
                    mReportfile = myReportPath & "\Rep_saledetailbyday.mrt"
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday2.DateTime) & "And " & SeekDate(TxtEndday2.DateTime) & " "
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & "Order By Days,Docno"
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    ' Filled under the name 'View_sale', which is the name this template binds to.
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Label14 and Label13 caption the tab 1 dates.
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & ""
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton16.Checked Then
                    ' Detail listing narrowed by Arcode, with TxtCode3 and TxtCode4 under the
                    ' two-box rule.
                    mReportfile = myReportPath & "\Rep_saledetailbyarcode.mrt"
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime) & " "
                    ' Same three cases as the tab 0 code reports, but reading TxtCode3 and
                    ' TxtCode4.
                    If TxtCode3.Text <> "" And TxtCode4.Text <> "" Then
                        mySql = mySql & " And Arcode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode3.Text = "" And TxtCode4.Text <> "" Then
                        mySql = mySql & " And Arcode=" & SqlParam(0) & " "
                    ElseIf TxtCode3.Text <> "" And TxtCode4.Text = "" Then
                        mySql = mySql & " And Arcode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' The detail reports use TxtCode3 and TxtCode4. The binding must read the same
                    ' two boxes as the text test above.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode3.Text, TxtCode4.Text)
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Label16 and Label15 caption the tab 1 code boxes.
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label16.Text & ": " & TxtCode3.Text & " " & Label15.Text & ": " & TxtCode4.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton17.Checked Then
                    ' Detail listing by Taxtype from ComboTaxtype2.
                    mReportfile = myReportPath & "\Rep_saledetailbytaxtype.mrt"
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday2.DateTime) & "And " & SeekDate(TxtEndday2.DateTime) & " "
                    ' The first character of ComboTaxtype2's text is the stored code, as on tab 0.
                    mySql = mySql & " And Taxtype ='" & Mid(ComboTaxtype2.Text, 1, 1) & "' "
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & "Order By Days,Docno"
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Label12 and the full ComboTaxtype2 text supply the filter caption and
                        ' value.
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label12.Text & ": " & ComboTaxtype2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton18.Checked Then
                    ' Detail listing by Saletype from ComboSaletype2.
                    mReportfile = myReportPath & "\Rep_saledetailbysaletype.mrt"
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday2.DateTime) & "And " & SeekDate(TxtEndday2.DateTime) & ""
                    ' The stored Saletype code is the first character of ComboSaletype2's text.
                    mySql = mySql & " And Saletype ='" & Mid(ComboSaletype2.Text, 1, 1) & "' "
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & "Order By Days,Docno"
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label11.Text & ": " & ComboSaletype2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton19.Checked Then
                    ' Detail listing narrowed by an Stcode range.
                    mReportfile = myReportPath & "\Rep_saledetailbystcode.mrt"
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime) & " "
                    If TxtCode3.Text <> "" And TxtCode4.Text <> "" Then
                        mySql = mySql & " And Stcode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode3.Text = "" And TxtCode4.Text <> "" Then
                        mySql = mySql & " And Stcode=" & SqlParam(0) & " "
                    ElseIf TxtCode3.Text <> "" And TxtCode4.Text = "" Then
                        mySql = mySql & " And Stcode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' Binds TxtCode3 and TxtCode4 for the Stcode marks.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode3.Text, TxtCode4.Text)
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label16.Text & ": " & TxtCode3.Text & " " & Label15.Text & ": " & TxtCode4.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton20.Checked Then
                    ' Detail listing narrowed by a Salecode range.
                    mReportfile = myReportPath & "\Rep_saledetailbysalecode.mrt"
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime) & " "
                    If TxtCode3.Text <> "" And TxtCode4.Text <> "" Then
                        mySql = mySql & " And Salecode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode3.Text = "" And TxtCode4.Text <> "" Then
                        mySql = mySql & " And Salecode=" & SqlParam(0) & " "
                    ElseIf TxtCode3.Text <> "" And TxtCode4.Text = "" Then
                        mySql = mySql & " And Salecode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode3.Text, TxtCode4.Text)
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label16.Text & ": " & TxtCode3.Text & " " & Label15.Text & ": " & TxtCode4.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton21.Checked Then
                    ' Detail listing by Usercode, with person names filled in after the fill.
                    mReportfile = myReportPath & "\Rep_saledetailbyusercode.mrt"
                    ' Personname is created only as a column here. The Personcode lookup below
                    ' fills it row by row.
                    mySql = "Select View_sale.* , Arname As Personname From View_sale "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime) & " "
                    If TxtCode3.Text <> "" And TxtCode4.Text <> "" Then
                        mySql = mySql & " And Usercode Between " & SqlParam(0) & " And " & SqlParam(1) & " "
                    ElseIf TxtCode3.Text = "" And TxtCode4.Text <> "" Then
                        mySql = mySql & " And Usercode=" & SqlParam(0) & " "
                    ElseIf TxtCode3.Text <> "" And TxtCode4.Text = "" Then
                        mySql = mySql & " And Usercode=" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    ' The range values are bound on the adapter's command, which is separate from
                    ' the myCmd used by the lookup loop.
                    AddCodeRangeParams(myAdapter.SelectCommand, TxtCode3.Text, TxtCode4.Text)
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    ' Same per-row name lookup as the summary user report, bound on each row's
                    ' Usercode.
                    For x = 0 To mDataset.Tables("View_sale").Rows.Count - 1
                        mySql = "Select * From Personcode Where Personcode=" & SqlParam(0) & "  "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            ' Each row's own Usercode is bound. AddSqlParams first clears the
                            ' previous row's value from myCmd.
                            AddSqlParams(myCmd, mDataset.Tables("View_sale").Rows(x).Item("Usercode"))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' The Personcode row's Personname replaces the Arname copy that came
                            ' from the query.
                            mDataset.Tables("View_sale").Rows(x).Item("Personname") = mySqldr.Item("Personname")
                        Else
                            mDataset.Tables("View_sale").Rows(x).Item("Personname") = ""
                        End If
                        mySqldr.Close()
                    Next
                    ' Leaves myCmd with no parameters after the last lookup.
                    myCmd.Parameters.Clear()
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label16.Text & ": " & TxtCode3.Text & " " & Label15.Text & ": " & TxtCode4.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

                If RadioButton22.Checked Then
                    ' Detail listing by Arpricetype from ComboArpricetype2.
                    mReportfile = myReportPath & "\Rep_saledetailbyarpricetype.mrt"
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday2.DateTime) & "And " & SeekDate(TxtEndday2.DateTime) & ""
                    ' The first character of ComboArpricetype2's text is the stored code.
                    mySql = mySql & " And Arpricetype ='" & Mid(ComboArpricetype2.Text, 1, 1) & "' "
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & "Order By Days,Docno"
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label10.Text & ": " & ComboArpricetype2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If
                If RadioButton23.Checked Then
                    ' Detail listing by Sttype from Combosttype2.
                    mReportfile = myReportPath & "\Rep_saledetailbysttype.mrt"
                    mySql = "Select * From View_sale "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime) & " "
                    ' Index 0 means all stock types. Other entries filter on the first character
                    ' of the combo text.
                    If Combosttype2.SelectedIndex <> 0 Then
                        ' As on tab 0, SelectedIndex -1 is not 0. The filter is then added from
                        ' whatever text the combo shows.
                        mySql = mySql & "And Sttype = '" & Mid(Combosttype2.Text, 1, 1) & "'"
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Label9 and the full Combosttype2 text supply the filter caption and
                        ' value.
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label9.Text & ": " & Combosttype2.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If
                If RadioButton24.Checked Then
                    ' Detail listing with each row's location description, optionally limited to
                    ' one Locationmain.
                    mReportfile = myReportPath & "\Rep_saledetailbylocationcode.mrt"
                    ' Stdes As Locationdes exists only to create the Locationdes column. The
                    ' Locationcode lookup below replaces each value in it.
                    mySql = "Select View_sale.*,Stdes As Locationdes From View_sale "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime) & " "
                    ' This test and the binding test below must stay identical, so that the "@p0"
                    ' or "?" mark is never left without a value. SelectedIndex 0, and also -1,
                    ' means no location filter.
                    If ComboLocationcode.SelectedIndex > 0 Then
                        ' This mark is the first and only placeholder in the query, so it is
                        ' written as '@p0' or '?'.
                        mySql = mySql & " And Locationmain =" & SqlParam(0) & " "
                    End If
                    mySql = mySql & " And Salestatus <> '3' "
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    If ComboLocationcode.SelectedIndex > 0 Then
                        ' GetLocationcode's result is bound as the single value for Locationmain.
                        AddSqlParams(myAdapter.SelectCommand, GetLocationcode())
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    ' Here the lookup loop runs before the empty check, and over zero rows it
                    ' issues no queries. Each row's Locationmain is bound as the single parameter.
                    ' A Locationmain with no Locationcode entry gets an empty description.
                    For p = 0 To mDataset.Tables("View_sale").Rows.Count - 1
                        mySql = "Select * From Locationcode Where Locationcode=" & SqlParam(0) & "  "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            ' The row's Locationmain is bound. A DBNull value matches no
                            ' Locationcode row, so that row gets an empty description.
                            AddSqlParams(myCmd, mDataset.Tables("View_sale").Rows(p).Item("Locationmain"))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' Locationdes comes from the Locationcode table and replaces the Stdes
                            ' copy that came from the query.
                            mDataset.Tables("View_sale").Rows(p).Item("Locationdes") = mySqldr.Item("Locationdes")
                        Else
                            mDataset.Tables("View_sale").Rows(p).Item("Locationdes") = ""
                        End If
                        mySqldr.Close()
                    Next
                    ' Leaves myCmd with no parameters after the last location lookup.
                    myCmd.Parameters.Clear()
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        ' Label17 and the ComboLocationcode text. At index 0 this is the text of
                        ' the entry that adds no filter.
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label17.Text & ": " & ComboLocationcode.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If
                If RadioButton25.Checked Then
                    ' Detail listing limited to SNtype 'Y', with location descriptions as in the
                    ' previous report.
                    mReportfile = myReportPath & "\Rep_saledetailbySN.mrt"
                    mySql = "Select View_sale.*,Stdes As Locationdes From View_sale "
                    mySql = mySql & " Where Days Between" & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime) & " "
                    If ComboLocationcode.SelectedIndex > 0 Then
                        mySql = mySql & " And Locationmain =" & SqlParam(0) & " "
                    End If
                    ' Same as the location report, further limited to rows with SNtype 'Y'. It
                    ' shares the ComboLocationcode filter with the location report.
                    mySql = mySql & " And Salestatus <> '3' And SNtype = 'Y'"
                    mySql = mySql & " Order By Days,Docno "
                    If myDatabasetype = 0 Then
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                    ElseIf myDatabasetype = 1 Then
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                    ElseIf myDatabasetype = 2 Then
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySql, myConn)
                    End If
                    If ComboLocationcode.SelectedIndex > 0 Then
                        ' Bound under the same SelectedIndex test as the mark above, so one value
                        ' meets one placeholder.
                        AddSqlParams(myAdapter.SelectCommand, GetLocationcode())
                    End If
                    mDataset = New DataSet
                    myAdapter.Fill(mDataset, "View_sale")
                    ' Same location lookup as the previous report, run over the SNtype 'Y' rows.
                    For q = 0 To mDataset.Tables("View_sale").Rows.Count - 1
                        mySql = "Select * From Locationcode Where Locationcode=" & SqlParam(0) & "  "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            AddSqlParams(myCmd, mDataset.Tables("View_sale").Rows(q).Item("Locationmain"))
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mDataset.Tables("View_sale").Rows(q).Item("Locationdes") = mySqldr.Item("Locationdes")
                        Else
                            mDataset.Tables("View_sale").Rows(q).Item("Locationdes") = ""
                        End If
                        mySqldr.Close()
                    Next
                    myCmd.Parameters.Clear()
                    If mChkprintdata = "P" Then
                        If mDataset.Tables("View_sale").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    With mReport
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(mReportfile)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Printname") = myUserName
                        .Item("Showcondition") = Label14.Text & ": " & TxtBeginday2.Text & " " & Label13.Text & ": " & TxtEndday2.Text & " " & Label17.Text & ": " & ComboLocationcode.Text
                        .RegData(mDataset)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End With
                    myConn.Close()
                End If

            End If
            ' Reached after the branch that ran, or directly when no radio button on the selected
            ' tab is checked. In that case no report is built and no message is shown.
            myConn.Close()
        Catch ex As Exception
            ' Any exception, from a query, a lookup or a template that fails to load or compile,
            ' is shown as mErrorMsg followed by the exception text. Nothing is rethrown, so the
            ' caller sees a normal return.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' An Exit Sub inside the Try still runs this Finally block. Every early return,
            ' including each "not found" exit, therefore restores the cursor and closes the
            ' connection here.
            Cursor.Current = Cursors.Default
            ' Closing again here covers the paths that left the connection open, such as the
            ' payment branches and an exception thrown partway through a branch.
            myConn.Close()
        End Try
    End Sub

    Private Function SqlParam(ByVal index As Integer) As String
        ' Type 0 is the OleDb connection, whose commands take unnamed '?' marks.
        If myDatabasetype = 0 Then Return "?"
        ' The name format matches the '@p' plus index names that AddSqlParams gives its
        ' parameters, so SqlClient and MySQL pair them by name.
        Return "@p" & index
    End Function

    Private Sub AddSqlParams(ByVal cmd As IDbCommand, ByVal ParamArray values() As Object)
        ' Clearing first stops a value from an earlier use of the same command, such as the shared
        ' myCmd, from being bound again.
        cmd.Parameters.Clear()
        For i As Integer = 0 To values.Length - 1
            ' CreateParameter returns the parameter class of the command's own provider.
            Dim prm As IDbDataParameter = cmd.CreateParameter()
            ' Names always use "@p", even under OleDb. OleDb ignores the names and matches by
            ' position, so the order of the arguments must follow the order of the "?" marks in
            ' the SQL text.
            prm.ParameterName = "@p" & i
            ' The value is stored as given, DBNull included. No type is set here, so the provider
            ' infers it from the value.
            prm.Value = values(i)
            cmd.Parameters.Add(prm)
        Next
    End Sub

    Private Sub AddCodeRangeParams(ByVal cmd As IDbCommand, ByVal code1 As String, ByVal code2 As String)
        ' Both filled: code1 fills the first Between mark and code2 the second.
        If code1 <> "" And code2 <> "" Then
            AddSqlParams(cmd, code1, code2)
        ElseIf code1 <> "" Then
            AddSqlParams(cmd, code1)
        ElseIf code2 <> "" Then
            AddSqlParams(cmd, code2)
        Else
            ' No values: the call still clears the command, so values from an earlier range are
            ' not left on it.
            AddSqlParams(cmd)
        End If
    End Sub
End Class
