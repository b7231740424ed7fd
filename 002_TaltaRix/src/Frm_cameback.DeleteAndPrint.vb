' Deletes a came-back document and prints or designs its report against OleDb, SQL Server or
' MySQL, depending on the form-level myDatabasetype. DeleteData runs every step in one
' ReadCommitted transaction. It checks that the header exists, calls Cutstock, deletes the header,
' resets each grid item's stock quantity from its location totals, deletes the details, writes a
' "D" log entry and commits. PrintData fills a DataSet from View_cameback, passes it to a
' Stimulsoft report with company and amount-in-words variables, and shows or designs it. It then
' logs the action in a separate transaction. Both methods rebuild the shared myConn and myCmd
' fields before use, and ParamName keeps each placeholder matched to the active provider.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

    Private Function ParamName(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mName
    End Function

    Private Sub DeleteData()
        ' A value of "N" ends the delete silently, with no message to the user.
        If mCandelete = "N" Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mySQL As String = ""
        Dim mStcode As String
        Dim mAmount As Decimal
        Try
            With myConn
                ' A connection string cannot be changed on an open connection, so any connection
                ' still open is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command sets .Transaction = myTr, because commands run on a connection
            ' with a pending transaction must be enlisted in it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mySQL = "Select * From Camebackhead Where Docno=" & ParamName("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamName("Docno"), TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When the document is missing, Exit Sub skips the commit. The Finally block still
            ' closes the connection and resets the title.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The reader must be closed before another command can run on the same connection.
            mySqldr.Close()
            myCmd.Parameters.Clear()
            ' Cutstock runs on the same connection and transaction after the header check and
            ' before any row is deleted.
            Cutstock()
            '===========================================================================================================================

            mySQL = "Delete From  Camebackhead "
            mySQL = mySQL & "Where Docno=" & ParamName("Docno")

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamName("Docno"), TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' The loop walks the grid by moving focus, so each pass reads the focused row. Detail
            ' rows still come from the grid even though the header row is already gone.
            GridView.MoveFirst()
            For i As Integer = 0 To GridView.RowCount - 1
                mStcode = GridView.GetFocusedRowCellValue("Stcode")
                ' Stquan becomes the total over all location rows for the code. For example,
                ' locations holding 5 and 3 give 8. With no location rows, SUM returns one row
                ' holding NULL, so the quantity becomes 0.
                mySQL = "Select Sum(Stcodelocation.Locationquan) As Locationquans From Stcodelocation Where  Stcode=" & ParamName("Stcode")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue(ParamName("Stcode"), GridView.GetFocusedRowCellValue("Stcode"))
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If IsDBNull(mySqldr.Item("Locationquans")) = True Then
                        mAmount = 0
                    Else
                        mAmount = mySqldr.Item("Locationquans")
                    End If
                    mySqldr.Close()
                    ' The amount is written with the invariant culture so the SQL always gets a
                    ' dot separator, for example 12.5 rather than "12,5" under a comma-decimal
                    ' locale.
                    mySQL = "Update Stcodemain Set Stquan=" & mAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where Stcode=" & ParamName("Stcode")
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue(ParamName("Stcode"), mStcode)
                        .ExecuteNonQuery()
                    End With
                    mySqldr.Close()
                End If
                GridView.MoveNext()
            Next
            '=========================================================================================================================
            mySQL = "Delete From Camebackdetail "
            ' Details are deleted only after the stock loop, still inside the same transaction.
            mySQL = mySQL & "Where Docno=" & ParamName("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamName("Docno"), TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            Select Case myDatabasetype
                Case 0
                    ' The log entry joins the delete transaction, so it is committed or rolled
                    ' back together with the data.
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select


            ' ClearText empties the form only after a successful commit.
            myTr.Commit()
            myConn.Close()
            ClearText()
        Catch ex As Exception
            ' Rollback sits in its own Try so that a failing rollback cannot replace the original
            ' error shown to the user.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The title returns to Add mode on success, on an exception, and on the early exit
            ' when the document is not found.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" previews the report.
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' "D" opens the report designer.
        PrintData("D")
    End Sub
    Private Sub PrintData(ByVal mChkprintdata As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim data As DataSet
        Dim cFileName As String
        Dim Rpt2 As Stimulsoft.Report.StiReport = New Stimulsoft.Report.StiReport
        Dim mySQL As String = ""


        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Detail lines reach the report sorted by Item.
            mySQL = "Select * From View_cameback Where Docno=" & ParamName("Docno") & " Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            ' There is only one parameter, so positional binding under OleDb cannot go out of
            ' order.
            myAdapter.SelectCommand.Parameters.AddWithValue(ParamName("Docno"), TxtDocno.Text)

            data = New DataSet
            myAdapter.Fill(data, "View_cameback")

            ' The empty-document check applies only to printing and runs after the query. Design
            ' mode continues with whatever the query returned, possibly no rows.
            If mChkprintdata = "P" Then
                If Trim(TxtDocno.Text).Length = 0 Then
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            '============================Set Display Report Here===================================

            cFileName = myReportPath & "\Rep_cameback.mrt"
            Rpt2.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The template is loaded from myReportPath and compiled with VB script before any
            ' variable is assigned through the report indexer.
            Rpt2.Load(cFileName)
            Rpt2.Compile()

            '=====================================================================
            Rpt2("Companyname") = myCompanyName
            Rpt2("Companyaddr1") = myCompanyAddr1
            Rpt2("Companyaddr2") = myCompanyAddr2
            Rpt2("Companytel") = myCompanyTel

            Rpt2("Printname") = myUserName
            ' Both amount-in-words variables come from TxtTotalcost: one in Thai, and one in
            ' English with the main and sub currency names.
            Rpt2("Thaibaht") = ThaiBaht((TxtTotalcost.Value))
            Rpt2("Engbaht") = EngBaht(TxtTotalcost.Value, myMaincurrency, mySubcurrency)
            Rpt2.RegData(data)
            If mChkprintdata = "P" Then
                Rpt2.Show()
            Else
                Rpt2.Design()
            End If
            ' The log transaction starts only after Show or Design returns.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '*************************************************************************
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        ' Printing is logged with action "P". Design is logged with "S" in each
                        ' provider branch.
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
            ' No rollback happens here, so a logging failure is only reported to the user.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ShowLocationcode(ByVal SeekCode As String, ByVal Seeklayer As String, ByVal Seekbox As String, ByVal Seekchannel As String)


    End Sub
    Private Sub ShowLocationfirst(ByVal SeekCode As String)


    End Sub

    Private Sub RpSN_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSN.ButtonClick

    End Sub
    Private Sub ShowStSN(ByVal SeekCode As String)

    End Sub

    Private Sub RpJobNo_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJobNo.ButtonClick
        ' The job search dialog opens at a fixed position and is modal. Its selection is passed
        ' back through myFormParameterStrA.
        Dim obj As New Frm_seekjob
        obj.Location = New Point(129, 101)
        obj.ShowDialog(Me)
        obj.Dispose()
        ' After the dialog is disposed, the returned job number is written into the JobNo cell of
        ' the focused grid row.
        GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), myFormParameterStrA)
    End Sub
End Class
