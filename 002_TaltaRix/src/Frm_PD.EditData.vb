' Saves edits to an existing PD document. Inside one read-committed transaction it checks that the
' PDhead row for the document number exists, deletes the document's Jobstatus rows and calls
' ReUpdateJob. It then updates the header fields and replaces every PDdetail row with the grid's
' rows, calling UpdateJob for each row it keeps. All statements share the myConn, myCmd and myTr
' fields, so each one resets the command text, connection, transaction and parameters before
' AddCmdParameter adds its values. A failure rolls the whole edit back, and the form title is
' reset to add mode whether or not the save succeeded.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports MySql.Data.MySqlClient
Partial Public Class Frm_PD
    Inherits System.Windows.Forms.Form

    Private Sub EditData()
        ' Editing stops silently when the edit flag is "N"; no message is shown.
        If mCanedit = "N" Then
            Exit Sub
        End If
        ' Trim makes a document number of only spaces count as empty.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Picks the provider from myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL; any
        ' other value leaves myConn and myCmd as they already were.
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

        Dim strSql As String = ""
        Dim i As Integer
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Closing first lets the connection string be reassigned, since it cannot be
                ' changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every statement below is enlisted in this transaction, so the deletes, the update
            ' and the inserts commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            strSql = "Select * From PDhead  " & _
                    "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
            End With
            AddCmdParameter("@Docno", TxtDocno.Text)
            With myCmd
                mySqldr = .ExecuteReader
            End With
            ' Read only advances the reader; HasRows is what decides whether the document exists.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                myCmd.Parameters.Clear()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Nothing has been written at this point, and the Finally block still closes the
                ' connection.
                Exit Sub
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()
            strSql = "Delete From Jobstatus " & _
                    "Where Refdoc=@Refdoc And Reftype='" & Me.Name & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
            End With
            AddCmdParameter("@Refdoc", TxtDocno.Text)
            With myCmd
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ReUpdateJob()
            strSql = "Update PDhead Set "
            ' The date is placed into the SQL text through CheckDate, while the remaining fields
            ' are sent as parameters.
            strSql = strSql & "Days='" & CheckDate(Me.TxtDays.DateTime) & "',"
            strSql = strSql & "Times=@Times,"
            strSql = strSql & "Personcode=@Personcode,"
            strSql = strSql & "Personname=@Personname "
            strSql = strSql & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
            End With
            AddCmdParameter("@Times", Me.TxtTimes.Text)
            AddCmdParameter("@Personcode", Me.TxtPersoncode.Text)
            AddCmdParameter("@Personname", Me.TxtPersonname.Text)
            AddCmdParameter("@Docno", TxtDocno.Text)
            With myCmd

                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' Detail lines are replaced as a whole: all existing lines for the document are
            ' deleted and then rebuilt from the grid.
            strSql = "Delete From PDdetail " & _
                   "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
            End With
            AddCmdParameter("@Docno", TxtDocno.Text)
            With myCmd
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' The loop moves focus instead of indexing rows: it starts at the first row and reads
            ' the focused row on each of RowCount passes, so 3 rows give focus 0, 1, 2.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                ' Rows with a blank JobNo are skipped and so drop out of the document; appending
                ' "" turns a null cell into an empty string.
                If (GridView.GetFocusedRowCellValue("JobNo") & "").Length > 0 Then
                    UpdateJob()
                    strSql = "Insert Into PDdetail(Docno,Machinelocationcode,JobNo,Arcode,Arname,Artel,Arfax,Armobile,Aremail," & _
                            "Pdcode,Brandcode,Pdclass,Machineno,Currstatus,Comments)"
                    strSql = strSql & " Values (@Docno,@Machinelocationcode,@JobNo,@Arcode,@Arname,@Artel,@Arfax,@Armobile,@Aremail,"
                    strSql = strSql & "@Pdcode,@Brandcode,@Pdclass,@Machineno,@Currstatus,@Comments)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                    End With
                    ' Parameters are added in the same order as the placeholders in the SQL, which
                    ' matters for providers that bind by position.
                    AddCmdParameter("@Docno", TxtDocno.Text)
                    AddCmdParameter("@Machinelocationcode", GridView.GetFocusedRowCellValue("Machinelocationcode") & "")
                    AddCmdParameter("@JobNo", GridView.GetFocusedRowCellValue("JobNo") & "")
                    AddCmdParameter("@Arcode", GridView.GetFocusedRowCellValue("Arcode") & "")
                    AddCmdParameter("@Arname", GridView.GetFocusedRowCellValue("Arname") & "")
                    AddCmdParameter("@Artel", GridView.GetFocusedRowCellValue("Artel") & "")
                    AddCmdParameter("@Arfax", GridView.GetFocusedRowCellValue("Arfax") & "")
                    AddCmdParameter("@Armobile", GridView.GetFocusedRowCellValue("Armobile") & "")
                    AddCmdParameter("@Aremail", GridView.GetFocusedRowCellValue("Aremail") & "")
                    AddCmdParameter("@Pdcode", GridView.GetFocusedRowCellValue("Pdcode") & "")
                    AddCmdParameter("@Brandcode", GridView.GetFocusedRowCellValue("Brandcode") & "")
                    AddCmdParameter("@Pdclass", GridView.GetFocusedRowCellValue("Pdclass") & "")
                    AddCmdParameter("@Machineno", GridView.GetFocusedRowCellValue("Machineno") & "")
                    AddCmdParameter("@Currstatus", GridView.GetFocusedRowCellValue("Currstatus") & "")
                    AddCmdParameter("@Comments", GridView.GetFocusedRowCellValue("Comments") & "")
                    With myCmd
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' The commit comes only after every detail row is written; grid focus then returns to
            ' the first row.
            myTr.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A failed rollback is swallowed so the Finally block still runs after the error
            ' message.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs after success, after failure and after the not-found exit alike.
            Me.Text = SetMode(mFormtext, "Add")
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates the parameter through the current command, so its type matches the active provider.
    ''' Every value is typed as a string, so callers pass text even for date or numeric columns.
    ''' Call it only after Parameters.Clear for the statement it belongs to.
    ''' </summary>
    Private Sub AddCmdParameter(ByVal name As String, ByVal value As String)
        Dim prm As IDbDataParameter = myCmd.CreateParameter()
        prm.ParameterName = name
        prm.DbType = DbType.String
        prm.Value = value
        myCmd.Parameters.Add(prm)
    End Sub

End Class
