' Handles the job bill form's toolbar print, design and delete actions against whichever of three
' database engines myDatabasetype selects. Print and design both read the company's service bill
' print type from the Company table and pass the request to a normal or custom report routine; a
' print request with any other type sends the built-in slip straight to the printer. Delete runs a
' chain of dependent steps inside one read-committed transaction: confirm the bill exists, find
' its job number, remove that job's status entry for this bill, refresh the job's current status,
' remove the bill's head, detail and pay rows, write a delete log entry, then commit and clear the
' form. The variables myConn, myCmd, mySqldr and myTr are re-created or reassigned on every call.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" asks PrintData for real output, which is the only mode that can fall back to the
        ' slip.
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        ' "D" asks for design mode, which is passed on only for print types "1" and "2" and
        ' otherwise does nothing.
        PrintData("D")
    End Sub
    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click

        DeleteData()
    End Sub

    Private Sub PrintData(mChkprintdata As String)
        Dim mySqlStr As String
        ' A value outside 0 to 2 creates no new objects, so myConn and myCmd keep whatever they
        ' held before.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'Sql Server
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select



        mySqlStr = ""
        Try
            With myConn
                ' The connection is closed first because ConnectionString cannot be changed while
                ' it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With

            'Company
            mySqlStr = "Select * From Company"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first Company row is read; if the table is empty, myPrintservicebilltype
            ' keeps its previous value.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                myPrintservicebilltype = mySqldr.Item("Printservicebilltype")
            End If
            mySqldr.Close()
            ' For example, type "1" goes to PrintDataNormal and "2" to PrintDataCustom, while "3"
            ' or an empty value prints PrintBillSlip directly.
            If mChkprintdata = "P" Then
                If myPrintservicebilltype = "1" Then
                    PrintDataNormal(mChkprintdata)
                ElseIf myPrintservicebilltype = "2" Then
                    PrintDataCustom(mChkprintdata)
                Else
                    PrintBillSlip.DefaultPageSettings.Margins.Left = 0 'for nofect input form and slip..to correct 
                    PrintBillSlip.Print()
                End If

            Else
                If myPrintservicebilltype = "1" Then
                    PrintDataNormal("D")
                ElseIf myPrintservicebilltype = "2" Then
                    PrintDataCustom("D")
                End If
            End If

            myConn.Close()
        Catch ex As Exception
            ' Any failure in the query or in the print routines ends here, and the connection is
            ' closed before leaving.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub DeleteData()
        Dim mySqlstr, mJobno As String
        ' When deleting is not allowed, the method returns silently before any prompt.
        If mCandelete = "N" Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'Sql Server
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2 'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySqlstr = ""
        ' A blank or whitespace-only document number shows the warning and stops before
        ' connecting.
        If Microsoft.VisualBasic.Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command sets Transaction to myTr, because a command on a connection with
            ' a pending transaction must be enlisted in it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'Check ว่าเลขที่เอกสารนี้มีอยู่ใน file หรือไม่
            mySqlstr = "Select * From Jobbillhead" & " Where Docno=@Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' On this early exit the Finally block still restores the cursor and closes the
            ' connection.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mySqldr.Close()

            mJobno = ""
            ' The same head row is read again only to get JobNo; if it is missing, mJobno stays
            ' empty.
            mySqlstr = "Select * From Jobbillhead" & " Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mJobno = mySqldr.Item("JobNo")
            End If
            mySqldr.Close()
            ' Docno here holds the job number, and Reftype and Refdoc narrow the delete to the
            ' entry this bill made, e.g. job J100 with bill B001 deletes only the row where
            ' Docno=J100, Reftype is the form's Name and Refdoc=B001.
            mySqlstr = "Delete From Jobstatus" & _
                        " Where  Docno=@Docno" & _
                        " And Reftype=@Reftype" & _
                       " And Refdoc=@Refdoc"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", mJobno)
                .Parameters.AddWithValue("@Reftype", Me.Name)
                .Parameters.AddWithValue("@Refdoc", Me.TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            ' SetJobCurrStatus runs after the status row is removed and shares the open
            ' transaction, so its work commits or rolls back with the rest.
            SetJobCurrStatus(myConn, myTr, mJobno)


            ' The head, detail and pay rows are all removed by the same bill number.
            mySqlstr = "Delete From  Jobbillhead "

            mySqlstr = mySqlstr & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            mySqlstr = "Delete From Jobbilldetail "

            mySqlstr = mySqlstr & "Where Docno=@Docno"


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            mySqlstr = "Delete From Jobbillpay "

            mySqlstr = mySqlstr & "Where Docno=@Docno"


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With


            ' The delete is logged with action "D" by the routine for the active engine, inside
            ' the same transaction.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            ' Commit happens only after every delete and the log entry succeed; ClearText then
            ' empties the form.
            myTr.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback has its own Try so that a failure while rolling back is ignored after
            ' the error message is shown.
            Try

                myTr.Rollback()

            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' This runs on success, on error and on the not-found exit alike.
            myConn.Close()
        End Try
    End Sub
End Class
