' Loads and saves adjustment documents against whichever database provider myDatabasetype selects.
' Rundoc proposes the next document number from the Docno table, while ShowAdjust loads an
' existing Adjusthead record and its Adjustdetail rows when a number is typed or picked from the
' search dialog. Each query creates a fresh connection and command in the shared fields myConn,
' myCmd, mySqldr and myAdapter. ShowAdjust writes Edit or Add mode into the form caption, and
' SaveData later reads that caption back to choose between adding and editing.
Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Proposes the next number from the first Docno row by joining the Adjustdocref prefix to
    ''' RunDigit of the stored counter plus one, so a counter of 41 passes 42; nothing is written
    ''' back here.
    ''' </summary>
    Private Sub Rundoc()
        ' 0 selects OleDb, 1 SqlClient and 2 MySQL; any other value leaves myConn and myCmd as
        ' they were.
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
        Dim ds As DataSet
        Dim Str As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Str = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When Docno has no row, TxtDocno keeps its current text.
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("Adjustdocref") & RunDigit(mySqldr.Item("Adjustdocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Errors are only reported; the connection is closed and the number box is left
            ' unchanged.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the box with any text loads that document, or switches the form to Add mode when no
    ''' header matches.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            ShowAdjust(TxtDocno.Text)
        End If
    End Sub

    Private Sub BtnSeekdoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekdoc.Click
        ' The search dialog returns its choice through the shared myFormParameterStrA, and a blank
        ' value means no load happens.
        Dim Frm As New Frm_seekadjust
        Frm.Location = New Point(129, 101)
        Frm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then ShowAdjust(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Fills the header controls and the detail grid for one document number and sets the caption
    ''' mode that SaveData relies on.
    ''' </summary>
    Private Sub ShowAdjust(ByVal SeekCode As String)
        Dim ds As DataSet
        Dim Str As String
        If SeekCode.Length = 0 Then Exit Sub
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
        Str = ""
        Dim ParamName As String = "@Docno"
        ' OleDb binds positional ? markers in order, so the "@Docno" name given below matters only
        ' for SqlClient and MySQL.
        If myDatabasetype = 0 Then ParamName = "?"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Str = "Select * From Adjusthead Where Docno=" & ParamName
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                ' Keeptype is stored counting from 1 while the combo index starts at 0, so a
                ' stored 2 selects the second item.
                ComboKeeptype.SelectedIndex = CInt(mySqldr.Item("Keeptype")) - 1
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersonname.Text = mySqldr.Item("Personname")
                TxtCarcode.Text = mySqldr.Item("Carcode")
                TxtCarregno.Text = mySqldr.Item("Carregno")
                TxtTotalcost.Value = mySqldr.Item("Totalcost")
                TxtComments.Text = mySqldr.Item("Comments")
                ' The header reader is closed before the adapter runs because the adapter's
                ' command uses the same open connection.
                mySqldr.Close()

                Str = "Select * From Adjustdetail Where Docno=" & ParamName & " "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(Str, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(Str, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Str, myConn)

                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                ds = New DataSet
                ds = New DataSet
                myAdapter.Fill(ds, "Adjustdetail")
                GridControl.DataSource = ds.Tables("Adjustdetail")
            Else
                ' With no matching header the form switches to Add mode, and the controls keep
                ' whatever they already held.
                Me.Text = SetMode(mFormtext, "Add")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving is refused only when the user may neither add nor edit.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' The mode letter comes from the caption set by ShowAdjust; any value other than "A" goes
        ' to EditData.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If

    End Sub
End Class
