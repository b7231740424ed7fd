' Saves a cancel-job record for this form, using OleDb, SqlClient or MySQL depending on
' myDatabasetype. AddData checks the entry fields and asks the user to confirm. It then opens a
' connection and does all its work in one ReadCommitted transaction: it may draw the next document
' number from Docno, rejects a duplicate Docno, inserts the Canceljob row, adds a Jobstatus
' history row, refreshes the job's current status and writes the log. The connection, command,
' transaction and reader are form-level fields that the helpers receive. SqlText escapes every
' user-entered text value before it is placed inside a quoted SQL literal.
Imports System.Data.OleDb
Imports System.Data
Imports MySql.Data.MySqlClient
Partial Public Class Frm_canceljob
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles single quotes so the value stays inside its '...' literal, for example O'Brien
    ''' becomes O''Brien. For type 2 (MySQL) it also doubles backslashes, because MySQL reads a
    ''' backslash as an escape in string literals, so C:\x is stored correctly as C:\\x.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Dim result As String = Replace(value, "'", "''")
        If myDatabasetype = 2 Then
            result = Replace(result, "\", "\\")
        End If
        Return result
    End Function

    Private Sub AddData()

        Dim mySql As String
        Dim myRd As OleDbDataReader
        Dim myTrOle As OleDb.OleDbTransaction
        Dim myRdsqlsvr As SqlClient.SqlDataReader
        Dim myTrsqlsvr As SqlClient.SqlTransaction
        Dim myRdmySQL As MySqlDataReader
        Dim myTrMySQl As MySqlTransaction
        Dim n As Integer
        Dim ex As Exception

        ' A value of "N" blocks adding, and the method leaves before any connection is created.
        If mCanadd = "N" Then
            Exit Sub
        End If

        ' Picks the provider: 0 is OleDb, 1 is SQL Server and 2 is MySQL. Any other value leaves
        ' whatever objects myConn and myCmd already held.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        '--------------------------- Check Data Entry Complete ? ---------------------------------------------

        If Trim(TxtDocno.Text).Length = 0 Then
            ' A document number is required even when running numbering will replace it later.
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Trim(TxtJobNo.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Unlike the two text boxes, this value is not trimmed, so a status made only of spaces
        ' passes the check.
        If ComboJobstatus.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        '------------------------------------------------------------------------------------------------------
        Try

            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' An open connection is closed first, because ADO.NET does not allow the
                ' connection string to change while a connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every later command joins this transaction, so the counter update, the inserts and
            ' the log entry are committed together or not at all.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '------------------------------- Check Running Document ---------------------------------------------

            If myRunDoc = "Y" Then
                ' Running numbering applies only when both flags are "Y". Otherwise the user-typed
                ' document number is kept.
                If mChkrundoc = "Y" Then
                    mySql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    ' HasRows reports whether the result has any rows regardless of Read. Only the
                    ' first Docno row is used.
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        ' Example: if the stored run is 41, the text box gets the prefix plus
                        ' RunDigit(42), and 42 is written back.
                        TxtDocno.Text = mySqldr.Item("Canceljobdocref") & RunDigit(mySqldr.Item("Canceljobdocrun") + 1)
                        n = mySqldr.Item("Canceljobdocrun")
                        n = n + 1
                        ' The reader must be closed before another command can run on the same
                        ' connection.
                        mySqldr.Close()

                        ' The Update has no Where clause, so every Docno row gets the new counter.
                        mySql = "Update Docno Set Canceljobdocrun=" & n & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    ' In the no-row case this is the reader's only Close.
                    mySqldr.Close()
                End If
            End If

            '---------------------------------------------------------------------------------------------------------

            mySql = "Select * From Canceljob Where Docno='" & SqlText(TxtDocno.Text) & "' "
            ' The duplicate check runs after numbering, so it tests the generated number, and it
            ' runs inside the same transaction.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            ' The transaction is left uncommitted here. The Finally block closes the connection,
            ' which discards the counter increment made above.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            '-----------------------------------------------------------------------------------------------------------------

            mySql = "Insert Into Canceljob(Docno,Days,Times,Jobstatus,Jobdescript,Machinelocationcode,Machinelocationdes,Cancelcode,"
            mySql = mySql & " Canceldes1,Canceldes2,Comments,JobNo,Servicetype,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,Arfax,Armobile,"
            mySql = mySql & " Pdcode,Brandcode,Pdclass,Machineno,Errorcode,Errdes1,Errdes2,Errdes3,Errdes4,Accessory1,Accessory2,"
            mySql = mySql & " MachineENV1,MachineENV2,Personcode,Personname,Customerpickup )"
            ' The values must stay in the same order as the column list above. Each text value
            ' goes through SqlText.
            mySql = mySql & " Values ('" & SqlText(TxtDocno.Text) & "',"
            mySql = mySql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mySql = mySql & "'" & SqlText(TxtTimes.Text) & "',"
            ' Only the first two characters of the status text are stored. For example, "03
            ' Cancelled" is saved as "03".
            mySql = mySql & "'" & SqlText(Mid(ComboJobstatus.Text, 1, 2)) & "',"
            mySql = mySql & "'" & SqlText(TxtJobdescript.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtMachinelocationcode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtMachinelocationdes.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtCancelcode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtCanceldes1.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtCanceldes2.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtComments.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtJobNo.Text) & "',"
            ' Only the first character of the service type is stored.
            mySql = mySql & "'" & SqlText(Mid(ComboServicetype.Text, 1, 1)) & "',"
            mySql = mySql & "'" & SqlText(TxtArcode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtArtitle.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtArname.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtAraddr1.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtAraddr2.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtArtel.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtArfax.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtArmobile.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtPdcode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtBrandcode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtPdclass.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtMachineno.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtErrorcode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtErrdes1.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtErrdes2.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtErrdes3.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtErrdes4.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtAccessory1.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtAccessory2.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtMachineENV1.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtMachineENV2.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtPersoncode.Text) & "',"
            mySql = mySql & "'" & SqlText(TxtPersonname.Text) & "',"
            mySql = mySql & "'" & SqlText(ComboCustomerpickup.Text) & "')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' TxtJobNo was already required to be non-blank at the start, so this branch always
            ' runs.
            If Trim(TxtJobNo.Text).Length > 0 Then

                mySql = "Insert Into Jobstatus(Docno,Jobday,Jobtime,Jobstatus,Jobdescript,Reftype,Refdoc,Jobpersoncode,Jobpersonname,"
                mySql = mySql & "Machinelocationcode,Machinelocationdes) Values ("
                mySql = mySql & "'" & SqlText(TxtJobNo.Text) & "',"
                mySql = mySql & "'" & CheckDate(TxtDays.DateTime) & "',"
                mySql = mySql & "'" & SqlText(TxtTimes.Text) & "',"
                mySql = mySql & "'" & SqlText(Mid(ComboJobstatus.Text, 1, 2)) & "',"
                mySql = mySql & "'" & SqlText(TxtJobdescript.Text) & "',"
                ' Reftype holds this form's name and Refdoc holds the cancel document number,
                ' which links the history row back to this record.
                mySql = mySql & "'" & Me.Name & "',"
                mySql = mySql & "'" & SqlText(TxtDocno.Text) & "',"
                mySql = mySql & "'" & SqlText(TxtPersoncode.Text) & "',"
                mySql = mySql & "'" & SqlText(TxtPersonname.Text) & "',"
                mySql = mySql & "'" & SqlText(TxtMachinelocationcode.Text) & "',"
                mySql = mySql & "'" & SqlText(TxtMachinelocationdes.Text) & "')"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With

                ' Passing the same connection and transaction makes the status refresh commit or
                ' roll back with the inserts.
                SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)

            End If

            ' The log routine matches the provider. "A" marks an add action, keyed by the document
            ' number.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()

            ' Fields are cleared only after a successful commit, so a failed save leaves the
            ' user's entries in place.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex
            ' A failed rollback is swallowed, so the user sees only the original error message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try

        Finally
            ' This runs on every path, including the duplicate exit and the error path.
            myConn.Close()
        End Try
    End Sub

End Class
