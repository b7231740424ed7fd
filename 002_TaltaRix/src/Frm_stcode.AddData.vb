' Saves a new stock code entered on this form, together with its unit-count rows, storage
' locations, serial numbers, picture and a log entry. Everything is written in one ReadCommitted
' transaction on a connection for OleDb, SQL Server or MySQL, chosen by myDatabasetype. AddData
' checks the inputs and asks for confirmation. It then optionally generates the code from the
' Docno counter and inserts the main row. The grid rows follow, and the picture is saved with
' provider-specific SQL. SetParameters is called before most commands: it rebuilds the positional
' @p0..@pN parameters on the shared myCmd, so each statement must be bound just before it runs.
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Drawing
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when adding is allowed, both required text boxes are filled, the count grid check
    ''' passes and the user confirms; any other case returns without touching the database.
    ''' </summary>
    Private Sub AddData()

        ' A value of "N" in mCanadd ends the routine silently, with no message.
        If mCanadd = "N" Then
            Exit Sub
        End If
        ' The code check comes first, so an empty code is reported even when the count is empty
        ' too.
        If TxtStcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf TxtStcount.Text.Length = 0 Then
            MessageBox.Show(mCheckCountMain, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim mChk As Boolean = False
            ' The Boolean result of this lookup decides whether the save continues; False shows
            ' mCheckCount and stops before any database work.
            mChk = GridView.LocateByDisplayText(0, Usecount, "")
            ' The lookup may move the grid focus, so focus is reset to the first row.
            GridView.MoveFirst()

            If mChk = False Then
                MessageBox.Show(mCheckCount, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Answering No leaves without opening a connection.
                If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

                ' Fresh provider objects are built for 0 = OleDb, 1 = SqlClient and 2 = MySQL; the
                ' same selector later picks the picture SQL and the log routine, so all three
                ' choices must stay in step.
                Select Case myDatabasetype
                    Case 0
                        myConn = New OleDb.OleDbConnection
                        myCmd = New OleDb.OleDbCommand
                        myDbType = New OleDb.OleDbType
                    Case 1
                        myConn = New SqlClient.SqlConnection
                        myCmd = New SqlClient.SqlCommand
                        myDbType = New SqlDbType
                    Case 2
                        myConn = New MySql.Data.MySqlClient.MySqlConnection
                        myCmd = New MySql.Data.MySqlClient.MySqlCommand
                        myDbType = New MySql.Data.MySqlClient.MySqlDbType
                End Select

                Dim strSQL As String = ""
                Try

                    ' ADO.NET does not allow ConnectionString to be changed while the connection
                    ' is open.
                    If myConn.State = ConnectionState.Open Then
                        myConn.Close()
                    End If
                    myConn.ConnectionString = myStrConn
                    myConn.Open()

                    ' Each later command sets .Transaction = myTr, because SqlClient rejects
                    ' commands on a connection with a pending local transaction unless they are
                    ' enlisted in it.
                    myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

                    ' The duplicate check runs on the code as typed; a generated code is checked again
                    ' after auto-numbering.
                    strSQL = "Select * From Stcodemain  Where Stcode=@p0"
                    SetParameters(TxtStcode.Text)
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSQL
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    ' HasRows is true whenever the query returned any row, so an existing row with
                    ' the same Stcode blocks the save.
                    mySqldr.Read()

                    If mySqldr.HasRows = True Then
                        MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        mySqldr.Close()
                        ' Exit Sub inside the Try still runs the Finally block, which closes the
                        ' connection again.
                        myConn.Close()
                        Exit Sub
                    End If
                    mySqldr.Close()

                    Dim mPicture() As Byte
                    ' When a file was picked, its bytes are read now; otherwise mPicture stays
                    ' unassigned and the picture step uses the image in the picture box or DBNull
                    ' instead.
                    If Trim(mPathfile).Length > 0 Then
                        mPicture = IO.File.ReadAllBytes(mPathfile)
                    End If

                    '//Check Docno
                    If myRunDoc = "Y" Then
                        ' Auto-numbering happens only when both myRunDoc and mChkrundoc are "Y";
                        ' otherwise the typed code is saved as it is.
                        If mChkrundoc = "Y" Then
                            strSQL = "Select * From Docno"
                            SetParameters()
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                ' The text box is overwritten, so every later insert uses the
                                ' generated code: a prefix "ST" with Stcoderun 41 gives "ST" &
                                ' RunDigit(42).
                                TxtStcode.Text = mySqldr.Item("Stcoderef") & RunDigit(mySqldr.Item("Stcoderun") + 1)
                                ' The counter value must be taken before the reader is closed, and
                                ' the reader must be closed before the Update can run on the same
                                ' connection.
                                Dim mNo As Integer = mySqldr.Item("Stcoderun")
                                mNo = mNo + 1
                                mySqldr.Close()
                                ' The statement has no Where clause, so every Docno row gets the
                                ' incremented value, e.g. 41 becomes 42; it runs inside the
                                ' transaction, so any rollback undoes it.
                                strSQL = "Update Docno Set Stcoderun=" & mNo & ""

                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = strSQL
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                                strSQL = "Select * From Stcodemain  Where Stcode=@p0"
                                SetParameters(TxtStcode.Text)
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = strSQL
                                    .Connection = myConn
                                    .Transaction = myTr
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                ' A generated code that already exists rolls back the counter
                                ' increment, so the same number is produced again next time.
                                If mySqldr.HasRows = True Then
                                    MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    mySqldr.Close()
                                    myTr.Rollback()
                                    Exit Sub
                                End If
                            End If
                            ' Closes whichever reader is still open: the duplicate-check reader,
                            ' or the Docno reader when Docno had no row.
                            mySqldr.Close()
                        End If
                    End If


                    ' The argument order of SetParameters must match this column list one to one,
                    ' @p0 = Stcode through @p23 = Sttype.
                    strSQL = "Insert Into Stcodemain(Stcode,Stbarcode,Stdes,Stname,Stgroupcode,Pdcode,Minquan,Maxquan,Cuttype,Costtype,"
                    strSQL = strSQL & "Stdcost,Stquan,Stcount,Locationmain,Streducetype,Streduce,Brandcode,"
                    strSQL = strSQL & "Stcolor,Stclass,Stmodel,Stsize,SNtype,Stcomments,Sttype ) "
                    strSQL = strSQL & " Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,"
                    strSQL = strSQL & "@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19,@p20,@p21,@p22,@p23)"
                    ' For the combo boxes, Mid(…, 1, 1) stores only the first character of the
                    ' shown text.
                    SetParameters(TxtStcode.Text, TxtStbarcode.Text, TxtStdes.Text, TxtStname.Text, _
                        GetStgroupcode(), GetPdcode(), TxtMinquan.Value, TxtMaxquan.Value, _
                        Mid(ComboCuttype.Text, 1, 1), Mid(ComboCosttype.Text, 1, 1), TxtStdcost.Value, TxtStquan.Value, _
                        TxtStcount.Text, GetLocationmain(), Mid(ComboStreducetype.Text, 1, 1), TxtStreduce.Value, _
                        GetBrandcode(), TxtStcolor.Text, TxtStclass.Text, TxtStmodel.Text, _
                        TxtStsize.Text, Mid(ComboSNtype.Text, 1, 1), TxtStcomments.Text, Mid(ComboSttype.Text, 1, 1))
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSQL
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                    '-----------------------------
                    ' Save Stcodemain picture
                    '------------------------------
                    SetParameters()
                    ' The picture is written by a separate Update with named parameters;
                    ' SetParameters() above clears the @p parameters left from the insert.
                    Select Case myDatabasetype
                        Case 0 '//OleDb
                            strSQL = "Update Stcodemain Set "
                            strSQL = strSQL & "Stpicture=Stpictures "
                            strSQL = strSQL & "Where Stcode=Stcodes "

                            ' OleDb binds parameters by position, not by name, so the picture
                            ' parameter must be added before the code parameter to match their
                            ' order in the SQL.
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                ' Parameter 
                                If mPathfile.Length > 0 Then
                                    ' The picture source is chosen in priority order: the bytes of
                                    ' the newly picked file, else DBNull when the picture box is
                                    ' empty, else the bytes already held in mBitConvert.
                                    .Parameters.Add("Stpictures", myDbType.Binary, mPicture.Length).Value = mPicture
                                Else
                                    If Stpicture.Image Is Nothing Then
                                        .Parameters.Add("Stpictures", myDbType.Binary).Value = DBNull.Value
                                    Else
                                        .Parameters.Add("Stpictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                                    End If
                                End If

                                ' The code value is sent with a declared size of 30.
                                .Parameters.Add("Stcodes", myDbType.VarChar, 30).Value = TxtStcode.Text

                                .Transaction = myTr
                                .ExecuteNonQuery()
                                .Dispose()
                            End With
                        Case 1 '//SqlClient
                            strSQL = "Update Stcodemain Set "
                            strSQL = strSQL & "Stpicture=@Stpictures "
                            strSQL = strSQL & "Where Stcode=@Stcodes "

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                ' Parameter 
                                If mPathfile.Length > 0 Then
                                    ' SQL Server takes the picture as an Image-typed parameter;
                                    ' apart from the parameter names and types, this branch
                                    ' matches the OleDb one.
                                    .Parameters.Add("@Stpictures", myDbType.Image, mPicture.Length).Value = mPicture
                                Else
                                    If Stpicture.Image Is Nothing Then
                                        .Parameters.Add("@Stpictures", myDbType.Image).Value = DBNull.Value
                                    Else
                                        .Parameters.Add("@Stpictures", myDbType.Image, mBitConvert.Length).Value = mBitConvert
                                    End If
                                End If

                                .Parameters.Add("@Stcodes", myDbType.VarChar, 30).Value = TxtStcode.Text

                                .Transaction = myTr
                                .ExecuteNonQuery()
                                .Dispose()
                            End With
                        Case 2 '//MySql
                            strSQL = "Update Stcodemain Set "
                            strSQL = strSQL & "Stpicture=@Stpictures "
                            strSQL = strSQL & "Where Stcode=@Stcodes "

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                ' Parameter 
                                If mPathfile.Length > 0 Then
                                    ' MySQL takes the picture as a LongBlob-typed parameter.
                                    .Parameters.Add("@Stpictures", myDbType.LongBlob, mPicture.Length).Value = mPicture
                                Else
                                    If Stpicture.Image Is Nothing Then
                                        .Parameters.Add("@Stpictures", myDbType.LongBlob).Value = DBNull.Value
                                    Else
                                        .Parameters.Add("@Stpictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                                    End If
                                End If

                                .Parameters.Add("@Stcodes", myDbType.VarChar, 30).Value = TxtStcode.Text

                                .Transaction = myTr
                                .ExecuteNonQuery()
                                .Dispose()
                            End With
                    End Select

                    '-----------------------------

                    GridView.MoveFirst()

                    ' The loop walks the grid by focus rather than by index, so it depends on the
                    ' MoveFirst above, and each pass must end with MoveNext.
                    For c As Integer = 0 To GridView.RowCount - 1
                        ' Convert.ToString turns both Nothing and DBNull into an empty string, so
                        ' any row with a blank or missing Usecount is skipped.
                        If Convert.ToString(GridView.GetFocusedRowCellValue("Usecount")).Length > 0 Then
                            strSQL = "Insert Into Stcodecount(Stcode,Stitem,Usecount,Stcut,PriceA,PriceB,PriceC,PriceD,PriceE)"
                            strSQL = strSQL & " Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8)"
                            ' For the Stitem 1 row, the grid's Usecount and Stcut are not used:
                            ' Usecount comes from TxtStcount and Stcut is fixed at 1.
                            If CInt(GridView.GetFocusedRowCellValue("Stitem")) = 1 Then
                                SetParameters(TxtStcode.Text, GridView.GetFocusedRowCellValue("Stitem"), TxtStcount.Text, 1, _
                                    GridView.GetFocusedRowCellValue("PriceA"), GridView.GetFocusedRowCellValue("PriceB"), _
                                    GridView.GetFocusedRowCellValue("PriceC"), GridView.GetFocusedRowCellValue("PriceD"), _
                                    GridView.GetFocusedRowCellValue("PriceE"))
                            Else
                                SetParameters(TxtStcode.Text, GridView.GetFocusedRowCellValue("Stitem"), _
                                    GridView.GetFocusedRowCellValue("Usecount"), GridView.GetFocusedRowCellValue("Stcut"), _
                                    GridView.GetFocusedRowCellValue("PriceA"), GridView.GetFocusedRowCellValue("PriceB"), _
                                    GridView.GetFocusedRowCellValue("PriceC"), GridView.GetFocusedRowCellValue("PriceD"), _
                                    GridView.GetFocusedRowCellValue("PriceE"))
                            End If
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                        GridView.MoveNext()
                    Next

                    ' Focus is returned to the first row so that the grid does not stay on its
                    ' last row after the save.
                    GridView.MoveFirst()

                    GridViewLocation.MoveFirst()

                    ' Only rows with a non-empty Locationcode are inserted; this uses the same
                    ' focus-walking pattern as the count grid.
                    For c As Integer = 0 To GridViewLocation.RowCount - 1
                        If Convert.ToString(GridViewLocation.GetFocusedRowCellValue("Locationcode")).Length > 0 Then
                            strSQL = "Insert Into Stcodelocation(Stcode,Locationcode,StLayer,StBox,StChannel,Locationquan)"
                            strSQL = strSQL & " Values (@p0,@p1,@p2,@p3,@p4,@p5)"
                            SetParameters(TxtStcode.Text, GridViewLocation.GetFocusedRowCellValue("Locationcode"), _
                                GridViewLocation.GetFocusedRowCellValue("StLayer"), GridViewLocation.GetFocusedRowCellValue("StBox"), _
                                GridViewLocation.GetFocusedRowCellValue("StChannel"), GridViewLocation.GetFocusedRowCellValue("Locationquan"))
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                        GridViewLocation.MoveNext()
                    Next
                    GridViewLocation.MoveFirst()

                    '---------------------------------------------
                    If Mid(ComboSNtype.Text, 1, 1) = "Y" Then
                        ' GridViewSN
                        Dim mCountSN As Integer = 0
                        ' Serial-number rows are saved only when the first character of
                        ' ComboSNtype is "Y".
                        GridViewSN.MoveFirst()
                        For c As Integer = 0 To GridViewSN.RowCount - 1
                            ' Rows with an empty SN are skipped, and mCountSN counts only inserted
                            ' rows whose SNstatus is "Y".
                            If Convert.ToString(GridViewSN.GetFocusedRowCellValue("SN")).Length > 0 Then

                                strSQL = "Insert Into StcodeSN(Stcode,Locationcode,SNLayer,SNBox,SNChannel,SN,SNstatus)"
                                strSQL = strSQL & " Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6)"
                                SetParameters(TxtStcode.Text, GridViewSN.GetFocusedRowCellValue("Locationcode"), _
                                    GridViewSN.GetFocusedRowCellValue("SNLayer"), GridViewSN.GetFocusedRowCellValue("SNBox"), _
                                    GridViewSN.GetFocusedRowCellValue("SNChannel"), GridViewSN.GetFocusedRowCellValue("SN"), _
                                    GridViewSN.GetFocusedRowCellValue("SNstatus"))

                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = strSQL
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With
                                ' Count active serial numbers

                                If GridViewSN.GetFocusedRowCellValue("SNstatus") = "Y" Then
                                    mCountSN = mCountSN + 1
                                End If

                            End If
                            GridViewSN.MoveNext()
                        Next

                        '---------------------------------------------
                        If mCountSN > 0 Then
                            ' Groups this code's active serials by exact slot; for example, two
                            ' "Y" serials at one location, layer, box and channel plus one at
                            ' another slot give two groups with counts 2 and 1.
                            strSQL = "SELECT  Stcode, Locationcode, SNLayer, SNBox, SNChannel, COUNT(SNstatus) AS Countdata "
                            strSQL = strSQL & "FROM StcodeSN Where Stcode=@p0 And SNstatus = 'Y' "
                            strSQL = strSQL & "GROUP BY Stcode, Locationcode, SNLayer, SNBox, SNChannel"
                            SetParameters(TxtStcode.Text)

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr

                                mySqldr = .ExecuteReader
                            End With

                            ' Each array starts with 101 groups, indexes 0 to 100, and grows when
                            ' more location groups are read.
                            Dim m_Stcode() As String = New String(100) {}
                            Dim m_Locationcode() As String = New String(100) {}
                            Dim m_SNLayer() As String = New String(100) {}
                            Dim m_SNBox() As String = New String(100) {}
                            Dim m_SNChannel() As String = New String(100) {}
                            Dim m_Countdata() As Decimal = New Decimal(100) {}

                            ' m_FSN is the write-back index, and n is the number of groups read.
                            Dim m_FSN As Integer = 0
                            Dim n As Integer = 0

                            While (mySqldr.Read())
                                ' When n passes the upper bound, every array grows to n * 2:
                                ' reading the 102nd group (n = 101) raises the bound to 202, and
                                ' reading the 204th group (n = 203) raises it to 406.
                                If n > UBound(m_Stcode) Then
                                    ReDim Preserve m_Stcode(n * 2)
                                    ReDim Preserve m_Locationcode(n * 2)
                                    ReDim Preserve m_SNLayer(n * 2)
                                    ReDim Preserve m_SNBox(n * 2)
                                    ReDim Preserve m_SNChannel(n * 2)
                                    ReDim Preserve m_Countdata(n * 2)
                                End If
                                m_Stcode(n) = mySqldr.Item("Stcode")
                                m_Locationcode(n) = mySqldr.Item("Locationcode")
                                m_SNLayer(n) = mySqldr.Item("SNLayer")
                                m_SNBox(n) = mySqldr.Item("SNBox")
                                m_SNChannel(n) = mySqldr.Item("SNChannel")
                                m_Countdata(n) = mySqldr.Item("Countdata")
                                n = n + 1
                            End While
                            mySqldr.Close()

                            ' The location rows just inserted from GridViewLocation are replaced,
                            ' so for serial-tracked items only the quantities counted from active
                            ' serials are kept.
                            strSQL = "Delete From Stcodelocation Where Stcode=@p0"
                            SetParameters(TxtStcode.Text)

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With


                            ' One location row is written per group, with Locationquan set to that
                            ' group's count.
                            For m_FSN = 0 To n - 1
                                strSQL = "Insert Into Stcodelocation(Stcode,Locationcode,StLayer,StBox,StChannel,Locationquan)"
                                strSQL = strSQL & " Values (@p0,@p1,@p2,@p3,@p4,@p5)"
                                SetParameters(TxtStcode.Text, m_Locationcode(m_FSN), m_SNLayer(m_FSN), _
                                    m_SNBox(m_FSN), m_SNChannel(m_FSN), m_Countdata(m_FSN))
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = strSQL
                                    .Connection = myConn
                                    .Transaction = myTr
                                    .ExecuteNonQuery()
                                End With

                            Next

                            ' Stquan is overwritten with the number of active serials, replacing
                            ' the value from TxtStquan; a count of 3 gives "Stquan=3".
                            strSQL = "Update Stcodemain Set Stquan=" & mCountSN & " "
                            strSQL = strSQL & " Where  Stcode=@p0 "
                            SetParameters(TxtStcode.Text)
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSQL
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    '//------------------------------------------
                    GridViewSN.MoveFirst()
                    '//------------------------------------------
                    '//Save Logs
                    SetParameters()
                    ' The log writer gets the same connection, command and transaction, so the log
                    ' row is committed or rolled back together with the stock data.
                    Select Case myDatabasetype
                        Case 0
                            SaveLogAccess(Me.Text, Me.Name, TxtStcode.Text, "A", "", myConn, myCmd, myTr)
                        Case 1
                            SaveLogSQLServer(Me.Text, Me.Name, TxtStcode.Text, "A", "", myConn, myCmd, myTr)
                        Case 2
                            SaveLogMySQL(Me.Text, Me.Name, TxtStcode.Text, "A", "", myConn, myCmd, myTr)
                    End Select

                    ' The commit runs only after every step above has succeeded; any exception
                    ' before this point skips it.
                    myTr.Commit()

                    myConn.Close()
                    ' The form's fields are cleared only after a successful save, and only when
                    ' myClearText is "Y".
                    If myClearText = "Y" Then
                        ClearText()
                    End If
                Catch ex As Exception
                    ' Any failure shows the message and rolls everything back, including the Docno
                    ' counter, and errors from Rollback itself are ignored.
                    MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Try
                        myTr.Rollback()
                    Catch
                    End Try
                Finally
                    ' Runs on every path, including the early Exit Sub branches, so the connection
                    ' is always closed.
                    myConn.Close()

                End Try

            End If
        End If

    End Sub

    Private Sub SetParameters(ByVal ParamArray values() As Object)
        ' Working through IDbCommand lets the same code serve the OleDb, SqlClient and MySQL
        ' commands.
        Dim cmd As IDbCommand = CType(myCmd, IDbCommand)
        cmd.Parameters.Clear()
        For i As Integer = 0 To values.Length - 1
            Dim p As IDbDataParameter = cmd.CreateParameter()
            p.ParameterName = "@p" & i
            p.Value = If(values(i) Is Nothing, DBNull.Value, values(i))
            cmd.Parameters.Add(p)
        Next
    End Sub
End Class
