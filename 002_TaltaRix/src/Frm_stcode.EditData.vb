' Saves edits to an existing stock code inside one database transaction, using OleDb, SQL Server
' or MySQL classes depending on myDatabasetype. The main row is updated from the form's boxes and
' combos, and the picture is written in a separate provider-specific statement. The count,
' location and serial child tables are replaced by deleting the code's rows and reinserting the
' grid rows. When serial tracking is on, in-stock serial counts are pushed back into location
' quantities and the main quantity. Values go through SqlParam and SqlTextParam, which append
' parameters to the shared myCmd, so each statement clears that collection before its text is
' built.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form


#Region "EditData"
    ''' <summary>
    ''' These guards run before the Try, so exiting here skips the Finally and leaves the form title
    ''' and connection untouched. The edit is refused with no message when mCanedit is "N". A blank
    ''' code or count shows a warning. The user must also answer Yes to the confirmation.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then
            Exit Sub
        ElseIf Me.TxtStcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf Me.TxtStcount.Text.Length = 0 Then
            MessageBox.Show(mCheckCountMain, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Picks the provider classes from myDatabasetype: 0 is OleDb, 1 is SqlClient and 2 is
        ' MySQL. myDbType receives the default value of that provider's type enum, and the picture
        ' parameters later read their type members through it. Any other value leaves myConn and
        ' myCmd as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                Dim oleType As OleDb.OleDbType = Nothing
                myDbType = oleType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                Dim sqlType As SqlDbType = Nothing
                myDbType = sqlType
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
                Dim mySqlType As MySql.Data.MySqlClient.MySqlDbType = Nothing
                myDbType = mySqlType
        End Select

        Dim binary As Byte() = Nothing
        Dim mySQLStr As String = ""
        Try
            With myConn
                ' An open connection is closed first because ADO.NET connections only accept a new
                ' ConnectionString while closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every statement below is bound to this transaction, so the main row, picture, child
            ' tables and log entry commit or roll back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '***************************Begin*************************************
            myCmd.Parameters.Clear()
            ' Confirms that the code still exists before anything is changed. Because the
            ' parameters were cleared just before, the code value becomes this statement's first
            ' parameter.
            mySQLStr = "Select * From Stcodemain  " & _
             "Where Stcode=" & SqlTextParam(Me.TxtStcode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLStr
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()

            ' HasRows reports whether the lookup returned any row. On a missing code the reader
            ' and connection are closed and the sub exits without committing. This exit is inside
            ' the Try, so the Finally still resets the title to Add mode.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If

            ' The reader has to be closed before the same connection can run another command.
            mySqldr.Close()


            '****Edit  File 
            If Trim(mPathfile).Length > 0 Then
                ' New picture bytes are read only when a path has been chosen. Otherwise binary
                ' stays Nothing and the picture step uses the other branches.
                binary = System.IO.File.ReadAllBytes(mPathfile)
            End If
            '*****End Edit File

            myCmd.Parameters.Clear()
            ' Each SqlParam or SqlTextParam call appends one parameter and returns its marker. The
            ' concatenation runs left to right, so markers and parameters stay in the same order,
            ' which OleDb needs because every one of its markers is "?". Example: after the Clear
            ' the 23 SET values become @p0 to @p22 and the Where code becomes @p23.
            mySQLStr = "Update Stcodemain Set "
            mySQLStr &= "Stbarcode=" & SqlTextParam(Me.TxtStbarcode.Text) & ","
            mySQLStr &= "Stdes=" & SqlTextParam(Me.TxtStdes.Text) & ","
            mySQLStr &= "Stname=" & SqlTextParam(Me.TxtStname.Text) & ","
            mySQLStr &= "Stgroupcode=" & SqlTextParam(GetStgroupcode()) & ","
            mySQLStr &= "Pdcode=" & SqlTextParam(GetPdcode()) & ","
            mySQLStr &= "Minquan=" & SqlParam(Me.TxtMinquan.Value) & ","
            mySQLStr &= "Maxquan=" & SqlParam(Me.TxtMaxquan.Value) & ","
            ' Mid(...,1,1) stores only the first character of the combo text as the code. The same
            ' rule applies to the other combo columns.
            mySQLStr &= "Cuttype=" & SqlTextParam(Mid(ComboCuttype.Text, 1, 1)) & ","
            mySQLStr &= "Costtype=" & SqlTextParam(Mid(ComboCosttype.Text, 1, 1)) & ","
            mySQLStr &= "Stdcost=" & SqlParam(Me.TxtStdcost.Value) & ","
            ' The Stquan written here from the text box is replaced further down by the in-stock
            ' serial count when serial tracking produces any.
            mySQLStr &= "Stquan=" & SqlParam(Me.TxtStquan.Value) & ","
            mySQLStr &= "Stcount=" & SqlTextParam(Me.TxtStcount.Text) & ","
            mySQLStr &= "Locationmain=" & SqlTextParam(GetLocationmain()) & ","
            mySQLStr &= "Streducetype=" & SqlTextParam(Mid(ComboStreducetype.Text, 1, 1)) & ","
            mySQLStr &= "Streduce=" & SqlParam(Me.TxtStreduce.Value) & ","
            mySQLStr &= "Brandcode=" & SqlTextParam(GetBrandcode()) & ","
            mySQLStr &= "Stcolor=" & SqlTextParam(Me.TxtStcolor.Text) & ","
            mySQLStr &= "Stclass=" & SqlTextParam(Me.TxtStclass.Text) & ","
            mySQLStr &= "Stmodel=" & SqlTextParam(Me.TxtStmodel.Text) & ","
            mySQLStr &= "Stsize=" & SqlTextParam(Me.TxtStsize.Text) & ","
            mySQLStr &= "SNtype=" & SqlTextParam(Mid(ComboSNtype.Text, 1, 1)) & ","
            mySQLStr &= "Stcomments=" & SqlTextParam(Me.TxtStcomments.Text) & ","
            mySQLStr &= "Sttype=" & SqlTextParam(Mid(ComboSttype.Text, 1, 1)) & " "
            mySQLStr &= "Where Stcode=" & SqlTextParam(Me.TxtStcode.Text)
        
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The picture is written in its own statement with named parameters for each provider,
            ' because each provider uses a different binary type: Binary, Image or LongBlob.
            myCmd.Parameters.Clear()
            Select Case myDatabasetype
                ' OleDb binds by position, so the parameters are added picture first and code
                ' second, in the same order their names appear in the statement text.
                Case 0
                    mySQLStr = "Update Stcodemain Set "
                    mySQLStr &= "Stpicture=Stpictures "
                    mySQLStr &= "Where Stcode=Stcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        ' The picture value is the new file bytes when a path is set. It is NULL
                        ' when the picture box is empty, which clears the stored picture.
                        ' Otherwise it is the bytes held in mBitConvert.
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("Stpictures", myDbType.Binary, binary.Length).Value = binary
                        Else
                            If Stpicture.Image Is Nothing Then
                                .Parameters.Add("Stpictures", myDbType.Binary).Value = DBNull.Value
                            Else
                                .Parameters.Add("Stpictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        ' The code is bound as a VarChar of size 30.
                        .Parameters.Add("Stcodes", myDbType.VarChar, 30).Value = Me.TxtStcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
                Case 1
                    mySQLStr = "Update Stcodemain Set "
                    mySQLStr &= "Stpicture=@Stpictures "
                    mySQLStr &= "Where Stcode=@Stcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        ' The SQL Server branch follows the same three-way choice, using the Image
                        ' type.
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Stpictures", myDbType.Image, binary.Length).Value = binary
                        Else
                            If Stpicture.Image Is Nothing Then
                                .Parameters.Add("@Stpictures", myDbType.Image).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Stpictures", myDbType.Image, mBitConvert.Length).Value = mBitConvert
                            End If

                        End If
                        .Parameters.Add("@Stcodes", myDbType.VarChar, 30).Value = Me.TxtStcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With
                Case 2
                    mySQLStr = "Update Stcodemain Set "
                    mySQLStr &= "Stpicture=@Stpictures "
                    mySQLStr &= "Where Stcode=@Stcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        ' The MySQL branch follows the same three-way choice, using the LongBlob
                        ' type.
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Stpictures", myDbType.LongBlob, binary.Length).Value = binary
                        Else
                            If Stpicture.Image Is Nothing Then
                                .Parameters.Add("@Stpictures", myDbType.LongBlob).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Stpictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If


                        .Parameters.Add("@Stcodes", myDbType.VarChar, 30).Value = Me.TxtStcode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Dispose()
                    End With

            End Select


            '***********************************************


            myCmd.Parameters.Clear()
            ' Count rows are replaced as a whole. All rows for the code are deleted and then each
            ' qualifying grid row is reinserted, so a row removed from the grid also disappears
            ' from the table.
            mySQLStr = "Delete From Stcodecount "
            mySQLStr &= "Where Stcode=" & SqlTextParam(Me.TxtStcode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The grid is walked by moving the focused row forward from the first row and reading
            ' the focused cells, so k only limits the number of steps. A row with an empty
            ' Usecount is skipped, but MoveNext still runs for it.
            GridView.MoveFirst()
            For k As Integer = 0 To GridView.RowCount - 1
                If Convert.ToString(GridView.GetFocusedRowCellValue("Usecount")).Length > 0 Then

                    myCmd.Parameters.Clear()
                    mySQLStr = "Insert Into Stcodecount(Stcode,Stitem,Usecount,Stcut,PriceA,PriceB,PriceC,PriceD,PriceE)"
                    mySQLStr &= " Values (" & SqlTextParam(Me.TxtStcode.Text) & ","
                    mySQLStr &= SqlTextParam(GridView.GetFocusedRowCellValue("Stitem")) & ","
                    ' Item 1 takes its Usecount from TxtStcount, and its Stcut is the literal 1
                    ' whatever the grid holds. Example: with TxtStcount "Piece", the Stitem 1 row
                    ' saves "Piece" and 1, while a Stitem 2 row saves its own Usecount and Stcut.
                    ' A non-numeric Stitem makes CInt throw, which rolls back the whole edit.
                    If CInt(GridView.GetFocusedRowCellValue("Stitem")) = 1 Then
                        mySQLStr &= SqlTextParam(Me.TxtStcount.Text) & ","
                        mySQLStr &= "" & 1 & ","
                    Else
                        mySQLStr &= SqlTextParam(GridView.GetFocusedRowCellValue("Usecount")) & ","
                        mySQLStr &= SqlParam(GridView.GetFocusedRowCellValue("Stcut")) & ","
                    End If
                    mySQLStr &= SqlParam(GridView.GetFocusedRowCellValue("PriceA")) & ","
                    mySQLStr &= SqlParam(GridView.GetFocusedRowCellValue("PriceB")) & ","
                    mySQLStr &= SqlParam(GridView.GetFocusedRowCellValue("PriceC")) & ","
                    mySQLStr &= SqlParam(GridView.GetFocusedRowCellValue("PriceD")) & ","
                    mySQLStr &= SqlParam(GridView.GetFocusedRowCellValue("PriceE")) & ")"
              
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()

                    End With
                End If

                GridView.MoveNext()

            Next

            '******Location
            myCmd.Parameters.Clear()
            ' Locations use the same delete-and-reinsert pattern. Rows with a blank Locationcode
            ' are skipped.
            mySQLStr = "Delete From Stcodelocation "
            mySQLStr &= "Where Stcode=" & SqlTextParam(Me.TxtStcode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            GridViewLocation.MoveFirst()
            For k As Integer = 0 To GridViewLocation.RowCount - 1
                If Convert.ToString(GridViewLocation.GetFocusedRowCellValue("Locationcode")).Length > 0 Then

                    myCmd.Parameters.Clear()
                    mySQLStr = "Insert Into Stcodelocation(Stcode,Locationcode,StLayer,StBox,StChannel,Locationquan)"
                    mySQLStr &= " Values (" & SqlTextParam(Me.TxtStcode.Text) & ","

                    mySQLStr &= SqlTextParam(GridViewLocation.GetFocusedRowCellValue("Locationcode")) & ","
                    mySQLStr &= SqlTextParam(GridViewLocation.GetFocusedRowCellValue("StLayer")) & ","
                    mySQLStr &= SqlTextParam(GridViewLocation.GetFocusedRowCellValue("StBox")) & ","
                    mySQLStr &= SqlTextParam(GridViewLocation.GetFocusedRowCellValue("StChannel")) & ","
                    ' The Locationquan inserted from the grid can be overwritten below by the
                    ' count of in-stock serials for that slot.
                    mySQLStr &= SqlParam(GridViewLocation.GetFocusedRowCellValue("Locationquan")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If

                GridViewLocation.MoveNext()

            Next

            '****************End Update**************************
            '****************Begin Update Stcodesn ***************

            myCmd.Parameters.Clear()
            ' Serial rows are always deleted. If the first character of ComboSNtype is not "Y", no
            ' serials are reinserted, so the code is left with none.
            mySQLStr = "Delete From StcodeSN "
            mySQLStr &= "Where Stcode=" & SqlTextParam(Me.TxtStcode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLStr
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            If Mid(ComboSNtype.Text, 1, 1) = "Y" Then

                Dim i As Integer
                Dim mCountSN As Integer = 0
                GridViewSN.MoveFirst()
                For k As Integer = 0 To GridViewSN.RowCount - 1

                    ' Rows with a blank SN are skipped and add nothing to mCountSN.
                    If Convert.ToString(GridViewSN.GetFocusedRowCellValue("SN")).Length > 0 Then

                        myCmd.Parameters.Clear()
                        mySQLStr = "Insert Into StcodeSN(Stcode,Locationcode,SNLayer,SNBox,SNChannel,SN,SNstatus)"
                        mySQLStr &= " Values (" & SqlTextParam(Me.TxtStcode.Text) & ","

                        mySQLStr &= SqlTextParam(GridViewSN.GetFocusedRowCellValue("Locationcode")) & ","
                        mySQLStr &= SqlTextParam(GridViewSN.GetFocusedRowCellValue("SNLayer")) & ","
                        mySQLStr &= SqlTextParam(GridViewSN.GetFocusedRowCellValue("SNBox")) & ","
                        mySQLStr &= SqlTextParam(GridViewSN.GetFocusedRowCellValue("SNChannel")) & ","
                        mySQLStr &= SqlTextParam(GridViewSN.GetFocusedRowCellValue("SN")) & ","
                        mySQLStr &= SqlTextParam(GridViewSN.GetFocusedRowCellValue("SNstatus")) & ")"

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQLStr
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                        ' mCountSN counts only the serials just inserted with status "Y", which is
                        ' the in-stock total.
                        If GridViewSN.GetFocusedRowCellValue("SNstatus") = "Y" Then
                            mCountSN = mCountSN + 1
                        End If

                    End If

                    GridViewSN.MoveNext()

                Next

                ' When there are no in-stock serials, the location quantities and Stquan keep the
                ' values written earlier in this edit.
                If mCountSN > 0 Then
                    myCmd.Parameters.Clear()
                    ' Groups the status Y serials for this code by storage slot (location, layer,
                    ' box and channel) to count them per slot. The query runs in the same
                    ' transaction, so it sees the rows just inserted.
                    mySQLStr = "SELECT  Stcode, Locationcode, SNLayer, SNBox, SNChannel, COUNT(SNstatus) AS Countdata "
                    mySQLStr &= "FROM StcodeSN Where Stcode=" & SqlTextParam(Me.TxtStcode.Text) & " And SNstatus = 'Y' "
                    mySQLStr &= "GROUP BY Stcode, Locationcode, SNLayer, SNBox, SNChannel"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    ' The parallel arrays start with indexes 0 to 100. When i passes the upper
                    ' bound they are resized to i*2 with their contents kept. Example: at i = 101
                    ' they grow to 0 to 202.
                    Dim kStcode(100) As String
                    Dim kLocationcode(100) As String
                    Dim kSNLayer(100) As String
                    Dim kSNBox(100) As String
                    Dim kSNChannel(100) As String
                    Dim kCountdata(100) As Decimal
                    i = 0
                    Do While mySqldr.Read
                        If i > UBound(kStcode) Then
                            ReDim Preserve kStcode(i * 2)
                            ReDim Preserve kLocationcode(i * 2)
                            ReDim Preserve kSNLayer(i * 2)
                            ReDim Preserve kSNBox(i * 2)
                            ReDim Preserve kSNChannel(i * 2)
                            ReDim Preserve kCountdata(i * 2)
                        End If
                        kStcode(i) = mySqldr.Item("Stcode")
                        kLocationcode(i) = mySqldr.Item("Locationcode")
                        kSNLayer(i) = mySqldr.Item("SNLayer")
                        kSNBox(i) = mySqldr.Item("SNBox")
                        kSNChannel(i) = mySqldr.Item("SNChannel")
                        kCountdata(i) = CDec(mySqldr.Item("Countdata"))
                        i = i + 1
                    Loop
                    ' The reader is closed before the update loop reuses the connection.
                    mySqldr.Close()

                    ' Each slot count overwrites Locationquan only on a Stcodelocation row with
                    ' the same code, location, layer, box and channel. A slot with no such row
                    ' updates nothing, because no location row is created here.
                    Dim n As Integer = 0
                    For n = 0 To i - 1
                        myCmd.Parameters.Clear()
                        mySQLStr = "Update Stcodelocation Set "
                        mySQLStr &= "Stcode=" & SqlTextParam(Me.TxtStcode.Text) & ","
                        mySQLStr &= "Locationcode=" & SqlTextParam(kLocationcode(n)) & ","
                        mySQLStr &= "StLayer=" & SqlTextParam(kSNLayer(n)) & ","
                        mySQLStr &= "StBox=" & SqlTextParam(kSNBox(n)) & ","
                        mySQLStr &= "StChannel=" & SqlTextParam(kSNChannel(n)) & ","
                        mySQLStr &= "Locationquan=" & SqlParam(kCountdata(n)) & " "
                        mySQLStr &= "Where Stcode=" & SqlTextParam(Me.TxtStcode.Text) & " And Locationcode=" & SqlTextParam(kLocationcode(n)) & " "
                        mySQLStr &= " And StLayer=" & SqlTextParam(kSNLayer(n)) & " And StBox=" & SqlTextParam(kSNBox(n)) & " "
                        mySQLStr &= " And StChannel=" & SqlTextParam(kSNChannel(n)) & " "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySQLStr
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With

                    Next

                    myCmd.Parameters.Clear()
                    ' Stquan becomes the number of status Y serials just inserted, replacing the
                    ' text box value. Example: 5 serial rows with 3 marked Y give Stquan 3.
                    mySQLStr = "Update Stcodemain Set Stquan=" & SqlParam(mCountSN) & " "
                    mySQLStr &= " Where  Stcode=" & SqlTextParam(Me.TxtStcode.Text) & " "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQLStr
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With

                End If

            End If
            ' After the walks, focus is returned to the first row of each grid.
            GridView.MoveFirst()
            GridViewLocation.MoveFirst()
            GridViewSN.MoveFirst()

            myCmd.Parameters.Clear()

            ' The edit is logged with action "E" through the provider's logger, which receives the
            ' same connection, command and transaction as the edit.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, Me.TxtStcode.Text, "E", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, Me.TxtStcode.Text, "E", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, Me.TxtStcode.Text, "E", "", myConn, myCmd, myTr)
            End Select

            ' The commit is reached only after every statement has succeeded. ClearText runs only
            ' when myClearText is "Y".
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            ' Any exception, including a failed file read or CInt conversion, shows the error and
            ' rolls back the transaction. A failure of the rollback itself is ignored.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' The Finally runs after success, after failure and after the not-found exit. It
            ' resets the title to Add mode and closes the connection again.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    Private Function SqlParam(ByVal value As Object) As String
        Dim prm As IDbDataParameter = myCmd.CreateParameter()
        prm.ParameterName = "@p" & myCmd.Parameters.Count
        prm.Value = If(value Is Nothing, DBNull.Value, value)
        myCmd.Parameters.Add(prm)
        If myDatabasetype = 0 Then Return "?"
        Return prm.ParameterName
    End Function

    ''' <summary>
    ''' Nothing and DBNull become an empty-string parameter instead of NULL, and any other value is
    ''' converted with CStr. Text columns filled through this function therefore never receive NULL.
    ''' </summary>
    Private Function SqlTextParam(ByVal value As Object) As String
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return SqlParam("")
        Return SqlParam(CStr(value))
    End Function
#End Region

End Class
