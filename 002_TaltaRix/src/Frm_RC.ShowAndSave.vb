' Loads one RC document by Docno, filling the header boxes from RChead and binding its RCdetail
' rows to the grid. A save then goes down either an add path or an edit path. myDatabasetype
' selects the provider classes: 0 OleDb, 1 SqlClient, 2 MySql. The form title carries the mode:
' ShowRC sets Edit on a found document, and SaveData reads it back through ChkMode.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form


    Private Sub ShowRC(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim sSQL As String = ""
        Dim dsDetail As DataSet
        ' OleDb binds parameters by position with "?", while the other two providers match the
        ' name @Docno, so one AddWithValue call serves all three.
        Dim sParam As String = If(myDatabasetype = 0, "?", "@Docno")

        Try
            ' An empty code returns before any connection is opened.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' Closing first lets ShowRC run again while the shared connection is still open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sSQL = "Select * From RChead Where Docno=" & sParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader()
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                ' The reader is closed before the adapter reuses the same connection for the
                ' detail query.
                mySqldr.Close()

                sSQL = "Select * From RCdetail Where Docno=" & sParam & " "

                ' สร้าง DataAdapter 
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(sSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(sSQL, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(sSQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                dsDetail = New DataSet
                myAdapter.Fill(dsDetail, "RCdetail")
                ' แสดงใน DatagridView
                GridControl.DataSource = dsDetail.Tables("RCdetail")
            End If
            ' When no header row matched, the reader is still open here and the form's fields stay
            ' unchanged.
            If Not mySqldr.IsClosed Then mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving is skipped only when the user can neither add nor edit.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        ' Any title ChkMode does not read as "A", including the Edit title set by ShowRC, goes to
        ' EditData.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class
