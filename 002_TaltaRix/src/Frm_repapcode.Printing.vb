' Builds and shows this form's reports on Apcode records with the Stimulsoft report engine, either
' as a preview or in the report designer. PrintData is the single entry point: it checks the print
' or design permission, opens a connection of the kind chosen by myDatabasetype, and then runs one
' set of queries picked by the selected tab and radio button. Tabs 0 and 1 load filtered Apcode or
' View_apcontact rows and fill their Aptel and Apfax columns from Apphone. Tab 2 builds small
' count tables by birth month, level or type. The shared fields myConn, myCmd, myAdapter and
' mySqldr are reused for every query, so each reader is closed before the next command runs.
Imports Stimulsoft.Report

Partial Public Class Frm_repapcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value so it can sit between single quotes in the SQL text that PrintData builds.
    ''' Convert.ToString returns String.Empty for Nothing and for DBNull, so such values become an
    ''' empty quoted literal instead of raising an error. Example: O'Neil becomes O''Neil, and when
    ''' myDatabasetype is 2, a\b first becomes a\\b and then has any quotes doubled.
    ''' </summary>
    Private Function SqlValue(ByVal mValue As Object) As String
        Dim myValue As String = Convert.ToString(mValue)
        ' Type 2 is the MySQL connection created in PrintData. MySQL string literals treat the
        ' backslash as an escape character by default, so backslashes are doubled there. The OleDb
        ' and SqlClient paths keep backslashes as typed.
        If myDatabasetype = 2 Then
            myValue = myValue.Replace("\", "\\")
        End If
        ' Doubling each single quote keeps the value inside its surrounding quotes. Example: Bob's
        ' becomes Bob''s, which the database reads back as Bob's.
        Return myValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Produces the report picked on the form. An argument of "P" previews the filled report with
    ''' Show, and any other value opens it with Design. The steps run in this order: permission
    ''' check, new connection, one query set for each checked radio button on the selected tab, then
    ''' report load, compile, variables, data and display. Errors inside the Try are shown in a
    ''' message box. The Finally block restores the cursor and closes the connection on every exit
    ''' path, including the early Exit Sub calls.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim myDs As DataSet
        Dim myStiReport As StiReport
        Dim mySql As String
        Dim myDr As DataRow
        Dim myPath As String
        Dim myFax As String
        Dim myTel As String
        Dim myI As Integer
        Dim mySubI As Integer
        Dim myIndex As Integer
        Dim myMonth As Integer
        Dim myReportfilename As String
        Dim myPrice As Decimal
        Dim myStrRemark As String

        ' A preview is gated by mCanprint and the designer by mCandesign. Only the exact value "N"
        ' blocks the call, so any other value lets it go on.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' Each call creates a fresh connection object that matches the provider: 0 is OleDb, 1 is
        ' SqlClient and 2 is MySQL. For any other value no new object is made, and myConn keeps
        ' whatever it held before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        ' Each call gets a new report object, so variables and data registered by an earlier
        ' preview or design session do not carry over.
        myStiReport = New StiReport
        mySql = ""
        Try
            ' The wait cursor is set inside the Try, so the Finally block can always put the
            ' default cursor back, whatever happens below.
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' This guards the case where myConn was not replaced above and is still open. Setting
            ' ConnectionString on an open ADO.NET connection raises an error.
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            ' The same myStrConn is given to whichever connection class was created, so its format
            ' has to suit the provider selected by myDatabasetype.
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Tab 0 reports on the Apcode table with the first set of filter controls
            ' (TxtMultibegin, TxtMultiend, ComboApgroupcode). Tab 1 applies the same patterns to
            ' View_apcontact with the controls ending in 2. Tab 2 builds count tables that are
            ' filtered only by ComboApgroupcode1.
            If TabControl.SelectedIndex = 0 Then

                ' Each radio button is tested with its own If, not ElseIf, and each branch ends
                ' with its own Show or Design call. The report produced follows whichever button
                ' is checked.
                If RadioButton1.Checked = True Then
                    ' Aptel and Apfax are aliases of Apname, so the filled DataTable gets two
                    ' extra text columns with those names. The phone loop further down overwrites
                    ' them row by row with phone and fax text, and the report binds to them.
                    mySql = "Select Apcode.*, Apname As Aptel, Apname As Apfax From Apcode "
                    ' The code range is compared as text in the database's string order. With both
                    ' boxes filled, BETWEEN includes both ends: begin A001 and end A050 match
                    ' A001, A01X and A050.
                    If TxtMultibegin.Text <> "" And TxtMultiend.Text <> "" Then
                        mySql = mySql & " Where Apcode Between '" & SqlValue(TxtMultibegin.Text) & "' And '" & SqlValue(TxtMultiend.Text) & "' "
                    ElseIf TxtMultibegin.Text = "" And TxtMultiend.Text <> "" Then
                        mySql = mySql & " Where Apcode ='" & SqlValue(TxtMultiend.Text) & "' "
                    ElseIf TxtMultibegin.Text <> "" And TxtMultiend.Text = "" Then
                        mySql = mySql & " Where Apcode='" & SqlValue(TxtMultibegin.Text) & "' "
                    Else
                        ' With no code bounds, the statement still needs a WHERE so that the group
                        ' condition below can start with And. Like '%%' matches every non-null
                        ' Apcode.
                        mySql = mySql & " Where Apcode Like'%%' "
                    End If
                    'group
                    If ComboApgroupcode.SelectedIndex <> 0 Then
                        ' Index 0 of the group combo means no group filter. Any other entry adds
                        ' an exact match on the code returned by GetApgroupcode, escaped like
                        ' every other form value.
                        mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode()) & "' "
                    End If
                    ' Sorting by Apcode fixes the row order the report receives and also the order
                    ' of the Apphone lookups.
                    mySql = mySql & " Order By Apcode "
                    ' The adapter and command classes must match the connection class, so the same
                    ' three-way choice used for myConn is repeated here. The command runs on the
                    ' myConn already opened above.
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    ' Fill names the result table Apcode. The empty check, the phone loop and the
                    ' report all look the table up by that name.
                    myAdapter.Fill(myDs, "Apcode")
                    ' Only a preview stops on an empty result. The designer still opens on an
                    ' empty table, so the layout can be edited with the columns known.
                    If mChkprintdata = "P" Then
                        If myDs.Tables("Apcode").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' The connection is closed before Exit Sub, and the Finally block
                            ' closes it again. Closing an ADO.NET connection that is already
                            ' closed does nothing.
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' For each fetched row, its Apphone rows are read and condensed into at most
                    ' two telephone entries and at most two fax entries. These are written back
                    ' into that row's Aptel and Apfax columns.
                    For myI = 0 To myDs.Tables("Apcode").Rows.Count - 1
                        mySql = "Select * From Apphone Where Apcode='" & SqlValue(myDs.Tables("Apcode").Rows(myI).Item("Apcode")) & "' "
                        ' myCmd is a shared command object, and its text and connection are reset
                        ' on every pass. It runs on the same connection after the adapter fill has
                        ' finished.
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        ' Only one reader may be open on the connection at a time. That is why the
                        ' reader is closed after each row's phone list has been read, before the
                        ' next ExecuteReader.
                        mySqldr = myCmd.ExecuteReader()
                        ' The two text accumulators and their counters start fresh for each row,
                        ' so numbers never leak from one row into the next.
                        myFax = ""
                        myTel = ""
                        mySubI = 0
                        myIndex = 0
                        While mySqldr.Read
                            ' Any phone type other than "4" goes into the telephone list, and type
                            ' "4" goes into the fax list. Each Apphone row therefore lands in
                            ' exactly one of the two.
                            If mySqldr.Item("Apphonetype") <> "4" Then
                                mySubI = mySubI + 1
                                ' The counter rises for every matching row, but only the first
                                ' two, in the order the reader returns them, are appended. A third
                                ' or later number is dropped.
                                If mySubI < 3 Then
                                    ' Each number is preceded by a comma, so a non-empty string
                                    ' always starts with one comma that is cut off after the loop.
                                    myTel = myTel & "," + mySqldr.Item("Apphoneno")
                                    ' An extension is added after a dash only when the Apphoneext
                                    ' text is not empty. Example: number 1234 with extension 12
                                    ' appends ,1234-12, and 5678 with no extension appends ,5678.
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myTel = myTel & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                            ' Fax rows follow the same two-entry rule with their own counter,
                            ' myIndex, so the telephone limit and the fax limit are independent of
                            ' each other.
                            If mySqldr.Item("Apphonetype") = "4" Then
                                myIndex = myIndex + 1
                                If myIndex < 3 Then
                                    myFax = myFax & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myFax = myFax & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                        End While
                        ' Closing the reader frees the connection for the next row's lookup and
                        ' for the report steps after the loop.
                        mySqldr.Close()
                        If myTel.Length > 0 Then
                            ' Mid starting at position 2 drops the leading comma. A length equal
                            ' to the whole string is enough to reach the end. Example: ,111-9,222
                            ' becomes 111-9,222.
                            myDs.Tables("Apcode").Rows(myI).Item("Aptel") = Mid(myTel, 2, myTel.Length)
                        Else
                            ' With no telephone rows, the column is set to an empty string. This
                            ' replaces the Apname text the column received through the alias in
                            ' the query.
                            myDs.Tables("Apcode").Rows(myI).Item("Aptel") = ""
                        End If
                        If myFax.Length > 0 Then
                            myDs.Tables("Apcode").Rows(myI).Item("Apfax") = Mid(myFax, 2, myFax.Length)
                        Else
                            myDs.Tables("Apcode").Rows(myI).Item("Apfax") = ""
                        End If
                    Next
                    ' Report layouts are read from the folder in myReportPath, and each radio
                    ' button has its own .mrt file. A failure while loading is caught and shown by
                    ' the Catch block.
                    myPath = myReportPath & "\Rep_apcodebyapcode.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    ' The script language is set before Load and Compile. The report variables
                    ' below are assigned through the report's indexer only after Compile.
                    myStiReport.Load(myPath)
                    myStiReport.Compile()
                    ' Showcondition repeats the filters as label: value pairs. Example: labels
                    ' From, To and Group with values A001, A050 and All produce From: A001  To:
                    ' A050 Group: All.
                    myStiReport("Showcondition") = LbApcodebegin.Text & ": " & TxtMultibegin.Text & "  " & LbApcodeend.Text & ": " & TxtMultiend.Text & " " & LbApgroupcode.Text & ": " & ComboApgroupcode.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName

                    ' The report title is the checked radio button's caption, so renaming the
                    ' button changes the printed title.
                    myStiReport("Showtitle") = RadioButton1.Text
                    ' RegData hands the filled DataSet to the report, which finds the data under
                    ' the table name used in Fill.
                    myStiReport.RegData(myDs)
                    ' Show opens the preview window. Design opens the report designer on the same
                    ' compiled report with the same data.
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If
                End If

                ' Birthday-month report on Apcode. It uses the same pipeline as the code-range
                ' report, but the WHERE clause begins with the month filter. The range and group
                ' conditions can therefore all start with And, and no catch-all clause is needed
                ' when both range boxes are empty.
                If RadioButton2.Checked = True Then
                    mySql = "Select Apcode.*,Apname As Aptel, Apname As Apfax From Apcode "
                    ' The month is the first two characters of the ComboMonth text, matched as
                    ' /MM/ anywhere in the Apbirthday text. Example: text beginning with 05 gives
                    ' Like '%/05/%', which matches any stored value containing /05/.
                    mySql = mySql & " Where Apbirthday Like '%/" & SqlValue(Mid(ComboMonth.Text, 1, 2)) & "/%' "
                    ' The code range rules are the same as in the first report: BETWEEN for two
                    ' bounds, an exact match for one bound, and nothing extra for none.
                    If TxtMultibegin.Text <> "" And TxtMultiend.Text <> "" Then
                        mySql = mySql & " And Apcode Between '" & SqlValue(TxtMultibegin.Text) & "' And '" & SqlValue(TxtMultiend.Text) & "' "
                    ElseIf TxtMultibegin.Text = "" And TxtMultiend.Text <> "" Then
                        mySql = mySql & " And Apcode ='" & SqlValue(TxtMultiend.Text) & "' "
                    ElseIf TxtMultibegin.Text <> "" And TxtMultiend.Text = "" Then
                        mySql = mySql & " And Apcode='" & SqlValue(TxtMultibegin.Text) & "' "
                    End If
                    'group
                    If ComboApgroupcode.SelectedIndex <> 0 Then
                        mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode()) & "' "
                    End If
                    mySql = mySql & " Order By Apcode "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    ' Like the first report, the result goes into a table named Apcode, the name
                    ' the phone loop and the birthday layout expect.
                    myAdapter.Fill(myDs, "Apcode")
                    If mChkprintdata = "P" Then
                        If myDs.Tables("Apcode").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' This uses the same per-row phone and fax condensing as the first report: up
                    ' to two of each, joined by commas, with extensions after a dash.
                    For myI = 0 To myDs.Tables("Apcode").Rows.Count - 1
                        mySql = "Select * From Apphone Where Apcode='" & SqlValue(myDs.Tables("Apcode").Rows(myI).Item("Apcode")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        myFax = ""
                        myTel = ""
                        mySubI = 0
                        myIndex = 0
                        While mySqldr.Read
                            If mySqldr.Item("Apphonetype") <> "4" Then
                                mySubI = mySubI + 1
                                If mySubI < 3 Then
                                    myTel = myTel & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myTel = myTel & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                            If mySqldr.Item("Apphonetype") = "4" Then
                                myIndex = myIndex + 1
                                If myIndex < 3 Then
                                    myFax = myFax & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myFax = myFax & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                        End While
                        mySqldr.Close()
                        If myTel.Length > 0 Then
                            myDs.Tables("Apcode").Rows(myI).Item("Aptel") = Mid(myTel, 2, myTel.Length)
                        Else
                            myDs.Tables("Apcode").Rows(myI).Item("Aptel") = ""
                        End If
                        If myFax.Length > 0 Then
                            myDs.Tables("Apcode").Rows(myI).Item("Apfax") = Mid(myFax, 2, myFax.Length)
                        Else
                            myDs.Tables("Apcode").Rows(myI).Item("Apfax") = ""
                        End If
                    Next
                    ' The birthday layout file is used here. Showcondition below adds the month
                    ' label and the month combo text after the group.
                    myPath = myReportPath & "\Rep_apcodebyapbirthday.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myPath)
                    myStiReport.Compile()
                    ' This condition string differs from the code-range report only by the
                    ' trailing month pair, such as Month: followed by the combo text.
                    myStiReport("Showcondition") = LbApcodebegin.Text & ": " & TxtMultibegin.Text & "  " & LbApcodeend.Text & ": " & TxtMultiend.Text & " " & LbApgroupcode.Text & ": " & ComboApgroupcode.Text & " " & LbMonth.Text & ": " & ComboMonth.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton2.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If
                End If

                ' Level report on Apcode. Rows are limited to the level taken from the first
                ' character of the ComboAplevel text: text starting with B gives Aplevel='B'.
                If RadioButton3.Checked = True Then
                    mySql = "Select  Apcode.*,Apname As Aptel,Apname As Apfax  From Apcode "
                    mySql = mySql & " Where Aplevel='" & SqlValue(Mid(ComboAplevel.Text, 1, 1)) & "' "
                    ' The code range and group conditions are the same as in the other Apcode
                    ' reports, and they are joined to the level condition with And.
                    If TxtMultibegin.Text <> "" And TxtMultiend.Text <> "" Then
                        mySql = mySql & " And Apcode Between '" & SqlValue(TxtMultibegin.Text) & "' And '" & SqlValue(TxtMultiend.Text) & "' "
                    ElseIf TxtMultibegin.Text = "" And TxtMultiend.Text <> "" Then
                        mySql = mySql & " And Apcode ='" & SqlValue(TxtMultiend.Text) & "' "
                    ElseIf TxtMultibegin.Text <> "" And TxtMultiend.Text = "" Then
                        mySql = mySql & " And Apcode='" & SqlValue(TxtMultibegin.Text) & "' "
                    End If
                    'group
                    If ComboApgroupcode.SelectedIndex <> 0 Then
                        mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode()) & "' "
                    End If
                    mySql = mySql & " Order By Apcode "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Apcode")
                    If mChkprintdata = "P" Then
                        If myDs.Tables("Apcode").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' Phone and fax columns are filled for each row exactly as in the code-range
                    ' report.
                    For myI = 0 To myDs.Tables("Apcode").Rows.Count - 1
                        mySql = "Select * From Apphone Where Apcode='" & SqlValue(myDs.Tables("Apcode").Rows(myI).Item("Apcode")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        myFax = ""
                        myTel = ""
                        mySubI = 0
                        myIndex = 0
                        While mySqldr.Read
                            If mySqldr.Item("Apphonetype") <> "4" Then
                                mySubI = mySubI + 1
                                If mySubI < 3 Then
                                    myTel = myTel & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myTel = myTel & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                            If mySqldr.Item("Apphonetype") = "4" Then
                                myIndex = myIndex + 1
                                If myIndex < 3 Then
                                    myFax = myFax & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myFax = myFax & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                        End While
                        mySqldr.Close()
                        If myTel.Length > 0 Then
                            myDs.Tables("Apcode").Rows(myI).Item("Aptel") = Mid(myTel, 2, myTel.Length)
                        Else
                            myDs.Tables("Apcode").Rows(myI).Item("Aptel") = ""
                        End If
                        If myFax.Length > 0 Then
                            myDs.Tables("Apcode").Rows(myI).Item("Apfax") = Mid(myFax, 2, myFax.Length)
                        Else
                            myDs.Tables("Apcode").Rows(myI).Item("Apfax") = ""
                        End If
                    Next
                    ' Level layout file. Its Showcondition adds the level label and the full combo
                    ' text.
                    myPath = myReportPath & "\Rep_apcodebyaplevel.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myPath)
                    myStiReport.Compile()
                    ' The full ComboAplevel text is shown here, although only its first character
                    ' was used in the query.
                    myStiReport("Showcondition") = LbApcodebegin.Text & ": " & TxtMultibegin.Text & "  " & LbApcodeend.Text & ": " & TxtMultiend.Text & " " & LbApgroupcode.Text & ": " & ComboApgroupcode.Text & " " & LbAplevel.Text & ": " & ComboAplevel.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton3.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If
                End If

                ' Type report on Apcode. Aptype is compared with the first character of the
                ' ComboAptype text, so only single-character type codes can be chosen here.
                If RadioButton4.Checked = True Then
                    mySql = "Select  Apcode.*,Apname As Aptel,Apname As Apfax  From Apcode "
                    mySql = mySql & " Where Aptype='" & SqlValue(Mid(ComboAptype.Text, 1, 1)) & "' "
                    If TxtMultibegin.Text <> "" And TxtMultiend.Text <> "" Then
                        mySql = mySql & " And Apcode Between '" & SqlValue(TxtMultibegin.Text) & "' And '" & SqlValue(TxtMultiend.Text) & "' "
                    ElseIf TxtMultibegin.Text = "" And TxtMultiend.Text <> "" Then
                        mySql = mySql & " And Apcode ='" & SqlValue(TxtMultiend.Text) & "' "
                    ElseIf TxtMultibegin.Text <> "" And TxtMultiend.Text = "" Then
                        mySql = mySql & " And Apcode='" & SqlValue(TxtMultibegin.Text) & "' "
                    End If
                    'group
                    If ComboApgroupcode.SelectedIndex <> 0 Then
                        mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode()) & "' "
                    End If
                    mySql = mySql & " Order By Apcode "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Apcode")
                    If mChkprintdata = "P" Then
                        If myDs.Tables("Apcode").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' This is the same per-row phone and fax condensing as in the earlier Apcode
                    ' reports.
                    For myI = 0 To myDs.Tables("Apcode").Rows.Count - 1
                        mySql = "Select * From Apphone Where Apcode='" & SqlValue(myDs.Tables("Apcode").Rows(myI).Item("Apcode")) & "'"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        myFax = ""
                        myTel = ""
                        mySubI = 0
                        myIndex = 0
                        While mySqldr.Read
                            If mySqldr.Item("Apphonetype") <> "4" Then
                                mySubI = mySubI + 1
                                If mySubI < 3 Then
                                    myTel = myTel & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myTel = myTel & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                            If mySqldr.Item("Apphonetype") = "4" Then
                                myIndex = myIndex + 1
                                If myIndex < 3 Then
                                    myFax = myFax & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myFax = myFax & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                        End While
                        mySqldr.Close()
                        If myTel.Length > 0 Then
                            myDs.Tables("Apcode").Rows(myI).Item("Aptel") = Mid(myTel, 2, myTel.Length)
                        Else
                            myDs.Tables("Apcode").Rows(myI).Item("Aptel") = ""
                        End If
                        If myFax.Length > 0 Then
                            myDs.Tables("Apcode").Rows(myI).Item("Apfax") = Mid(myFax, 2, myFax.Length)
                        Else
                            myDs.Tables("Apcode").Rows(myI).Item("Apfax") = ""
                        End If
                    Next
                    ' Type layout file, with the type label and combo text added to Showcondition.
                    myPath = myReportPath & "\Rep_apcodebyaptype.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myPath)
                    myStiReport.Compile()
                    myStiReport("Showcondition") = LbApcodebegin.Text & ": " & TxtMultibegin.Text & "  " & LbApcodeend.Text & ": " & TxtMultiend.Text & " " & LbApgroupcode.Text & ": " & ComboApgroupcode.Text & " " & LbAptype.Text & ": " & ComboAptype.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton4.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If

                End If

            End If

            ' Tab 1 uses the same filter patterns against View_apcontact, with TxtMultibegin2,
            ' TxtMultiend2, ComboApgroupcode2 and GetApgroupcode2. Fill names the table
            ' View_apcontact, and every later lookup and each contact layout use that name.
            If TabControl.SelectedIndex = 1 Then

                If RadioButton5.Checked = True Then
                    ' The Aptel and Apfax alias is reused on the view. If the view returns several
                    ' rows for one Apcode, each of them runs its own Apphone lookup and gets the
                    ' same phone text.
                    mySql = "Select View_apcontact.*, Apname As Aptel, Apname As Apfax From View_apcontact "
                    ' This range check reads the tab 1 text boxes. Values typed on tab 0 have no
                    ' effect here.
                    If TxtMultibegin2.Text <> "" And TxtMultiend2.Text <> "" Then
                        mySql = mySql & " Where Apcode Between '" & SqlValue(TxtMultibegin2.Text) & "' And '" & SqlValue(TxtMultiend2.Text) & "' "
                    ElseIf TxtMultibegin2.Text = "" And TxtMultiend2.Text <> "" Then
                        mySql = mySql & " Where Apcode ='" & SqlValue(TxtMultiend2.Text) & "' "
                    ElseIf TxtMultibegin2.Text <> "" And TxtMultiend2.Text = "" Then
                        mySql = mySql & " Where Apcode='" & SqlValue(TxtMultibegin2.Text) & "' "
                    Else
                        ' As on tab 0, Like '%%' is there only to open the WHERE clause when no
                        ' range is given.
                        mySql = mySql & " Where Apcode Like'%%' "
                    End If
                    'group
                    If ComboApgroupcode2.SelectedIndex <> 0 Then
                        ' Group filtering in the contact reports uses the tab 1 combo and
                        ' GetApgroupcode2, not the tab 0 controls.
                        mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode2()) & "' "
                    End If
                    mySql = mySql & " Order By Apcode "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    ' The table name View_apcontact used here has to match the name used in the
                    ' empty check, the phone loop and the Tables lookups below.
                    myAdapter.Fill(myDs, "View_apcontact")
                    If mChkprintdata = "P" Then
                        If myDs.Tables("View_apcontact").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' Phone lookups still go to Apphone by Apcode, so contact rows that share an
                    ' Apcode also share one set of telephone and fax numbers.
                    For myI = 0 To myDs.Tables("View_apcontact").Rows.Count - 1
                        mySql = "Select * From Apphone Where Apcode='" & SqlValue(myDs.Tables("View_apcontact").Rows(myI).Item("Apcode")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        myFax = ""
                        myTel = ""
                        mySubI = 0
                        myIndex = 0
                        While mySqldr.Read
                            If mySqldr.Item("Apphonetype") <> "4" Then
                                mySubI = mySubI + 1
                                If mySubI < 3 Then
                                    myTel = myTel & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myTel = myTel & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                            If mySqldr.Item("Apphonetype") = "4" Then
                                myIndex = myIndex + 1
                                If myIndex < 3 Then
                                    myFax = myFax & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myFax = myFax & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                        End While
                        mySqldr.Close()
                        If myTel.Length > 0 Then
                            myDs.Tables("View_apcontact").Rows(myI).Item("Aptel") = Mid(myTel, 2, myTel.Length)
                        Else
                            myDs.Tables("View_apcontact").Rows(myI).Item("Aptel") = ""
                        End If
                        If myFax.Length > 0 Then
                            myDs.Tables("View_apcontact").Rows(myI).Item("Apfax") = Mid(myFax, 2, myFax.Length)
                        Else
                            myDs.Tables("View_apcontact").Rows(myI).Item("Apfax") = ""
                        End If
                    Next
                    ' Contact code-range layout file. Showcondition uses the tab 1 labels and
                    ' values.
                    myPath = myReportPath & "\Rep_apcodebyapcontact.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myPath)
                    myStiReport.Compile()
                    myStiReport("Showcondition") = LbApcodebegin2.Text & ": " & TxtMultibegin2.Text & "  " & LbApcodeend2.Text & ": " & TxtMultiend2.Text & " " & LbApgroupcode2.Text & ": " & ComboApgroupcode2.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName

                    myStiReport("Showtitle") = RadioButton5.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If
                End If

                ' Contact report by type. It works like the tab 0 type report but runs on
                ' View_apcontact and takes the type from the first character of ComboAptype2.
                If RadioButton6.Checked = True Then
                    mySql = "Select  View_apcontact.*,Apname As Aptel,Apname As Apfax  From View_apcontact "
                    mySql = mySql & " Where Aptype='" & SqlValue(Mid(ComboAptype2.Text, 1, 1)) & "' "
                    If TxtMultibegin2.Text <> "" And TxtMultiend2.Text <> "" Then
                        mySql = mySql & " And Apcode Between '" & SqlValue(TxtMultibegin2.Text) & "' And '" & SqlValue(TxtMultiend2.Text) & "' "
                    ElseIf TxtMultibegin2.Text = "" And TxtMultiend2.Text <> "" Then
                        mySql = mySql & " And Apcode ='" & SqlValue(TxtMultiend2.Text) & "' "
                    ElseIf TxtMultibegin2.Text <> "" And TxtMultiend2.Text = "" Then
                        mySql = mySql & " And Apcode='" & SqlValue(TxtMultibegin2.Text) & "' "
                    End If
                    'group
                    If ComboApgroupcode2.SelectedIndex <> 0 Then
                        mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode2()) & "' "
                    End If
                    mySql = mySql & " Order By Apcode "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "View_apcontact")
                    If mChkprintdata = "P" Then
                        If myDs.Tables("View_apcontact").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' Per-row phone condensing as above, writing into the View_apcontact table
                    ' instead of Apcode.
                    For myI = 0 To myDs.Tables("View_apcontact").Rows.Count - 1
                        mySql = "Select * From Apphone Where Apcode='" & SqlValue(myDs.Tables("View_apcontact").Rows(myI).Item("Apcode")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        myFax = ""
                        myTel = ""
                        mySubI = 0
                        myIndex = 0
                        While mySqldr.Read
                            If mySqldr.Item("Apphonetype") <> "4" Then
                                mySubI = mySubI + 1
                                If mySubI < 3 Then
                                    myTel = myTel & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myTel = myTel & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                            If mySqldr.Item("Apphonetype") = "4" Then
                                myIndex = myIndex + 1
                                If myIndex < 3 Then
                                    myFax = myFax & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myFax = myFax & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                        End While
                        mySqldr.Close()
                        If myTel.Length > 0 Then
                            myDs.Tables("View_apcontact").Rows(myI).Item("Aptel") = Mid(myTel, 2, myTel.Length)
                        Else
                            myDs.Tables("View_apcontact").Rows(myI).Item("Aptel") = ""
                        End If
                        If myFax.Length > 0 Then
                            myDs.Tables("View_apcontact").Rows(myI).Item("Apfax") = Mid(myFax, 2, myFax.Length)
                        Else
                            myDs.Tables("View_apcontact").Rows(myI).Item("Apfax") = ""
                        End If
                    Next
                    ' Contact type layout file. The type label and combo text close the condition
                    ' string.
                    myPath = myReportPath & "\Rep_apcodebyaptypecontact.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myPath)
                    myStiReport.Compile()
                    myStiReport("Showcondition") = LbApcodebegin2.Text & ": " & TxtMultibegin2.Text & "  " & LbApcodeend2.Text & ": " & TxtMultiend2.Text & " " & LbApgroupcode2.Text & ": " & ComboApgroupcode2.Text & " " & LbAptype2.Text & ": " & ComboAptype2.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton6.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If

                End If


                ' Contact report by level. It takes the first character of ComboAplevel2 as the
                ' Aplevel value and filters the view with it.
                If RadioButton7.Checked = True Then
                    mySql = "Select  View_apcontact.*,Apname As Aptel,Apname As Apfax  From View_apcontact "
                    mySql = mySql & " Where Aplevel='" & SqlValue(Mid(ComboAplevel2.Text, 1, 1)) & "' "
                    If TxtMultibegin2.Text <> "" And TxtMultiend2.Text <> "" Then
                        mySql = mySql & " And Apcode Between '" & SqlValue(TxtMultibegin2.Text) & "' And '" & SqlValue(TxtMultiend2.Text) & "' "
                    ElseIf TxtMultibegin2.Text = "" And TxtMultiend2.Text <> "" Then
                        mySql = mySql & " And Apcode ='" & SqlValue(TxtMultiend2.Text) & "' "
                    ElseIf TxtMultibegin2.Text <> "" And TxtMultiend2.Text = "" Then
                        mySql = mySql & " And Apcode='" & SqlValue(TxtMultibegin2.Text) & "' "
                    End If
                    'group
                    If ComboApgroupcode2.SelectedIndex <> 0 Then
                        mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode2()) & "' "
                    End If
                    mySql = mySql & " Order By Apcode "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "View_apcontact")
                    If mChkprintdata = "P" Then
                        If myDs.Tables("View_apcontact").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' This is the same per-row Apphone lookup and condensing as in every other
                    ' list report.
                    For myI = 0 To myDs.Tables("View_apcontact").Rows.Count - 1
                        mySql = "Select * From Apphone Where Apcode='" & SqlValue(myDs.Tables("View_apcontact").Rows(myI).Item("Apcode")) & "'"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        myFax = ""
                        myTel = ""
                        mySubI = 0
                        myIndex = 0
                        While mySqldr.Read
                            If mySqldr.Item("Apphonetype") <> "4" Then
                                mySubI = mySubI + 1
                                If mySubI < 3 Then
                                    myTel = myTel & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myTel = myTel & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                            If mySqldr.Item("Apphonetype") = "4" Then
                                myIndex = myIndex + 1
                                If myIndex < 3 Then
                                    myFax = myFax & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myFax = myFax & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                        End While
                        mySqldr.Close()
                        If myTel.Length > 0 Then
                            myDs.Tables("View_apcontact").Rows(myI).Item("Aptel") = Mid(myTel, 2, myTel.Length)
                        Else
                            myDs.Tables("View_apcontact").Rows(myI).Item("Aptel") = ""
                        End If
                        If myFax.Length > 0 Then
                            myDs.Tables("View_apcontact").Rows(myI).Item("Apfax") = Mid(myFax, 2, myFax.Length)
                        Else
                            myDs.Tables("View_apcontact").Rows(myI).Item("Apfax") = ""
                        End If
                    Next
                    ' Contact level layout file, with the tab 1 level label and combo text added
                    ' to Showcondition.
                    myPath = myReportPath & "\Rep_apcodebyaplevelcontact.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myPath)
                    myStiReport.Compile()
                    myStiReport("Showcondition") = LbApcodebegin2.Text & ": " & TxtMultibegin2.Text & "  " & LbApcodeend2.Text & ": " & TxtMultiend2.Text & " " & LbApgroupcode2.Text & ": " & ComboApgroupcode2.Text & " " & LbAplevel2.Text & ": " & ComboAplevel2.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton7.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If
                End If


                ' Contact birthday report. RadioButton2 filters on Apbirthday, but this one
                ' filters on Apcontactbirthday in the view and takes the month from the first two
                ' characters of ComboMonth2.
                If RadioButton8.Checked = True Then
                    mySql = "Select View_apcontact.*,Apname As Aptel, Apname As Apfax From View_apcontact "
                    ' Example: ComboMonth2 text beginning with 11 gives Like '%/11/%' on
                    ' Apcontactbirthday.
                    mySql = mySql & " Where Apcontactbirthday Like '%/" & SqlValue(Mid(ComboMonth2.Text, 1, 2)) & "/%' "
                    If TxtMultibegin2.Text <> "" And TxtMultiend2.Text <> "" Then
                        mySql = mySql & " And Apcode Between '" & SqlValue(TxtMultibegin2.Text) & "' And '" & SqlValue(TxtMultiend2.Text) & "' "
                    ElseIf TxtMultibegin2.Text = "" And TxtMultiend2.Text <> "" Then
                        mySql = mySql & " And Apcode ='" & SqlValue(TxtMultiend2.Text) & "' "
                    ElseIf TxtMultibegin2.Text <> "" And TxtMultiend2.Text = "" Then
                        mySql = mySql & " And Apcode='" & SqlValue(TxtMultibegin2.Text) & "' "
                    End If
                    'group
                    If ComboApgroupcode2.SelectedIndex <> 0 Then
                        mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode2()) & "' "
                    End If
                    mySql = mySql & " Order By Apcode "
                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "View_apcontact")
                    If mChkprintdata = "P" Then
                        If myDs.Tables("View_apcontact").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' Phone and fax columns are filled per view row as in the other contact
                    ' reports.
                    For myI = 0 To myDs.Tables("View_apcontact").Rows.Count - 1
                        mySql = "Select * From Apphone Where Apcode='" & SqlValue(myDs.Tables("View_apcontact").Rows(myI).Item("Apcode")) & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        myFax = ""
                        myTel = ""
                        mySubI = 0
                        myIndex = 0
                        While mySqldr.Read
                            If mySqldr.Item("Apphonetype") <> "4" Then
                                mySubI = mySubI + 1
                                If mySubI < 3 Then
                                    myTel = myTel & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myTel = myTel & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                            If mySqldr.Item("Apphonetype") = "4" Then
                                myIndex = myIndex + 1
                                If myIndex < 3 Then
                                    myFax = myFax & "," + mySqldr.Item("Apphoneno")
                                    If mySqldr.Item("Apphoneext").Length <> 0 Then
                                        myFax = myFax & "-" & mySqldr.Item("Apphoneext")
                                    End If
                                End If
                            End If
                        End While
                        mySqldr.Close()
                        If myTel.Length > 0 Then
                            myDs.Tables("View_apcontact").Rows(myI).Item("Aptel") = Mid(myTel, 2, myTel.Length)
                        Else
                            myDs.Tables("View_apcontact").Rows(myI).Item("Aptel") = ""
                        End If
                        If myFax.Length > 0 Then
                            myDs.Tables("View_apcontact").Rows(myI).Item("Apfax") = Mid(myFax, 2, myFax.Length)
                        Else
                            myDs.Tables("View_apcontact").Rows(myI).Item("Apfax") = ""
                        End If
                    Next
                    ' Contact birthday layout file. The month label and text close the condition
                    ' string.
                    myPath = myReportPath & "\Rep_apcodebyapbirthdaycontact.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myPath)
                    myStiReport.Compile()
                    myStiReport("Showcondition") = LbApcodebegin2.Text & ": " & TxtMultibegin2.Text & "  " & LbApcodeend2.Text & ": " & TxtMultiend2.Text & " " & LbApgroupcode2.Text & ": " & ComboApgroupcode2.Text & " " & LbMonth2.Text & ": " & ComboMonth2.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton8.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If
                End If
            End If

            ' Tab 2 builds summary tables of counts instead of listing rows. Each branch makes an
            ' empty table with suitable columns, then adds one row per category from a COUNT
            ' query.
            If TabControl.SelectedIndex = 2 Then

                If RadioButton9.Checked = True Then

                    ' Apcode is aliased as Months and Apcreditmoney as Amount only to give the
                    ' table its column names and types. No data from these columns is used.
                    mySql = "SELECT Apcode As Months,Apcreditmoney As Amount "
                    mySql = mySql & " FROM  Apcode "
                    ' This condition matches only an Apcode equal to that literal, so the fill
                    ' normally yields a table with columns and no rows, ready for the loop to
                    ' fill.
                    mySql = mySql & " Where Apcode ='XXXXBLANKXXXX' "

                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    ' Fill creates the Apcode table with the Months and Amount columns taken from
                    ' the query's result schema.
                    myAdapter.Fill(myDs, "Apcode")

                    ' One count is made for each month from 1 to 12, so the table gets twelve
                    ' rows. Months with no match get an Amount of 0.
                    For myMonth = 1 To 12
                        myPrice = 0
                        mySql = "Select  Count(Apcode) As Amount From Apcode "
                        ' Months below 10 get a leading zero, so the pattern matches a two-digit
                        ' month between slashes: month 3 gives Like '%/03/%' and month 11 gives
                        ' Like '%/11/%'. The number comes from the loop counter, so it is
                        ' concatenated without SqlValue.
                        If myMonth < 10 Then
                            mySql = mySql & " Where Apbirthday Like '%/0" & myMonth & "/%' "
                        Else
                            mySql = mySql & " Where Apbirthday Like '%/" & myMonth & "/%' "
                        End If
                        'group
                        If ComboApgroupcode1.SelectedIndex <> 0 Then
                            ' The group filter here comes from the tab 2 combo, ComboApgroupcode1,
                            ' through GetApgroupcode1.
                            mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode1()) & "' "
                        End If
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        ' A COUNT without GROUP BY returns one row, so Read moves onto it. HasRows
                        ' is checked before Amount is read, and myPrice stays 0 otherwise.
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' The count passes through a Decimal and is then stored in Amount,
                            ' whose column type came from Apcreditmoney in the schema query.
                            myPrice = mySqldr.Item("Amount")
                        End If
                        mySqldr.Close()

                        ' NewRow builds a row with the table's columns. The row joins the table
                        ' only when Rows.Add runs.
                        myDr = myDs.Tables("Apcode").NewRow
                        ' The month number is stored in Months, whose column type came from
                        ' Apcode. The DataRow converts the integer to that type when it is set.
                        myDr("Months") = myMonth
                        myDr("Amount") = myPrice
                        myDs.Tables("Apcode").Rows.Add(myDr)
                    Next


                    ' As in the list reports, only a preview checks for an empty table before
                    ' showing.
                    If mChkprintdata = "P" Then
                        If myDs.Tables("Apcode").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' Birthday analysis layout file. It is kept in myReportfilename instead of
                    ' myPath but is loaded and compiled the same way.
                    myReportfilename = myReportPath & "\Rep_apcodebyanalysisbirthday.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myReportfilename)
                    myStiReport.Compile()
                    ' Summary reports list only the group filter in Showcondition, because that is
                    ' the only filter they apply.
                    myStiReport("Showcondition") = LbApgroupcode1.Text & ": " & ComboApgroupcode1.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton9.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If

                End If

                ' Level analysis: one count for each of the six level letters from A to F, each
                ' added as one row.
                If RadioButton10.Checked = True Then
                    ' The schema query selects Aplevel next to the Amount alias, so the empty
                    ' table has a level column for the letters added below.
                    mySql = "SELECT Aplevel,Apcreditmoney As Amount "
                    mySql = mySql & " FROM  Apcode "
                    mySql = mySql & " Where Apcode ='XXXXBLANKXXXX' "

                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Apcode")

                    ' myMonth is reused here as a plain counter, with 1 to 6 mapping to A to F.
                    ' myStrRemark carries the letter into the row. Levels outside A to F are not
                    ' counted.
                    For myMonth = 1 To 6
                        myPrice = 0
                        myStrRemark = ""
                        mySql = "Select  Count(Apcode) As Amount From Apcode "
                        If myMonth = 1 Then
                            mySql = mySql & " Where Aplevel='A' "
                            myStrRemark = "A"
                        ElseIf myMonth = 2 Then
                            mySql = mySql & " Where Aplevel='B' "
                            myStrRemark = "B"
                        ElseIf myMonth = 3 Then
                            mySql = mySql & " Where Aplevel='C' "
                            myStrRemark = "C"
                        ElseIf myMonth = 4 Then
                            mySql = mySql & " Where Aplevel='D' "
                            myStrRemark = "D"
                        ElseIf myMonth = 5 Then
                            mySql = mySql & " Where Aplevel='E' "
                            myStrRemark = "E"
                        ElseIf myMonth = 6 Then
                            mySql = mySql & " Where Aplevel='F' "
                            myStrRemark = "F"
                        End If
                        'group
                        If ComboApgroupcode1.SelectedIndex <> 0 Then
                            mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode1()) & "' "
                        End If
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        ' The count is read from the single COUNT row in the same way as in the
                        ' birthday analysis.
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            myPrice = mySqldr.Item("Amount")
                        End If
                        mySqldr.Close()

                        myDr = myDs.Tables("Apcode").NewRow
                        ' Each row pairs a level letter with its count. Example: three level C
                        ' records in the chosen group give the row C, 3.
                        myDr("Aplevel") = myStrRemark
                        myDr("Amount") = myPrice
                        myDs.Tables("Apcode").Rows.Add(myDr)
                    Next

                    ' The row count here comes from the loop above, and a preview is stopped only
                    ' when the table is empty.
                    If mChkprintdata = "P" Then
                        If myDs.Tables("Apcode").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' Level analysis layout file, loaded, compiled and given the same four
                    ' variables as the other summaries.
                    myReportfilename = myReportPath & "\Rep_apcodebyanalysislevel.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myReportfilename)
                    myStiReport.Compile()
                    myStiReport("Showcondition") = LbApgroupcode1.Text & ": " & ComboApgroupcode1.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton10.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If

                End If

                ' Type analysis: counts for the type codes 1 to 5, one row each.
                If RadioButton11.Checked = True Then
                    ' The schema query selects Aptype next to the Amount alias, so the empty table
                    ' has a type column to hold the counter.
                    mySql = "SELECT Aptype,Apcreditmoney As Amount "
                    mySql = mySql & " FROM  Apcode "
                    mySql = mySql & " Where Apcode ='XXXXBLANKXXXX' "

                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Apcode")

                    For myMonth = 1 To 5
                        myPrice = 0
                        mySql = "Select  Count(Apcode) As Amount From Apcode "
                        ' The counter is written in quotes, so type 2 gives Aptype='2'. Type codes
                        ' other than 1 to 5 do not appear in this summary.
                        mySql = mySql & " Where Aptype='" & myMonth & "' "
                        'group
                        If ComboApgroupcode1.SelectedIndex <> 0 Then
                            mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode1()) & "' "
                        End If
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            myPrice = mySqldr.Item("Amount")
                        End If
                        mySqldr.Close()

                        myDr = myDs.Tables("Apcode").NewRow
                        ' The integer counter is stored in Aptype and converted to that column's
                        ' type, next to the count in Amount.
                        myDr("Aptype") = myMonth
                        myDr("Amount") = myPrice
                        myDs.Tables("Apcode").Rows.Add(myDr)
                    Next

                    If mChkprintdata = "P" Then
                        If myDs.Tables("Apcode").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' Type analysis layout file.
                    myReportfilename = myReportPath & "\Rep_apcodebyanalysistype.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myReportfilename)
                    myStiReport.Compile()
                    myStiReport("Showcondition") = LbApgroupcode1.Text & ": " & ComboApgroupcode1.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton11.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If

                End If

                ' Contact birthday analysis. It produces the same twelve month rows as
                ' RadioButton9, but counts rows of View_apcontact by Apcontactbirthday.
                If RadioButton12.Checked = True Then
                    mySql = "SELECT Apcode As Months,Apcreditmoney As Amount "
                    mySql = mySql & " FROM  Apcode "
                    mySql = mySql & " Where Apcode ='XXXXBLANKXXXX' "

                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mySql, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myConn)
                        Case 2
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myConn)
                    End Select
                    myDs = New DataSet
                    myAdapter.Fill(myDs, "Apcode")

                    For myMonth = 1 To 12
                        myPrice = 0
                        ' Count(Apcode) counts view rows with a non-null Apcode. An Apcode with
                        ' several matching contact rows is therefore counted once for each row.
                        mySql = "Select  Count(Apcode) As Amount From View_apcontact "
                        If myMonth < 10 Then
                            ' The zero-padding rule is the same as in the Apcode birthday count:
                            ' month 7 gives Like '%/07/%'.
                            mySql = mySql & " Where Apcontactbirthday Like '%/0" & myMonth & "/%' "
                        Else
                            mySql = mySql & " Where Apcontactbirthday Like '%/" & myMonth & "/%' "
                        End If
                        'group
                        If ComboApgroupcode1.SelectedIndex <> 0 Then
                            ' The group condition is applied to the view's Apgroupcode, using the
                            ' tab 2 combo.
                            mySql = mySql & " And Apgroupcode='" & SqlValue(GetApgroupcode1()) & "' "
                        End If
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                        End With
                        mySqldr = myCmd.ExecuteReader()
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            ' With the single COUNT row present, Amount becomes the month's count.
                            ' Otherwise myPrice stays at the 0 set at the top of the pass.
                            myPrice = mySqldr.Item("Amount")
                        End If
                        mySqldr.Close()

                        myDr = myDs.Tables("Apcode").NewRow
                        myDr("Months") = myMonth
                        myDr("Amount") = myPrice
                        myDs.Tables("Apcode").Rows.Add(myDr)
                    Next


                    If mChkprintdata = "P" Then
                        If myDs.Tables("Apcode").Rows.Count = 0 Then
                            Cursor.Current = System.Windows.Forms.Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If


                    ' Contact birthday analysis layout file. Its condition, like the other
                    ' summaries, shows only the group.
                    myReportfilename = myReportPath & "\Rep_apcodebyanalysiscontactbirthday.mrt"
                    myStiReport.ScriptLanguage = StiReportLanguageType.VB
                    myStiReport.Load(myReportfilename)
                    myStiReport.Compile()
                    myStiReport("Showcondition") = LbApgroupcode1.Text & ": " & ComboApgroupcode1.Text
                    myStiReport("Companyname") = myCompanyName
                    myStiReport("Companytel") = myCompanyTel
                    myStiReport("Printname") = myUserName
                    myStiReport("Showtitle") = RadioButton12.Text
                    myStiReport.RegData(myDs)
                    If mChkprintdata = "P" Then
                        myStiReport.Show()
                    Else
                        myStiReport.Design()
                    End If

                End If

            End If

            ' Closing on the normal path. The Finally block closes the connection again, which has
            ' no effect once it is closed.
            myConn.Close()

        Catch ex As Exception
            ' Any exception raised in the Try, from the database providers or from the report
            ' engine, is shown here with mErrorMsg in front of its message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' This runs on every exit, including the early Exit Sub on an empty preview, so the
            ' wait cursor never stays on.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
