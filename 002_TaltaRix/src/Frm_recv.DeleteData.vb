' Deletes the document whose number is in TxtDocno, removing its Recvhead, Recvdetail, Recvpay and
' Recvrefer rows in one transaction on an OleDb, SQL Server or MySQL connection picked by
' myDatabasetype. In the same transaction it recomputes Stcodemain.Stquan for each grid item and
' resets the Opendetail lines the document referenced. Every statement shares myCmd and gets its
' values through AddParameter, so parameters are cleared before each statement and added in the
' order their placeholders appear. The toolbar handlers pass a mode letter to PrintData.
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after three gates: the delete permission flag, a non-empty document number and a Yes
    ''' answer. Then every command joins one ReadCommitted transaction, which is committed only
    ''' after the log entry is written. On success the form is cleared.
    ''' </summary>
    Private Sub DeleteData()
        Dim myOleDbDataReader As System.Data.OleDb.OleDbDataReader
        Dim myOleDbTransaction As System.Data.OleDb.OleDbTransaction
        Dim mysqlDataReader As System.Data.SqlClient.SqlDataReader
        Dim mysqlTransaction As System.Data.SqlClient.SqlTransaction
        Dim myMySqlDatareader As MySql.Data.MySqlClient.MySqlDataReader
        Dim myMySqlTransaction As MySql.Data.MySqlClient.MySqlTransaction


        Dim myRowCount As Integer
        Dim myRowAffected As Integer
        Dim myStr As String
        Dim i As Integer
        Dim myQuan As Decimal
        Dim myStcode As String
        ' A value of "N" returns silently, with no message to the user.
        If mCandelete = "N" Then Return

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        ' 0 selects OleDb, 1 SQL Server and 2 MySQL. Any other value leaves myConn and myCmd as
        ' they were.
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
        myStr = ""
        myStcode = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command is attached to myTr, so an exception at any step lets the Catch
            ' block undo all deletes and updates together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            myCmd.Parameters.Clear()
            myStr = "Select * From Recvhead Where Docno=" & AddParameter(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' An existence check on the header row. If nothing matches, the method shows the
            ' not-found message and leaves before anything is deleted.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader is closed before Cutstock and the deletes reuse the same connection and
            ' command.
            mySqldr.Close()
            myCmd.Parameters.Clear()

            Call Cutstock()

            myCmd.Parameters.Clear()
            myStr = "Delete From  Recvhead "
            myStr = myStr & "Where Docno=" & AddParameter(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The grid rows are walked by moving the focus rather than by index. Each pass reads
            ' the focused row and then advances with MoveNext, so i only counts passes.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                myStcode = GridView.GetFocusedRowCellValue("Stcode")
                myCmd.Parameters.Clear()
                ' The item code is bound here as @p0 (or "?" for OleDb), right after the Clear.
                myStr = "Select Sum(Stcodelocation.Locationquan) As Locationquans From Stcodelocation" & " Where " & " Stcode=" & AddParameter(GridView.GetFocusedRowCellValue("Stcode"))
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStr
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' A NULL sum means no Stcodelocation rows exist for the item. In that case
                    ' Stquan is set to 0; for example, location rows of 5 and 3 give Stquan 8.
                    If IsDBNull(mySqldr("Locationquans")) Then
                        myQuan = 0
                    Else
                        myQuan = mySqldr("Locationquans")
                    End If

                    mySqldr.Close()

                    myCmd.Parameters.Clear()
                    ' The computed quantity is written into the text directly, and only the item
                    ' code is a parameter.
                    myStr = "Update Stcodemain Set Stquan=" & myQuan & " Where Stcode=" & AddParameter(myStcode)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With


                    mySqldr.Close()

                End If

                GridView.MoveNext()
            Next i


            myCmd.Parameters.Clear()
            myStr = "Delete From Recvdetail "
            myStr = myStr & "Where Docno=" & AddParameter(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            myCmd.Parameters.Clear()
            myStr = "Delete From Recvpay "
            myStr = myStr & "Where Docno=" & AddParameter(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With


            myCmd.Parameters.Clear()
            myStr = "Delete From Recvrefer "
            myStr = myStr & "Where Docno=" & AddParameter(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With


            ' The loop reads the in-memory dsRecvrefer table, so the Recvrefer rows just deleted
            ' from the database are still available here. Each one marks its Opendetail line with
            ' Recvstatus '-'.
            For i = 0 To dsRecvrefer.Tables("Recvrefer").Rows.Count - 1
                myCmd.Parameters.Clear()
                myStr = "Update Opendetail Set Recvstatus='-' Where "
                ' Opendoc, Openitem and Openstcode become @p0, @p1 and @p2 in that order, matching
                ' the order of the placeholders in the WHERE clause.
                myStr = myStr & "Docno=" & AddParameter(dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Opendoc")) & " And "
                myStr = myStr & "Item=" & AddParameter(dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Openitem")) & " And "
                myStr = myStr & "Stcode=" & AddParameter(dsRecvrefer.Tables("Recvrefer").Rows(i).Item("Openstcode"))
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStr
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
            Next

            myCmd.Parameters.Clear()

            ' The "D" log entry is written through the same provider-typed connection, command and
            ' transaction, so it is rolled back with the deletes if anything fails before Commit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtDocno.Text, "D", "", CType(myConn, System.Data.OleDb.OleDbConnection), CType(myCmd, System.Data.OleDb.OleDbCommand), CType(myTr, System.Data.OleDb.OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDocno.Text, "D", "", CType(myConn, System.Data.SqlClient.SqlConnection), CType(myCmd, System.Data.SqlClient.SqlCommand), CType(myTr, System.Data.SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtDocno.Text, "D", "", CType(myConn, MySql.Data.MySqlClient.MySqlConnection), CType(myCmd, MySql.Data.MySqlClient.MySqlCommand), CType(myTr, MySql.Data.MySqlClient.MySqlTransaction))
            End Select


            myTr.Commit()
            myConn.Close()
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any exception from the rollback itself is swallowed, so only the original error
            ' message reaches the user.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Whether the delete succeeded or failed, the form title is returned to Add mode and
            ' the connection is closed.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try


    End Sub

    Private Function AddParameter(ByVal value As Object) As String
        Dim myParam As System.Data.IDbDataParameter = myCmd.CreateParameter()
        Dim myName As String = "@p" & myCmd.Parameters.Count
        myParam.ParameterName = myName
        myParam.Value = If(value Is Nothing, DBNull.Value, value)
        myCmd.Parameters.Add(myParam)
        ' OleDb placeholders are positional "?" marks, so for that provider only the order of
        ' AddParameter calls links each value to its place in the SQL.
        If myDatabasetype = 0 Then Return "?"
        Return myName
    End Function

    ''' <summary>
    ''' "P" and "D" are the mode letters passed to PrintData for printing and for design.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click

        Call PrintData("D")
    End Sub

End Class
