' Fills the supplier form's phone and contact grids with blank rows, loads the group-code combo,
' proposes the next document code and looks up a code typed in or picked from a search dialog.
' Each data routine picks its connection, adapter and command classes from myDatabasetype (0
' OleDb, 1 SqlClient, 2 MySql) and opens myConn with myStrConn. The shared members myConn, myCmd,
' myAdapter and mySqldr are replaced on every call, so one routine's objects are never reused by
' the next. The grid builders clear mChkLoop while they add rows and set it again in Finally, even
' when the load fails.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class Frm_apcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds GridControl to the Apphone rows whose Apcode is the literal 'BLANK', then appends nine
    ''' empty rows to the view.
    ''' </summary>
    Private Sub SetTempphone()
        mChkLoop = False

        ' Get row count examination
        'ในตารางจำกัดเพียง ็ 9 รายการ
        Dim myDataset As DataSet
        Dim N As Integer
        Dim MyStr As String
        ' A myDatabasetype other than 0, 1 or 2 creates no new connection, so myConn keeps
        ' whatever object it held before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        MyStr = ""

        MyStr = "Select * From Apphone Where Apcode='BLANK' "

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(MyStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(MyStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(MyStr, myConn)
            End Select

            myDataset = New DataSet
            ' The filled table supplies the columns that the SetFocusedRowCellValue calls below
            ' look up by name, so it must be loaded before the loop.
            myAdapter.Fill(myDataset, "Apphone")

            GridControl.DataSource = myDataset.Tables("Apphone")

            ' Each AddNewRow focuses the new row, so the three blank values go into the row just
            ' added, giving nine blank rows in all.
            For N = 1 To 9


                GridView.AddNewRow()

                GridView.SetFocusedRowCellValue(GridView.Columns("Apphonetype"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns("Apphoneno"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns("Apphoneext"), "")

            Next N

            GridView.MoveFirst()
            myConn.Close()

            ' Exit Sub still runs Finally, so Close is called a second time; closing an already
            ' closed ADO.NET connection has no effect.
            Exit Sub

        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            mChkLoop = True
            myConn.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Works like SetTempphone but on Apcontact and GridControlContact, adding 24 blank rows with
    ''' six blank fields each, birthday included.
    ''' </summary>
    Private Sub SetTempcontact()
        mChkLoop = False

        Dim myDataset As DataSet
        Dim N As Integer
        Dim MyStr As String
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        MyStr = ""

        MyStr = "Select * From Apcontact Where Apcode='BLANK' "

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(MyStr, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(MyStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(MyStr, myConn)
            End Select

            myDataset = New DataSet
            myAdapter.Fill(myDataset, "Apcontact")

            GridControlContact.DataSource = myDataset.Tables("Apcontact")

            For N = 1 To 24


                GridViewContact.AddNewRow()

                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontacttitle"), "")

                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontactname"), "")

                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontactposition"), "")

                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontactbirthday"), "")

                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontacttel"), "")

                GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontactemail"), "")
            Next N

            GridViewContact.MoveFirst()
            myConn.Close()

            Exit Sub

        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            mChkLoop = True
            myConn.Close()

        End Try

    End Sub
    '---------------------------------------------------------------------------------
    '                        M E N U  -- B A R
    '----------------------------------------------------------------------------------

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        SetApgroupcode()
    End Sub
    ''' <summary>
    ''' Refills ComboApgroupcode from Apgroupcode sorted by code, and selects the first entry when
    ''' there is one.
    ''' </summary>
    Private Sub SetApgroupcode()
        Dim MyStr As String = ""

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        ' This second Select creates a new connection, and that connection is the one opened and
        ' handed to the command built above.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection

        End Select

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            MyStr = "Select * From Apgroupcode Order by Apgroupcode "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = MyStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboApgroupcode.Items.Clear()

            Do While mySqldr.Read
                ' Each item is shown as code, " = ", then description, so a row with Apgroupcode
                ' "01" and Apgroupdes "Local" becomes "01 = Local".
                ComboApgroupcode.Items.Add(mySqldr.Item("Apgroupcode") & " = " & mySqldr.Item("Apgroupdes"))
            Loop
            mySqldr.Close()
            myConn.Close()
            ' When the table is empty the combo is left with no selection rather than index 0.
            If ComboApgroupcode.Items.Count > 0 Then ComboApgroupcode.SelectedIndex = 0

            Exit Sub

        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()

        Finally
            ' The wait cursor is reset here, whether the load worked or not.
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds one blank phone row while mChkLoop is False.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        mChkLoop = False

        GridView.AddNewRow()


        GridView.SetFocusedRowCellValue(GridView.Columns("Apphonetype"), "")

        GridView.SetFocusedRowCellValue(GridView.Columns("Apphoneno"), "")

        GridView.SetFocusedRowCellValue(GridView.Columns("Apphoneext"), "")

        ' AddNewRow moves focus to the row it adds, so the delete that follows removes that fresh
        ' row and not the one just blanked.
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)

        mChkLoop = True

    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        mChkLoop = False
        ' With no rows there is nothing to delete, so the call is skipped.
        If GridView.RowCount > 0 Then
            GridView.DeleteRow(GridView.FocusedRowHandle)
        End If
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' While the grid has focus the form stops previewing keys, so keystrokes reach the grid
    ''' without passing through form-level key handlers; LostFocus turns previewing back on.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Switches the caption to add mode and sets mChkrundoc to "Y" before proposing a new code.
    ''' </summary>
    Private Sub BtnRundoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRundoc.Click
        Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub
    ''' <summary>
    ''' Suggests the next supplier code from the Docno table unless myRunDoc is "N".
    ''' </summary>
    Private Sub Rundoc()

        Dim MyStr As String
        If myRunDoc = "N" Then
            Exit Sub
        End If
        '---- Check//Run docno If Edit Return-----
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        MyStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            MyStr = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = MyStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first Docno row is read, and HasRows tells whether the query returned
            ' anything at all.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' The code is the trimmed Apdocref prefix followed by RunDigit of the stored
                ' counter plus one; with Apdocrun 41 the value passed to RunDigit is 42. Nothing
                ' here writes the new counter back to Docno.
                TxtApcode.Text = Trim(mySqldr.Item("Apdocref")) & RunDigit(mySqldr.Item("Apdocrun") + 1)
            End If
            ' The result of this second Read is not used; the reader is dropped when the
            ' connection closes.
            mySqldr.Read()
            myConn.Close()
            Exit Sub

        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try
    End Sub
    '---------------------------------------------------------------------------------
    '                        S E E K  -- D A T A
    '----------------------------------------------------------------------------------


    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' Shows the search dialog modally at a fixed spot, and only after it closes is
        ' myFormParameterStrA checked.
        Dim frmSeek As New Frm_seekapcode
        With frmSeek
            .Location = New Point(129, 101)
            .ShowDialog(Me)
        End With
        ' A value that is blank or only spaces after trimming loads nothing.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowApcode(myFormParameterStrA)
        End If
    End Sub

    Private Sub TxtApcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtApcode.Leave
        ' Unlike the seek button this check does not trim, so text made only of spaces still goes
        ' to ShowApcode.
        If TxtApcode.Text.Length > 0 Then
            ShowApcode(TxtApcode.Text)
        End If
    End Sub
End Class
