' Loads one tool code record and its related rows from the database backend chosen by
' myDatabasetype (0 OLE DB, 1 SQL Server, 2 MySQL), fills the form's fields, picture and three
' grids, and sends a save to add or edit. ShowToolcode opens one connection and reads the main row
' with a data reader. It then reuses that connection for three adapter fills and two lookup
' readers, closing each reader before the next command runs. Every value placed into the query
' strings goes through QuoteSql. SaveData chooses AddData or EditData from the mode kept in the
' form caption, which ShowToolcode switches to Edit when a record is found.
Imports System.Drawing.Bitmap
Imports System.Data.SqlClient
Imports System.Data
Imports MySql.Data.MySqlClient

Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Imaging


Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal by doubling quotes. For MySQL
    ''' (type 2) it also doubles backslashes, because MySQL treats them as escapes inside strings.
    ''' For example, A'B\C becomes A''B\\C under MySQL and A''B\C otherwise.
    ''' </summary>
    Private Function QuoteSql(ByVal Value As String) As String
        Value = Replace(Value, "'", "''")
        If myDatabasetype = 2 Then Value = Replace(Value, "\", "\\")
        Return Value
    End Function

    ''' <summary>
    ''' Fills the form for SeekCode. If no Toolcodemain row matches, the fields and grids keep their
    ''' current contents and only the picture is cleared.
    ''' </summary>
    Private Sub ShowToolcode(ByVal SeekCode As String)
        ' Disposes the previous image before anything else, so an empty SeekCode still leaves the
        ' picture box blank.
        ClearPicture()
        If SeekCode.Length = 0 Then Exit Sub
        Dim Stt, locationmain, Brandcode As String
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Stt = ""

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Stt = "Select * From Toolcodemain Where Toolcode='" & QuoteSql(SeekCode) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Stt
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row. HasRows then says whether any row matched, and only
            ' that first row is shown.
            mySqldr.Read()
            Brandcode = ""
            locationmain = ""
            If mySqldr.HasRows = True Then
                ' Marks the caption as Edit, which SaveData later reads through ChkMode to choose
                ' EditData.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtToolcode.Text = mySqldr.Item("Toolcode")
                TxtTooldes.Text = mySqldr.Item("Tooldes")
                TxtToolname.Text = mySqldr.Item("Toolname")
                ComboCuttype.Text = mySqldr.Item("Cuttype")
                TxtToolquan.Value = mySqldr.Item("Toolquan")
                TxtToolcount.Text = mySqldr.Item("Toolcount")

                ' These codes are kept so their descriptions can be looked up after the reader is
                ' closed and the grids are loaded.
                locationmain = mySqldr.Item("Locationmain")
                Brandcode = mySqldr.Item("Brandcode")

                TxtToolcolor.Text = mySqldr.Item("Toolcolor")
                TxtToolmodel.Text = mySqldr.Item("Toolmodel")
                TxtToolclass.Text = mySqldr.Item("Toolclass")
                TxtToolsize.Text = mySqldr.Item("Toolsize")
                ComboToolsntype.Text = mySqldr.Item("Toolsntype")
                TxtToolcomments.Text = mySqldr.Item("Toolcomments")
                ' The picture column holds raw image data. ConvertToImage turns it into the
                ' displayed image, and the raw value is also kept in mImmages and mBitConvert.
                If Not IsDBNull(mySqldr.Item("Toolpicture")) Then
                    mImmages = mySqldr.Item("Toolpicture")
                    mBitConvert = mySqldr.Item("Toolpicture")
                    ToolPicture.Image = ConvertToImage(mImmages)
                Else
                    ToolPicture.Image = Nothing
                End If

                ' Closes the reader before the adapters run, because they share this connection.
                mySqldr.Close()
                Dim oneTable As DataSet

                Stt = "Select * From Toolcodecount Where Toolcode='" & QuoteSql(SeekCode) & "' Order By Toolitem"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(Stt, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(Stt, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(Stt, myConn)
                End Select

                oneTable = New DataSet()
                ' Fill runs on the already open connection and leaves it open for the following
                ' queries.
                myAdapter.Fill(oneTable, "Toolcodecount")
                GridControl.DataSource = oneTable.Tables("Toolcodecount")
                Stt = "Select * From Toolcodelocation Where Toolcode='" & QuoteSql(SeekCode) & "' Order By Locationcode"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(Stt, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(Stt, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(Stt, myConn)
                End Select

                oneTable = New DataSet()
                myAdapter.Fill(oneTable, "Toolcodelocation")
                GridControlLocation.DataSource = oneTable.Tables("Toolcodelocation")
                Stt = "Select * From ToolcodeSN Where Toolcode='" & QuoteSql(SeekCode) & "' Order By Locationcode,SN"

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(Stt, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(Stt, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(Stt, myConn)
                End Select

                oneTable = New DataSet()
                myAdapter.Fill(oneTable, "ToolcodeSN")
                GridControlSN.DataSource = oneTable.Tables("ToolcodeSN")


                Stt = "Select * From Locationcode Where Locationcode='" & QuoteSql(locationmain) & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Stt
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ' Shows the text as code = description, so code A1 with description Shelf
                    ' appears as "A1 = Shelf".
                    ComboLocationmain.Text = mySqldr.Item("Locationcode") & " = " & mySqldr.Item("Locationdes")
                End If

                mySqldr.Close()
                Stt = "Select * From Brandcode Where Brandcode='" & QuoteSql(Brandcode) & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Stt
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()

                If mySqldr.HasRows = True Then
                    ComboBrandcode.Text = mySqldr.Item("Brandcode") & " = " & mySqldr.Item("Branddes")
                End If
            End If

            ' Closes whichever reader is still open: the brand lookup reader when a record was
            ' found, otherwise the main reader.
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any failure in the loading steps shows the message with the mErrorMsg prefix and
            ' closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Disposes the image before dropping the reference so its resources are released at once.
    ''' </summary>
    Private Sub ClearPicture()
        If ToolPicture.Image IsNot Nothing Then
            ToolPicture.Image.Dispose()
            ToolPicture.Image = Nothing
        End If
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving is skipped only when both adding and editing are denied; if either is allowed, it
        ' continues.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' ChkMode reads the mode from the caption: "A" means a new record, and anything else is
        ' treated as an edit.
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub
End Class
