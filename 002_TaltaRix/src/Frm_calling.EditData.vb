' Saves edits to one calling document as a single database transaction. It checks that the
' document still exists in Callinghead, removes its Jobstatus rows, updates the header fields, and
' rewrites every Callingdetail row from the grid. AddParam builds each parameter for the shared
' myCmd, so a statement's parameters must be added in the same order as its placeholders appear,
' and cleared before the next statement. Any exception rolls back all of these steps together, and
' the connection is closed afterwards on every path.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_calling
    Inherits System.Windows.Forms.Form

    Private Function AddParam(ByVal Name As String, ByVal Value As Object) As String
        Dim Param As Object = myCmd.CreateParameter()
        Param.ParameterName = "@" & Name
        Param.Value = Value
        myCmd.Parameters.Add(Param)
        ' Type 0 (OleDb) binds parameters by position, so it returns "?" and names are ignored.
        ' For example, AddParam("Docno", "A01") yields "Docno=?" for type 0 and "Docno=@Docno" for
        ' types 1 and 2.
        If myDatabasetype = 0 Then Return "?"
        Return "@" & Name
    End Function

    Private Sub EditData()
        ' Leaves silently when editing is not permitted; no message is shown.
        If mCanedit = "N" Then
            Exit Sub
        End If

        ' A blank or whitespace-only document number stops the edit before any connection is made.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Connection and command must share one provider, so both are recreated here for each
        ' save.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection()
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection()
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection()
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim Str As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            ' Every later statement joins this transaction, so nothing is stored until Commit.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'ตรวจสอบว่าข้อมูลถูกลบไปแล้วหรือยัง?
            myCmd.Parameters.Clear()
            Str = "Select * From Callinghead  Where Docno=" & AddParam("Docno", TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text : .CommandText = Str : .Connection = myConn
                .Transaction = myTr : mySqldr = .ExecuteReader
            End With
            ' Reading one row is enough to learn whether the document was deleted by someone else
            ' since it was loaded.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                Call mySqldr.Close()
                myCmd.Parameters.Clear()
                ' This early exit still runs Finally, which closes the connection.
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Call mySqldr.Close()
            'ลบข้อมูลเก่าทั้งหมด
            myCmd.Parameters.Clear()
            Str = "Delete From Jobstatus "
            Str &= "Where Refdoc=" & AddParam("Refdoc", TxtDocno.Text) & " "

            With myCmd
                .CommandType = CommandType.Text : .CommandText = Str : .Connection = myConn
                .Transaction = myTr : .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' ReUpdateJob runs after the Jobstatus rows for this document are gone and before the
            ' header is updated.
            Call ReUpdateJob()
            'Update ข้อมูลใน Callinghead
            myCmd.Parameters.Clear()
            Str = "Update Callinghead Set "
            ' The date goes through CheckDate before being bound, not the raw control value.
            Str &= "Days=" & AddParam("Days", myModule.CheckDate(TxtDays.DateTime)) & ","
            Str &= "Times=" & AddParam("Times", TxtTimes.Text) & ","
            Str &= "Personcode=" & AddParam("Personcode", TxtPersoncode.Text) & ","
            Str &= "Personname=" & AddParam("Personname", TxtPersonname.Text) & " "
            Str &= "Where Docno=" & AddParam("Docno", TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text : .CommandText = Str : .Connection = myConn
                .Transaction = myTr : .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            'ลบข้อมูลใน Callingdetail
            myCmd.Parameters.Clear()
            ' Detail rows are replaced wholesale: all are deleted here and reinserted from the
            ' grid below.
            Str = "Delete From Callingdetail "
            Str &= "Where Docno=" & AddParam("Docno", TxtDocno.Text)

            With myCmd
                .CommandType = CommandType.Text : .CommandText = Str : .Connection = myConn
                .Transaction = myTr : .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The loop reads the focused row, so focus starts at the first row and moves forward
            ' once per pass.
            GridView.MoveFirst()

            For i As Integer = 0 To GridView.RowCount - 1
                ' Concatenating with "" turns a Nothing cell into an empty string, so rows without
                ' a JobNo are skipped and not saved.
                If ("" & GridView.GetFocusedRowCellValue("JobNo")).Length > 0 Then

                    ' UpdateJob is called for the focused row before its detail insert is built.
                    Call UpdateJob()
                    'Insert Callingdetail
                    myCmd.Parameters.Clear()
                    Str = "Insert Into Callingdetail(Docno,Machinelocationcode,JobNo,Arcode,Arname,Artel,Arfax,Armobile,Aremail,"
                    Str &= "Pdcode,Brandcode,Pdclass,Machineno,Currstatus,Callresult)"
                    Str &= " Values (" & AddParam("Docno", TxtDocno.Text) & ","
                    Str &= AddParam("Machinelocationcode", "" & GridView.GetFocusedRowCellValue("Machinelocationcode")) & ","
                    Str &= AddParam("JobNo", "" & GridView.GetFocusedRowCellValue("JobNo")) & ","
                    Str &= AddParam("Arcode", "" & GridView.GetFocusedRowCellValue("Arcode")) & ","
                    Str &= AddParam("Arname", "" & GridView.GetFocusedRowCellValue("Arname")) & ","
                    Str &= AddParam("Artel", "" & GridView.GetFocusedRowCellValue("Artel")) & ","
                    Str &= AddParam("Arfax", "" & GridView.GetFocusedRowCellValue("Arfax")) & ","
                    Str &= AddParam("Armobile", "" & GridView.GetFocusedRowCellValue("Armobile")) & ","
                    Str &= AddParam("Aremail", "" & GridView.GetFocusedRowCellValue("Aremail")) & ","
                    Str &= AddParam("Pdcode", "" & GridView.GetFocusedRowCellValue("Pdcode")) & ","
                    Str &= AddParam("Brandcode", "" & GridView.GetFocusedRowCellValue("Brandcode")) & ","
                    Str &= AddParam("Pdclass", "" & GridView.GetFocusedRowCellValue("Pdclass")) & ","
                    Str &= AddParam("Machineno", "" & GridView.GetFocusedRowCellValue("Machineno")) & ","
                    Str &= AddParam("Currstatus", "" & GridView.GetFocusedRowCellValue("Currstatus")) & ","
                    Str &= AddParam("Callresult", "" & GridView.GetFocusedRowCellValue("Callresult")) & ")"

                    With myCmd
                        .CommandType = CommandType.Text : .CommandText = Str : .Connection = myConn
                        .Transaction = myTr : .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next i
            ' Commit happens only after every row is written. An exception in any step skips it
            ' and rolls everything back.
            myTr.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is wrapped in its own Try because the failure may have happened before
            ' the transaction was started.
            Try : myTr.Rollback() : Catch : End Try
        Finally
            Cursor.Current = Cursors.Default
            ' The form title returns to "Add" mode whether the save succeeded, failed or stopped
            ' early.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

End Class
