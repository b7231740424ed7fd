' Saves a new tool record from this form into an OleDb, SQL Server or MySQL database, chosen by
' myDatabasetype, and does every write inside one ReadCommitted transaction. The flow is fixed:
' validate the inputs, confirm with the user, check for a duplicate code, optionally generate a
' code, insert the main row, store the picture, then insert the count rows, location rows and
' serial-number rows, write the audit log, and commit. The shared fields myConn, myCmd, myTr and
' mySqldr carry every statement, so each reader must be closed before the same command runs again.
' Any exception shows an error and rolls the whole save back.
Imports System
Imports Microsoft.Win32
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Security
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Data.OleDb
Imports System.IO
Imports System.Management.ManagementBaseObject
Imports System.Object
Imports Microsoft
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

#Region "Save"
    Private Sub AddData()
        ' A value of "N" in mCanadd ends the save silently, with no message.
        If mCanadd = "N" Then Exit Sub
        If TxtToolcode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf TxtToolcount.Text.Length = 0 Then
            MessageBox.Show(mCheckCountMain, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim vcheck As Boolean = False
        ' Searches the Usecount column from row 0 for a cell whose display text is empty. The save
        ' goes on only when such a row is found, and the focus is then reset to the first row.
        vcheck = GridView.LocateByDisplayText(0, Usecount, "")
        GridView.MoveFirst()
        If vcheck = False Then
            MessageBox.Show(mCheckCount, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Each case builds connection and command objects for one provider. myDbType is used only
        ' to name that provider's binary and VarChar types in the picture update further down.
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                myDbType = New OleDb.OleDbType
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
                myDbType = New SqlDbType
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
                myDbType = New MySqlClient.MySqlDbType
        End Select
        Dim myquerry As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Everything from the duplicate check to the audit log runs on this transaction, so
            ' either all of it commits or none of it does.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myquerry = "Select * From Toolcodemain  Where Toolcode=@Toolcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myquerry
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' HasRows reports whether the query matched anything, whatever Read returned. A match
            ' means the code already exists, so the save stops before any write and nothing needs
            ' rolling back.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' Auto-numbering runs only when both flags are "Y". It runs after the duplicate check,
            ' and the generated code is checked for duplicates again below.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    myquerry = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The new code is the stored prefix followed by RunDigit of the next
                        ' counter value. For example, with Toolcoderun 41 the code becomes
                        ' Toolcoderef & RunDigit(42), and 42 is written back as the new counter.
                        TxtToolcode.Text = mySqldr.Item("Toolcoderef") & RunDigit(mySqldr.Item("Toolcoderun") + 1)
                        Dim vno As Integer = mySqldr.Item("Toolcoderun")
                        vno = vno + 1
                        mySqldr.Close()
                        ' The counter update has no WHERE clause, so it sets Toolcoderun on every
                        ' row of Docno, while the read above used only the first row.
                        myquerry = "Update Docno Set Toolcoderun=" & vno & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myquerry
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        myquerry = "Select * From Toolcodemain  Where Toolcode=@Toolcode"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myquerry
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        ' The generated code can still collide with an existing tool. The rollback
                        ' here also undoes the counter increment, so no number is used up.
                        If mySqldr.HasRows = True Then
                            MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            mySqldr.Close()
                            myTr.Rollback()
                            myConn.Close()
                            Exit Sub
                        End If
                        mySqldr.Close()
                    End If
                    mySqldr.Close()
                End If
            End If
            Dim Toolpictures As Byte()
            ' Bytes are read only when a new picture path was chosen. A file read error jumps to
            ' the Catch and rolls back.
            If Trim(mPathfile).Length > 0 Then
                Toolpictures = File.ReadAllBytes(mPathfile)
            End If

            myquerry = "Insert Into Toolcodemain(Toolcode,Tooldes,Toolname,Cuttype,Toolquan,Toolcount,Locationmain,"
            myquerry = myquerry & "Brandcode,Toolcolor,Toolmodel,Toolclass,Toolsize,Toolsntype,Toolcomments)"
            myquerry = myquerry & " Values (@Toolcode,@Tooldes,@Toolname,@Cuttype,@Toolquan,@Toolcount,@Locationmain,"
            myquerry = myquerry & "@Brandcode,@Toolcolor,@Toolmodel,@Toolclass,@Toolsize,@Toolsntype,@Toolcomments)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myquerry
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                .Parameters.AddWithValue("@Tooldes", TxtTooldes.Text)
                .Parameters.AddWithValue("@Toolname", TxtToolname.Text)
                ' Only the first character of the combo text is stored. For example, a selection
                ' that starts with "Y" is saved as "Y".
                .Parameters.AddWithValue("@Cuttype", Mid(ComboCuttype.Text, 1, 1))
                .Parameters.AddWithValue("@Toolquan", TxtToolquan.Value)
                .Parameters.AddWithValue("@Toolcount", TxtToolcount.Text)
                ' GetLocationmain and GetBrandcode supply the values for these columns in place of
                ' raw control text.
                .Parameters.AddWithValue("@Locationmain", GetLocationmain())
                .Parameters.AddWithValue("@Brandcode", GetBrandcode())
                .Parameters.AddWithValue("@Toolcolor", TxtToolcolor.Text)
                .Parameters.AddWithValue("@Toolmodel", TxtToolmodel.Text)
                .Parameters.AddWithValue("@Toolclass", TxtToolclass.Text)
                .Parameters.AddWithValue("@Toolsize", TxtToolsize.Text)
                .Parameters.AddWithValue("@Toolsntype", Mid(ComboToolsntype.Text, 1, 1))
                .Parameters.AddWithValue("@Toolcomments", TxtToolcomments.Text)
                .ExecuteNonQuery()
            End With
            ' The picture is written by a separate UPDATE after the insert, using each provider's
            ' large binary type: Binary for OleDb, Image for SQL Server and LongBlob for MySQL.
            Select Case myDatabasetype
                Case 0
                    myquerry = "Update Toolcodemain Set "
                    ' OleDb fills parameters by position rather than by name, so the picture
                    ' parameter must be added before the code parameter to match their order in
                    ' this SQL.
                    myquerry = myquerry & "Toolpicture=Toolpictures "
                    myquerry = myquerry & "Where Toolcode=Toolcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Parameters.Clear()
                        ' The picture source is chosen in order: the bytes of a newly picked file,
                        ' else the bytes already held in mBitConvert for the displayed image, else
                        ' NULL when no image is shown.
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("Toolpictures", myDbType.Binary, Toolpictures.Length).Value = Toolpictures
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
                    myquerry = "Update Toolcodemain Set "
                    myquerry = myquerry & "Toolpicture=@Toolpictures "
                    myquerry = myquerry & "Where Toolcode=@Toolcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Parameters.Clear()
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Toolpictures", myDbType.Image, Toolpictures.Length).Value = Toolpictures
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
                    myquerry = "Update Toolcodemain Set "
                    myquerry = myquerry & "Toolpicture=@Toolpictures "
                    myquerry = myquerry & "Where Toolcode=@Toolcodes "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Parameters.Clear()
                        If mPathfile.Length > 0 Then
                            .Parameters.Add("@Toolpictures", myDbType.LongBlob, Toolpictures.Length).Value = Toolpictures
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
            GridView.MoveFirst()
            ' GridView is walked by moving the focused row, and values are read with
            ' GetFocusedRowCellValue. MoveFirst before the loop and one MoveNext per pass make it
            ' visit each of RowCount rows. Rows with an empty Usecount are skipped.
            For sItem As Integer = 0 To GridView.RowCount - 1
                If CStr("" & GridView.GetFocusedRowCellValue("Usecount")).Length > 0 Then
                    myquerry = "Insert Into Toolcodecount(Toolcode,Toolitem,Usecount,Toolcut,Cost)"
                    myquerry = myquerry & " Values (@Toolcode,@Toolitem,@Usecount,@Toolcut,@Cost)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                        .Parameters.AddWithValue("@Toolitem", GridView.GetFocusedRowCellValue("Toolitem") & "")
                        ' Item 1 ignores the grid's Usecount and Toolcut and takes TxtToolcount
                        ' with a cut of 1. CInt throws on an empty or non-numeric Toolitem, which
                        ' rolls back the whole save.
                        If CInt(GridView.GetFocusedRowCellValue("Toolitem")) = 1 Then
                            .Parameters.AddWithValue("@Usecount", TxtToolcount.Text)
                            .Parameters.AddWithValue("@Toolcut", 1)
                        Else
                            .Parameters.AddWithValue("@Usecount", GridView.GetFocusedRowCellValue("Usecount") & "")
                            .Parameters.AddWithValue("@Toolcut", GridView.GetFocusedRowCellValue("Toolcut"))
                        End If
                        .Parameters.AddWithValue("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            GridView.MoveFirst()
            GridViewLocation.MoveFirst()
            ' Location rows are inserted the same way, one for each GridViewLocation row that has
            ' a Locationcode.
            For sItem As Integer = 0 To GridViewLocation.RowCount - 1
                If CStr("" & GridViewLocation.GetFocusedRowCellValue("Locationcode")).Length > 0 Then
                    myquerry = "Insert Into Toolcodelocation(Toolcode,Locationcode,Locationquan)"
                    myquerry = myquerry & " Values (@Toolcode,@Locationcode,@Locationquan)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                        .Parameters.AddWithValue("@Locationcode", GridViewLocation.GetFocusedRowCellValue("Locationcode") & "")
                        .Parameters.AddWithValue("@Locationquan", GridViewLocation.GetFocusedRowCellValue("Locationquan"))
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewLocation.MoveNext()
            Next
            GridViewLocation.MoveFirst()
            ' Serial numbers are saved only when the serial-number combo starts with "Y". vcntsn
            ' counts the saved rows whose SNstatus is "Y". Rows with an empty SN are neither
            ' inserted nor counted.
            If Mid(ComboToolsntype.Text, 1, 1) = "Y" Then
                Dim vcntsn As Integer = 0
                GridViewSN.MoveFirst()
                For sItem As Integer = 0 To GridViewSN.RowCount - 1
                    If CStr("" & GridViewSN.GetFocusedRowCellValue("SN")).Length > 0 Then
                        myquerry = "Insert Into ToolcodeSN(Toolcode,Locationcode,SN,SNstatus)"
                        myquerry = myquerry & " Values (@Toolcode,@Locationcode,@SN,@SNstatus)"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myquerry
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                            .Parameters.AddWithValue("@Locationcode", GridViewSN.GetFocusedRowCellValue("Locationcode") & "")
                            .Parameters.AddWithValue("@SN", GridViewSN.GetFocusedRowCellValue("SN") & "")
                            .Parameters.AddWithValue("@SNstatus", GridViewSN.GetFocusedRowCellValue("SNstatus") & "")
                            .ExecuteNonQuery()
                        End With
                        If GridViewSN.GetFocusedRowCellValue("SNstatus") = "Y" Then
                            vcntsn = vcntsn + 1
                        End If
                    End If
                    GridViewSN.MoveNext()
                Next
                ' When any serial number is active, the location quantities entered above are
                ' replaced by counts taken from the serial numbers. For example, SN rows at A/Y,
                ' A/Y, B/Y and B/N give vcntsn 3 and groups A=2 and B=1. Toolcodelocation becomes
                ' A 2 and B 1, and Toolquan becomes 3.
                If vcntsn > 0 Then
                    myquerry = "SELECT  Toolcode, Locationcode, COUNT(SNstatus) AS Countdata "
                    myquerry = myquerry & "FROM ToolcodeSN Where Toolcode=@Toolcode And SNstatus = 'Y' "
                    myquerry = myquerry & "GROUP BY Toolcode, Locationcode"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                        mySqldr = .ExecuteReader
                    End With
                    ' The arrays have indexes 0 to 100, so they hold up to 101 location groups. A
                    ' 102nd group raises an exception that the Catch turns into a rollback.
                    Dim vToolcode(100) As String
                    Dim vLocationcode(100) As String
                    Dim vCountdata(100) As Decimal
                    Dim vcnt1 As Integer = 0
                    Dim vcntloc As Integer = 0
                    Do While mySqldr.Read
                        vToolcode(vcntloc) = mySqldr.Item("Toolcode")
                        vLocationcode(vcntloc) = mySqldr.Item("Locationcode")
                        vCountdata(vcntloc) = mySqldr.Item("Countdata")
                        vcntloc = vcntloc + 1
                    Loop
                    mySqldr.Close()
                    ' Rows inserted from GridViewLocation earlier in this same transaction are
                    ' deleted here, so only the serial-number counts remain.
                    myquerry = "Delete From Toolcodelocation Where Toolcode=@Toolcode"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                        .ExecuteNonQuery()
                    End With
                    For vcnt1 = 0 To vcntloc - 1
                        myquerry = "Insert Into Toolcodelocation(Toolcode,Locationcode,Locationquan)"
                        myquerry = myquerry & " Values (@Toolcode,@Locationcode,@Locationquan)"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = myquerry
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                            .Parameters.AddWithValue("@Locationcode", vLocationcode(vcnt1))
                            .Parameters.AddWithValue("@Locationquan", vCountdata(vcnt1))
                            .ExecuteNonQuery()
                        End With
                    Next
                    ' vcntsn is an Integer, so joining it into the SQL text yields a plain number.
                    myquerry = "Update Toolcodemain Set Toolquan=" & vcntsn & " "
                    myquerry = myquerry & " Where  Toolcode=@Toolcode "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = myquerry
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Toolcode", TxtToolcode.Text)
                        .ExecuteNonQuery()
                    End With

                End If
            End If
            GridViewSN.MoveFirst()
            ' The audit entry goes through the same connection, command and transaction. It
            ' therefore commits or rolls back together with the tool record.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtToolcode.Text, "A", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtToolcode.Text, "A", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtToolcode.Text, "A", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()
            ' The form is cleared only after a successful commit, and only when myClearText is
            ' "Y".
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback can itself throw, for example when the connection has already failed. That
            ' second error is swallowed so the message shown is the original failure.
            Try
                myTr.Rollback()
            Catch ex1 As Exception
            End Try
            Exit Sub
        Finally
            ' Finally runs even after the Exit Sub paths above, so the connection is closed on
            ' success, on a duplicate code and on error alike.
            myConn.Close()
        End Try
    End Sub
#End Region
End Class
