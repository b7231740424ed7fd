' Handles the opening-tool document form: adding and removing detail rows, generating a new
' document number, and loading a saved document or a person record by code. Each database routine
' builds its connection and command for the provider chosen by myDatabasetype (0 OleDb, 1
' SqlClient, 2 MySql) and opens myStrConn. It reads through the shared myConn, myCmd and mySqldr
' fields, closes the connection before returning, and shows any exception in a warning box.
' Lookups come either from leaving a code box or from a modal search form that hands its choice
' back in myFormParameterStrA.
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a detail row to the grid and writes default values into the focused row, with the loop
    ''' counter as the Item number. mChkLoop stays False while the loop runs and is set back to True
    ''' at the end.
    ''' </summary>
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        mChkLoop = False
        GridView.AddNewRow()

        ' The upper bound is evaluated once, when the loop starts, so rows added inside the loop
        ' do not lengthen it.
        For I As Integer = 1 To (GridView.RowCount)
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(I))
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Returnquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stockstatus"), "Y")
            ' Each pass adds a new row and then deletes the row that has focus before the next
            ' pass writes its values.
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next
        CalTempall()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' When no rows are left, the total is set to zero directly instead of calling CalTempall.
    ''' </summary>
    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
        If GridView.RowCount > 0 Then
            CalTempall()
        Else
            TxtTotalcost.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Puts the form into Add mode, sets mChkrundoc to "Y", and fills the document number field.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub

    ''' <summary>
    ''' Builds the next document number from the first row of the Docno table. The number is the
    ''' prefix followed by RunDigit of the stored counter plus one, so a counter of 41 is formatted
    ''' from 42. The counter is only read here, not changed.
    ''' </summary>
    Private Sub Rundoc()
        ' Any value other than 0, 1 or 2 leaves myConn and myCmd as they were from the previous
        ' call.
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
            ' HasRows is still correct after Read, so an empty table simply leaves TxtDocno
            ' unchanged.
            If mySqldr.HasRows = True Then
                TxtDocno.Text = mySqldr.Item("Opentooldocref") & RunDigit(mySqldr.Item("Opentooldocrun") + 1)
                myConn.Close()
            End If

            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Leaving the box with any text loads that document, so typing an existing number switches the
    ''' form to Edit.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then Call ShowOpentool(TxtDocno.Text)
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim f As New Frm_seekopentool
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)

        ' The value is trimmed only for this emptiness check. The untrimmed string is passed on,
        ' and a blank result from the search form leaves the form as it is.
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowOpentool(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Loads a saved document: first the header fields, then the detail rows into the grid. If no
    ''' header matches the code, the fields and the grid keep their current contents.
    ''' </summary>
    Private Sub ShowOpentool(ByVal SeekCode As String)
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

        Dim mDs As System.Data.DataSet
        Dim Str As String = ""
        ' OleDb matches parameters by position with "?", so the "@SeekCode" name in AddWithValue
        ' matters only for SqlClient and MySql.
        Dim mParam As String = If(myDatabasetype = 0, "?", "@SeekCode")

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Str = "Select * From Opentoolhead" & " Where Docno=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")

                TxtDocno.Text = mySqldr.Item("Docno")
                TxtDays.DateTime = mySqldr.Item("Days")
                TxtTimes.Text = mySqldr.Item("Times")
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersontitle.Text = mySqldr.Item("Persontitle")
                TxtPersonname.Text = mySqldr.Item("Personname")
                ' Opentype is stored starting at 1, while the combo index starts at 0, so a stored
                ' 2 selects the second entry (index 1).
                ComboOpentype.SelectedIndex = mySqldr.Item("Opentype") - 1
                TxtTotalcost.Value = mySqldr.Item("Totalcost")
                TxtComments.Text = mySqldr.Item("Comments")
                ' The reader is closed before the adapter runs its query on the same open
                ' connection.
                mySqldr.Close()

                Str = "Select * From Opentooldetail" & " Where Docno=" & mParam & " Order By Item"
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
                ' The adapter's command is new, so the code parameter has to be added again here.
                myAdapter.SelectCommand.Parameters.AddWithValue("@SeekCode", SeekCode)

                mDs = New DataSet
                myAdapter.Fill(mDs, "Opentooldetail")

                ' The grid is bound to a fresh table each time, which replaces any rows that were
                ' there before.
                Me.GridControl.DataSource = mDs.Tables("Opentooldetail")
            End If

            ' Fill was given an already open connection and leaves it open, so it is closed
            ' explicitly here.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text.Length > 0 Then Call ShowPersoncode(TxtPersoncode.Text)
    End Sub

    ''' <summary>
    ''' Opens the person search form at a fixed spot and loads whatever code it returns.
    ''' </summary>
    Private Sub BtnSeekPr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPr.Click
        Dim f As New Frm_seekpersoncode
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then Call ShowPersoncode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Fills the person title and name for a code. When no match is found, the typed code stays and
    ''' the other two boxes keep their old text.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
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

        Dim Str As String = ""
        Dim mFind As String = ""
        Dim mParam As String = If(myDatabasetype = 0, "?", "@SeekCode")

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Str = "Select * From Personcode Where Personcode=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@SeekCode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                TxtPersoncode.Text = mySqldr.Item("Personcode")
                TxtPersontitle.Text = mySqldr.Item("Persontitle")
                TxtPersonname.Text = mySqldr.Item("Personname")

            End If
            mySqldr.Close()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


End Class
