Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Frm_personcode
    Inherits System.Windows.Forms.Form

#Region "Add Data"

    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype   ' กำหนด Connection ให้ตรงตามฐานข้อมูลที่ใช้
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand : myDbType = CType(Nothing, OleDbType)
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand : myDbType = CType(Nothing, SqlDbType)
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand : myDbType = CType(Nothing, MySqlDbType)
        End Select
        '---------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim Sql As String = ""
        Dim PictureData As Byte() = Nothing
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn                                  ' เปิดการเชื่อมต่อ
            myConn.Open()
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)         ' เริ่มการ Transaction
            '-------------------------------------------------
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    'Auto Run No.
                    Sql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtPersoncode.Text = Trim(myCompanyBranchcode) & Trim(mySqldr("Personcoderef")) & RunDigit(mySqldr("Personcoderun") + 1)
                        Dim mRunNo As Integer = mySqldr("Personcoderun")
                        mRunNo += 1
                        mySqldr.Close()
                        '--------------
                        Sql = "Update Docno Set Personcoderun=" & mRunNo & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Sql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        '---------------------------
                    End If
                    mySqldr.Close()
                End If
            End If
            '---------------------------
            Sql = "Select * From Personcode Where Personcode=@Personcode "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()
            '---------------------------------- insert ตาราง Personcode -------------------------------------------------------------
            If Trim(mPathfile).Length > 0 Then PictureData = File.ReadAllBytes(mPathfile)
            ' --------------------------------------
            Sql = "Insert Into Personcode (Personcode,Persontitle,Personname,Personnickname,Depart,Positions,"
            Sql = Sql & "Personaddr1,Personaddr2,Personlawaddr1,Personlawaddr2,Personmail,Prguser,Passwords)"
            Sql = Sql & "Values (@Personcode,"
            Sql = Sql & "@Persontitle,"
            Sql = Sql & "@Personname,"
            Sql = Sql & "@Personnickname,"
            Sql = Sql & "@Depart,"
            Sql = Sql & "@Positions,"
            Sql = Sql & "@Personaddr1,"
            Sql = Sql & "@Personaddr2,"
            Sql = Sql & "@Personlawaddr1,"
            Sql = Sql & "@Personlawaddr2,"
            Sql = Sql & "@Personmail,"
            If ComboPrguser.SelectedIndex = 0 Then
                Sql = Sql & "'Y',"
            ElseIf ComboPrguser.SelectedIndex = 1 Then
                Sql = Sql & "'N',"
            End If
            Sql = Sql & "@Passwords)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Persontitle", TxtPersontitle.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Personnickname", TxtPersonnickname.Text)
                .Parameters.AddWithValue("@Depart", TxtDepart.Text)
                .Parameters.AddWithValue("@Positions", TxtPositions.Text)
                .Parameters.AddWithValue("@Personaddr1", TxtPersonaddr1.Text)
                .Parameters.AddWithValue("@Personaddr2", TxtPersonaddr2.Text)
                .Parameters.AddWithValue("@Personlawaddr1", TxtPersonlawaddr1.Text)
                .Parameters.AddWithValue("@Personlawaddr2", TxtPersonlawaddr2.Text)
                .Parameters.AddWithValue("@Personmail", TxtPersonmail.Text)
                .Parameters.AddWithValue("@Passwords", TxtPasswords.Text)
                .ExecuteNonQuery()
            End With
            '------------------------ Insert Picture---------------------------------------------------------------
            Select Case myDatabasetype   ' กำหนด Connection ให้ตรงตามฐานข้อมูลที่ใช้
                Case 0
                    Sql = "Update Personcode Set "
                    Sql = Sql & "Personpicture=Personpictures "
                    Sql = Sql & "Where Personcode=Personcodes"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Parameters.Clear()
                        If Trim(mPathfile).Length > 0 Then
                            .Parameters.Add("Personpictures", myDbType.Binary, PictureData.Length).Value = PictureData
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("Personpictures", myDbType.Binary).Value = DBNull.Value
                            Else
                                .Parameters.Add("Personpictures", myDbType.Binary, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        .Parameters.Add("Personcodes", myDbType.VarChar, 30).Value = TxtPersoncode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                Case 1
                    Sql = "Update Personcode Set "
                    Sql = Sql & "Personpicture=@Personpictures "
                    Sql = Sql & "Where Personcode=@Personcodes"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Parameters.Clear()
                        If Trim(mPathfile).Length > 0 Then
                            .Parameters.Add("@Personpictures", myDbType.image, PictureData.Length).Value = PictureData
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("@Personpictures", myDbType.image).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Personpictures", myDbType.image, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        .Parameters.Add("@Personcodes", myDbType.VarChar, 30).Value = TxtPersoncode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                Case 2
                    Sql = "Update Personcode Set "
                    Sql = Sql & "Personpicture=@Personpictures "
                    Sql = Sql & "Where Personcode=@Personcodes"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Parameters.Clear()
                        If Trim(mPathfile).Length > 0 Then
                            .Parameters.Add("@Personpictures", myDbType.LongBlob, PictureData.Length).Value = PictureData
                        Else
                            If Picture.Image Is Nothing Then
                                .Parameters.Add("@Personpictures", myDbType.LongBlob).Value = DBNull.Value
                            Else
                                .Parameters.Add("@Personpictures", myDbType.LongBlob, mBitConvert.Length).Value = mBitConvert
                            End If
                        End If
                        .Parameters.Add("@Personcodes", myDbType.VarChar, 30).Value = TxtPersoncode.Text
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
            End Select
            '------------------------ Phone---------------------------------------------------------------
            GridView.MoveFirst()
            For rs As Integer = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Personphoneno")).Length > 0 Then
                    Sql = "Insert Into Personphone "
                    Sql = Sql & "(Personcode,Personphonetype,Personphoneno,Personphoneext) "
                    Sql = Sql & "Values (@Personcode,"
                    Sql = Sql & "@Personphonetype,"
                    Sql = Sql & "@Personphoneno,"
                    Sql = Sql & "@Personphoneext)"
                    '------------------------------------------------------------------------------------
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        .Transaction = myTr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                        .Parameters.AddWithValue("@Personphonetype", Mid(GridView.GetFocusedRowCellValue("Personphonetype"), 1, 1))
                        .Parameters.AddWithValue("@Personphoneno", GridView.GetFocusedRowCellValue("Personphoneno") & "")
                        .Parameters.AddWithValue("@Personphoneext", GridView.GetFocusedRowCellValue("Personphoneext") & "")
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            GridView.MoveFirst()
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then Call ClearText()
            mChkrundoc = "N"
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
