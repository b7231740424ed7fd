' Saves changes to an existing open-tool document held in the form's header fields and grid. It
' first checks permissions, grid contents and the user's confirmation, then opens a connection of
' the configured provider and runs everything inside one ReadCommitted transaction. In that
' transaction it checks that the header exists, calls RecallStock, updates the header, deletes the
' detail rows and reinserts one per grid row, calling Cutstock for stocked tools, writes a log
' entry and commits. AddParam attaches each value to the shared myCmd and returns the placeholder
' text for the current provider. GridView's focused row is the cursor that both validation and
' insertion walk through.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    Private Function AddParam(ByVal cmd As Object, ByVal value As Object) As String
        Dim p As System.Data.IDbDataParameter = cmd.CreateParameter()
        Dim name As String = "@p" & cmd.Parameters.Count
        p.ParameterName = name
        ' A Nothing value is stored as DBNull.Value so the column is written as NULL.
        If value Is Nothing Then
            p.Value = DBNull.Value
        Else
            p.Value = value
        End If
        cmd.Parameters.Add(p)
        If myDatabasetype = 0 Then Return "?"
        Return name
    End Function

    Private Sub EditData()
        Dim sqlstr As String
        Dim i As Integer
        Dim myReader As OleDbDataReader
        Dim myTrans As OleDbTransaction
        Dim sqlReader As SqlDataReader
        Dim sqlTrans As SqlTransaction
        Dim mySqlReader As Global.MySql.Data.MySqlClient.MySqlDataReader
        Dim mySqlTrans As Global.MySql.Data.MySqlClient.MySqlTransaction
        Dim pass As Boolean
        Dim totalCost As Decimal
        ' Guards run in order, and any failure leaves before a connection is opened: editing
        ' disabled, an empty grid, CheckDupSN returning True, a missing document number, or the
        ' user answering No.
        If mCanedit = "N" Then
            Exit Sub
        End If
        If GridView.RowCount = 0 Then Exit Sub
        If CheckDupSN() = True Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Type 0 selects OleDb, 1 SQL Server and 2 MySQL. The same value later chooses the
        ' placeholder style in AddParam and the log routine.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
                myDbType = New OleDbType
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
                myDbType = New MySqlDbType
        End Select
        sqlstr = ""
        Try
            With myConn
                ' An already open connection is closed first so the connection string can be
                ' reassigned and reopened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every read and write below uses myTr, so the header, detail and log changes commit
            ' or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            pass = False
            ' The save goes ahead only if the grid locate on column 0 for Toolcode succeeds. This
            ' exit happens before any write.
            pass = GridView.LocateByDisplayText(0, Toolcode, "")
            GridView.MoveFirst()
            If pass = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            GridView.MoveFirst()
            ' Rows with an empty Toolcode or a "-" Toolcode skip these checks. Every other row
            ' needs a Locationmain, and rows whose Toolsntype is "Y" also need an SN. The first
            ' failing row stops the save.
            For i = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Toolcode").Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").Length = 0 Then
                                MessageBox.Show(mChkSNnumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next
            ' The summary is refreshed first so totalCost reflects the current Sumcost values.
            GridView.UpdateTotalSummary()
            totalCost = Sumcost.SummaryItem.SummaryValue
            'Validate Opentool
            myCmd.Parameters.Clear()
            ' Parameters were cleared just before, so the document number binds as @p0, or as the
            ' only "?".
            sqlstr = "Select * From Opentoolhead  Where Docno=" & AddParam(myCmd, TxtDocno.Text)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' Read is called before HasRows is checked. No matching header means no update is
            ' attempted.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mySqldr.Close()

            'Recall Stock
            RecallStock()
            'update Head
            myCmd.Parameters.Clear()
            ' The ten placeholders are appended in column order, with Docno last. This keeps the
            ' OleDb "?" positions aligned with the parameter order.
            sqlstr = "Update  Opentoolhead Set "
            sqlstr &= "Days=" & AddParam(myCmd, CheckDate(TxtDays.DateTime)) & ","
            sqlstr &= "Times=" & AddParam(myCmd, TxtTimes.Text) & ","
            sqlstr &= "Personcode=" & AddParam(myCmd, TxtPersoncode.Text) & ","
            sqlstr &= "Persontitle=" & AddParam(myCmd, TxtPersontitle.Text) & ","
            sqlstr &= "Personname=" & AddParam(myCmd, TxtPersonname.Text) & ","
            ' Only the first character of the combo text is stored.
            sqlstr &= "Opentype=" & AddParam(myCmd, Mid(ComboOpentype.Text, 1, 1)) & ","
            sqlstr &= "Totalcost=" & AddParam(myCmd, totalCost) & ","
            sqlstr &= "Comments=" & AddParam(myCmd, TxtComments.Text) & ","
            sqlstr &= "Usercode=" & AddParam(myCmd, myUserCode) & " "

            sqlstr &= " Where Docno=" & AddParam(myCmd, TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            'Update Detail
            sqlstr = "Delete From Opentooldetail "
            ' The previous call cleared the parameters, so Docno becomes @p0 again. Deleting every
            ' detail row and reinserting from the grid replaces the detail completely.
            sqlstr &= "Where Docno=" & AddParam(myCmd, TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Toolcode").Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                        ' Cutstock is called only for real tool codes. "-" rows are still inserted
                        ' below without it.
                        Cutstock()
                    End If
                    'Insert New 
                    myCmd.Parameters.Clear()
                    sqlstr = "Insert Into Opentooldetail(Docno,Item,Toolcode,Tooldes,Toolitem,Toolcount,Locationmain,Toolcut,Cuttype,"
                    sqlstr &= "Toolsntype,SN,Quan,Cutquan,Cost,Sumcost,Returnquan,Addquan,Stockstatus)"
                    sqlstr &= " Values (" & AddParam(myCmd, TxtDocno.Text) & ","
                    ' The item number is written as a literal, not a parameter. It is the grid
                    ' index plus one, so row 0 becomes item 1. Skipped empty rows still use up an
                    ' index, which leaves gaps in the numbering.
                    sqlstr &= "" & i + 1 & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Toolcode")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Tooldes")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Toolitem")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Toolcount")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Locationmain")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Toolcut")) & ","
                    sqlstr &= "" & AddParam(myCmd, Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1)) & ","
                    sqlstr &= "" & AddParam(myCmd, Mid(GridView.GetFocusedRowCellValue("Toolsntype"), 1, 1)) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("SN")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Quan")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Cutquan")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Cost")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Sumcost")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Returnquan")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Addquan")) & ","
                    sqlstr &= "" & AddParam(myCmd, GridView.GetFocusedRowCellValue("Stockstatus")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = sqlstr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next

            ' The log entry uses mode "E" and is written on the same connection, command and
            ' transaction, so it commits only with the edit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            ' On success the commit happens before the connection closes. The form fields are
            ' cleared only when myClearText is "Y".
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' The inner Try ignores rollback failures, for example when the transaction has
            ' already ended.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs on every exit path, including the early Exit Sub calls inside Try. It
            ' resets the caption through SetMode to the "Add" mode and closes the connection.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
End Class
