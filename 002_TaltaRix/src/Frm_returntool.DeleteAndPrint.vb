' Deletes a tool-return document and prints or designs its report, on whichever database type
' myDatabasetype selects: 0 is OleDb, 1 is SQL Server and 2 is MySQL. DeleteData runs its checks
' first. It then removes the header, recalculates each tool's total quantity from its location
' quantities, removes the detail rows and writes a "D" log entry, all on one transaction that
' rolls back on error. PrintData fills a DataSet from View_returntool, passes it with company and
' amount-in-words variables to a Stimulsoft report, and then logs the print or design action. Both
' methods share the form-level connection, command, reader, adapter and transaction fields,
' creating new provider objects on each call.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parameters are created and set late-bound through Object, so one helper serves all three
    ''' providers. OleDb matches parameters by the order they are added rather than by name, so
    ''' callers add them in placeholder order.
    ''' </summary>
    Private Sub AddParameter(ByVal myCommand As Object, ByVal mName As String, ByVal mValue As Object)
        Dim myParam As Object = myCommand.CreateParameter()
        myParam.ParameterName = mName
        myParam.Value = mValue
        myCommand.Parameters.Add(myParam)
    End Sub

    ''' <summary>
    ''' Returns silently when deletion is not allowed. It warns and returns when there is no
    ''' document number, and it asks for confirmation before opening the connection. Early exits
    ''' after the Try still run the Finally block, which resets the form to Add mode.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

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
        Dim mysql As String = ""
        Dim i As Integer
        Dim mToolcode As String
        Dim mLocationquan As Decimal
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' ReadCommitted transaction covering every read, update, delete and log write below,
            ' so a failure anywhere undoes all of them.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mysql = "Select * From Returntoolhead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader()
            End With
            ' Confirms the header exists before anything is changed. If it does not, the method
            ' exits without deleting.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The reader must be closed before myCmd runs another statement on the same
            ' connection.
            mySqldr.Close()
            myCmd.Parameters.Clear()

            'ตัดสต๊อก
            Cutstock()


            mysql = "Delete From  Returntoolhead "
            mysql = mysql & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' Walks the grid by moving the focused row, so GetFocusedRowCellValue reads a
            ' different row on each pass. The row count is fixed when the loop starts.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                mToolcode = GridView.GetFocusedRowCellValue("Toolcode")
                ' Sum of the tool's quantity across all its locations. This runs after Cutstock in
                ' the same transaction, so any location changes made on myTr are included.
                mysql = "Select Sum(Toolcodelocation.Locationquan) As Locationquans From Toolcodelocation "
                mysql = mysql & "Where  Toolcode=@Toolcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mysql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParameter(myCmd, "@Toolcode", mToolcode)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' An aggregate without GROUP BY returns one row even when the tool has no
                ' locations. In that case the sum is DBNull and becomes 0. For example, two
                ' locations holding 3 and 5 set Toolquan to 8.
                If mySqldr.HasRows = True Then
                    If IsDBNull(mySqldr.Item("Locationquans")) Then mLocationquan = 0 Else mLocationquan = mySqldr.Item("Locationquans")
                    mySqldr.Close()
                    ' The quantity is put into the SQL text formatted with the invariant culture,
                    ' so the decimal separator is always a period. For example, 12.5 stays 12.5
                    ' rather than 12,5 under a comma-decimal culture.
                    mysql = "Update Toolcodemain Set Toolquan=" & mLocationquan.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where Toolcode=@Toolcode"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        AddParameter(myCmd, "@Toolcode", mToolcode)
                        .ExecuteNonQuery()
                    End With
                    mySqldr.Close()
                End If
                GridView.MoveNext()
            Next

            ' Detail rows are removed after the grid loop has read each row's Toolcode.
            mysql = "Delete From Returntooldetail "
            mysql = mysql & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParameter(myCmd, "@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            myCmd.Parameters.Clear()

            ' Writes a "D" log entry on the same connection and transaction, so the log commits or
            ' rolls back together with the deletion.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on success, failure and the early exits inside the Try, putting the form title
            ' back into Add mode.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" previews the report and "D" opens the report designer. Each mode is logged afterwards
    ''' with its own action code.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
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
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mySql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' One row per detail item of the current document, ordered by Item, read from the view
            ' the report is bound to.
            mySql = "Select * From View_returntool Where Docno=@Docno Order By Item"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
            End Select
            ' The parameter is added to the adapter's select command, which was created separately
            ' from myCmd.
            AddParameter(myAdapter.SelectCommand, "@Docno", TxtDocno.Text)
            Dim myDs As New DataSet
            myAdapter.Fill(myDs, "View_returntool")

            ' Only preview mode refuses a blank document number, and the check happens after the
            ' fill. Design mode continues with an empty DataSet, so the layout can still be
            ' edited.
            If mChkprintdata = "P" Then
                If Trim(TxtDocno.Text).Length = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            Dim mFilename As String = ""
            mFilename = myReportPath & "\" & "Rep_returntool.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(mFilename)
            ' The report is compiled before its variables are assigned, and they are set on the
            ' compiled report.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Companyaddr1") = myCompanyAddr1
            myReport("Companyaddr2") = myCompanyAddr2
            myReport("Companytel") = myCompanyTel
            myReport("Printname") = myUserName
            ' Both amount-in-words variables come from the same total-cost value, converted to
            ' Thai and English text. The English one also takes the main and sub currency names.
            myReport("Thaibaht") = ThaiBaht(TxtTotalcost.Value)
            myReport("Engbaht") = EngBaht(TxtTotalcost.Value, myMaincurrency, mySubcurrency)
            myReport.RegData(myDs)
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If

            ' The log entry is written in a short transaction of its own after Show or Design
            ' returns. "P" is logged for a preview and "S" for a design session.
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
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
