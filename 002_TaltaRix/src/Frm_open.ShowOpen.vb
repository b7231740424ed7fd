' Loads one document, chosen by its Docno, from the Openhead table into the form's fields and its
' Opendetail rows into the grid. It uses whichever of the Access, SQL Server or MySQL providers
' myDatabasetype selects. ShowOpen builds the connection, command, reader and adapter in the
' shared fields myConn, myCmd, mySqldr and myAdapter, so each call replaces them. The save button
' goes through SaveData, which chooses adding or editing from the form caption that ShowOpen sets.
Imports System.Data.OleDb

Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Sub ShowOpen(ByVal SeekCode As String)
        Dim mySql As String
        ' An empty code leaves the form untouched and opens no connection.
        If SeekCode.Length = 0 Then
            Return
        End If

        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Hidden first, so it shows only when the detail scan below finds a qualifying row.
            BtnAdjust.Visible = False
            ' OLE DB binds "?" placeholders by position, so the "@Docno" name given when the
            ' parameter is added matters only for SQL Server and MySQL.
            Dim paramName As String = If(myDatabasetype = DatabaseType.Access, "?", "@Docno")
            mySql = "Select * From Openhead Where Docno=" & paramName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = (mySql)
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            ' When no header matches, the form keeps its current fields and caption, and no detail
            ' rows are loaded.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")

                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                ' The stored codes start at 1 and combo indexes start at 0, so a stored 1 selects
                ' the first item and a stored 3 selects the third.
                ComboOpentype.SelectedIndex = CInt(mySqldr.Item("Opentype")) - 1
                TxtJobNo.Text = mySqldr.Item("Jobno")
                TxtArcode.Text = mySqldr.Item("Arcode")
                TxtArname.Text = mySqldr.Item("Arname")
                TxtArtel.Text = mySqldr.Item("Artel")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                ComboKeeptype.SelectedIndex = CInt(mySqldr.Item("Keeptype")) - 1
                TxtCarcode.Text = mySqldr.Item("Carcode")
                TxtCarregno.Text = mySqldr.Item("Carregno")
                TxtTotalcost.Value = mySqldr.Item("Totalcost")
                TxtComments.Text = mySqldr.Item("Comments")
                mySqldr.Close()

                mySql = "Select * From Opendetail Where Docno=" & paramName & " "
                Select Case myDatabasetype
                    Case DatabaseType.Access
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySql, CType(myConn, OleDbConnection))
                    Case DatabaseType.SqlServer
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySql, CType(myConn, SqlConnection))
                    Case DatabaseType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySql, CType(myConn, MySqlConnection))
                End Select
                ' The adapter has its own new command, so the document number must be bound again
                ' here.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)

                Dim ds As New DataSet
                myAdapter.Fill(ds, "Opendetail")
                GridControl.DataSource = ds.Tables("Opendetail")

                GridView.MoveFirst()
                ' The loop walks the grid by moving the focused row, because the status checks
                ' read the focused row's cells. One row with Recvstatus "RE" and any Openstatus
                ' other than "PR" is enough to show BtnAdjust.
                For i As Integer = 0 To GridView.RowCount - 1
                    If GridView.GetFocusedRowCellValue("Recvstatus") = "RE" And _
                    GridView.GetFocusedRowCellValue("Openstatus") <> "PR" Then
                        BtnAdjust.Visible = True
                    End If
                    GridView.MoveNext()
                Next
                ' Puts focus back on the first row after the scan.
                GridView.MoveFirst()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any exception from connecting, querying, filling the fields or loading the grid is
            ' reported here, and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Saving is refused only when the user may neither add nor edit.
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        TxtDays.Focus()

        ' ChkMode is given the caption. A result of "A" calls AddData, and any other result,
        ' including the mode after ShowOpen's "Edit", calls EditData.
        Select Case ChkMode(Me.Text)
            Case "A"
                AddData()
            Case Else
                EditData()
        End Select
    End Sub
End Class
