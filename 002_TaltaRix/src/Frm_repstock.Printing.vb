' Builds and opens the form's stock reports from one routine, PrintData, which first checks the
' user's print or design right. It then opens a connection of the provider picked by
' myDatabasetype and, for each checked radio button, runs a query narrowed by the code boxes. Each
' branch loads a Stimulsoft .mrt layout from myReportPath, sets its header variables, registers
' the DataSet and either shows or designs the report. The price report and the stock card also
' compute columns row by row: the first looks up each item's price and cost, and the second walks
' each day of a date range per item to keep a running balance. Every item code spliced into SQL
' text goes through SqlLiteral first. myConn, myCmd, myAdapter and mySqldr are declared outside
' this method and reused by every query, so each reader is closed before the next one is opened on
' the same connection.
Partial Public Class Frm_repstock
    Inherits Form

#Region "PrintReportData"
    ''' <summary>
    ''' mChkprintdata "P" means preview the report with Show; any other value opens the layout in
    ''' the Stimulsoft designer instead. The choice also sets which permission is checked and
    ''' whether an empty result stops the run.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim myDs As DataSet
        Dim myDs2 As DataSet
        Dim mItem As Integer
        Dim mReportID As String
        Dim mCostcode As String
        Dim MyRow As DataRow
        Dim mCost As Decimal
        Dim mStquan As Decimal
        Dim myReportName As Stimulsoft.Report.StiReport
        Dim myTable As String


        Dim mStcode As String
        Dim mStquantity As String
        Dim mStremain As String

        Dim mPrice As Decimal
        Dim mDateb As Date
        Dim mDate As Date
        Dim mItems As Integer


        Dim mAddquan As Decimal
        Dim mAddquan1 As Decimal
        Dim mAddquan2 As Decimal
        Dim mCutquan As Decimal
        Dim mCutquan1 As Decimal
        Dim mCutquan2 As Decimal
        Dim mCutquan3 As Decimal
        Dim mCutquan4 As Decimal
        Dim mSalequan As Decimal
        Dim mCarry As Decimal
        Dim mAddquan3 As Decimal
        Dim mTimex As Integer
        Dim xrow As DataRow

        ' Permission gate: printing needs mCanprint and designing needs mCandesign, and either
        ' flag equal to "N" leaves the method before any connection is touched.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If


        ' Picks the ADO.NET provider classes once for the whole run: 0 gives OleDb, 1 gives
        ' SqlClient and 2 gives MySQL. The adapters built in each branch below follow the same
        ' numbering, so a new database type has to be added to every one of these Select Case
        ' blocks.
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

        ' One report object serves the whole call. Each branch that runs calls Load on it, which
        ' replaces the layout before that branch compiles it.
        myReportName = New Stimulsoft.Report.StiReport
        ' Starts empty and is then rebuilt as SQL text by whichever branch runs, and again for
        ' each lookup inside the loops.
        myTable = ""

        mItem = 0

        ' The Finally below restores the cursor and closes the connection on every exit, including
        ' the early Exit Sub of an empty result and any exception shown by the Catch.
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An open connection is closed first because ConnectionString can only be changed
                ' while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The radio buttons are tested one after another with separate If blocks, not ElseIf,
            ' so each checked button produces its own report in turn on the same connection.
            If RadioButton1.Checked = True Then

                mReportID = myReportPath & "\Rep_stockbycode.mrt"
                myTable = "Select * From Stcodemain "
                myTable += "Where  Cuttype='Y' "
                ' Code range rule used by several branches: both boxes filled gives an inclusive
                ' Between, e.g. A001 and A010 keeps A001 through A010. Only one box filled gives
                ' an exact match on that code, and both empty adds no code filter.
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode Between '" & SqlLiteral(TxtCode1.Text) & "' And '" & SqlLiteral(TxtCode2.Text) & "' "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode1.Text) & "' "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode2.Text) & "' "
                End If
                ' Order By is appended last, after any optional filters, so it always closes the
                ' WHERE clause whatever filters were added.
                myTable += "Order By Stcode"
                ' Each branch builds its own adapter on the already opened myConn. Fill leaves an
                ' open connection open, so the connection is still usable for the reader queries
                ' that later branches run.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                ' The table name given to Fill is the name the .mrt layout's data source must
                ' match once RegData registers the DataSet.
                myAdapter.Fill(myDs, "Stcodemain")

                ' The empty-result check applies only when printing. In design mode the designer
                ' opens even with no rows, so the layout can still be edited.
                If mChkprintdata = "P" Then
                    If myDs.Tables("Stcodemain").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' The connection is closed here as well as in Finally. Closing an already
                        ' closed connection does nothing, so the double close is harmless.
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' The script language is set before Load so that the layout's expressions are
                ' compiled as Visual Basic.
                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                ' Compile comes before the variable assignments below. The indexer then sets the
                ' values on the compiled report instance that Show or Design uses.
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                ' Header text that echoes the filter, e.g. "Code: A001 To: A010", built from the
                ' two label captions and the raw box contents, with empty boxes shown as blanks.
                myReportName("ShowCondition") = Label1.Text & ": " & TxtCode1.Text & " " & Label2.Text & ": " & TxtCode2.Text & ""
                ' RegData hands the filled DataSet to the report. Every table in it becomes a data
                ' source under the name given to Fill.
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton2.Checked = True Then


                ' Group report: only TxtCode1 is used, as an exact Stgroupcode match, and TxtCode2
                ' is ignored in this branch.
                mReportID = myReportPath & "\Rep_stockbygroup.mrt"
                myTable = "Select  *  From Stcodemain "
                myTable += "Where  Cuttype='Y' "
                ' An empty TxtCode1 leaves out the group filter, so every item with Cuttype 'Y' is
                ' listed.
                If TxtCode1.Text <> "" Then
                    myTable += "And Stgroupcode ='" & SqlLiteral(TxtCode1.Text) & "' "
                End If
                myTable += "Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "Stcodemain")

                If mChkprintdata = "P" Then
                    If myDs.Tables("Stcodemain").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                ' The header shows only the group caption and TxtCode1, because TxtCode1 is the
                ' only filter this branch reads.
                myReportName("ShowCondition") = Label6.Text & ": " & TxtCode1.Text & " "
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton3.Checked = True Then

                ' Same pattern as the group report, but TxtCode1 is matched against Pdcode instead
                ' of Stgroupcode.
                mReportID = myReportPath & "\Rep_stockbypdcode.mrt"
                myTable = "Select *  From Stcodemain "
                myTable += "Where  Cuttype='Y' "
                If TxtCode1.Text <> "" Then
                    myTable += "And Pdcode ='" & SqlLiteral(TxtCode1.Text) & "' "
                End If
                myTable += "Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "Stcodemain")

                If mChkprintdata = "P" Then
                    If myDs.Tables("Stcodemain").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                ' The header uses Label7's caption with TxtCode1, matching the single Pdcode
                ' filter above.
                myReportName("ShowCondition") = Label7.Text & ": " & TxtCode1.Text & " "
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton4.Checked = True Then

                ' Low-stock report: the code boxes are not read at all, and the WHERE clause
                ' compares two columns of the same row.
                mReportID = myReportPath & "\Rep_stockbyminquan.mrt"
                myTable = "Select *  From Stcodemain "
                ' Keeps items whose stock has fallen to or below the minimum, e.g. Minquan 10 with
                ' Stquan 10 or 4 is listed, while Stquan 11 is not.
                myTable += "Where  Minquan>=Stquan "
                myTable += " And  Cuttype='Y' "
                myTable += "Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "Stcodemain")

                If mChkprintdata = "P" Then
                    If myDs.Tables("Stcodemain").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                ' No ShowCondition is set here because this report has no user filter to echo.
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton5.Checked = True Then

                mReportID = myReportPath & "\Rep_stockbymaxquan.mrt"
                myTable = "Select * From Stcodemain "
                ' Keeps items whose stock has reached or passed the maximum, e.g. Maxquan 50 with
                ' Stquan 50 or 80 is listed.
                myTable += "Where  Maxquan<=Stquan "
                myTable += " And  Cuttype='Y' "
                myTable += "Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "Stcodemain")

                If mChkprintdata = "P" Then
                    If myDs.Tables("Stcodemain").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton6.Checked = True Then

                ' Stock-by-item report with a remaining-stock text column that is filled in per
                ' row after Fill.
                mReportID = myReportPath & "\Rep_stockbyitem.mrt"
                myTable = "Select Stcode ,Stdes ,Brandcode ,Stcolor ,Stmodel ,Stclass ,Stsize ,SNtype ,Stgroupcode ,Locationmain ,Stcount ,"
                ' Stdes is selected a second time under the alias Stremain, so the filled table
                ' has a text column named Stremain that the loop below overwrites for each row.
                myTable += " Stquan,Stdes As Stremain  From Stcodemain "
                myTable += " Where Cuttype= 'Y' "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode Between '" & SqlLiteral(TxtCode1.Text) & "' And '" & SqlLiteral(TxtCode2.Text) & "' "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode1.Text) & "' "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode2.Text) & "' "
                End If
                ' A leading space is needed because the code filter text may end without one.
                myTable += " Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "Stcodemain")

                If mChkprintdata = "P" Then
                    If myDs.Tables("Stcodemain").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                ' Runs before the report is loaded, so every row's Stremain is replaced before
                ' RegData passes the table on. An empty table just skips the loop.
                For mItem = 0 To myDs.Tables("Stcodemain").Rows.Count - 1
                    MyRow = myDs.Tables("Stcodemain").Rows(mItem)
                    mStcode = MyRow.Item("Stcode")
                    ' mStquantity is a String, so the Stquan value goes through Visual Basic's
                    ' implicit conversion to text before it is handed to ShowStremain.
                    mStquantity = MyRow.Item("Stquan")
                    ' ShowStremain receives the item code and its stock quantity text, and its
                    ' String result replaces the placeholder Stdes text copied into Stremain.
                    mStremain = ShowStremain(mStcode, mStquantity)
                    MyRow = myDs.Tables("Stcodemain").Rows(mItem)
                    ' BeginEdit and EndEdit bracket the change. The row stays in the in-memory
                    ' table only and nothing is written back to the database.
                    MyRow.BeginEdit()
                    MyRow("Stremain") = mStremain
                    MyRow.EndEdit()
                Next mItem

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                ' Only this report receives the Companytel variable, so its layout is the one
                ' expected to declare it.
                myReportName("Companytel") = myCompanyTel
                myReportName("Printname") = myUserName
                myReportName("ShowCondition") = Label1.Text & ": " & TxtCode1.Text & " " & Label2.Text & ": " & TxtCode2.Text & ""
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton7.Checked = True Then

                ' Location report: reads View_stlocation instead of Stcodemain, with the same
                ' Cuttype and code-range filters.
                mReportID = myReportPath & "\Rep_stockbylocation.mrt"
                myTable = "Select * From View_stlocation "
                myTable += "Where  Cuttype='Y' "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode Between '" & SqlLiteral(TxtCode1.Text) & "' And '" & SqlLiteral(TxtCode2.Text) & "' "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode1.Text) & "' "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode2.Text) & "' "
                End If
                myTable += "Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                ' The table is registered as View_stlocation, so both the empty check below and
                ' the layout must use that name, not Stcodemain.
                myAdapter.Fill(myDs, "View_stlocation")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_stlocation").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                myReportName("ShowCondition") = Label1.Text & ": " & TxtCode1.Text & " " & Label2.Text & ": " & TxtCode2.Text & " "
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton8.Checked = True Then

                ' Serial-number report over View_stsn, using the same code-range filter as the
                ' other code-based reports.
                mReportID = myReportPath & "\Rep_stockbysn.mrt"
                myTable = "Select * From View_stsn "
                myTable += "Where  Cuttype= 'Y' "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode Between '" & SqlLiteral(TxtCode1.Text) & "' And '" & SqlLiteral(TxtCode2.Text) & "' "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode1.Text) & "' "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode2.Text) & "' "
                End If
                ' Further narrows to rows where both SNtype and SNstatus are 'Y'. These conditions
                ' are appended after the optional code filter, so they apply whether or not a code
                ' was entered.
                myTable += " And  SNtype='Y' "
                myTable += " And  SNstatus='Y' "
                myTable += "Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "View_stsn")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_stsn").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                myReportName("ShowCondition") = Label1.Text & ": " & TxtCode1.Text & " " & Label2.Text & ": " & TxtCode2.Text & " "
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton9.Checked = True Then

                ' Price and cost report: Cost and Price are computed per item in the loop below,
                ' from Stcodecount, View_recv and the chosen price column.
                mReportID = myReportPath & "\Rep_stockbyprice.mrt"
                myTable = "Select Stcode,Stdes,Brandcode,Stcolor,Stmodel,Stclass,Stsize,Stquan,Stcount,Costtype,"
                ' Stquan is selected twice more under the names Cost and Price. That gives the
                ' filled table two extra numeric columns the loop can overwrite with decimal
                ' results.
                myTable += " Stquan As Cost,Stquan  As Price,Stdcost  From View_stcount "
                myTable += "Where  Cuttype='Y' "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode Between '" & SqlLiteral(TxtCode1.Text) & "' And '" & SqlLiteral(TxtCode2.Text) & "' "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode1.Text) & "' "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode2.Text) & "' "
                End If

                ' Group By lists every selected real column. This collapses duplicate rows of
                ' View_stcount for the same item into one, so each item is priced once.
                myTable += " Group By Stcode,Stdes,Brandcode,Stcolor,Stmodel,Stclass,Stsize,Stquan,Stcount,Costtype,Stdcost "
                myTable += "Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "View_stcount")

                If mChkprintdata = "P" Then
                    If myDs.Tables("View_stcount").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If


                ' mPrice is reset again inside the loop. The reset that matters is the per-row
                ' one, so an item with no Stcodecount row gets price 0 rather than the previous
                ' item's price.
                mPrice = 0.0
                For mItem = 0 To myDs.Tables("View_stcount").Rows.Count - 1
                    MyRow = myDs.Tables("View_stcount").Rows(mItem)
                    mStcode = MyRow.Item("Stcode")
                    mCostcode = MyRow.Item("Costtype")
                    mPrice = 0.0
                    ' Default unit multiplier of 1, used when Stcodecount has no row for the item.
                    ' Otherwise it is replaced by Stcut.
                    mStquan = 1
                    ' Ordering by Stitem makes the single Read below take the lowest Stitem row as
                    ' the item's pricing row. Any further rows are ignored.
                    myTable = "Select * From Stcodecount Where Stcode='" & SqlLiteral(mStcode) & "' "
                    myTable += " Order By Stitem"
                    ' Closes and reopens myConn before each lookup. It also ends the connection
                    ' state left by the adapter Fill before the command reader starts.
                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myTable
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    ' Read is called before HasRows is tested. HasRows reports whether the result
                    ' has any row at all, so when it is True the Read above has already moved onto
                    ' that first row.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' Stcut is the quantity multiplier that scales the average unit cost in
                        ' the Costtype "2" branch below.
                        mStquan = mySqldr.Item("Stcut")

                        ' ComboPricetype indexes 0 to 4 pick PriceA to PriceE. Any other index
                        ' leaves mPrice at 0.
                        If ComboPricetype.SelectedIndex = 0 Then
                            mPrice = mySqldr.Item("PriceA")
                        ElseIf ComboPricetype.SelectedIndex = 1 Then
                            mPrice = mySqldr.Item("PriceB")
                        ElseIf ComboPricetype.SelectedIndex = 2 Then
                            mPrice = mySqldr.Item("PriceC")
                        ElseIf ComboPricetype.SelectedIndex = 3 Then
                            mPrice = mySqldr.Item("PriceD")
                        ElseIf ComboPricetype.SelectedIndex = 4 Then
                            mPrice = mySqldr.Item("PriceE")
                        End If
                    End If
                    ' The reader is closed before the next command runs, because the connection
                    ' serves one open reader at a time.
                    mySqldr.Close()

                    ' Costtype "1" takes the stored Stdcost from the grouped View_stcount row
                    ' unchanged, with no multiplier.
                    If mCostcode = "1" Then
                        mCost = MyRow.Item("Stdcost")
                    End If
                    If mCostcode = "2" Then
                        ' Costtype "2" takes a weighted average unit cost over receipts, total
                        ' Amount over total Addquan. For example, Amount 500 over Addquan 50 gives
                        ' 10 per unit, and with Stcut 12 the cost becomes 120.
                        myTable = "Select (Sum(Amount)/Sum(Addquan) ) as Costs  From View_recv Where Stcode='" & SqlLiteral(mStcode) & "' "
                        ' The averaging window runs from myDatebegin up to the current date. Rows
                        ' with Buystatus '3' are excluded from both sums.
                        myTable += " And Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(Date.Now)
                        myTable += " And Buystatus<>'3' "
                        With myConn
                            If .State = ConnectionState.Open Then .Close()
                            .ConnectionString = myStrConn
                            .Open()
                        End With
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myTable
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        ' An aggregate without Group By returns one row even when nothing matches,
                        ' so HasRows is True here and the real check is the Try below.
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            Try
                                ' When nothing matched, Sum gives NULL and CDec of DBNull throws.
                                ' The Catch turns that into a cost of 0 instead of ending the
                                ' report.
                                mCost = mStquan * CDec(mySqldr.Item("Costs"))
                            Catch
                                mCost = 0
                            End Try

                        End If
                        mySqldr.Close()
                    End If
                    ' Costtype "3" always gives a cost of 0.
                    If mCostcode = "3" Then
                        mCost = 0
                    End If

                    ' Writes the computed pair back into the in-memory row that RegData registers
                    ' below, so the layout reads Cost and Price as if they came from the database.
                    MyRow = myDs.Tables("View_stcount").Rows(mItem)
                    MyRow.BeginEdit()
                    MyRow("Cost") = mCost
                    MyRow("Price") = mPrice
                    MyRow.EndEdit()
                Next mItem

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                ' The header adds Label3's caption and the text of the chosen price type to the
                ' code range.
                myReportName("ShowCondition") = Label1.Text & ": " & TxtCode1.Text & " " & _
                Label2.Text & ": " & TxtCode2.Text & " " & Label3.Text & ": " & ComboPricetype.Text
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            If RadioButton10.Checked = True Then



                ' Stock card report: builds every output row in code as a running ledger per item,
                ' instead of showing the query result directly.
                mReportID = myReportPath & "\Rep_stockcard.mrt"
                ' Every column the ledger rows need is created here by aliasing existing View_sale
                ' columns. Stdes supplies text columns and Cutquan supplies numeric ones, so later
                ' xrow("...") assignments find a column of a matching kind.
                myTable = "Select  Stcode, Stdes,Stcount,Stdes As Brandcode,Stdes As Stcolor,Stdes As Stmodel,Stdes As Stclass,Stdes As Stsize,"
                myTable += " Stdes As Stgroupcode,Cutquan As Stquan,Cutquan As Carrys ,Cutquan As Totalquans ,Cutquan As Addquans, "
                myTable += " Cutquan As Cutquans,Days As Dayss,Times, Stdes As Checkdes,Item As Items,Locationmain,Locationmain As Locationcode"
                ' Filtering on the literal code 'BLANK' is what lets this Fill mainly return the
                ' column layout. The ledger rows are added to this same View_sale table.
                myTable += "  From View_sale   Where Stcode='BLANK' "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs = New DataSet
                myAdapter.Fill(myDs, "View_sale")

                ' The item master rows to walk are loaded into a second DataSet, myDs2, so they
                ' stay apart from the View_sale table that RegData passes to the report.
                myTable = "Select *  From Stcodemain "
                myTable += "Where  Cuttype='Y' "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode Between '" & SqlLiteral(TxtCode1.Text) & "' And '" & SqlLiteral(TxtCode2.Text) & "' "
                ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode1.Text) & "' "
                ElseIf TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                    myTable += "And Stcode = '" & SqlLiteral(TxtCode2.Text) & "' "
                End If
                myTable += "Order By Stcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(myTable, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(myTable, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(myTable, myConn)
                End Select

                myDs2 = New DataSet
                myAdapter.Fill(myDs2, "Stcodemain")

                ' The progress bar runs from 0 to count - 1, one step per item, and is advanced
                ' after each item's date loop. With no items it is left untouched.
                If myDs2.Tables("Stcodemain").Rows.Count > 0 Then
                    ProgressBar.Maximum = myDs2.Tables("Stcodemain").Rows.Count - 1
                    ProgressBar.Value = 0
                End If

                ' Per-item ledger: mDateb walks from TxtBeginday to TxtEndday inclusive, one day
                ' per pass. All running totals are reset first so each item starts from its own
                ' carry forward.
                For mItem = 0 To myDs2.Tables("Stcodemain").Rows.Count - 1

                    ' The begin and end days are read again for each item, because the date loop
                    ' below advances mDateb.
                    mDateb = TxtBeginday.DateTime
                    mDate = TxtEndday.DateTime
                    ' mItems counts the days walked for this item. At 0 it triggers the one
                    ' carry-forward row, so the opening balance is computed once per item, on the
                    ' first day only.
                    mItems = 0
                    mAddquan = 0.0
                    mCutquan = 0.0
                    mCutquan1 = 0.0
                    mCutquan2 = 0.0
                    mSalequan = 0.0
                    mCarry = 0.0
                    mAddquan1 = 0.0
                    mAddquan2 = 0.0
                    mAddquan3 = 0.0
                    ' mTimex numbers this item's ledger rows 1, 2, 3 … in the Items column and
                    ' restarts at 0 for each item.
                    mTimex = 0
                    mStcode = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                    ' If TxtBeginday is after TxtEndday the loop never runs, and the item gets no
                    ' carry row and no movement rows.
                    While mDateb <= mDate
                        If mItems = 0 Then
                            ' Stock Carry 
                            myTable = "Select Sum(Addquan) As Addquans  From View_recv Where Stcode='" & SqlLiteral(mStcode) & "' "
                            ' The carry-forward window runs from TxtFristday to the day before
                            ' TxtBeginday. If TxtFristday falls after that day, Between matches
                            ' nothing and every sum comes back NULL, which is then read as 0.
                            myTable += " And Days Between " & SeekDate(TxtFristday.DateTime) & " "
                            myTable += " And " & SeekDate(DateAdd(DateInterval.Day, -1, mDateb)) & " "
                            myTable += " And Buystatus<>'3' "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myTable
                                .Connection = myConn
                                ' These readers run on the connection opened at the top without
                                ' reopening it. Each one must be closed before the next
                                ' ExecuteReader.
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                ' A Sum over no matching rows returns one row holding NULL. The
                                ' IsDBNull test turns that into 0 instead of failing on the cast
                                ' to Decimal.
                                If Not IsDBNull(mySqldr.Item("Addquans")) Then
                                    mAddquan1 = mySqldr.Item("Addquans")
                                Else
                                    mAddquan1 = 0
                                End If
                            End If
                            mySqldr.Close()
                            myTable = "Select Sum(Addquan) As Addquans  From View_cameback Where Stcode='" & SqlLiteral(mStcode) & "' "
                            myTable += " And Days Between " & SeekDate(TxtFristday.DateTime) & " "
                            myTable += " And " & SeekDate(DateAdd(DateInterval.Day, -1, mDateb)) & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myTable
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                If Not IsDBNull(mySqldr.Item("Addquans")) Then
                                    mAddquan2 = mySqldr.Item("Addquans")
                                Else
                                    mAddquan2 = 0
                                End If
                            End If
                            mySqldr.Close()
                            myTable = "Select Sum(Addquan) As Addquans  From View_adjust Where Stcode='" & SqlLiteral(mStcode) & "' "
                            myTable += " And Days Between " & SeekDate(TxtFristday.DateTime) & " "
                            myTable += " And " & SeekDate(DateAdd(DateInterval.Day, -1, mDateb)) & " "
                            ' Adjustment inflows count only where JobNo is an empty string. The
                            ' same JobNo condition is applied to View_open among the outflows
                            ' below.
                            myTable += " And JobNo='' "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myTable
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                If Not IsDBNull(mySqldr.Item("Addquans")) Then
                                    mAddquan3 = mySqldr.Item("Addquans")
                                Else
                                    mAddquan3 = 0
                                End If
                            End If
                            mySqldr.Close()
                            myTable = "Select Sum(Cutquan) As Cutquans  From View_sale Where Stcode='" & SqlLiteral(mStcode) & "' "
                            myTable += " And Days Between " & SeekDate(TxtFristday.DateTime) & ""
                            myTable += " And " & SeekDate(DateAdd(DateInterval.Day, -1, mDateb)) & " "
                            ' Sales with Salestatus '3' are left out, mirroring the Buystatus '3'
                            ' exclusion on receipts.
                            myTable += " And Salestatus<>'3' "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myTable
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                If Not IsDBNull(mySqldr.Item("Cutquans")) Then
                                    mCutquan1 = mySqldr.Item("Cutquans")
                                Else
                                    mCutquan1 = 0
                                End If
                            End If
                            mySqldr.Close()
                            myTable = "Select Sum(Cutquan) As Cutquans  From View_job Where Stcode='" & SqlLiteral(mStcode) & "' "
                            myTable += " And Days Between " & SeekDate(TxtFristday.DateTime) & ""
                            myTable += " And " & SeekDate(DateAdd(DateInterval.Day, -1, mDateb)) & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myTable
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                If Not IsDBNull(mySqldr.Item("Cutquans")) Then
                                    mCutquan2 = mySqldr.Item("Cutquans")
                                Else
                                    mCutquan2 = 0
                                End If
                            End If
                            mySqldr.Close()
                            myTable = "Select Sum(Cutquan) As Cutquans  From View_came Where Stcode='" & SqlLiteral(mStcode) & "' "
                            myTable += " And Days Between " & SeekDate(TxtFristday.DateTime) & ""
                            myTable += " And " & SeekDate(DateAdd(DateInterval.Day, -1, mDateb)) & " "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myTable
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                If Not IsDBNull(mySqldr.Item("Cutquans")) Then
                                    mCutquan3 = mySqldr.Item("Cutquans")
                                Else
                                    mCutquan3 = 0
                                End If
                            End If
                            mySqldr.Close()
                            myTable = "Select Sum(Cutquan) As Cutquans  From View_open Where Stcode='" & SqlLiteral(mStcode) & "' "
                            myTable += " And Days Between " & SeekDate(TxtFristday.DateTime) & ""
                            myTable += " And " & SeekDate(DateAdd(DateInterval.Day, -1, mDateb)) & " "
                            myTable += " And JobNo='' "
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = myTable
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                If Not IsDBNull(mySqldr.Item("Cutquans")) Then
                                    mCutquan4 = mySqldr.Item("Cutquans")
                                Else
                                    mCutquan4 = 0
                                End If
                            End If
                            mySqldr.Close()
                            ' Opening balance = receipts + claim returns + adjustments − (sales +
                            ' jobs + claims sent + requisitions). For example, inflows 100 + 5 + 0
                            ' and outflows 60 + 10 + 3 + 2 give 30.
                            mCarry = mAddquan1 + mAddquan2 + mAddquan3 - (mCutquan1 + mCutquan2 + mCutquan3 + mCutquan4)
                            ' The carry row is dated TxtFristday and carries the total inflow and
                            ' outflow of the window beside the resulting balance.
                            xrow = myDs.Tables("View_sale").NewRow()
                            mTimex = mTimex + 1
                            xrow("Items") = mTimex
                            xrow("Stcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                            xrow("Stdes") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stdes")
                            xrow("Stcount") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcount")
                            xrow("Stgroupcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stgroupcode")
                            xrow("Brandcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Brandcode")
                            xrow("Stcolor") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcolor")
                            xrow("Stmodel") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stmodel")
                            xrow("Stclass") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stclass")
                            xrow("Stsize") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stsize")
                            xrow("Stquan") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stquan")
                            xrow("Locationmain") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                            ' On the carry row both location columns take the item's main
                            ' location, because no single movement row applies.
                            xrow("Locationcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                            xrow("Dayss") = TxtFristday.DateTime
                            ' Times is filled from Timenow() here, because the carry row has no
                            ' source document time.
                            xrow("Times") = Timenow()
                            xrow("Carrys") = mCarry
                            xrow("Addquans") = mAddquan1 + mAddquan2 + mAddquan3
                            xrow("Cutquans") = mCutquan1 + mCutquan2 + mCutquan3 + mCutquan4
                            ' Checkdes labels the row with the text held in mBringFW. Movement
                            ' rows below use their own caption followed by the document number.
                            xrow("Checkdes") = mBringFW
                            myDs.Tables("View_sale").Rows.Add(xrow)
                        End If
                        ' Incremented after the first-day block, so every later day skips the
                        ' carry computation and only adds that day's movements.
                        mItems = mItems + 1
                        ' StockIn Card 
                        myTable = "Select Docno,Times,Sum(Addquan) As Addquans,Locationmain  From View_recv "
                        myTable += " Where Stcode='" & SqlLiteral(mStcode) & "' "
                        myTable += " And Days =" & SeekDate(mDateb)
                        myTable += " And Buystatus<>'3' "
                        myTable += " Group By Docno,Times,Locationmain"
                        myTable += " Order By Docno ASC ,Times ASC"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myTable
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        ' Within a day, all receipt rows come first, then claim returns and
                        ' adjustments, then requisitions, jobs, claims sent and sales. The running
                        ' balance follows that type order, not the recorded times.
                        While mySqldr.Read
                            If Not IsDBNull(mySqldr.Item("Addquans")) Then
                                mAddquan = mySqldr.Item("Addquans")
                                ' Only a positive total produces a ledger row and moves the
                                ' balance. A zero or negative group is skipped and leaves mCarry
                                ' unchanged.
                                If mAddquan > 0 Then
                                    xrow = myDs.Tables("View_sale").NewRow()
                                    mTimex = mTimex + 1
                                    xrow("Items") = mTimex
                                    xrow("Stcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                                    xrow("Stdes") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stdes")
                                    xrow("Stcount") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcount")
                                    xrow("Stgroupcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stgroupcode")
                                    xrow("Brandcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Brandcode")
                                    xrow("Stcolor") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcolor")
                                    xrow("Stmodel") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stmodel")
                                    xrow("Stclass") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stclass")
                                    xrow("Stsize") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stsize")
                                    xrow("Stquan") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stquan")
                                    xrow("Locationmain") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                                    ' Locationcode comes from the movement's own location, while
                                    ' Locationmain stays the item's master location.
                                    xrow("Locationcode") = mySqldr.Item("Locationmain")
                                    xrow("Dayss") = mDateb
                                    xrow("Times") = mySqldr.Item("Times")
                                    ' Inflows raise the running balance before it is stored. For
                                    ' example, a carry of 30 plus a receipt of 10 shows 40 in
                                    ' Carrys.
                                    mCarry = mCarry + mAddquan
                                    xrow("Carrys") = mCarry
                                    xrow("Addquans") = mAddquan
                                    xrow("Cutquans") = 0.0
                                    ' The row description is the mBillOfLanding caption, a colon
                                    ' and the receiving document number.
                                    xrow("Checkdes") = mBillOfLanding & " : " & mySqldr.Item("Docno")
                                    myDs.Tables("View_sale").Rows.Add(xrow)
                                End If
                            Else
                                mAddquan = 0
                            End If
                        End While
                        mySqldr.Close()
                        ' StockIn Back 
                        myTable = "Select Docno,Times,Sum(Addquan) As Addquans,Locationmain  From View_cameback "
                        myTable += " Where Stcode='" & SqlLiteral(mStcode) & "' "
                        myTable += " And Days =" & SeekDate(mDateb)
                        myTable += " Group By Docno,Times,Locationmain"
                        myTable += " Order By Docno ASC ,Times ASC"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myTable
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        While mySqldr.Read
                            If Not IsDBNull(mySqldr.Item("Addquans")) Then
                                mAddquan = mySqldr.Item("Addquans")
                                If mAddquan > 0 Then
                                    xrow = myDs.Tables("View_sale").NewRow()
                                    mTimex = mTimex + 1
                                    xrow("Items") = mTimex
                                    xrow("Stcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                                    xrow("Stdes") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stdes")
                                    xrow("Stcount") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcount")
                                    xrow("Stgroupcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stgroupcode")
                                    xrow("Brandcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Brandcode")
                                    xrow("Stcolor") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcolor")
                                    xrow("Stmodel") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stmodel")
                                    xrow("Stclass") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stclass")
                                    xrow("Stsize") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stsize")
                                    xrow("Stquan") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stquan")
                                    xrow("Locationmain") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                                    xrow("Locationcode") = mySqldr.Item("Locationmain")
                                    xrow("Dayss") = mDateb
                                    xrow("Times") = mySqldr.Item("Times")
                                    mCarry = mCarry + mAddquan
                                    xrow("Carrys") = mCarry
                                    xrow("Addquans") = mAddquan
                                    xrow("Cutquans") = 0.0
                                    xrow("Checkdes") = mBillForClaim & " : " & mySqldr.Item("Docno")
                                    myDs.Tables("View_sale").Rows.Add(xrow)
                                End If
                            Else
                                mAddquan = 0
                            End If
                        End While
                        mySqldr.Close()

                        ' StockAdjust 
                        myTable = "Select Docno,Times,Sum(Addquan) As Addquans,Locationmain  From View_adjust "
                        myTable += " Where Stcode='" & SqlLiteral(mStcode) & "' "
                        myTable += " And Days =" & SeekDate(mDateb)
                        myTable += " And JobNo='' "
                        myTable += " Group By Docno,Times,Locationmain"
                        myTable += " Order By Docno ASC ,Times ASC"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myTable
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        While mySqldr.Read
                            If Not IsDBNull(mySqldr.Item("Addquans")) Then
                                mAddquan = mySqldr.Item("Addquans")
                                If mAddquan > 0 Then
                                    xrow = myDs.Tables("View_sale").NewRow()
                                    mTimex = mTimex + 1
                                    xrow("Items") = mTimex
                                    xrow("Stcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                                    xrow("Stdes") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stdes")
                                    xrow("Stcount") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcount")
                                    xrow("Stgroupcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stgroupcode")
                                    xrow("Brandcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Brandcode")
                                    xrow("Stcolor") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcolor")
                                    xrow("Stmodel") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stmodel")
                                    xrow("Stclass") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stclass")
                                    xrow("Stsize") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stsize")
                                    xrow("Stquan") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stquan")
                                    xrow("Locationmain") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                                    xrow("Locationcode") = mySqldr.Item("Locationmain")
                                    xrow("Dayss") = mDateb
                                    xrow("Times") = mySqldr.Item("Times")
                                    mCarry = mCarry + mAddquan
                                    xrow("Carrys") = mCarry
                                    xrow("Addquans") = mAddquan
                                    xrow("Cutquans") = 0.0
                                    xrow("Checkdes") = mBillForTurn & " : " & mySqldr.Item("Docno")
                                    myDs.Tables("View_sale").Rows.Add(xrow)
                                End If
                            Else
                                mAddquan = 0
                            End If
                        End While
                        mySqldr.Close()

                        ' StockOut Card 
                        myTable = "Select Docno,Times,Sum(Cutquan) As Cutquans,Locationmain  From View_open "
                        myTable += " Where Stcode='" & SqlLiteral(mStcode) & "' "
                        myTable += " And Days =" & SeekDate(mDateb)
                        myTable += " And JobNo='' "
                        myTable += " Group By Docno,Times,Locationmain"
                        myTable += " Order By Docno ASC ,Times ASC"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myTable
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        While mySqldr.Read
                            If Not IsDBNull(mySqldr.Item("Cutquans")) Then
                                mCutquan = mySqldr.Item("Cutquans")
                                If mCutquan > 0 Then
                                    xrow = myDs.Tables("View_sale").NewRow()
                                    mTimex = mTimex + 1
                                    xrow("Items") = mTimex
                                    xrow("Stcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                                    xrow("Stdes") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stdes")
                                    xrow("Stcount") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcount")
                                    xrow("Stgroupcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stgroupcode")
                                    xrow("Brandcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Brandcode")
                                    xrow("Stcolor") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcolor")
                                    xrow("Stmodel") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stmodel")
                                    xrow("Stclass") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stclass")
                                    xrow("Stsize") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stsize")
                                    xrow("Stquan") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stquan")
                                    xrow("Locationmain") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                                    xrow("Locationcode") = mySqldr.Item("Locationmain")
                                    xrow("Dayss") = mDateb
                                    xrow("Times") = mySqldr.Item("Times")
                                    ' Outflows lower the running balance before it is stored. For
                                    ' example, a balance of 40 less a requisition of 5 shows 35.
                                    mCarry = mCarry - mCutquan
                                    xrow("Carrys") = mCarry
                                    xrow("Addquans") = 0.0
                                    xrow("Cutquans") = mCutquan
                                    xrow("Checkdes") = mRequisition & " : " & mySqldr.Item("Docno")
                                    myDs.Tables("View_sale").Rows.Add(xrow)
                                End If
                            Else
                                mCutquan = 0
                            End If
                        End While
                        mySqldr.Close()

                        ' Repwork Card 
                        myTable = "Select Docno,Times,Sum(Cutquan) As Cutquans,Locationmain  From View_job "
                        myTable += " Where Stcode='" & SqlLiteral(mStcode) & "' "
                        myTable += " And Days =" & SeekDate(mDateb)
                        myTable += " Group By Docno,Times,Locationmain"
                        myTable += " Order By Docno ASC ,Times ASC"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myTable
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        While mySqldr.Read
                            If Not IsDBNull(mySqldr.Item("Cutquans")) Then
                                mCutquan = mySqldr.Item("Cutquans")
                                If mCutquan > 0 Then
                                    xrow = myDs.Tables("View_sale").NewRow()
                                    mTimex = mTimex + 1
                                    xrow("Items") = mTimex
                                    xrow("Stcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                                    xrow("Stdes") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stdes")
                                    xrow("Stcount") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcount")
                                    xrow("Stgroupcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stgroupcode")
                                    xrow("Brandcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Brandcode")
                                    xrow("Stcolor") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcolor")
                                    xrow("Stmodel") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stmodel")
                                    xrow("Stclass") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stclass")
                                    xrow("Stsize") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stsize")
                                    xrow("Stquan") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stquan")
                                    xrow("Locationmain") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                                    xrow("Locationcode") = mySqldr.Item("Locationmain")
                                    xrow("Dayss") = mDateb
                                    xrow("Times") = mySqldr.Item("Times")
                                    mCarry = mCarry - mCutquan
                                    xrow("Carrys") = mCarry
                                    xrow("Addquans") = 0.0
                                    xrow("Cutquans") = mCutquan
                                    xrow("Checkdes") = mRepwork & " : " & mySqldr.Item("Docno")
                                    myDs.Tables("View_sale").Rows.Add(xrow)
                                End If
                            Else
                                mCutquan = 0
                            End If
                        End While
                        mySqldr.Close()

                        ' Sent Claim Card 
                        myTable = "Select Docno,Times,Sum(Cutquan) As Cutquans,Locationmain  From View_came "
                        myTable += " Where Stcode='" & SqlLiteral(mStcode) & "' "
                        myTable += " And Days =" & SeekDate(mDateb)
                        myTable += " Group By Docno,Times,Locationmain"
                        myTable += " Order By Docno ASC ,Times ASC"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myTable
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        While mySqldr.Read
                            If Not IsDBNull(mySqldr.Item("Cutquans")) Then
                                mCutquan = mySqldr.Item("Cutquans")
                                If mCutquan > 0 Then
                                    xrow = myDs.Tables("View_sale").NewRow()
                                    mTimex = mTimex + 1
                                    xrow("Items") = mTimex
                                    xrow("Stcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                                    xrow("Stdes") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stdes")
                                    xrow("Stcount") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcount")
                                    xrow("Stgroupcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stgroupcode")
                                    xrow("Brandcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Brandcode")
                                    xrow("Stcolor") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcolor")
                                    xrow("Stmodel") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stmodel")
                                    xrow("Stclass") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stclass")
                                    xrow("Stsize") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stsize")
                                    xrow("Stquan") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stquan")
                                    xrow("Locationmain") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                                    xrow("Locationcode") = mySqldr.Item("Locationmain")
                                    xrow("Dayss") = mDateb
                                    xrow("Times") = mySqldr.Item("Times")
                                    mCarry = mCarry - mCutquan
                                    xrow("Carrys") = mCarry
                                    xrow("Addquans") = 0.0
                                    xrow("Cutquans") = mCutquan
                                    xrow("Checkdes") = mSentClaim & " : " & mySqldr.Item("Docno")
                                    myDs.Tables("View_sale").Rows.Add(xrow)
                                End If
                            Else
                                mCutquan = 0
                            End If
                        End While
                        mySqldr.Close()

                        ' StockOut Narmal Card 
                        myTable = "Select Docno,Times,Sum(Cutquan) As Cutquans,Locationmain  From View_sale "
                        myTable += " Where Stcode='" & SqlLiteral(mStcode) & "' "
                        myTable += " And Days =" & SeekDate(mDateb)
                        myTable += " And Salestatus<>'3' "
                        myTable += " Group By Docno,Times,Locationmain"
                        myTable += " Order By Docno ASC ,Times ASC"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myTable
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        While mySqldr.Read
                            If Not IsDBNull(mySqldr.Item("Cutquans")) Then
                                mSalequan = mySqldr.Item("Cutquans")
                                If mSalequan > 0 Then
                                    xrow = myDs.Tables("View_sale").NewRow()
                                    mTimex = mTimex + 1
                                    xrow("Items") = mTimex
                                    xrow("Stcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcode")
                                    xrow("Stdes") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stdes")
                                    xrow("Stcount") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcount")
                                    xrow("Stgroupcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stgroupcode")
                                    xrow("Brandcode") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Brandcode")
                                    xrow("Stcolor") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stcolor")
                                    xrow("Stmodel") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stmodel")
                                    xrow("Stclass") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stclass")
                                    xrow("Stsize") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stsize")
                                    xrow("Stquan") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Stquan")
                                    xrow("Locationmain") = myDs2.Tables("Stcodemain").Rows(mItem).Item("Locationmain")
                                    xrow("Locationcode") = mySqldr.Item("Locationmain")
                                    xrow("Dayss") = mDateb
                                    xrow("Times") = mySqldr.Item("Times")
                                    mCarry = mCarry - mSalequan
                                    xrow("Carrys") = mCarry
                                    xrow("Addquans") = 0.0
                                    xrow("Cutquans") = mSalequan
                                    xrow("Checkdes") = mSale & " : " & mySqldr.Item("Docno")
                                    myDs.Tables("View_sale").Rows.Add(xrow)
                                End If
                            Else
                                mSalequan = 0
                            End If
                        End While
                        mySqldr.Close()
                        ' Advances one calendar day. The While test then ends the loop once mDateb
                        ' passes TxtEndday.
                        mDateb = DateAdd(DateInterval.Day, 1, mDateb)
                    End While
                    ' The value tracks the zero-based item index, so it reaches the bar's Maximum
                    ' of count − 1 on the last item.
                    ProgressBar.Value = mItem
                Next mItem

                ' The empty check comes only after every item and day has been walked. It
                ' therefore reflects the generated ledger rows, and any time spent on the loops is
                ' already gone when nothing is found.
                If mChkprintdata = "P" Then
                    If myDs.Tables("View_sale").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If

                myReportName.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReportName.Load(mReportID)
                myReportName.Compile()
                myReportName("Companyname") = myCompanyName
                myReportName("Printname") = myUserName
                ' The header echoes the code range and all three dates: the carry-forward start,
                ' the begin day and the end day.
                myReportName("ShowCondition") = Label1.Text & ": " & TxtCode1.Text & " " & _
                                                Label2.Text & ": " & TxtCode2.Text & " " & _
                                                Label8.Text & ": " & TxtFristday.Text & " " & _
                                                Label4.Text & ": " & TxtBeginday.Text & " " & _
                                                Label5.Text & ": " & TxtEndday.Text
                myReportName.RegData(myDs)
                If mChkprintdata = "P" Then
                    myReportName.Show()
                Else
                    myReportName.Design()
                End If

            End If

            ' Reached only when no branch exited early. The Finally closes the connection again
            ' either way.
            myConn.Close()
        Catch ex As Exception
            ' Any failure in a query, a conversion or the report load lands here and is shown as
            ' mErrorMsg followed by the exception text. The method then returns without a report.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Restores the normal cursor on every path, including the early exits for empty
            ' results.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Prepares a text value for splicing between single quotes in the SQL strings built above.
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlLiteral(ByVal mValue As String) As String
        If mValue Is Nothing Then Return ""
        ' Only for MySQL (type 2), each backslash is doubled first. For example, a\b becomes a\\b.
        If myDatabasetype = 2 Then mValue = mValue.Replace("\", "\\")
        ' Every single quote is doubled for all providers. For example, O'Neil becomes O''Neil,
        ' and with a backslash on MySQL, O'Neil\x becomes O''Neil\\x.
        Return mValue.Replace("'", "''")
    End Function
#End Region

End Class
