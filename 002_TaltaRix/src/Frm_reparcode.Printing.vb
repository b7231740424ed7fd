' Builds Stimulsoft reports from the Arcode table and the View_arcodecontact view, choosing the
' query by the form's selected tab and checked radio option, and then shows each report as a
' preview or opens it in the report designer. PrintData is the only method. It checks a permission
' flag and creates a connection object for the configured database kind (OleDb, SQL Server or
' MySQL). It opens that connection with myStrConn, runs the SQL for each checked option, and
' passes the resulting DataSet to a freshly loaded .mrt template. The Data and Contact tabs filter
' rows with bound parameters taken from text boxes and combos, then overwrite each row's Artel
' value with ShowArtel's result for that row's code. The Analysis tab builds its rows in memory
' from one COUNT query per category. The connection, adapter, command and reader are shared fields
' (myConn, myAdapter, myCmd, mySqldr) reused by every branch, so each reader is closed before the
' next query and the connection is closed again in Finally.
Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The flag "P" previews the chosen report, and any other value opens it in the designer. The
    ''' same flag picks which permission field is checked and decides whether an empty result stops
    ''' the run. The method reads myStrConn, myReportPath, myCompanyName, myCompanyTel and
    ''' myUserName, so these must hold usable values before the call.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim ObjDs As DataSet
        Dim Row As DataRow
        ' One report object serves every branch below. Each branch that runs loads its own
        ' template into it, compiles it, registers data and then shows or designs it.
        Dim ObjRpt As Stimulsoft.Report.StiReport
        ' Holds the SQL text of the current branch. Reassigning it later does not change a command
        ' already built from it, because the command received the string's value when it was
        ' constructed.
        Dim mSql As String, mTemp As String
        ' Marker text spliced into the SQL for the first and second filter values. Which text is
        ' used depends on the database kind and is set a few lines below.
        Dim mParam1 As String, mParam2 As String

        Dim mArcode As String
        Dim I As Integer
        Dim mRepFile As String
        ' Per-category count for the Analysis tab. It is reset to 0 before each COUNT query, so a
        ' category whose reader gives no row is stored as 0.
        Dim mTotalAmount As Decimal '..Analysis
        ' Current level letter in the level-analysis loop: A, B, C, D or F.
        Dim mArlevel2 As String '.....Analysis
        ' Current price-type letter in the price-type analysis loop, from A to E.
        Dim mArpricetype2 As String
        ' Current sex code in the sex-analysis loop: N, M or F.
        Dim mArsex2 As String '...Analysis

        ' Permission gate. Preview needs mCanprint to be anything but "N", and every other flag
        ' value is treated as design, which needs mCandesign to be anything but "N". A refused
        ' call returns silently before any connection or report object is created.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Creates a fresh, unopened connection whose provider matches myDatabasetype: 0 is OleDb
        ' (Access), 1 is SQL Server, 2 is MySQL. ADO.NET commands and adapters must belong to the
        ' same provider family as their connection, which is why every query branch repeats this
        ' same three-way choice.
        Select Case myDatabasetype
            Case 0 '....Medium Access
                myConn = New OleDb.OleDbConnection
            Case 1 '...Sql Server 
                myConn = New SqlClient.SqlConnection
            Case 2 '...MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        ' OleDb binds parameters by position and marks them with ?, while SqlClient and MySQL bind
        ' by name, so the SQL gets ? for Access and @p1/@p2 otherwise. AddWithValue always uses
        ' the names @p1 and @p2. OleDb ignores those names and matches by order, so values must be
        ' added in the same order as their markers appear in the SQL.
        If myDatabasetype = 0 Then
            mParam1 = "?"
            mParam2 = "?"
        Else
            mParam1 = "@p1"
            mParam2 = "@p2"
        End If
        ' A new report instance for each call, so no template, variable or registered data from an
        ' earlier run carries over.
        ObjRpt = New Stimulsoft.Report.StiReport
        With ObjRpt
            mSql = ""
            Try
                Cursor.Current = Cursors.WaitCursor '...ให้รูปเมาร์เป็นรูปนาฬิกาทราย
                With myConn
                    ' A connection's ConnectionString can only be set while it is closed, so an
                    ' open connection would be closed first. Then the string is applied and the
                    ' connection is opened once for all queries in this call.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' Data tab (index 0). Each option runs a SELECT on Arcode, overwrites Artel per
                ' row where shown, and loads a summary template. The options are separate If
                ' blocks rather than ElseIf, so every checked option in this tab runs its own
                ' branch in turn.
                If TabControl.SelectedIndex = 0 Then '..Data
                    ' Code-range listing: rows whose Arcode lies between the two code boxes,
                    ' sorted by code. Ardocaddr1 is selected under the alias Artel, which gives
                    ' the table an Artel column; the loop further down overwrites every value in
                    ' it.
                    If RadioButton1.Checked = True Then '*listcode
                        mSql = "Select Arcode,Artitle,Arname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1 As Artel," & _
                               "Aremail,Arbirthday,Arlevel,Arpricetype,Arsex From Arcode "
                        ' Between includes both ends. For example, begin "C001" and end "C010"
                        ' return C001 and C010 as well as the codes that sort between them. If the
                        ' begin value sorts after the end value, no rows match.
                        mSql += "Where Arcode Between " & mParam1 & " And " & mParam2 & " "

                        mSql += "Order By Arcode"

                        ' The adapter and command use the same provider as myConn. The command is
                        ' bound to the connection opened above, so Fill uses that open connection
                        ' and leaves it open for later queries.
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' The begin code goes to the first marker and the end code to the second.
                        ' Under OleDb this order is what binds them; under the other providers the
                        ' @p1/@p2 names do.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", TxtCodebegin.Text)
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p2", TxtCodeend.Text)
                        ObjDs = New DataSet
                        ' Fill puts the result in a table named Arcode. The row loop, the empty
                        ' check and the report all reach the rows through that table name.
                        myAdapter.Fill(ObjDs, "Arcode")
                        ' Only preview stops on an empty result: it restores the cursor, shows
                        ' mNotFoundMsg, closes the connection and returns. Design mode carries on
                        ' with an empty table, so the template can still be opened and edited.
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Replaces each row's Artel with ShowArtel's value for that row's Arcode.
                        ' The rows are already in memory and nothing is written back to the
                        ' database, so the edits only change what the report receives.
                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            ' ShowArtel runs once per row, so a result of 200 rows means 200 calls
                            ' before the report is loaded.
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            ' BeginEdit and EndEdit wrap the one-column change so it is committed
                            ' to the row as a single edit. The row then reads as Modified, which
                            ' nothing later in this method checks.
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' The template path is myReportPath, a backslash and a fixed file name. An
                        ' exception from Load or Compile, such as one for an unreadable template,
                        ' is caught below and shown after mErrorMsg.
                        mRepFile = myReportPath & "\" & "Rep_arcodebycode.mrt"
                        ' VB is set as the script language before Load and Compile. The report
                        ' variables are assigned only after Compile, through the report's Item
                        ' indexer.
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        ' Header text built from two label captions and the entered codes. For
                        ' example, codes C001 and C010 give "<Label1 text>: C001  <Label2 text>:
                        ' C010 ".
                        .Item("Showcondition") = Label1.Text & ": " & TxtCodebegin.Text & "  " & _
                            Label2.Text & ": " & TxtCodeend.Text & " "
                        ' Company name, company telephone and the current user name are passed
                        ' into report variables the same way in every branch.
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        ' Registers the filled DataSet after the Artel rewrite, so the report sees
                        ' the replaced values. Its table is registered under the name Arcode given
                        ' to Fill.
                        .RegData(ObjDs)
                        ' "P" opens the preview window. Any other flag opens the designer with the
                        ' same data registered, so fields can be laid out against real rows.
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Group listing: an exact match of Argroupcode against the text in the first
                    ' code box. The second code box plays no part in this option.
                    If RadioButton2.Checked = True Then '*groupcode
                        mSql = "Select Arcode,Artitle,Arname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1 As Artel," & _
                               "Aremail,Arbirthday,Arlevel,Arpricetype,Arsex  From Arcode "
                        ' Exact comparison, so a code with trailing spaces or a different spelling
                        ' matches nothing.
                        mSql += "Where Argroupcode =" & mParam1 & " "
                        mSql += "Order By Arcode"

                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' One marker in the SQL and one value bound to it: the group code typed in
                        ' TxtCodebegin.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", TxtCodebegin.Text)
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Same Artel rewrite as the code-range listing, applied to the group
                        ' result.
                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Group-listing template. Its header shows the group label caption and the
                        ' typed group code.
                        mRepFile = myReportPath & "\" & "Rep_arcodebygroup.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbArgroupcode.Text & ": " & TxtCodebegin.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Level listing: rows whose Arlevel equals the first character of the level
                    ' combo's text, sorted by code.
                    If RadioButton3.Checked = True Then '*level
                        mSql = "Select Arcode,Artitle,Arname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1 As Artel," & _
                               "Aremail,Arbirthday,Arlevel,Arpricetype,Arsex  From Arcode "
                        mSql += "Where Arlevel =" & mParam1 & " "
                        mSql += "Order By Arcode"

                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' Mid(text, 1, 1) keeps only the first character, so an item whose text
                        ' starts with "B" filters on Arlevel = "B". An empty combo text yields an
                        ' empty string, which matches only rows whose level is an empty string.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboArlevel.Text, 1, 1))
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        mRepFile = myReportPath & "\" & "Rep_arcodebylevel.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        ' The header repeats the full combo text, even though the filter used only
                        ' its first character.
                        .Item("Showcondition") = LbArlevel.Text & ": " & ComboArlevel.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Birthday listing. Arbirthday is compared as text with LIKE, so the match
                    ' works on the stored string form. Results are sorted by birthday and then by
                    ' code.
                    If RadioButton4.Checked = True Then '*birthday
                        mSql = "Select Arcode,Artitle,Arname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1 As Artel," & _
                              "Aremail,Arbirthday,Arlevel,Arpricetype,Arsex  From Arcode "
                        ' The marker takes the whole LIKE pattern, wildcards included, as its
                        ' value; no wildcard is written into the SQL text itself.
                        mSql += " Where Arbirthday Like " & mParam1 & " "
                        mSql += "Order By Arbirthday,Arcode"

                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' The pattern is %/MM/%, where MM is the first two characters of the month
                        ' combo. For example, "03" gives "%/03/%", which matches any Arbirthday
                        ' text containing /03/, such as 15/03/1990.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", "%/" & Mid(ComboMonth.Text, 1, 2) & "/%")
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Birthday template. The header shows the birthday label and the full
                        ' month combo text.
                        mRepFile = myReportPath & "\" & "Rep_arcodebybirthday.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbBirthday.Text & ": " & ComboMonth.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Sex listing: Arsex equals the first character of the sex combo text.
                    If RadioButton5.Checked = True Then '*Sex
                        mSql = "Select Arcode,Artitle,Arname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1 As Artel," & _
                              "Aremail,Arbirthday,Arlevel,Arpricetype,Arsex  From Arcode "
                        mSql += " Where Arsex = " & mParam1 & " "
                        mSql += "Order By Arcode"

                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' Mid keeps one character, so the combo items must begin with the stored
                        ' sex code for rows to match.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboArsex.Text, 1, 1))
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Sex-listing template. The header shows the whole combo text rather than
                        ' the single code that was bound.
                        mRepFile = myReportPath & "\" & "Rep_arcodebysex.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbSex.Text & ": " & ComboArsex.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Type listing: Artype equals the first character of the type combo text. For
                    ' example, an item starting with "2" filters on Artype = "2".
                    If RadioButton6.Checked = True Then '*Member type
                        mSql = "Select Arcode,Artitle,Arname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1 As Artel," & _
                              "Aremail,Arbirthday,Arlevel,Arpricetype,Arsex  From Arcode "
                        mSql += " Where Artype = " & mParam1 & " "
                        mSql += "Order By Arcode"
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' Only the first character is bound, so type codes longer than one
                        ' character could not be selected here.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboArtype.Text, 1, 1))
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Type-listing template. The header shows the type label and the full
                        ' combo text.
                        mRepFile = myReportPath & "\" & "Rep_arcodebytype.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbArtype.Text & ": " & ComboArtype.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Price-type listing: Arpricetype equals the first character of the price-type
                    ' combo text.
                    If RadioButton7.Checked = True Then '*Pricetype
                        mSql = "Select Arcode,Artitle,Arname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1 As Artel," & _
                               "Aremail,Arbirthday,Arlevel,Arpricetype,Arsex  From Arcode "
                        mSql += " Where Arpricetype = " & mParam1 & " "
                        mSql += "Order By Arcode"
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' For example, an item starting with "C" binds "C" and returns the records
                        ' of price type C.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboArpricetype.Text, 1, 1))
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Price-type template. The header shows the price label and the full combo
                        ' text.
                        mRepFile = myReportPath & "\" & "Rep_arcodebypricetype.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbArprice.Text & ": " & ComboArpricetype.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Direct-mail report. It uses the same code range as the listing option, but
                    ' SELECT * returns every Arcode column and there is no Artel rewrite, so the
                    ' template gets the stored values unchanged.
                    If RadioButton8.Checked = True Then '*Direct mail
                        mSql = "Select *  From Arcode "
                        mSql += "Where Arcode Between " & mParam1 & " And " & mParam2 & " "

                        mSql += "Order By Arcode"

                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' Same two-value binding order as the code-range listing: begin code
                        ' first, end code second.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", TxtCodebegin.Text)
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p2", TxtCodeend.Text)
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Direct-mail template. Its header joins both code limits with a single
                        ' space, where the listing used two.
                        mRepFile = myReportPath & "\" & "Rep_arcodebydirectmail.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = Label1.Text & ": " & TxtCodebegin.Text & " " & _
                            Label2.Text & ": " & TxtCodeend.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Same query and parameters as the direct-mail option, also without the Artel
                    ' rewrite. Only the template file differs.
                    If RadioButton9.Checked = True Then '*Birthday Send
                        mSql = "Select *  From Arcode "
                        mSql += "Where Arcode Between " & mParam1 & " And " & mParam2 & " "

                        mSql += "Order By Arcode"
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", TxtCodebegin.Text)
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p2", TxtCodeend.Text)
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Template for this option. It receives every Arcode column of the chosen
                        ' code range.
                        mRepFile = myReportPath & "\" & "Rep_arcodebymember.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name

                        .Compile()
                        .Item("Showcondition") = Label1.Text & ": " & TxtCodebegin.Text & " " & _
                            Label2.Text & ": " & TxtCodeend.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If


                End If '...End TabControl.SelectedIndex = 0 Then

                ' Contact tab (index 1). It applies the same kinds of filter as the Data tab, but
                ' against View_arcodecontact with contact and credit columns. It reads its own
                ' controls: TxtCodebegin2, TxtCodeend2 and the combos ending in 2.
                If TabControl.SelectedIndex = 1 Then '..Contact
                    If RadioButton10.Checked = True Then '*listcode
                        ' Aremail is selected twice, once under its own name and once as Artel.
                        ' This gives the table an Artel column for the ShowArtel rewrite while
                        ' Aremail still holds the email.
                        mSql = "SELECT Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,Ardocaddr2,Aremail," & _
                                "Aremail As Artel,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday," & _
                                "Artaxid,Arbranchcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontacttel," & _
                                "Arcontactemail FROM View_arcodecontact "
                        mSql += "Where Arcode Between " & mParam1 & " And " & mParam2 & " "
                        mSql += "Order by Arcode "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' The code limits come from this tab's own boxes, not the Data tab's, and
                        ' are bound in begin-then-end order.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", TxtCodebegin2.Text)
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p2", TxtCodeend2.Text)
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If
                        ' Artel rewrite as in the Data tab. It replaces the email copy held in
                        ' Artel and leaves Aremail unchanged.
                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' This tab uses the Rep_arcodedetail... templates, which receive the wider
                        ' column set of the view.
                        mRepFile = myReportPath & "\" & "Rep_arcodedetailbycode.mrt"
                        ' Showdetail
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        ' Header built from this tab's two code captions and the entered limits,
                        ' with two spaces between the parts.
                        .Item("Showcondition") = LbCode2.Text & ": " & TxtCodebegin2.Text & "  " & _
                           LbCode3.Text & ": " & TxtCodeend2.Text & " "
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If
                    ' Group filter on the view, using the exact group code typed in TxtCodebegin2.
                    If RadioButton11.Checked = True Then '*Groupcode
                        mSql = "SELECT Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,Ardocaddr2,Aremail," & _
                                 "Aremail As Artel,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday," & _
                                 "Artaxid,Arbranchcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontacttel," & _
                                 "Arcontactemail FROM View_arcodecontact "
                        mSql += "Where Argroupcode = " & mParam1 & " "
                        mSql += "Order by Arcode "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' Only TxtCodebegin2 is bound; TxtCodeend2 plays no part in this option.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", TxtCodebegin2.Text)
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If
                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Group detail template. Its header shows the group label caption and the
                        ' typed code.
                        mRepFile = myReportPath & "\" & "Rep_arcodedetailbygroup.mrt"
                        ' Showdetail
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbArgroupcode2.Text & ": " & TxtCodebegin2.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If
                    ' Level filter on the view, using the first character of ComboArlevel2.
                    If RadioButton12.Checked = True Then '*Level
                        mSql = "SELECT Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,Ardocaddr2,Aremail," & _
                               "Aremail As Artel,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday," & _
                               "Artaxid,Arbranchcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontacttel," & _
                               "Arcontactemail FROM View_arcodecontact "
                        mSql += "Where Arlevel= " & mParam1 & " "
                        mSql += "Order by Arcode "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' For example, an item whose text starts with "A" binds "A".
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboArlevel2.Text, 1, 1))
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Level detail template. The header shows the full level combo text.
                        mRepFile = myReportPath & "\" & "Rep_arcodedetailbylevel.mrt"
                        ' Showdetail
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbArlevel2.Text & ": " & ComboArlevel2.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If
                    ' Birthday filter on the view, with the same %/MM/% LIKE pattern as the Data
                    ' tab but sorted by code only, not by birthday first.
                    If RadioButton13.Checked = True Then '*Birthday
                        mSql = "SELECT Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,Ardocaddr2,Aremail," & _
                               "Aremail As Artel,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday," & _
                               "Artaxid,Arbranchcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontacttel," & _
                               "Arcontactemail FROM View_arcodecontact "
                        mSql += "Where Arbirthday Like " & mParam1 & " "
                        mSql += "Order by Arcode "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' MM is the first two characters of ComboMonth2, so "11" gives "%/11/%".
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", "%/" & Mid(ComboMonth2.Text, 1, 2) & "/%")
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Birthday detail template. The header shows the full month combo text.
                        mRepFile = myReportPath & "\" & "Rep_arcodedetailbybirthday.mrt"
                        ' Showdetail
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbBirthday2.Text & ": " & ComboMonth2.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If
                    ' Sex filter on the view, using the first character of ComboArsex2.
                    If RadioButton14.Checked = True Then '*Sex
                        mSql = "SELECT Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,Ardocaddr2,Aremail," & _
                               "Aremail As Artel,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday," & _
                               "Artaxid,Arbranchcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontacttel," & _
                               "Arcontactemail FROM View_arcodecontact "
                        mSql += "Where Arsex =  " & mParam1 & " "
                        mSql += "Order by Arcode "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' One-character code taken from the start of the combo text.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboArsex2.Text, 1, 1))
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Sex detail template. The header shows the full sex combo text.
                        mRepFile = myReportPath & "\" & "Rep_arcodedetailbysex.mrt"
                        ' Showdetail
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbSex2.Text & ": " & ComboArsex2.Text

                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Type filter on the view, using the first character of ComboArtype2.
                    If RadioButton15.Checked = True Then '*Artype
                        mSql = "SELECT Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,Ardocaddr2,Aremail," & _
                             "Aremail As Artel,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday," & _
                             "Artaxid,Arbranchcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontacttel," & _
                             "Arcontactemail FROM View_arcodecontact "
                        mSql += "Where Artype =  " & mParam1 & " "
                        mSql += "Order by Arcode "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' For example, an item starting with "4" binds "4".
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", Mid(ComboArtype2.Text, 1, 1))
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Type detail template. The header shows the full type combo text.
                        mRepFile = myReportPath & "\" & "Rep_arcodedetailbytype.mrt"
                        ' Showdetail
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbArtype2.Text & ": " & ComboArtype2.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                    ' Price-type filter on the view.
                    If RadioButton16.Checked = True Then '*Pricetype
                        mSql = "SELECT Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,Ardocaddr2,Aremail," & _
                              "Aremail As Artel,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday," & _
                              "Artaxid,Arbranchcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontacttel," & _
                              "Arcontactemail FROM View_arcodecontact "
                        mSql += "Where Arpricetype =  " & mParam1 & " "
                        mSql += "Order by Arcode "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ' Here the whole combo text is bound, not its first character as in the
                        ' Data tab's price-type option. Rows match only when Arpricetype equals
                        ' the entire item text.
                        myAdapter.SelectCommand.Parameters.AddWithValue("@p1", ComboArpricetype2.Text)
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mTemp = ""
                        For I = 0 To ObjDs.Tables("Arcode").Rows.Count - 1
                            Row = ObjDs.Tables("Arcode").Rows(I)
                            mArcode = Row("Arcode")
                            mTemp = ShowArtel(mArcode)

                            Row = ObjDs.Tables("Arcode").Rows(I)
                            Row.BeginEdit()
                            Row("Artel") = mTemp
                            Row.EndEdit()

                        Next
                        ' Price-type detail template. The header shows the full price-type combo
                        ' text.
                        mRepFile = myReportPath & "\" & "Rep_arcodedetailbypricetype.mrt"
                        ' Showdetail
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Showcondition") = LbArPrice2.Text & ": " & ComboArpricetype2.Text
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If
                End If '.........TabControl.SelectedIndex = 1 Then
                ' Analysis tab (index 2). No filter input is read. Each option builds a small
                ' table of category counts in memory and loads a template that gets no
                ' Showcondition variable.
                If TabControl.SelectedIndex = 2 Then '..Analysis
                    ' Level analysis: one row per level letter, holding the number of Arcode
                    ' records with that level.
                    If RadioButton17.Checked = True Then '*Level
                        ' This query supplies the table layout. Fill creates table Arcode with the
                        ' columns Arlevel and Aramount, where Aramount takes the type of
                        ' ArCreditmoney. The WHERE compares Arcode with one fixed literal, so it
                        ' returns only a record carrying exactly that code; the count rows are
                        ' appended after it.
                        mSql = "SELECT Arlevel,ArCreditmoney As Aramount FROM arcode"
                        mSql += " Where Arcode ='XXXXBLANKXXXX' "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ObjDs = New DataSet
                        ' After this Fill, ObjDs holds the two-column table that NewRow copies
                        ' below. No parameters are bound, because the SQL contains no marker.
                        myAdapter.Fill(ObjDs, "Arcode")


                        ' One pass per letter, in the order A, B, C, D, F. The rows are added in
                        ' that order, and that is the order the report receives them.
                        For I = 1 To 5
                            mTotalAmount = 0
                            If I = 1 Then mArlevel2 = "A"
                            If I = 2 Then mArlevel2 = "B"
                            If I = 3 Then mArlevel2 = "C"
                            If I = 4 Then mArlevel2 = "D"
                            If I = 5 Then mArlevel2 = "F"
                            ' COUNT(Arcode) over the records with that level. The letter is a
                            ' fixed literal from the loop, so it is written straight into the SQL
                            ' instead of being bound.
                            mSql = "Select  Count(Arcode) As Aramount From Arcode "
                            mSql += " Where ArLevel = '" & mArlevel2 & "'"
                            ' Reuses the shared myCmd and points it at the open connection on
                            ' every pass. The command must be of the same provider type as myConn.
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            ' Read moves to the single row COUNT returns, and HasRows guards the
                            ' assignment so the 0 set above stays if there is no row. The count is
                            ' converted into the Decimal mTotalAmount, so 12 records store 12.
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                mTotalAmount = mySqldr.Item("Aramount")
                            End If
                            ' The reader is closed before the next pass calls ExecuteReader on the
                            ' same connection. SqlClient without multiple active result sets, and
                            ' the MySQL provider, allow only one open reader per connection.
                            mySqldr.Close()
                            ' NewRow copies the columns created by the Fill above, so only Arlevel
                            ' and Aramount can be set. The row joins the table only once both
                            ' values are in place.
                            Row = ObjDs.Tables("Arcode").NewRow
                            Row("Arlevel") = mArlevel2
                            Row("Aramount") = mTotalAmount
                            ObjDs.Tables("Arcode").Rows.Add(Row)
                        Next

                        ' Same empty-result guard as the other tabs, checked after the count rows
                        ' have been added.
                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Level-analysis template. Only the company, telephone and user variables
                        ' are set before the data is registered.
                        mRepFile = myReportPath & "\" & "Rep_arcodeanalysisbylevel.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If
                    ' Sex analysis: the same pattern with three codes, N, M and F, and one count
                    ' row each.
                    If RadioButton18.Checked = True Then '*Sex
                        mSql = "SELECT Arsex,ArCreditmoney As Aramount FROM arcode"
                        mSql += " Where Arcode ='XXXXBLANKXXXX' "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")

                        ' Three passes in the order N, M, F. Each pass resets mTotalAmount before
                        ' querying.
                        For I = 1 To 3
                            mTotalAmount = 0
                            If I = 1 Then mArsex2 = "N"
                            If I = 2 Then mArsex2 = "M"
                            If I = 3 Then mArsex2 = "F"
                            mSql = "Select  Count(Arcode) As Aramount From Arcode "
                            ' Counts the records whose Arsex equals the current code, which is
                            ' written into the SQL as a literal.
                            mSql += " Where Arsex = '" & mArsex2 & "'"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                mTotalAmount = mySqldr.Item("Aramount")
                            End If
                            ' Closed before the next pass, under the same one-open-reader rule.
                            mySqldr.Close()
                            Row = ObjDs.Tables("Arcode").NewRow
                            Row("Arsex") = mArsex2
                            Row("Aramount") = mTotalAmount
                            ObjDs.Tables("Arcode").Rows.Add(Row)
                        Next

                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Sex-analysis template. It receives three rows of code and count.
                        mRepFile = myReportPath & "\" & "Rep_arcodeanalysisbysex.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If
                    ' Type analysis: counts for the Artype values 1 to 5, using the same
                    ' schema-then-append pattern.
                    If RadioButton19.Checked = True Then '*Type
                        mSql = "SELECT Artype,ArCreditmoney As Aramount FROM arcode"
                        mSql += " Where Arcode ='XXXXBLANKXXXX' "

                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")

                        ' The loop counter itself is the type value, so no letter mapping is
                        ' needed here.
                        For I = 1 To 5
                            mTotalAmount = 0
                            mSql = "Select  Count(Arcode) As Aramount From Arcode "
                            ' The & operator turns the number into text, so I = 3 gives Where
                            ' Artype = '3', a comparison against the text '3'.
                            mSql += " Where Artype = '" & I & "'"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                mTotalAmount = mySqldr.Item("Aramount")
                            End If
                            mySqldr.Close()
                            Row = ObjDs.Tables("Arcode").NewRow
                            ' The Integer loop value is stored in the Artype column, and ADO.NET
                            ' converts it to whatever type that column received from the Fill.
                            Row("Artype") = I
                            Row("Aramount") = mTotalAmount
                            ObjDs.Tables("Arcode").Rows.Add(Row)
                        Next


                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Type-analysis template. It receives five rows, for the types 1 to 5 in
                        ' order.
                        mRepFile = myReportPath & "\" & "Rep_arcodeanalysisbytype.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If
                    ' Price-type analysis: counts for the price types A to E.
                    If RadioButton20.Checked = True Then '*Pricetype
                        mSql = "SELECT Arpricetype,ArCreditmoney As Aramount FROM arcode"
                        mSql += " Where Arcode ='XXXXBLANKXXXX' "
                        Select Case myDatabasetype
                            Case 0 '....Medium Access
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                            Case 1 '...Sql Server 
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                            Case 2 '...MySql
                                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                        End Select
                        ObjDs = New DataSet
                        myAdapter.Fill(ObjDs, "Arcode")

                        ' Five passes mapping 1 to 5 onto the letters A to E in order.
                        For I = 1 To 5
                            mTotalAmount = 0
                            If I = 1 Then mArpricetype2 = "A"
                            If I = 2 Then mArpricetype2 = "B"
                            If I = 3 Then mArpricetype2 = "C"
                            If I = 4 Then mArpricetype2 = "D"
                            If I = 5 Then mArpricetype2 = "E"
                            mSql = "Select  Count(Arcode) As Aramount From Arcode "
                            ' Counts the records of the current price type. The letter is a
                            ' literal from the loop, not a bound parameter.
                            mSql += " Where Arpricetype = '" & mArpricetype2 & "'"
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                mTotalAmount = mySqldr.Item("Aramount")
                            End If
                            ' Closed before the next pass reuses the same connection.
                            mySqldr.Close()
                            Row = ObjDs.Tables("Arcode").NewRow
                            Row("Arpricetype") = mArpricetype2
                            Row("Aramount") = mTotalAmount
                            ObjDs.Tables("Arcode").Rows.Add(Row)
                        Next

                        If mChkprintdata = "P" Then
                            If ObjDs.Tables("Arcode").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Price-type analysis template. It receives five rows of letter and count.
                        mRepFile = myReportPath & "\" & "Rep_arcodeanalysisbypricetype.mrt"
                        .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        .Load(mRepFile) '...Report name

                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("Companytel") = myCompanyTel
                        .Item("Printname") = myUserName
                        .RegData(ObjDs)
                        If mChkprintdata = "P" Then
                            .Show()
                        Else
                            .Design()
                        End If
                    End If

                End If    '..analysis
                ' End of the successful path: closes the shared reader used by the Analysis loops,
                ' then the connection.
                mySqldr.Close()
                myConn.Close()
            Catch ex As Exception
                ' Any exception from opening the connection, filling, counting, loading or
                ' compiling ends the run. It shows mErrorMsg followed by the exception's own
                ' message.
                MessageBox.Show(mErrorMsg & ex.Message, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                ' Finally runs on every exit from the Try, including each Exit Sub after the
                ' not-found message. The cursor is reset and the connection closed however the
                ' method leaves.
                Cursor.Current = Cursors.Default
                myConn.Close()
            End Try

        End With
    End Sub
End Class
