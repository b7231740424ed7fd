' Saves edits to an existing tool-return document inside one database transaction, on OLE DB, SQL
' Server or MySQL depending on myDatabasetype. ParamName builds each SQL placeholder so the same
' statement text fits all three providers. EditData validates the grid, confirms the header
' exists, rewrites the header, then deletes and re-inserts every detail line and writes a log
' entry. Stock calls bracket the rewrite: Cutstock runs before the old detail lines are deleted,
' and AddStock runs for each new line as it is inserted. All steps share the form's connection,
' command and transaction fields, and nothing is kept unless the final commit is reached.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    Private Function ParamName(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function

    Private Sub EditData()
        ' These guards run before any connection is opened. Editing disabled, an empty grid or a
        ' blank document number each end the edit without a database call, and the user must then
        ' answer Yes to continue.
        If mCanedit = "N" Then Exit Sub
        If GridView.RowCount = 0 Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Creates fresh provider objects for the selected database type; any other value leaves
        ' the existing myConn and myCmd fields in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myDbType = New OleDbType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select
        Dim I As Integer
        Dim StrSql As String = ""
        Try
            With myConn
                ' Closes a connection left open, because a provider refuses a new connection
                ' string on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            ' Every statement below, including the log entry, is bound to this transaction. An
            ' early Exit Sub after this point never reaches Commit, so nothing written is kept.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            If GridView.RowCount = 0 Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim mCheck As Boolean = False
            ' The locate result is read as a Boolean; a False result warns with mChkDes and stops
            ' before anything is written.
            mCheck = GridView.LocateByDisplayText(0, Toolcode, "")
            GridView.MoveFirst()
            If mCheck = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Validation walks the grid by moving the focused row, since every value is read
            ' through GetFocusedRowCellValue. Rows with an empty or "-" Toolcode are exempt. Any
            ' other row needs a Locationmain, and a serial-numbered row (Toolsntype "Y") also
            ' needs an SN. The first failing row ends the edit.
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Toolcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").ToString.Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").ToString.Length = 0 Then
                                MessageBox.Show(mChkSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next
            Dim Mtotalcost As Decimal = Sumcost.SummaryItem.SummaryValue
            StrSql = "Select * From Returntoolhead " & _
                " Where Docno=" & ParamName("Docno")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' Read then HasRows confirms that the header exists. The reader is closed on both
            ' paths because the same connection runs further commands next.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                mySqldr.Close()
                myCmd.Parameters.Clear()
                ' Cutstock runs after the reader is closed and before the delete below, so at that
                ' point the previously saved detail rows for this document are still in the table.
                Cutstock()
                StrSql = "Update  Returntoolhead Set "
                ' Placeholders run Days through Usercode with Docno last, and the parameters below
                ' are added in exactly that order.
                StrSql &= "Days=" & ParamName("Days") & ","
                StrSql &= "Times=" & ParamName("Times") & ","
                StrSql &= "Refdoc=" & ParamName("Refdoc") & ","
                StrSql &= "Personcode=" & ParamName("Personcode") & ","
                StrSql &= "Persontitle=" & ParamName("Persontitle") & ","
                StrSql &= "Personname=" & ParamName("Personname") & ","
                StrSql &= "Totalcost=" & ParamName("Totalcost") & ","
                StrSql &= "Comments=" & ParamName("Comments") & ","
                StrSql &= "Usercode=" & ParamName("Usercode") & " "
                StrSql &= " Where Docno=" & ParamName("Docno")

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Days", CheckDate(TxtDays.DateTime))
                    .Parameters.AddWithValue("@Times", TxtTimes.Text)
                    .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                    .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                    .Parameters.AddWithValue("@Persontitle", TxtPersontitle.Text)
                    .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                    .Parameters.AddWithValue("@Totalcost", TxtTotalcost.Value)
                    .Parameters.AddWithValue("@Comments", TxtComments.Text)
                    .Parameters.AddWithValue("@Usercode", myUserCode)
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                ' Detail rows are replaced wholesale: all lines for this document are deleted
                ' here, then re-inserted from the grid in the next loop.
                StrSql = "Delete From Returntooldetail "
                StrSql &= "Where Docno=" & ParamName("Docno")
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrSql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With

            End If
            GridView.MoveFirst()
            ' A second pass over the grid inserts the lines. A row with an empty Toolcode is
            ' skipped entirely. A "-" row is inserted as a line but does not call AddStock. Any
            ' other row calls AddStock before its insert.
            For I = 0 To GridView.RowCount - 1
                Dim mTooltype As String
                mTooltype = GridView.GetFocusedRowCellValue("Toolsntype")
                If GridView.GetFocusedRowCellValue("Toolcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                        AddStock()
                    End If
                    StrSql = "Insert Into Returntooldetail(Docno,Item,Toolcode,Tooldes,Toolitem,Toolcount,Locationmain,Toolcut,Cuttype,"
                    StrSql &= "Toolsntype,SN,Quan,Addquan,Cost,Sumcost )"
                    StrSql &= " Values (" & ParamName("Docno") & ","
                    StrSql &= ParamName("Item") & ","
                    StrSql &= ParamName("Toolcode") & ","
                    StrSql &= ParamName("Tooldes") & ","
                    StrSql &= ParamName("Toolitem") & ","
                    StrSql &= ParamName("Toolcount") & ","
                    StrSql &= ParamName("Locationmain") & ","
                    StrSql &= ParamName("Toolcut") & ","
                    StrSql &= ParamName("Cuttype") & ","
                    StrSql &= ParamName("Toolsntype") & ","
                    StrSql &= ParamName("SN") & ","
                    StrSql &= ParamName("Quan") & ","
                    StrSql &= ParamName("Addquan") & ","
                    StrSql &= ParamName("Cost") & ","
                    StrSql &= ParamName("Sumcost") & ")"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Item", GridView.GetFocusedRowCellValue("Item"))
                        ' Concatenating with "" turns a null cell into an empty string before
                        ' binding, so these text columns receive "" rather than a null.
                        .Parameters.AddWithValue("@Toolcode", "" & GridView.GetFocusedRowCellValue("Toolcode"))
                        .Parameters.AddWithValue("@Tooldes", "" & GridView.GetFocusedRowCellValue("Tooldes"))
                        .Parameters.AddWithValue("@Toolitem", GridView.GetFocusedRowCellValue("Toolitem"))
                        .Parameters.AddWithValue("@Toolcount", "" & GridView.GetFocusedRowCellValue("Toolcount"))
                        .Parameters.AddWithValue("@Locationmain", "" & GridView.GetFocusedRowCellValue("Locationmain"))
                        .Parameters.AddWithValue("@Toolcut", GridView.GetFocusedRowCellValue("Toolcut"))
                        ' Mid(..., 1, 1) keeps only the first character, so a cell holding "Yes"
                        ' is stored as "Y".
                        .Parameters.AddWithValue("@Cuttype", Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1))
                        .Parameters.AddWithValue("@Toolsntype", Mid(GridView.GetFocusedRowCellValue("Toolsntype"), 1, 1))
                        .Parameters.AddWithValue("@SN", "" & GridView.GetFocusedRowCellValue("SN"))
                        .Parameters.AddWithValue("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                        .Parameters.AddWithValue("@Addquan", GridView.GetFocusedRowCellValue("Addquan"))
                        .Parameters.AddWithValue("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                        .Parameters.AddWithValue("@Sumcost", GridView.GetFocusedRowCellValue("Sumcost"))
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' The edit log entry uses action code "E" and goes through the same connection,
            ' command and transaction, so it commits or rolls back together with the data.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' ClearText runs only after a successful commit and only when myClearText is "Y".
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is wrapped so that a failure during it, such as when the transaction
            ' never began or has already finished, cannot replace the error message already shown.
            Try : myTr.Rollback() : Catch : End Try
            Exit Sub
        Finally
            ' Runs on every path, including the early Exit Sub returns. The form title is reset to
            ' Add mode and the connection is closed, which leaves any uncommitted transaction
            ' unapplied.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
End Class
