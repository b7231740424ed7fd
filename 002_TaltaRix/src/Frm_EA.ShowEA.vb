' Loads one EA document into the form by document number, choosing an OleDb, SQL Server or MySQL
' provider from myDatabasetype. The header row from EAhead fills the text fields and switches the
' title to edit mode, and the matching EAdetail rows are bound to the grid. Saving calls AddData
' or EditData, depending on the mode read back from the form title.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form

    Private Sub ShowEA(ByVal SeekCode As String)
        ' Values 0, 1 and 2 each pick a provider. Any other value creates no new connection or
        ' command objects.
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
        Dim myDs As DataSet
        Dim SqlSelect As String
        Try
            ' An empty code returns before the connection is opened.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The connection string can't be changed while the connection is open, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position, so the "@Docno" name added below matters
            ' only to SqlClient and MySql.
            Dim ParamName As String = If(myDatabasetype = 0, "?", "@Docno")
            SqlSelect = "Select * From EAhead Where Docno=" & ParamName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlSelect
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching header row is read. HasRows tells a found document from a
            ' missing one.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr("Docno")
                TxtDays.DateTime = mySqldr("Days")
                TxtTimes.Text = mySqldr("Times")
                TxtPersoncode.Text = mySqldr("Personcode")
                TxtPersonname.Text = mySqldr("Personname")
                ' The reader must be closed before the adapter runs another command on the same
                ' connection.
                mySqldr.Close()
                SqlSelect = "Select * From EAdetail Where Docno=" & ParamName & " "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(SqlSelect, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(SqlSelect, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(SqlSelect, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                myDs = New DataSet
                myAdapter.Fill(myDs, "EAdetail")
                GridControl.DataSource = myDs.Tables("EAdetail")
            End If
            ' When no header row is found, the reader is still open at this point.
            If Not mySqldr.IsClosed Then mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        ' When both permissions are "N", nothing is saved.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()
    End Sub

End Class
