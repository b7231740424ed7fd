' Deletes a sale document and prints or designs its slip, against an OleDb, SQL Server or MySQL
' database chosen by myDatabasetype (0, 1 or 2). DeleteData checks the document number and asks
' the user to confirm. It then opens a fresh connection, starts a transaction and confirms the
' Salehead row exists. Next it calls RecallStock, removes the header, detail and payment rows,
' writes a delete log and commits. PrintData reads Printbilltype from the Company table and sends
' printing to PrintDataNormal, PrintDataCustom or the PrintBillSlip document. Both methods share
' the form-level myConn, myCmd, myTr and mySqldr fields.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    'Delete Data
    Private Sub DeleteData()
        Dim mStr As String
        Dim myDataReader As OleDbDataReader
        Dim myTransaction As OleDbTransaction
        Dim myDataReaderSQL As SqlDataReader
        Dim myTransactionSQL As SqlTransaction
        Dim myDataReaderMySQL As MySqlDataReader
        Dim myTransactionMySQL As MySqlTransaction
        Dim ex As Exception

        ' When mCandelete is "N" the method returns silently, with no message.
        If mCandelete = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The connection and command are created again on every call, so their type always matches
        ' the current myDatabasetype.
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
        mStr = ""
        Try
            'Connection
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With     'myConn
            'Begin Trangsection
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'Check that the document exists
            mStr = "Select * From Salehead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                ' The parameter is cleared after every command, so the next AddWithValue on the
                ' shared myCmd does not add a second @Docno.
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            With mySqldr
                ' Read is called before HasRows; either way, a document number with no header row
                ' stops the method before RecallStock or any delete runs.
                .Read()
                If .HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    .Close()
                    myConn.Close()
                    ' Exit Sub here still runs the Finally block, so the form title is reset to
                    ' Add mode and the connection is closed.
                    Exit Sub
                End If
                ' The reader is closed before the next command runs, because these providers allow
                ' only one open reader per connection here.
                .Close()
            End With
            ' RecallStock runs before any row is deleted, while the Salehead and Saledetail rows
            ' for the document still exist.
            RecallStock()
            'Clear data headder
            mStr = "Delete From  Salehead "
            mStr = mStr & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With


            'Clear data detail
            mStr = "Delete From Saledetail "
            mStr = mStr & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            'Payment slip
            mStr = "Delete From Salepay "
            mStr = mStr & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            '----------------------------- Save Log delete -----------------------------
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtSalecode.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtSalecode.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtSalecode.Text, "D", "", myConn, myCmd, myTr)
            End Select
            '---------------------------------------------------------------------------
            myTr.Commit()
            myConn.Close()
            ' The inputs are cleared only after a successful commit. On error the entered document
            ' stays visible.
            ClearText()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A failing rollback is swallowed, so the user sees only the original error message.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The title is set back to Add mode on every path, including cancel-free exits,
            ' not-found documents and errors.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    'Print Slip
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' "D" opens the layout designer path instead of printing.
        PrintData("D")
    End Sub
    Private Sub PrintData(ByVal mChkprintdata As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myDs As DataSet
        Dim mStr As String = ""
        Dim myDataReader As OleDbDataReader
        Dim myDataReaderSQL As SqlDataReader
        Dim myDataReaderMySQL As MySqlDataReader
        Dim ex As Exception

        Try
            'Start dowload
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Check Printbilltype
            mStr = "Select * From Company"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                mySqldr = .ExecuteReader

            End With
            With mySqldr
                ' Only the first Company row is read. If the table is empty, myPrintbilltype keeps
                ' whatever value it held before.
                .Read()
                If .HasRows = True Then
                    myPrintbilltype = .Item("Printbilltype")
                End If
                .Close()
            End With

            If mChkprintdata = "P" Then

                ' Example: a Printbilltype of "3" with mode "P" goes to the final branch and
                ' prints PrintBillSlip with a zero left margin.
                If myPrintbilltype = "1" Then
                    PrintDataNormal("P")
                ElseIf myPrintbilltype = "2" Then
                    PrintDataCustom("P")
                Else
                    PrintBillSlip.DefaultPageSettings.Margins.Left = 0
                    PrintBillSlip.Print()
                End If


            Else
                ' In design mode only types "1" and "2" do anything. Any other type closes the
                ' connection without opening a designer.
                If myPrintbilltype = "1" Then
                    PrintDataNormal("D")
                ElseIf myPrintbilltype = "2" Then
                    PrintDataCustom("D")
                End If

            End If

            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
