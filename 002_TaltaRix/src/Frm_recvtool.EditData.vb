' Saves changes to an existing tool-receipt document from the form's text boxes and grid. After a
' permission check and a confirmation prompt, it opens a connection of the kind chosen by
' myDatabasetype and starts one transaction. Inside that transaction it checks the grid rows,
' calls Cutstock, rewrites the header row, deletes the detail rows and inserts them again one grid
' row at a time (calling AddStock for stocked rows), writes an "E" log entry, then commits. Every
' statement is built as text, with string values passed through SqlText. The grid is read through
' its focused row, so each pass starts with MoveFirst and steps with MoveNext.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares a value for a quoted SQL literal. Concatenating with "" turns Nothing into an empty
    ''' string. For MySQL (type 2) backslashes are doubled first, because MySQL treats them as
    ''' escapes inside literals. Single quotes are then doubled for every provider, so O'Neil
    ''' becomes O''Neil and, on MySQL, C:\a becomes C:\\a.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim s As String = "" & value
        If myDatabasetype = 2 Then s = s.Replace("\", "\\")
        Return s.Replace("'", "''")
    End Function

    Private Sub EditData()
        Dim I, J As Integer
        Dim SQL As String
        Dim mChk As Boolean
        Dim mSumCost As Decimal
        Dim mTooltype As String

        ' A form set to "N" returns without any prompt or message.
        If mCanedit = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        '2. เปิด Connection 
        Select Case myDatabasetype
            ' The same myDatabasetype value also picks the escaping in SqlText and the log routine
            ' near the end. A value outside 0–2 leaves myConn and myCmd as they were.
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
        SQL = ""
        Try
            With myConn
                ' An open connection is closed first so that its ConnectionString can be assigned
                ' again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '3. Begin	Tran
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '4. Save Master file
            mChk = False
            ' The save goes on only if the grid finds an empty display text in the Toolcode
            ' column, searching from row 0. Otherwise mChkDes is shown.
            mChk = GridView.LocateByDisplayText(0, Toolcode, "")
            GridView.MoveFirst()
            If mChk = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            GridView.MoveFirst()
            ' Rows with a tool code other than "-" must have Locationmain. Serial-tracked rows
            ' ("Y") must also have an SN. The first row that fails stops the save.
            For J = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Toolcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                        If GridView.GetFocusedRowCellValue("Locationmain").ToString.Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").ToString.Length = 0 Then
                                MessageBox.Show(mChkPutSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next
            GridView.MoveFirst()
            ' A serial-tracked row may hold at most one unit, so a Quan of 2 on a "Y" row stops
            ' the save.
            For J = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                    If GridView.GetFocusedRowCellValue("Quan") > 1 Then
                        MessageBox.Show(mChkSNCount, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If

                End If
                GridView.MoveNext()
            Next
            GridView.MoveFirst()
            mSumCost = Sumcost.SummaryItem.SummaryValue
            ' Cutstock runs once, before the header update. AddStock runs later, once per stocked
            ' row, so both stock calls share the open transaction's timing.
            Call Cutstock()
            SQL = "Update  Recvtoolhead Set "
            SQL = SQL & "Refdoc='" & SqlText(TxtRefdoc.Text) & "',"
            SQL = SQL & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            SQL = SQL & "Times='" & SqlText(TxtTimes.Text) & "',"
            SQL = SQL & "Apcode='" & SqlText(TxtApcode.Text) & "',"
            SQL = SQL & "Aptitle='" & SqlText(TxtAptitle.Text) & "',"
            SQL = SQL & "Apname='" & SqlText(TxtApname.Text) & "',"
            SQL = SQL & "Apaddr1='" & SqlText(TxtApaddr1.Text) & "',"
            SQL = SQL & "Apaddr2='" & SqlText(TxtApaddr2.Text) & "',"
            SQL = SQL & "Aptel='" & SqlText(TxtAptel.Text) & "',"
            SQL = SQL & "Apfax='" & SqlText(TxtApfax.Text) & "',"
            ' Totalcost is written unquoted, straight from the control's numeric value.
            SQL = SQL & "Totalcost=" & TxtTotalcost.Value & ","
            SQL = SQL & "Comments='" & SqlText(TxtComments.Text) & "',"
            SQL = SQL & "Usercode='" & SqlText(myUserCode) & "' "
            SQL = SQL & " Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            'ล้างไฟล์ Detail ก่อน
            SQL = "Delete From Recvtooldetail "
            ' All detail rows of the document are removed and rebuilt from the grid, so rows
            ' deleted in the grid disappear from the table.
            SQL = SQL & "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SQL
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                mTooltype = GridView.GetFocusedRowCellValue("Toolsntype")
                ' Rows with an empty tool code are neither stocked nor inserted. Rows coded "-"
                ' are inserted but skip AddStock.
                If GridView.GetFocusedRowCellValue("Toolcode").ToString.Length > 0 Then
                    If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                        Call AddStock()
                    End If
                    SQL = "Insert Into Recvtooldetail(Docno,Item,Toolcode,Tooldes,Toolitem,Toolcount,Locationmain,Toolcut,Cuttype,"
                    SQL = SQL & "Toolsntype,SN,Quan,Addquan,Cost,Sumcost )"
                    SQL = SQL & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    SQL = SQL & "" & I & ","
                    SQL = SQL & "'" & SqlText(GridView.GetFocusedRowCellValue("Toolcode")) & "',"
                    SQL = SQL & "'" & SqlText(GridView.GetFocusedRowCellValue("Tooldes")) & "',"
                    ' The numeric cells here and below are concatenated without quotes or SqlText,
                    ' so they rely on the grid holding numbers.
                    SQL = SQL & "" & GridView.GetFocusedRowCellValue("Toolitem") & ","
                    SQL = SQL & "'" & SqlText(GridView.GetFocusedRowCellValue("Toolcount")) & "',"
                    SQL = SQL & "'" & SqlText(GridView.GetFocusedRowCellValue("Locationmain")) & "',"
                    SQL = SQL & "" & GridView.GetFocusedRowCellValue("Toolcut") & ","
                    ' Mid keeps only the first character, so a Cuttype of "Yes" is stored as "Y".
                    SQL = SQL & "'" & SqlText(Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1)) & "',"
                    SQL = SQL & "'" & SqlText(Mid(GridView.GetFocusedRowCellValue("Toolsntype"), 1, 1)) & "',"
                    SQL = SQL & "'" & SqlText(GridView.GetFocusedRowCellValue("SN")) & "',"
                    SQL = SQL & "" & GridView.GetFocusedRowCellValue("Quan") & ","
                    SQL = SQL & "" & GridView.GetFocusedRowCellValue("Addquan") & ","
                    SQL = SQL & "" & GridView.GetFocusedRowCellValue("Cost") & ","
                    SQL = SQL & "" & GridView.GetFocusedRowCellValue("Sumcost") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If

                GridView.MoveNext()
            Next
            ' The log entry uses the same connection, command and transaction, so it commits or
            ' rolls back together with the data.
            Select Case myDatabasetype
                Case 0 : SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1 : SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2 : SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            'Commit
            myTr.Commit()
            'หมด Tran
            myConn.Close()
            GridView.MoveFirst()
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            ' The rollback sits in its own Try so that a rollback failure is swallowed and cannot
            ' hide the first error message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            '6. Set Mode and disConnection
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

End Class
