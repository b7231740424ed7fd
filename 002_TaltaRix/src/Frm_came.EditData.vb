' Saves edits to an existing document. It checks the form and the grid, reads the stored
' document's status, then in one transaction updates the header row, deletes and re-inserts every
' detail row and writes a log entry. The database provider (OleDb, SqlClient or MySql) is chosen
' by myDatabasetype, and the connection, command, reader and transaction live in the shared fields
' myConn, myCmd, mySqldr and myTr, which the helper calls receive or use. The grid is walked by
' moving its focused row, so each pass starts with MoveFirst and reads cells through
' GetFocusedRowCellValue. RecallStock runs before the details are deleted and Cutstock runs per
' stock row while they are re-inserted.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The cheap checks that need no database come first (edit permission, at least one grid row,
    ''' no duplicate serial numbers, a document number, user confirmation), so a refused edit never
    ''' opens a connection.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If GridView.RowCount = 0 Then Exit Sub
        ' A True result from CheckDupSN stops the save with no message from this method.
        If CheckDupSN() = True Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The provider objects are rebuilt on each call. A myDatabasetype outside 0 to 2 leaves
        ' myConn and myCmd holding whatever they held before.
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
        Dim Str As String = ""
        Try
            With myConn
                ' The connection is closed first because ConnectionString cannot be changed while
                ' a connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Str = "Select * From View_came Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            End With
            mySqldr = myCmd.ExecuteReader
            ' HasRows reports whether the query returned any rows whatever Read returned.
            ' mFlag_edit keeps its default "1" only when no row exists, and that path leaves the
            ' method anyway.
            mySqldr.Read()
            Dim mFlag_edit As String = "1"
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                Exit Sub
            Else
                mFlag_edit = mySqldr.Item("Camestatus")
                mySqldr.Close()
            End If
            ' The reader is closed and the parameters cleared before myCmd is reused, because one
            ' command object carries every statement in this method.
            myCmd.Parameters.Clear()
            If mFlag_edit = "2" Then
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The transaction starts before the grid checks. The Exit Sub calls below leave it
            ' uncommitted, and the Finally block then closes the connection.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Dim bCheck As Boolean = False
            ' The result is used as a Boolean. False stops the save with mChkDes before any row is
            ' checked.
            bCheck = GridView.LocateByDisplayText(0, Stcode, "")
            GridView.MoveFirst()
            If bCheck = False Then
                MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            GridView.MoveFirst()
            Dim mrow As Integer = 0
            ' Validation pass. Rows whose Stcode is empty or "-" are skipped. Every other row
            ' needs Locationmain, and a row with SNtype "Y" also needs an SN. For example, a row
            ' with Stcode "A1", SNtype "Y" and an empty SN stops the save with mChkSNnumber.
            For mrow = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then
                    If Not (Trim(GridView.GetFocusedRowCellValue("Stcode")) = "-") Then
                        If GridView.GetFocusedRowCellValue("Locationmain").Length = 0 Then
                            MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        If GridView.GetFocusedRowCellValue("SNtype") = "Y" Then
                            If GridView.GetFocusedRowCellValue("SN").Length = 0 Then
                                MessageBox.Show(mChkSNnumber, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                GridView.MoveNext()
            Next mrow
            ' The summary is refreshed so the Sumcost footer total matches the current rows before
            ' it is stored as Totalcost.
            GridView.UpdateTotalSummary()
            Dim mSumall As Decimal = Sumcost.SummaryItem.SummaryValue
            Call RecallStock()
            Str = "Update  Camehead Set "
            Str = Str & "Days=@Days,"
            Str = Str & "Times=@Times,"
            Str = Str & "Apcode=@Apcode,"
            Str = Str & "Aptitle=@Aptitle,"
            Str = Str & "Apname=@Apname,"
            Str = Str & "Apaddr1=@Apaddr1,"
            Str = Str & "Apaddr2=@Apaddr2,"
            Str = Str & "Aptel=@Aptel,"
            Str = Str & "Apfax=@Apfax,"
            Str = Str & "Dateline=@Dateline,"
            Str = Str & "Personcode=@Personcode,"
            Str = Str & "Persontitle=@Persontitle,"
            Str = Str & "Personname=@Personname,"
            Str = Str & "Totalcost=@Totalcost,"
            Str = Str & "Comments=@Comments,"
            Str = Str & "Usercode=@Usercode "
            Str = Str & " Where Docno=@Docno"
            ' Parameters are added in the same order as the placeholders. OleDb binds parameters
            ' by position, not by name, so this order must follow the SQL text.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Days", CheckDate(TxtDays.DateTime))
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .Parameters.AddWithValue("@Aptitle", TxtAptitle.Text)
                .Parameters.AddWithValue("@Apname", TxtApname.Text)
                .Parameters.AddWithValue("@Apaddr1", TxtApaddr1.Text)
                .Parameters.AddWithValue("@Apaddr2", TxtApaddr2.Text)
                .Parameters.AddWithValue("@Aptel", TxtAptel.Text)
                .Parameters.AddWithValue("@Apfax", TxtApfax.Text)
                .Parameters.AddWithValue("@Dateline", CheckDate(TxtDateline.DateTime))
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Persontitle", TxtPersontitle.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Totalcost", mSumall)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' The detail rows are replaced wholesale. All existing rows for the document are
            ' deleted, and the grid is re-inserted below.
            Str = "Delete From Camedetail "
            Str = Str & "Where Docno=@Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            GridView.MoveFirst()
            Dim mJobitem As Integer = 0
            ' Insert pass. Rows with an empty Stcode are not inserted. Rows with Stcode "-" are
            ' inserted but skip Cutstock. Item is mrow + 1, so it follows grid position: if the
            ' second row is empty and skipped, the third row is still stored as Item 3.
            For mrow = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").Length > 0 Then
                    If Not (Trim(GridView.GetFocusedRowCellValue("Stcode")) = "-") Then
                        Cutstock()
                    End If
                    Str = "Insert Into Camedetail(Docno,Item,JobNo,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Layer,Box,Channel,Cuttype,Costtype,"
                    Str = Str & "SNtype,SN,Quan,Cutquan,Cost,Sumcost,Camestatus)"
                    Str = Str & " Values (@Docno,"
                    Str = Str & "@Item,"
                    Str = Str & "@JobNo,"
                    Str = Str & "@Stcode,"
                    Str = Str & "@Stdes,"
                    Str = Str & "@Stitem,"
                    Str = Str & "@Stcount,"
                    Str = Str & "@Locationmain,"
                    Str = Str & "@Stcut,"
                    Str = Str & "@Layer,"
                    Str = Str & "@Box,"
                    Str = Str & "@Channel,"
                    Str = Str & "@Cuttype,"
                    Str = Str & "@Costtype,"
                    Str = Str & "@SNtype,"
                    Str = Str & "@SN,"
                    Str = Str & "@Quan,"
                    Str = Str & "@Cutquan,"
                    Str = Str & "@Cost,"
                    Str = Str & "@Sumcost,"
                    Str = Str & "@Camestatus)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Str
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Item", mrow + 1)
                        ' Concatenating with "" turns a Nothing cell into an empty string, so text
                        ' columns never receive a null.
                        .Parameters.AddWithValue("@JobNo", "" & GridView.GetFocusedRowCellValue("JobNo"))
                        .Parameters.AddWithValue("@Stcode", "" & GridView.GetFocusedRowCellValue("Stcode"))
                        .Parameters.AddWithValue("@Stdes", "" & GridView.GetFocusedRowCellValue("Stdes"))
                        .Parameters.AddWithValue("@Stitem", GridView.GetFocusedRowCellValue("Stitem"))
                        .Parameters.AddWithValue("@Stcount", "" & GridView.GetFocusedRowCellValue("Stcount"))
                        .Parameters.AddWithValue("@Locationmain", "" & GridView.GetFocusedRowCellValue("Locationmain"))
                        .Parameters.AddWithValue("@Stcut", GridView.GetFocusedRowCellValue("Stcut"))
                        .Parameters.AddWithValue("@Layer", "" & GridView.GetFocusedRowCellValue("Layer"))
                        .Parameters.AddWithValue("@Box", "" & GridView.GetFocusedRowCellValue("Box"))
                        .Parameters.AddWithValue("@Channel", "" & GridView.GetFocusedRowCellValue("Channel"))
                        ' Only the first character of each code column is stored. For example, a
                        ' Cuttype cell holding "Yes" is stored as "Y".
                        .Parameters.AddWithValue("@Cuttype", Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1))
                        .Parameters.AddWithValue("@Costtype", Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1))
                        .Parameters.AddWithValue("@SNtype", Mid(GridView.GetFocusedRowCellValue("SNtype"), 1, 1))
                        .Parameters.AddWithValue("@SN", "" & GridView.GetFocusedRowCellValue("SN"))
                        .Parameters.AddWithValue("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                        .Parameters.AddWithValue("@Cutquan", GridView.GetFocusedRowCellValue("Cutquan"))
                        .Parameters.AddWithValue("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                        .Parameters.AddWithValue("@Sumcost", GridView.GetFocusedRowCellValue("Sumcost"))
                        .Parameters.AddWithValue("@Camestatus", "" & GridView.GetFocusedRowCellValue("Camestatus"))
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next mrow
            ' The log entry is written with action "E" through the same connection, command and
            ' transaction, so it commits or rolls back together with the edit.
            Select Case myDatabasetype
                Case 0
                    Call SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    Call SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    Call SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "E", "", myConn, myCmd, myTr)
            End Select
            ' The header update, detail delete, detail inserts and log entry all become permanent
            ' only at this Commit.
            myTr.Commit()
            myConn.Close()
            GridView.MoveFirst()
            ' When myClearText is "Y", the form is cleared after a successful save. Otherwise the
            ' edited values stay on screen.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch ex2 As Exception
            End Try
            Exit Sub
        Finally
            ' Finally also runs on every Exit Sub inside the Try, so the form title returns to Add
            ' mode even when the edit was refused or failed.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

End Class
