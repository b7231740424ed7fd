' Deletes one job document, keyed by the number in TxtDocno, from Jobhead and its related job
' tables inside a single transaction. The provider classes for OLE DB, SQL Server or MySQL are
' chosen by myDatabasetype. DocnoParameterName and CreateDocnoParameter keep the placeholder text
' and the parameter object matched to that provider. The shared fields myConn, myCmd, myTr and
' mySqldr carry the connection, command and transaction through RecallStock and the log call. Two
' toolbar handlers send PrintData a different code each.
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

#Region "Data Member"
#End Region

    ''' <summary>
    ''' Exits silently only when mCandelete is "N". The provider objects are created fresh on each
    ''' call; a myDatabasetype outside 0 to 2 leaves the previous myConn and myCmd in place.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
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
        Dim mSQL As String = ""
        ' Trim$ makes a whitespace-only number count as empty, so the method stops before any
        ' connection is opened.
        If Trim$(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Answering No aborts before anything is opened or changed.
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An open connection is closed first so its ConnectionString can be reassigned
                ' before reopening.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command is bound to myTr, so the commit or the rollback covers all the
            ' deletes and the log entry together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '-----normal Case Delete ------------------
            mSQL = "Select * From Jobhead Where Docno=" & DocnoParameterName() & " "
            ' Existence check: the header must be found before stock is recalled or any row is
            ' removed.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(CreateDocnoParameter())
                mySqldr = .ExecuteReader()
            End With
            With mySqldr
                .Read()
                ' When no header row matches, a message is shown and the Exit Sub still runs the
                ' Finally block, which closes the connection.
                If .HasRows = False Then
                    MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    .Close()
                End If
            End With
            ' Clears the shared myCmd's parameters so RecallStock starts with an empty collection;
            ' it runs before any delete.
            myCmd.Parameters.Clear()
            'Recall Stock
            RecallStock()

            '----- Delete Jobhead ----------------
            mSQL = "Delete From  Jobhead "
            ' Each delete rebuilds its single parameter after Parameters.Clear. The same pattern
            ' repeats for every job table below.
            mSQL &= "Where Docno=" & DocnoParameterName()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(CreateDocnoParameter())
                .ExecuteNonQuery()
            End With

            '----- Delete Jobdetail ----------------
            mSQL = "Delete From Jobdetail "
            mSQL &= "Where Docno=" & DocnoParameterName()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(CreateDocnoParameter())
                .ExecuteNonQuery()
            End With

            '----- Delete Jobperson ----------------
            mSQL = "Delete From Jobperson "
            mSQL &= "Where Docno=" & DocnoParameterName()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(CreateDocnoParameter())
                .ExecuteNonQuery()
            End With

            '----- Delete Jobmemo ----------------
            mSQL = "Delete From Jobmemo "
            mSQL &= " Where Docno=" & DocnoParameterName() & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(CreateDocnoParameter())
                .ExecuteNonQuery()
            End With

            '----- Delete Jobstatus ----------------
            mSQL = "Delete From Jobstatus "
            mSQL &= "Where Docno=" & DocnoParameterName()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(CreateDocnoParameter())
                .ExecuteNonQuery()
            End With

            '----- Delete Jobsubstatus ----------------
            mSQL = "Delete From Jobsubstatuscode "
            mSQL &= "Where Docno=" & DocnoParameterName()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(CreateDocnoParameter())
                .ExecuteNonQuery()
            End With
            'Delete Jobdoclink
            mSQL = "Delete From Jobdoclink "
            mSQL &= "Where Docno=" & DocnoParameterName()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.Add(CreateDocnoParameter())
                .ExecuteNonQuery()
            End With
            ' Emptied again before logging. "D" is passed as the action code together with the
            ' untrimmed document number.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select
            ' The commit happens only after every delete and the log entry succeed, and the form
            ' is cleared only after that commit.
            myTr.Commit()
            ClearText()
        Catch ex As Exception
            ' Any failure shows mErrorMsg plus the exception text, then rolls back. An error from
            ' the rollback itself is swallowed so the original message stands.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch ex1 As Exception
            End Try

        Finally
            ' Runs on every exit path, restoring the cursor and closing the shared connection.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Both toolbar buttons call PrintData and differ only in the code passed, "P" here and "S" for
    ''' design.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("S")
    End Sub

    Private Function DocnoParameterName() As String
        If myDatabasetype = 0 Then Return "?"
        Return "@Docno"
    End Function

    ''' <summary>
    ''' Returns Object so one Parameters.Add call works for any provider. Case Else sends every
    ''' value other than 0 or 1 to MySQL, and the value is read from TxtDocno.Text untrimmed at call
    ''' time.
    ''' </summary>
    Private Function CreateDocnoParameter() As Object
        Select Case myDatabasetype
            Case 0
                Return New OleDbParameter("?", TxtDocno.Text)
            Case 1
                Return New SqlParameter("@Docno", TxtDocno.Text)
            Case Else
                Return New MySqlParameter("@Docno", TxtDocno.Text)
        End Select
    End Function

End Class
