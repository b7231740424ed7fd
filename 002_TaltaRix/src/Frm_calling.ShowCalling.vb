' Loads a calling document by its number into the form and routes saves to an add or an edit
' routine. ShowCalling chooses the OleDb, SqlClient or MySQL classes by myDatabasetype, reads the
' Callinghead row into the text fields and fills the grid with the matching Callingdetail rows,
' all on one shared connection. SaveData picks its path from the mode that ShowCalling writes into
' the form caption.
Option Explicit On
Partial Public Class Frm_calling
    Inherits System.Windows.Forms.Form

    Private Sub ShowCalling(ByVal SeekCode As String)
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mDataSet As DataSet
        Dim mSql As String
        ' OleDb takes positional "?" placeholders, so the "@Docno" name given to AddWithValue only
        ' matters for the SqlClient and MySQL providers.
        Dim mParam As String = If(myDatabasetype = 0, "?", "@Docno")
        Try
            ' An empty code returns before any connection is opened.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            With myCmd
                mSql = "Select * From Callinghead Where Docno=" & mParam
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.AddWithValue("@Docno", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching header row is read; if none exists the fields and grid stay
            ' as they were.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                ' The reader is closed before the adapter runs, because on these providers a
                ' connection cannot run a second command while a reader is still open on it.
                mySqldr.Close()
                mSql = "Select * From Callingdetail Where Docno=" & mParam & " "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New System.Data.OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New System.Data.SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                mDataSet = New DataSet
                myAdapter.Fill(mDataSet, "Callingdetail")
                GridControl.DataSource = mDataSet.Tables("Callingdetail")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving is skipped only when both flags are "N"; with add "Y" and edit "N" an edit still
        ' reaches EditData.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' A caption mode of "A" adds a new record; any other mode edits.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If

    End Sub
End Class
