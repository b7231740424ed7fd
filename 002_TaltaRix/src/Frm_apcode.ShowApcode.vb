' Loads one supplier record by its code into this form, then fills the group combo text and two
' grids with the supplier's phone and contact rows. On each call the form-level myConn, myCmd,
' mySqldr and myAdapter are rebuilt for the provider chosen by myDatabasetype: 0 for OleDb, 1 for
' SqlClient and 2 for MySql. The queries then run one after another on a single open connection,
' which is closed at the end or in the Catch. GetApgroupcode reads back the group code from the
' "code = description" text that ShowApcode writes, and the Save button passes control to
' SaveData.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class Frm_apcode
    Inherits Form


    Private Sub ShowApcode(ByVal SeekCode As String)
        Dim mySqlcmd As String = ""
        Dim mySqlda As System.Data.OleDb.OleDbDataReader
        Dim mySqlSda As SqlDataReader
        Dim mySqlMyda As MySqlDataReader
        Dim myds As DataSet
        Dim myApgroupcode As String = ""
        Dim mySeekParam As String = "@SeekCode"


        ' An empty code returns before any connection is opened, so the form keeps whatever it
        ' already shows.
        If SeekCode.Length = 0 Then Exit Sub

        ' A myDatabasetype outside 0 to 2 leaves myConn and myCmd as they were from an earlier
        ' call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
                ' OleDb binds parameters by position using "?" markers, so every query below uses
                ' "?" instead of the named "@SeekCode" that SqlClient and MySql bind by name.
                mySeekParam = "?"
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        mySqlcmd = ""
        Try

            With myConn

                ' The connection is closed first because a ConnectionString can only be changed
                ' while the connection is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With


            mySqlcmd = "Select * From Apcode Where Apcode=" & mySeekParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlcmd
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(mySeekParam, SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Read moves to the first row. HasRows is then used to decide whether a supplier row
            ' came back.
            mySqldr.Read()
            myApgroupcode = ""
            ' When no supplier row exists, the fields keep their current values and myApgroupcode
            ' stays "", so the group lookup runs with an empty code.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' A NULL in the numeric or coded columns cannot convert to the control's type. It
                ' jumps to the Catch, leaving the later fields unfilled.
                TxtApcode.Text = mySqldr.Item("Apcode")
                TxtAptitle.Text = mySqldr.Item("Aptitle").ToString()
                TxtApname.Text = mySqldr.Item("Apname").ToString()
                TxtApcallname.Text = mySqldr.Item("Apcallname").ToString()
                ' Aptype is stored starting at 1 and the combo index starts at 0, so an Aptype of
                ' 2 selects index 1.
                ComboAptype.SelectedIndex = mySqldr.Item("Aptype") - 1
                ' myApgroupcode carries the group code into the Apgroupcode query below.
                myApgroupcode = mySqldr.Item("Apgroupcode").ToString()
                TxtApaddr1.Text = mySqldr.Item("Apaddr1").ToString()
                TxtApaddr2.Text = mySqldr.Item("Apaddr2").ToString()
                TxtApdocaddr1.Text = mySqldr.Item("Apdocaddr1").ToString()
                TxtApdocaddr2.Text = mySqldr.Item("Apdocaddr2").ToString()
                TxtApemail.Text = mySqldr.Item("Apemail").ToString()
                TxtApwebsite.Text = mySqldr.Item("Apwebsite").ToString()
                TxtApbirthday.Text = mySqldr.Item("Apbirthday").ToString()

                ' The sex codes N, M and F map to combo indexes 0, 1 and 2. Any other value leaves
                ' the combo's current selection unchanged.
                If mySqldr.Item("Apsex") = "N" Then
                    ComboApsex.SelectedIndex = 0
                ElseIf mySqldr.Item("Apsex") = "M" Then
                    ComboApsex.SelectedIndex = 1
                ElseIf mySqldr.Item("Apsex") = "F" Then
                    ComboApsex.SelectedIndex = 2
                End If

                ' Level letters A to E map to indexes 0 to 4, so "C" selects index 2. Any other
                ' letter leaves the previous selection in place.
                If mySqldr.Item("Aplevel") = "A" Then
                    ComboAplevel.SelectedIndex = 0
                ElseIf mySqldr.Item("Aplevel") = "B" Then
                    ComboAplevel.SelectedIndex = 1
                ElseIf mySqldr.Item("Aplevel") = "C" Then
                    ComboAplevel.SelectedIndex = 2
                ElseIf mySqldr.Item("Aplevel") = "D" Then
                    ComboAplevel.SelectedIndex = 3
                ElseIf mySqldr.Item("Aplevel") = "E" Then
                    ComboAplevel.SelectedIndex = 4
                End If

                TxtApcreditmoney.Value = mySqldr.Item("Apcreditmoney")
                TxtApcreditday.Value = mySqldr.Item("Apcreditday")
                TxtApcomments.Text = mySqldr.Item("Apcomments").ToString()
                TxtLatitude.Text = mySqldr.Item("Latitude").ToString()
                TxtLongitude.Text = mySqldr.Item("Longitude").ToString()
                TxtAptaxid.Text = mySqldr.Item("Aptaxid").ToString()
                TxtApbranchcode.Text = mySqldr.Item("Apbranchcode").ToString()

                ' The picture bytes are also kept in mImmages and mBitConvert, and a NULL picture
                ' clears the image box.
                If Not IsDBNull(mySqldr.Item("Appicture")) Then
                    mImmages = mySqldr.Item("Appicture")
                    mBitConvert = mySqldr.Item("Appicture")
                    Picture.Image = ConvertToImage(mImmages)
                Else
                    Picture.Image = Nothing
                End If

            End If

            ' The reader has to be closed before the next ExecuteReader, because both commands
            ' share this one connection.
            mySqldr.Close()

            mySqlcmd = "Select * From Apgroupcode Where Apgroupcode=" & mySeekParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlcmd
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(mySeekParam, myApgroupcode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Builds text in the form "G01 = Local", which is the exact layout that
                ' GetApgroupcode parses back into "G01".
                ComboApgroupcode.Text = mySqldr.Item("Apgroupcode") & " = " & mySqldr.Item("Apgroupdes")
            End If

            mySqldr.Close()

            ' หาจำนวนรายชื่อที่เป็นสัตรัพท์กลุ่มนี้
            mySqlcmd = "Select * From Apphone Where Apcode= " & mySeekParam

            ' Each provider gets its own adapter and a fresh command on the already open
            ' connection. The parameter is then added to that new command, not to myCmd.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlcmd, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlcmd, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySqlcmd, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)

            myds = New DataSet
            ' Fill adds the rows as a table named "Apphone", and the grid is bound by that same
            ' name. A supplier with no phones gives an empty grid.
            myAdapter.Fill(myds, "Apphone")
            GridControl.DataSource = myds.Tables("Apphone")

            ' หาจำนวนคนติดต่อ
            mySqlcmd = "Select * From Apcontact Where Apcode= " & mySeekParam

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlcmd, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlcmd, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySqlcmd, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue(mySeekParam, SeekCode)

            myds = New DataSet
            myAdapter.Fill(myds, "Apcontact")
            GridControlContact.DataSource = myds.Tables("Apcontact")

            myConn.Close()

        Catch ex As Exception
            ' Any failure in the sequence shows mErrorMsg followed by the exception text. Controls
            ' filled before the failure keep their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the image into a new Bitmap, because an Image made by FromStream needs its stream to
    ''' stay open, and here the stream is disposed when the Using block ends.
    ''' </summary>
    Private Shared Function ConvertToImage(ByVal imageObj As Object) As Image
        ' sample method to return the object as an image data-type.

        Dim data As Byte() = CType(imageObj, Byte())
        Dim ms As New System.IO.MemoryStream(data)

        Using ms
            Using img As Image = System.Drawing.Image.FromStream(ms)
                Return New System.Drawing.Bitmap(img)
            End Using

        End Using
    End Function

    Public Function GetApgroupcode() As String
        ' ข้อมูลจะถูกส่งคืน GroupCode
        ' รายละเอียดกลุ่มออก

        Dim intPos As Integer = 0
        Dim retCode As String = ""

        ' The loop scans from right to left and overwrites retCode on every "=" it finds, so the
        ' leftmost "=" decides the result. The last character is never checked. With no "=", the
        ' result is "". For example, with "G01 = Local" the "=" is at position 5, so Mid takes 3
        ' characters and returns "G01".
        For intPos = ComboApgroupcode.Text.Length - 1 To 1 Step -1
            If Mid(ComboApgroupcode.Text, intPos, 1) = "=" Then
                ' intPos - 2 drops the "=" and the single space before it, matching the "code =
                ' description" text that ShowApcode builds.
                retCode = Mid(ComboApgroupcode.Text, 1, intPos - 2)
            End If
        Next

        Return retCode

    End Function

    ''' <summary>
    ''' Saving is handed off entirely to SaveData.
    ''' </summary>
    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()

    End Sub

End Class
