' Saves edits to an existing tool code record inside one database transaction, using OleDb, SQL
' Server or MySQL classes chosen by myModule.myDatabasetype. EditData checks input and the user's
' confirmation, makes sure the code exists, and updates the Toolcodemain row and its picture. It
' then replaces the Toolcodecount, Toolcodelocation and ToolcodeSN rows with what the three grids
' hold. When serial tracking is on, per-location and total quantities are recounted from serial
' rows with status Y. SQL text is built with ParamMark and values are bound with AddParam, sharing
' the form-level connection, command, reader and transaction fields.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports Stimulsoft.Report
Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole edit as one unit: every write after the existence check joins myTr, and a
    ''' failure at any step rolls all of them back.
    ''' </summary>
    Private Sub EditData()
        ' A value of "N" in mCanedit blocks editing silently, with no message.
        If mCanedit = "N" Then Exit Sub
        ' The tool code is the key for every WHERE clause below, so an empty code would match
        ' nothing.
        If TxtToolcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If TxtToolcount.Text.Length = 0 Then
            MessageBox.Show(mCheckCountMain, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim i, count As Integer
        Dim mycount As Integer

        ' Case 0 is OleDb, 1 is SqlClient and 2 is MySQL. The same numbers choose the parameter
        ' markers in ParamMark, the picture column type and the log helper further down.
        Select Case myModule.myDatabasetype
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
        Dim mysql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' ReadCommitted keeps the later SELECT on ToolcodeSN seeing the serial rows this
            ' transaction has just inserted, while keeping other sessions' uncommitted rows out.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mysql = "Select * From Toolcodemain " & _
                         " Where Toolcode=" & ParamMark("Toolcode")

            With myCmd
                .Parameters.Clear()
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                AddParam("Toolcode", TxtToolcode.Text)

                mySqldr = .ExecuteReader
            End With

            ' HasRows reports whether the query matched any row, whatever Read returned. An
            ' unknown code stops the edit before anything is written.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                ' Exit Sub inside the Try still runs the Finally block, so the title reset and
                ' connection close happen on this path too.
                Exit Sub
            End If

            mySqldr.Close()
            Dim mFileBytes As Byte()

            ' The picture file is read only when a path is set; otherwise mFileBytes stays Nothing
            ' and the picture branches below fall back to the shown image.
            If Trim(mPathfile).Length > 0 Then
                mFileBytes = System.IO.File.ReadAllBytes(mPathfile)
            End If


            ' Rewrites every editable column in one statement. Its markers appear in the same
            ' order as the AddParam calls below, which OleDb needs because it matches "?" markers
            ' by position.
            mysql = "Update Toolcodemain Set "
            mysql &= "Tooldes=" & ParamMark("Tooldes") & ","
            mysql &= "Toolname=" & ParamMark("Toolname") & ","
            mysql &= "Cuttype=" & ParamMark("Cuttype") & ","
            mysql &= "Toolquan=" & ParamMark("Toolquan") & ","
            mysql &= "Toolcount=" & ParamMark("Toolcount") & ","
            mysql &= "Locationmain=" & ParamMark("Locationmain") & ","
            mysql &= "Brandcode=" & ParamMark("Brandcode") & ","
            mysql &= "Toolcolor=" & ParamMark("Toolcolor") & ","
            mysql &= "Toolmodel=" & ParamMark("Toolmodel") & ","
            mysql &= "Toolclass=" & ParamMark("Toolclass") & ","
            mysql &= "Toolsize=" & ParamMark("Toolsize") & ","
            mysql &= "Toolsntype=" & ParamMark("Toolsntype") & ","
            mysql &= "Toolcomments=" & ParamMark("Toolcomments") & " "
            mysql &= "Where Toolcode=" & ParamMark("Toolcode")

            With myCmd
                .Parameters.Clear()
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                AddParam("Tooldes", TxtTooldes.Text)
                AddParam("Toolname", TxtToolname.Text)
                ' Only the first character of the combo text is stored, for example "A" from
                ' "A..."; Mid returns an empty string when the combo is empty.
                AddParam("Cuttype", Mid(ComboCuttype.Text, 1, 1))
                AddParam("Toolquan", TxtToolquan.Value)
                AddParam("Toolcount", TxtToolcount.Text)
                ' Prefixing "" turns a Nothing result into an empty string, so the parameter never
                ' gets a null reference.
                AddParam("Locationmain", "" & GetLocationmain())
                AddParam("Brandcode", "" & GetBrandcode())
                AddParam("Toolcolor", TxtToolcolor.Text)
                AddParam("Toolmodel", TxtToolmodel.Text)
                AddParam("Toolclass", TxtToolclass.Text)
                AddParam("Toolsize", TxtToolsize.Text)
                AddParam("Toolsntype", Mid(ComboToolsntype.Text, 1, 1))
                AddParam("Toolcomments", TxtToolcomments.Text)
                AddParam("Toolcode", TxtToolcode.Text)


                .ExecuteNonQuery()
                .Parameters.Clear()


            End With
            ' The picture is written by a separate UPDATE because each provider needs its own
            ' binary type: Binary for OleDb, Image for SQL Server and LongBlob for MySQL. A new
            ' file wins, an empty picture box stores DBNull, and otherwise the bytes in
            ' mBitConvert are written.
            Select Case myModule.myDatabasetype
                Case 0
                    mysql = "Update Toolcodemain Set "
                    mysql &= "Toolpicture=Toolpictures "
                    mysql &= "Where Toolcode=Toolcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            ' For OleDb the names in the SQL text are matched by order, so
                            ' Toolpictures must be added before Toolcodes.
                            .Parameters.Add("Toolpictures", myDbType.Binary, mFileBytes.Length).Value = mFileBytes
                        Else
                            If ToolPicture.Image Is Nothing Then
                                .Parameters.Add("Toolpictures", myDbType.Binary).Value = DBNull.Value
                            Else
                                .Parameters.Add("Toolpictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                            End If

                        End If
                        .Parameters.Add("Toolcodes", myDbType.VarChar, 30).Value = TxtToolcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With

                Case 1
                    mysql = "Update Toolcodemain Set "
                    mysql &= "Toolpicture=@Toolpictures "
                    mysql &= "Where Toolcode=@Toolcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Toolpictures", myDbType.Image, mFileBytes.Length).Value = mFileBytes
                        Else
                            If ToolPicture.Image Is Nothing Then
                                .Parameters.Add("@Toolpictures", myDbType.Image).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Toolpictures", myDbType.Image, mBitConvert.Length).Value = mBitConvert
                            End If

                        End If
                        .Parameters.Add("@Toolcodes", myDbType.VarChar, 30).Value = TxtToolcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With

                Case 2
                    mysql = "Update Toolcodemain Set "
                    mysql &= "Toolpicture=@Toolpictures "
                    mysql &= "Where Toolcode=@Toolcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Toolpictures", myDbType.LongBlob, mFileBytes.Length).Value = mFileBytes
                        Else
                            If ToolPicture.Image Is Nothing Then
                                .Parameters.Add("@Toolpictures", myDbType.LongBlob).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Toolpictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                            End If

                        End If
                        .Parameters.Add("@Toolcodes", myDbType.VarChar, 30).Value = TxtToolcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
            End Select


            ' Count rows are replaced, not merged: all old rows for this code are deleted and the
            ' grid rows are inserted again inside the same transaction.
            mysql = "Delete From Toolcodecount "
            mysql &= "Where Toolcode=" & ParamMark("Toolcode")
            With myCmd
                .Parameters.Clear()
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                AddParam("Toolcode", TxtToolcode.Text)
                .ExecuteNonQuery()
            End With

            ' Rows are walked by moving the focused row, since GetFocusedRowCellValue reads only
            ' the focused row. Each pass must end with MoveNext or the same row would be read
            ' again.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                ' "" & value turns a Nothing or DBNull cell into an empty string, so rows with no
                ' Usecount are skipped.
                If CStr("" & GridView.GetFocusedRowCellValue("Usecount")).Length > 0 Then
                    mysql = "Insert Into Toolcodecount(Toolcode,Toolitem,Usecount,Toolcut,Cost)"
                    mysql &= " Values (" & ParamMark("Toolcode") & ","
                    mysql &= ParamMark("Toolitem") & ","
                    mysql &= ParamMark("Usecount") & ","
                    mysql &= ParamMark("Toolcut") & ","
                    mysql &= ParamMark("Cost") & ")"

                    With myCmd
                        .Parameters.Clear()
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        .Transaction = myTr
                        AddParam("Toolcode", TxtToolcode.Text)
                        AddParam("Toolitem", CStr("" & GridView.GetFocusedRowCellValue("Toolitem")))
                        ' The row whose Toolitem is 1 takes its Usecount from the main Toolcount
                        ' box and a fixed Toolcut of 1, whatever the grid shows. For example, with
                        ' Toolcount "500" that row is stored as Usecount 500 and Toolcut 1.
                        If CInt(GridView.GetFocusedRowCellValue("Toolitem")) = 1 Then
                            AddParam("Usecount", TxtToolcount.Text)
                            AddParam("Toolcut", 1)
                        Else
                            AddParam("Usecount", CStr("" & GridView.GetFocusedRowCellValue("Usecount")))
                            AddParam("Toolcut", GridView.GetFocusedRowCellValue("Toolcut"))
                        End If
                        AddParam("Cost", GridView.GetFocusedRowCellValue("Cost"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next i

            ' Location rows follow the same delete-and-reinsert pattern; rows with an empty
            ' Locationcode are not saved.
            mysql = "Delete From Toolcodelocation "
            mysql &= "Where Toolcode=" & ParamMark("Toolcode")
            With myCmd
                .Parameters.Clear()
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                AddParam("Toolcode", TxtToolcode.Text)
                .ExecuteNonQuery()
            End With

            GridViewLocation.MoveFirst()
            For i = 0 To GridViewLocation.RowCount - 1
                If CStr("" & GridViewLocation.GetFocusedRowCellValue("Locationcode")).Length > 0 Then
                    mysql = "Insert Into Toolcodelocation(Toolcode,Locationcode,Locationquan)"
                    mysql &= " Values (" & ParamMark("Toolcode") & ","
                    mysql &= ParamMark("Locationcode") & ","
                    mysql &= ParamMark("Locationquan") & ")"

                    With myCmd
                        .Parameters.Clear()
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        .Transaction = myTr
                        AddParam("Toolcode", TxtToolcode.Text)
                        AddParam("Locationcode", CStr("" & GridViewLocation.GetFocusedRowCellValue("Locationcode")))
                        AddParam("Locationquan", GridViewLocation.GetFocusedRowCellValue("Locationquan"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewLocation.MoveNext()
            Next i


            ' Serial rows are always deleted, even when serial tracking is now off, so turning
            ' tracking off clears the stored serials.
            mysql = "Delete From ToolcodeSN "
            mysql &= "Where Toolcode=" & ParamMark("Toolcode")
            With myCmd
                .Parameters.Clear()
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Transaction = myTr
                AddParam("Toolcode", TxtToolcode.Text)
                .ExecuteNonQuery()
            End With


            ' Serials are saved only when the first character of the serial type combo is "Y".
            ' count tallies the saved rows whose SNstatus is "Y".
            If Mid(ComboToolsntype.Text, 1, 1) = "Y" Then
                count = 0
                GridViewSN.MoveFirst()
                For i = 0 To GridViewSN.RowCount - 1
                    If CStr("" & GridViewSN.GetFocusedRowCellValue("SN")).Length > 0 Then

                        mysql = "Insert Into ToolcodeSN(Toolcode,Locationcode,SN,SNstatus)"
                        mysql &= " Values (" & ParamMark("Toolcode") & ","
                        mysql &= ParamMark("Locationcode") & ","
                        mysql &= ParamMark("SN") & ","
                        mysql &= ParamMark("SNstatus") & ")"

                        With myCmd
                            .Parameters.Clear()
                            .CommandType = CommandType.Text
                            .CommandText = mysql
                            .Connection = myConn
                            .Transaction = myTr
                            AddParam("Toolcode", TxtToolcode.Text)
                            AddParam("Locationcode", CStr("" & GridViewSN.GetFocusedRowCellValue("Locationcode")))
                            AddParam("SN", CStr("" & GridViewSN.GetFocusedRowCellValue("SN")))
                            AddParam("SNstatus", CStr("" & GridViewSN.GetFocusedRowCellValue("SNstatus")))
                            .ExecuteNonQuery()
                        End With
                        ' Rows with an empty SN are not counted, because this check sits inside
                        ' the SN length test.
                        If GridViewSN.GetFocusedRowCellValue("SNstatus") = "Y" Then
                            count = count + 1
                        End If
                    End If
                    GridViewSN.MoveNext()
                Next i

                ' When at least one serial has status "Y", quantities are taken from the serial
                ' rows rather than the grids. For example, serials L1/Y, L1/Y, L2/N and L2/Y give
                ' count 3 and groups L1=2 and L2=1, so Locationquan becomes 2 and 1 and Toolquan
                ' becomes 3. With count 0, the quantities typed in the grids and in Toolquan
                ' remain.
                If count > 0 Then
                    mysql = "SELECT  Toolcode, Locationcode, COUNT(SNstatus) AS Countdata "
                    mysql &= "FROM ToolcodeSN Where Toolcode=" & ParamMark("Toolcode") & " And SNstatus = 'Y' "
                    mysql &= "GROUP BY Toolcode, Locationcode"

                    With myCmd
                        .Parameters.Clear()
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        .Transaction = myTr
                        AddParam("Toolcode", TxtToolcode.Text)

                        mySqldr = .ExecuteReader
                    End With

                    ' The arrays take indexes 0 to 100, so they hold up to 101 grouped location
                    ' rows. The reader is drained into them first because the same command and
                    ' connection are needed for the updates.
                    Dim mToolcode(100) As String
                    Dim mLocation(100) As String
                    Dim mCountdata(100) As Decimal
                    mycount = 0
                    i = 0
                    Do While mySqldr.Read()
                        mToolcode(i) = mySqldr.Item("Toolcode")
                        mLocation(i) = mySqldr.Item("Locationcode")
                        mCountdata(i) = mySqldr.Item("Countdata")
                        i = i + 1
                    Loop
                    mySqldr.Close()

                    ' i now holds the number of groups read. The UPDATE changes only location rows
                    ' already inserted above, so a location that appears only in the serial grid
                    ' gets no location row.
                    For mycount = 0 To i - 1
                        mysql = " Update Toolcodelocation Set  "
                        mysql = mysql & "Toolcode=" & ParamMark("Toolcode") & ","
                        mysql = mysql & "Locationcode=" & ParamMark("Locationcode") & ","
                        mysql = mysql & "Locationquan=" & ParamMark("Locationquan") & " "

                        ' Separate WhereToolcode and WhereLocationcode parameters are needed
                        ' because each marker needs its own value when OleDb binds by position.
                        mysql = mysql & " Where Toolcode=" & ParamMark("WhereToolcode") & " And Locationcode=" & ParamMark("WhereLocationcode") & " "

                        With myCmd
                            .Parameters.Clear()
                            .CommandType = CommandType.Text
                            .CommandText = mysql
                            .Connection = myConn
                            .Transaction = myTr
                            AddParam("Toolcode", TxtToolcode.Text)
                            AddParam("Locationcode", "" & mLocation(mycount))
                            AddParam("Locationquan", mCountdata(mycount))
                            AddParam("WhereToolcode", TxtToolcode.Text)
                            AddParam("WhereLocationcode", "" & mLocation(mycount))
                            .ExecuteNonQuery()
                        End With


                    Next mycount
                    ' Overwrites the Toolquan saved earlier from TxtToolquan with the number of
                    ' serials whose status is "Y".
                    mysql = "Update Toolcodemain Set Toolquan=" & ParamMark("Toolquan") & " "
                    mysql = mysql & " Where  Toolcode=" & ParamMark("Toolcode") & " "
                    With myCmd
                        .Parameters.Clear()
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        .Transaction = myTr
                        AddParam("Toolquan", count)
                        AddParam("Toolcode", TxtToolcode.Text)
                        .ExecuteNonQuery()
                    End With
                End If

            End If
            ' Puts focus back on the first row of each grid after the walks above moved it.
            GridView.MoveFirst()
            GridViewLocation.MoveFirst()
            GridViewSN.MoveFirst()
            ' Clears leftover parameters before the shared command is handed to the log helper.
            myCmd.Parameters.Clear()

            ' The log entry, with action "E", gets the open connection, command and transaction,
            ' and is written before the commit.
            Select Case myModule.myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtToolcode.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtToolcode.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtToolcode.Text, "E", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            myConn.Close()
            ' The form's fields are cleared after a successful save only when myClearText is "Y".
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback has its own empty Catch, so a failed rollback does not hide the first
            ' error already shown to the user.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on success, on failure and on the early not-found exit, putting the title back
            ' in "Add" mode. Calling Close on a connection that is already closed does not throw.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    Private Function ParamMark(ByVal name As String) As String
        If myModule.myDatabasetype = 0 Then Return "?"
        Return "@" & name
    End Function

    ''' <summary>
    ''' Always names the parameter "@" plus name, which matches the SQL Server and MySQL markers.
    ''' For OleDb the name is ignored and only the order of calls counts.
    ''' </summary>
    Private Sub AddParam(ByVal name As String, ByVal value As Object)
        myCmd.Parameters.AddWithValue("@" & name, value)
    End Sub
End Class
