' Previews a presale document report or opens it in the report designer, and fills the customer
' fields from a customer code, against OLE DB, SQL Server or MySQL as chosen by myDatabasetype (0,
' 1 or 2). PrintData reads the header and detail rows for the number in TxtDocno into one DataSet,
' passes company values and the total in words to a Stimulsoft report, shows or designs it, then
' logs the access inside a transaction. A customer lookup starts when TxtArcode is left or when
' the seek dialog returns a code in myFormParameterStrA. PrintData and ShowArcode share the
' form-level myConn, myCmd, myAdapter and mySqldr, so each one closes and reopens myConn before
' using it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A mode of "P" previews the report and any other value opens the designer; a permission flag
    ''' of "N" for that mode ends the call with no message.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Provider objects are recreated to match myDatabasetype; a value outside 0 to 2 leaves
        ' the previous objects in place.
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
        Dim rpt As New Stimulsoft.Report.StiReport
        Try
            Dim mSql As String
            Dim mRepPath As String
            Dim ds As DataSet
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An open connection cannot take a new ConnectionString, so any connection left
                ' open elsewhere is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Presalehead Where Docno=@Docno"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            ds = New DataSet
            ' Both queries fill the same DataSet; the table names passed to Fill are the names the
            ' report sees after RegData.
            myAdapter.Fill(ds, "Presalehead")
            mSql = "Select * From Presaledetail Where Docno=@Docno  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myAdapter.Fill(ds, "Presaledetail")
            ' Only preview mode needs a header row. Design mode continues with empty tables so the
            ' layout can still be edited. Exit Sub here still runs the Finally block.
            If mChkprintdata = "P" Then
                If ds.Tables("Presalehead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            mRepPath = myReportPath & "\Rep_presale.mrt"
            rpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            rpt.Load(mRepPath)
            ' Variables are set through the indexer after Compile, so they reach the compiled
            ' report that Show or Design runs.
            rpt.Compile()
            rpt("Companyname") = myCompanyName
            rpt("Printname") = myUserName
            rpt("Companyaddr1") = myCompanyAddr1
            rpt("Companyaddr2") = myCompanyAddr2
            rpt("Companytel") = myCompanyTel
            rpt("Companyfax") = myCompanyFax
            rpt("Companytax") = myCompanyTax
            rpt("Companyreg") = myCompanyReg
            ' The amount in words is built from the on-screen total. The English form also takes
            ' the main and sub currency names.
            rpt("Thaibaht") = ThaiBaht(TxtTotalall.Value)
            rpt("Engbaht") = EngBaht(TxtTotalall.Value, myMaincurrency, mySubcurrency)
            rpt.RegData(ds)
            If mChkprintdata = "P" Then
                rpt.Show()
            Else
                rpt.Design()
            End If
            ' The log entry is written after the preview or designer returns, with action code "P"
            ' for a preview and "S" for design.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            ' Any failure while loading, compiling or logging shows the provider's message after
            ' mErrorMsg. Finally restores the cursor and closes the connection on every path.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        ' A blank code skips the lookup, so leaving the field empty keeps the fields already
        ' shown.
        If TxtArcode.Text = "" Then Exit Sub
        ShowArcode(TxtArcode.Text)
    End Sub

    Private Sub BtnSeekArcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekArcode.Click
        Dim dialog As New Frm_seekarcode
        dialog.Location = New System.Drawing.Point(129, 101)
        dialog.ShowDialog(Me)
        ' The dialog returns its choice through myFormParameterStrA. An empty result stops
        ' ShowArcode at its length check, but only after the credit values have been zeroed.
        ShowArcode(myFormParameterStrA)
    End Sub

    Private Sub ShowArcode(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select
        ' The credit values are cleared before any lookup. An empty or unknown code therefore
        ' leaves them at zero while the text boxes keep their earlier contents.
        mArCreditday = 0
        mArCreditmoney = 0
        Try
            Dim mSql As String
            Dim ds As DataSet
            Dim dt As DataTable
            Dim mArphone As String, mArfax As String
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Arcode Where Arcode=@Arcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' A new command object is created on each call, so the @Arcode parameter does not
                ' build up across lookups.
                .Parameters.AddWithValue("@Arcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtAraddr1.Text = mySqldr.Item("Araddr1")
                TxtAraddr2.Text = mySqldr.Item("Araddr2")
                mArCreditday = mySqldr.Item("Arcreditday")
                mArCreditmoney = mySqldr.Item("Arcreditmoney")
                mySqldr.Close()
                mSql = "Select * From Arphone Where Arcode=@Arcode "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", SeekCode)
                ds = New DataSet
                myAdapter.Fill(ds, "Arphone")
                dt = ds.Tables("Arphone")
                TxtArtel.Text = ""
                TxtArfax.Text = ""
                mArphone = ""
                mArfax = ""
                If dt.Rows.Count > 0 Then
                    For mNo As Integer = 0 To dt.Rows.Count - 1
                        ' Type "4" numbers go to the fax list, types other than "4" and "5" go to
                        ' the phone list, and type "5" is left out. For example, rows (1,"111"),
                        ' (4,"222") and (2,"333") give phone "111,333," and fax "222,".
                        If dt.Rows(mNo)("Arphonetype") <> "5" And dt.Rows(mNo)("Arphonetype") <> "4" Then
                            TxtArtel.Text = mArphone & dt.Rows(mNo)("Arphoneno") & ","
                        End If
                        If dt.Rows(mNo)("Arphonetype") = "4" Then
                            TxtArfax.Text = mArfax & dt.Rows(mNo)("Arphoneno") & ","
                        End If
                        ' The running strings copy the text boxes so that the next row appends to
                        ' what has been built so far.
                        mArphone = TxtArtel.Text
                        mArfax = TxtArfax.Text
                    Next
                End If
            Dim mLength As Integer
            ' This removes the trailing comma: "111,333," has length 8, and Mid(…,1,7) gives
            ' "111,333". An empty list has length 0 and is left as it is.
            mLength = Trim(TxtArtel.Text).Length
            If mLength > 0 Then TxtArtel.Text = Mid(TxtArtel.Text, 1, mLength - 1)
            mLength = Trim(TxtArfax.Text).Length
            If mLength > 0 Then TxtArfax.Text = Mid(TxtArfax.Text, 1, mLength - 1)
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' The connection is closed on every exit from the lookup, including the early exit for
            ' an empty code.
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnSeekPdcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekPdcode.Click
        Dim dialog As New Frm_seekpdcode
        dialog.Location = New System.Drawing.Point(129, 101)
        dialog.ShowDialog(Me)
        ' The product seek uses the same pattern: the dialog's choice is read back from
        ' myFormParameterStrA after ShowDialog returns.
        ShowPdcode(myFormParameterStrA)
    End Sub
End Class
