' Deletes a tool-opening document and puts back the stock its lines took, all inside one database
' transaction. The delete handler checks permission, a document number and the user's
' confirmation, then opens a fresh connection for the configured provider, begins a ReadCommitted
' transaction and checks that the head row exists. RecallStock then reverses the document's lines
' on that same shared connection, command, reader and transaction. After that the head and detail
' rows are deleted, a delete log is written and the transaction is committed. RecallStock relies
' on DeleteData having set myConn, myCmd and myTr first, and any exception rolls the work back.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes: it first collects the tool code and Item of each line, then re-reads
    ''' each line by itself and, for lines with Cuttype "Y", adds Cutquan back to the tool's main
    ''' location and recomputes the tool's total.
    ''' </summary>
    Private Sub RecallStock()
        Dim xsql As String
        xsql = "Select   *  From View_opentool Where  Docno=@Docno"
        xsql = xsql & " Order by Toolcode"
        myCmd.CommandType = CommandType.Text
        myCmd.CommandText = xsql
        myCmd.Connection = myConn
        myCmd.Transaction = myTr
        myCmd.Parameters.Clear()
        AddParam("@Docno", TxtDocno.Text)
        mySqldr = myCmd.ExecuteReader

        ' toolcodes and itemNos are parallel: index i pairs a tool code with its Item number.
        Dim maxEntries As Integer = 1000
        Dim toolcodes(maxEntries) As String
        Dim itemNos(maxEntries) As Integer

        Dim entryCount = 0
        Dim xToolcode, xLocationmain, xCuttype, xcutquan As Object
        Dim xSN, xToolsntype As String
        Dim xlocationquan1 As Decimal
        While mySqldr.Read()

            ' Lines whose tool code trims to "-" are left out of both passes, so no stock is
            ' touched for them.
            If Trim(mySqldr("Toolcode")) <> "-" Then
                toolcodes(entryCount) = mySqldr("Toolcode")
                itemNos(entryCount) = mySqldr("Item")
                entryCount = entryCount + 1
            End If
        End While
        ' The first reader is drained into the arrays and closed before the loop, because the loop
        ' runs new commands on the same connection and transaction.
        mySqldr.Close()

        For i = 0 To entryCount - 1

            xsql = "Select   *  From View_opentool Where  Docno=@Docno "
            ' Item is matched as well as Toolcode, so two lines for the same tool in one document
            ' are each restored once. Item is an Integer, so it is written into the SQL text
            ' directly.
            xsql = xsql & " And Toolcode=@Toolcode And Item=" & itemNos(i) & " "
            xsql = xsql & " Order by Toolcode"
            myCmd.CommandType = CommandType.Text
            myCmd.CommandText = xsql
            myCmd.Connection = myConn
            myCmd.Transaction = myTr
            myCmd.Parameters.Clear()
            AddParam("@Docno", TxtDocno.Text)
            AddParam("@Toolcode", toolcodes(i) & "")
            mySqldr = myCmd.ExecuteReader

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                xCuttype = mySqldr("Cuttype")
                xToolcode = mySqldr("Toolcode")
                xLocationmain = mySqldr("Locationmain")
                xcutquan = mySqldr("Cutquan")
                xToolsntype = mySqldr("Toolsntype")
                xSN = mySqldr("SN")
                ' The reader is closed before the updates below, since they reuse myCmd on the
                ' same connection.
                mySqldr.Close()

                If xCuttype = "Y" Then
                    ' The quantity is formatted with the invariant culture so the SQL always gets
                    ' a "." decimal separator; for example, Cutquan 2.5 gives
                    ' "Locationquan=(Locationquan + 2.5)" for the line's main location.
                    xsql = "Update Toolcodelocation Set Locationquan=(Locationquan + " & CDec(xcutquan).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
                    xsql = xsql & " Where Toolcode=@Toolcode "
                    xsql = xsql & " AND Locationcode=@Locationcode "
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = xsql
                    myCmd.Connection = myConn
                    myCmd.Transaction = myTr
                    myCmd.Parameters.Clear()
                    AddParam("@Toolcode", xToolcode & "")
                    AddParam("@Locationcode", xLocationmain & "")
                    myCmd.ExecuteNonQuery()

                    ' The tool's total is rebuilt from all its location rows rather than adjusted,
                    ' so Toolcodemain stays equal to the sum of Toolcodelocation.
                    xsql = "Select Sum(Locationquan) as Locationquans From Toolcodelocation Where  Toolcode=@Toolcode "
                    myCmd.CommandType = CommandType.Text
                    myCmd.CommandText = xsql
                    myCmd.Connection = myConn
                    myCmd.Transaction = myTr
                    myCmd.Parameters.Clear()
                    AddParam("@Toolcode", xToolcode & "")
                    mySqldr = myCmd.ExecuteReader

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' SUM returns NULL when the tool has no location rows, and that case
                        ' stores a total of 0.
                        If IsDBNull(mySqldr("Locationquans")) = True Then
                            xlocationquan1 = 0
                        Else
                            xlocationquan1 = mySqldr("Locationquans")
                        End If
                        mySqldr.Close()
                        ' For example, locations holding 3 and 4.5 after the restore give
                        ' Toolquan=7.5.
                        xsql = "Update Toolcodemain Set Toolquan=" & xlocationquan1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
                        xsql = xsql & " Where Toolcode=@Toolcode "
                        myCmd.CommandType = CommandType.Text
                        myCmd.CommandText = xsql
                        myCmd.Connection = myConn
                        myCmd.Transaction = myTr
                        myCmd.Parameters.Clear()
                        AddParam("@Toolcode", xToolcode & "")
                        myCmd.ExecuteNonQuery()
                    Else
                        mySqldr.Close()
                    End If


                    ' For serial-tracked tools, the serial on the line is set back to status 'Y'.
                    If xToolsntype = "Y" Then
                        ' This sits inside the Cuttype "Y" branch, so a serial is reset only when
                        ' its line also had its quantity returned.
                        xsql = "Update ToolcodeSN Set SNStatus ='Y'  Where Toolcode=@Toolcode "
                        xsql = xsql & " And Locationcode=@Locationcode And SN=@SN"
                        myCmd.CommandType = CommandType.Text
                        myCmd.CommandText = xsql
                        myCmd.Connection = myConn
                        myCmd.Transaction = myTr
                        myCmd.Parameters.Clear()
                        AddParam("@Toolcode", xToolcode & "")
                        AddParam("@Locationcode", xLocationmain & "")
                        AddParam("@SN", xSN & "")
                        myCmd.ExecuteNonQuery()
                    End If

                End If
            End If
            ' In the no-row case the branch above never closed the reader, so it is closed here
            ' before the next line's query.
            mySqldr.Close()
        Next


    End Sub
    ''' <summary>
    ''' The toolbar Delete button only forwards to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    Private Sub DeleteData()
        Dim mSql As String

        ' Without delete rights the method leaves with no message.
        If mCandelete = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Builds a new connection and command of the configured provider. A value other than 0, 1
        ' or 2 keeps the objects already held in myConn and myCmd.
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
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Transaction table

            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Checks that the head row exists inside the transaction before any stock is changed.
            mSql = "Select * From Opentoolhead Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
                mySqldr.Read()
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' Leaving here still runs the Finally block, which closes the connection
                    ' without a commit.
                    Exit Sub
                End If
                mySqldr.Close()
            End With

            ' Runs inside the same transaction, before the head and detail rows are removed, so
            ' the stock restore and the deletion commit or roll back together.
            RecallStock()

            mSql = "Delete From  Opentoolhead "
            mSql = mSql & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Opentooldetail "
            mSql = mSql & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                AddParam("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The delete log ("D") is written through the provider-specific routine and is handed
            ' the open connection, command and transaction before the commit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            ' ClearText runs only after a successful commit, so on failure the form keeps showing
            ' the document.
            myTr.Commit()
            myConn.Close()
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A failing rollback is swallowed, so the message already shown stays the only error
            ' reported.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Runs on every path, including the early exits inside Try: it puts the form title
            ' back into Add mode and closes the connection, even if the commit path already closed
            ' it.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub
End Class
