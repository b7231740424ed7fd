' Backs the customer form's Add mode: clears every input, loads the group-code list, prepares
' blank phone and contact grids, and can fill the code box with the next document number. Each
' database method picks an OleDb, SqlClient or MySQL provider from myDatabasetype, stores it in
' the shared myConn, myCmd, myAdapter and mySqldr fields, opens with myStrConn and closes before
' returning. ClearText drives the reset by calling ShowComboArgroupcode, SetTempphone and
' SetTempcontact in turn. BtnAutorun_Click and ClearText set mChkrundoc to "Y" or "N", recording
' whether the code box was filled by Rundoc.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

#Region "Clear Text"
    ''' <summary>
    ''' Returns the form to a blank Add state. The combo boxes must already hold at least one item,
    ''' because SelectedIndex = 0 throws on an empty list.
    ''' </summary>
    Private Sub ClearText() 'for clear TextBox
        Text = SetMode(mFormtext, "Add")
        If Arpicture.Image IsNot Nothing Then
            ' The old image is disposed before the reference is dropped, so its resources are
            ' freed now rather than waiting for collection.
            Arpicture.Image.Dispose()
            Arpicture.Image = Nothing
        End If
        TxtArcode.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtArcallname.Text = ""
        ComboArtype.SelectedIndex = 0
        ' The group list is reloaded from the database rather than just reset, so groups added
        ' since the form opened appear.
        ShowComboArgroupcode()
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArdocaddr1.Text = ""
        TxtArdocaddr2.Text = ""
        TxtAremail.Text = ""
        TxtArwebsite.Text = ""
        TxtArbirthday.Text = ""
        ComboArsex.SelectedIndex = 0
        ComboArlevel.SelectedIndex = 0
        ComboArpricetype.SelectedIndex = 0
        TxtArcreditmoney.Value = 0
        TxtArcreditday.Value = 0
        TxtArcomments.Text = ""
        TxtArtaxid.Text = ""
        TxtArbranchcode.Text = ""
        TxtLatitude.Text = ""
        TxtLongitude.Text = ""
        ' Rebuilds both grids with fresh blank rows, discarding any phone or contact rows typed
        ' for the previous record.
        SetTempphone()
        SetTempcontact()
        TabControl.SelectedTab = TabPage1
        ' "N" marks the code as not produced by Rundoc; BtnAutorun_Click sets it to "Y".
        mChkrundoc = "N"
        mPathfile = ""
        WebBrowser.Visible = False
        TxtArcode.Focus()
    End Sub
#End Region

#Region "ShowComboArgroupcode"
    Private Sub ShowComboArgroupcode()
        Dim Strsql As String = ""
        ' A myDatabasetype outside 0 to 2 matches no case, so myConn and myCmd keep whatever
        ' objects an earlier call left in them.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Ordering by code fixes the list order, so index 0 is always the lowest group code.
            Strsql = "Select * From Argroupcode Order by Argroupcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ComboArgroupcode.Items.Clear()
            If mySqldr.HasRows = True Then
                While mySqldr.Read
                    ' Each entry has the form "code = description", which GetArgroupcode later
                    ' splits at the "=".
                    ComboArgroupcode.Items.Add(mySqldr.Item("Argroupcode") + " = " + mySqldr.Item("Argroupdes"))
                End While
                ' Selects the first group only when rows exist; an empty table leaves the combo
                ' with no items and no selection.
                ComboArgroupcode.SelectedIndex = 0
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so ClearText carries on with the
            ' remaining fields.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recovers the group code from the combo text by keeping what comes before the "=". Text with
    ''' no "=" is returned whole, and empty text returns "".
    ''' </summary>
    Function GetArgroupcode() As String
        Dim CountPos As Integer = ComboArgroupcode.Text.Length - 1
        GetArgroupcode = ComboArgroupcode.Text
        ' Mid is 1-based and the scan runs from Length-1 down to 1, so the final character is
        ' never tested. Each "=" found overwrites the result, so the leftmost one decides it.
        While CountPos > 0
            If Mid(ComboArgroupcode.Text, CountPos, 1) = "=" Then
                ' For "A01 = Retail" the "=" is at position 5, so the first 4 characters are kept:
                ' "A01 ", including the space before the "=". An "=" at position 1 gives "".
                GetArgroupcode = Mid(ComboArgroupcode.Text, 1, CountPos - 1)
            End If
            CountPos -= 1
        End While
    End Function
#End Region

#Region "Set Temp"
    ''' <summary>
    ''' Binds the phone grid to the Arphone table and appends ten empty rows for the user to fill
    ''' in. mChkLoop stays False while the rows are added.
    ''' </summary>
    Private Sub SetTempphone() ' Display GridControl
        mChkLoop = False
        Dim dt As DataSet
        Dim Sql As String
        Dim i As Integer
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Sql = ""
        ' The filter on the literal code 'Blank' is used to load the table's columns for binding.
        ' Any rows actually stored under that code would also appear in the grid.
        Sql = "Select * From Arphone Where Arcode='Blank'"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Sql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(Sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(Sql, myConn)
            End Select
            dt = New DataSet
            myAdapter.Fill(dt, "Arphone")
            GridControl.DataSource = dt.Tables("Arphone")
            myConn.Close()
            ' The connection is already closed here; the rows are added only to the bound
            ' DataTable in memory, and each is left focused while its three cells are set to "".
            For i = 1 To 10
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Arphonetype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arphoneno"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arphoneext"), "")
            Next
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Resetting mChkLoop in Finally ensures it returns to True even when loading fails.
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as SetTempphone, but for the Arcontact table bound to the contact grid, with six
    ''' blank text columns per row.
    ''' </summary>
    Private Sub SetTempcontact() ' Display GridControl
        mChkLoop = False
        Dim dt As DataSet
        Dim Sql As String
        Dim i As Integer
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Sql = ""
        Sql = "Select * From Arcontact Where Arcode='Blank'"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(Sql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(Sql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(Sql, myConn)
            End Select
            dt = New DataSet
            myAdapter.Fill(dt, "Arcontact")
            GridControlContact.DataSource = dt.Tables("Arcontact")
            myConn.Close()
            ' Twenty-four blank contact rows are prepared, against ten for phones.
            For i = 1 To 24
                GridViewContact.AddNewRow()
                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontacttitle"), "")
                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactname"), "")
                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactposition"), "")
                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactbirthday"), "")
                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontacttel"), "")
                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactemail"), "")
            Next
            GridViewContact.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "View GotFocus "
    ''' <summary>
    ''' Turning KeyPreview off while the grid has focus stops the form from handling keystrokes
    ''' before the grid's editor sees them.
    ''' </summary>
    Private Sub GridView_GotFocus(sender As Object, e As EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub

    ''' <summary>
    ''' Restores form-level key handling once focus leaves the grid.
    ''' </summary>
    Private Sub GridView_LostFocus(sender As Object, e As EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Appends one blank phone row. mChkLoop is held False for the whole operation.
    ''' </summary>
    Private Sub BtnAddPhone_Click(sender As Object, e As EventArgs) Handles BtnAddPhone.Click
        mChkLoop = False
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Arphonetype"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Arphoneno"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Arphoneext"), "")
        ' Starting a second new row and deleting it at once makes the view leave the first row,
        ' which stays in the grid with its blank values.
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemovePhone_Click(sender As Object, e As EventArgs) Handles BtnRemovePhone.Click
        mChkLoop = False
        ' The row-count guard skips the delete when the grid is empty, so the button does nothing
        ' on an empty grid.
        If GridView.RowCount > 0 Then
            GridView.DeleteRow(GridView.FocusedRowHandle)
        End If
        mChkLoop = True
    End Sub

    Private Sub GridViewContact_GotFocus(sender As Object, e As EventArgs) Handles GridViewContact.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewContact_LostFocus(sender As Object, e As EventArgs) Handles GridViewContact.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Contact counterpart of BtnAddPhone_Click, blanking all six contact columns before the same
    ''' add-then-delete step.
    ''' </summary>
    Private Sub BtnAddContact_Click(sender As Object, e As EventArgs) Handles BtnAddContact.Click
        mChkLoop = False
        GridViewContact.AddNewRow()
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontacttitle"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactname"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactposition"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactbirthday"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontacttel"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Arcontactemail"), "")
        GridViewContact.AddNewRow()
        GridViewContact.DeleteRow(GridViewContact.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveContact_Click(sender As Object, e As EventArgs) Handles BtnRemoveContact.Click
        mChkLoop = False
        ' Deletes only the focused contact row, and only when the grid has rows.
        If GridViewContact.RowCount > 0 Then
            GridViewContact.DeleteRow(GridViewContact.FocusedRowHandle)
        End If
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Copies the two main address lines into the document address lines, overwriting whatever they
    ''' held.
    ''' </summary>
    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles BtnCopy.Click
        TxtArdocaddr1.Text = TxtAraddr1.Text
        TxtArdocaddr2.Text = TxtAraddr2.Text
    End Sub

    ''' <summary>
    ''' The flag is set before Rundoc runs, so it reads "Y" even if Rundoc fails or finds no Docno
    ''' row.
    ''' </summary>
    Private Sub BtnAutorun_Click(sender As Object, e As EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
    End Sub

    ''' <summary>
    ''' Builds the next customer code from the Docno table. It only reads the stored counter;
    ''' nothing here writes an incremented value back.
    ''' </summary>
    Private Sub Rundoc()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim Strsql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Strsql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first Docno row is read. With no rows, HasRows is False and TxtArcode keeps
            ' its text.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The prefix Ardocref is joined to RunDigit's result for the stored counter plus
                ' one; with Ardocref "AR" and Ardocrun 41, the box gets "AR" followed by
                ' RunDigit(42).
                TxtArcode.Text = mySqldr.Item("Ardocref") & RunDigit(mySqldr.Item("Ardocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a non-empty code box passes the typed code to ShowArcode; leaving it empty does
    ''' nothing.
    ''' </summary>
    Private Sub TxtArcode_Leave(sender As Object, e As EventArgs) Handles TxtArcode.Leave
        If TxtArcode.Text.Length > 0 Then
            ShowArcode(TxtArcode.Text)
        End If
    End Sub
#End Region

End Class
