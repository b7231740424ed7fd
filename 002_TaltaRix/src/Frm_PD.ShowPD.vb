' Loads one document by its Docno into the form and saves it from the toolbar. ShowPD picks OleDb,
' SQL Server or MySQL classes by myDatabasetype and reads the PDhead row into the header text
' boxes. It then fills the grid from the PDdetail rows with the same Docno, over the same open
' connection. When a header row is found, the caption is switched to Edit mode. SaveData later
' reads the mode back from that caption to choose between adding and editing.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_PD
    Inherits System.Windows.Forms.Form

    Private Sub ShowPD(ByVal SeekCode As String)

        Dim sql As String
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

        Try
            ' An empty code returns before any connection is opened.
            If SeekCode.Length = 0 Then Exit Sub

            ' OleDb only takes positional ? placeholders, so the parameter name added below
            ' matters only for SqlClient and MySQL.
            Dim paramName As String = If(myDatabasetype = 0, "?", "@Docno")

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sql = "Select * From PDhead Where Docno=" & paramName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching header row is shown, and every header field is copied from
            ' that row.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")

                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")

                ' The reader is closed first so the adapter can run another query on the same open
                ' connection.
                mySqldr.Close()
                sql = "Select * From PDdetail Where Docno=" & paramName & " "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(sql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(sql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(sql, myConn)

                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                Dim ds As New DataSet
                myAdapter.Fill(ds, "PDdetail")
                GridControl.DataSource = ds.Tables("PDdetail")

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

        ' Saving is blocked only when both the add and edit rights are N.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class
