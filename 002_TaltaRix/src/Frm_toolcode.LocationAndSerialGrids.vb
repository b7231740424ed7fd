' Manages two grids on the tool code form: a location grid whose quantity total is copied into
' TxtToolquan, and a serial-number grid keyed by location and serial. Add and remove buttons and
' the serial-type combo create or drop rows. Lookup buttons open a location search dialog that
' hands its pick back through the shared myFormParameterStrA, which is then checked against the
' Locationcode table and written into the focused row. Cell edits run duplicate checks that are
' gated by mChkLoop, so programmatic fills must clear that flag first. Grid focus turns form
' KeyPreview off, and each grid's KeyDown handler takes over the shortcut keys.
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mChkLoop is cleared so the blank code written below does not run CheckDupLocation through
    ''' CellValueChanged. Inside the loop, the second AddNewRow moves off the row just filled so its
    ''' values are posted, and DeleteRow then drops the extra new row.
    ''' </summary>
    Private Sub BtnAddItemToolcodelocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItemToolcodelocation.Click
        mChkLoop = False
        GridViewLocation.AddNewRow()
        For i As Integer = 0 To 1
            GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), "")
            GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationquan"), 0)
            GridViewLocation.AddNewRow()
            GridViewLocation.DeleteRow(GridViewLocation.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Removal stops when one row is left, so the grid keeps at least one row. After a delete the
    ''' quantity total is recomputed.
    ''' </summary>
    Private Sub BtnRemoveToolcodelocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveToolcodelocation.Click
        Dim mRowCount As Integer
        mRowCount = GridViewLocation.RowCount
        If mRowCount = 1 Then
            Exit Sub
        End If
        GridViewLocation.DeleteRow(GridViewLocation.FocusedRowHandle)
        CalQuan()
    End Sub

    ''' <summary>
    ''' While the grid has focus the form no longer previews keys, so keystrokes go to
    ''' GridViewLocation_KeyDown rather than the form's own handler.
    ''' </summary>
    Private Sub GridViewLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewLocation.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewLocation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewLocation.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' The search dialog is modal and owned by this form; its choice comes back in
    ''' myFormParameterStrA. A blank or whitespace-only result leaves the row unchanged.
    ''' </summary>
    Private Sub RpLocationcode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationcode.ButtonClick
        Dim mFrm As New Frm_seeklocationcode
        mFrm.Location = New Point(129, 101)
        mFrm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowLocationcode(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Checks that SeekCode exists in the Locationcode table and, if so, writes the stored code
    ''' into the focused location row. myDatabasetype picks the provider: 0 OleDb, 1 SQL Server, 2
    ''' MySQL. Because myConn and myCmd are rebuilt on each call for these types, parameters do not
    ''' pile up across calls.
    ''' </summary>
    Private Sub ShowLocationcode(ByVal SeekCode As String)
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            ' OleDb takes positional "?" placeholders, while the other providers bind the named
            ' @Locationcode.
            mSql = "Select * From Locationcode Where Locationcode=" & If(myDatabasetype = 0, "?", "@Locationcode")
            With myCmd
                .CommandType = CommandType.Text : .CommandText = mSql : .Connection = myConn
                ' The parameter comes from the command itself, so it has the right provider type.
                ' It is held late-bound as Object so one block serves all three providers.
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Locationcode" : mParam.Value = SeekCode
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows, so on a match Item reads the first returned row. With
            ' no match the focused cell is not touched.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), mySqldr.Item("Locationcode"))
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any connection or query failure is shown to the user and the connection is closed.
            ' The grid is left as it was.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down are turned into Tab, and Up into Shift+Tab, so the keys move between cells.
    ''' Setting Handled on the arrow keys stops the grid from also changing rows. Function keys run
    ''' the form's save, delete, clear, print and mode actions. Ctrl+L opens the language form and
    ''' passes this form's name through myFormParameterStrA, except when myVersion is "SS".
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Text = SwitchMode(Text)
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim mFrm As New Frm_language
            mFrm.Location = New Point(129, 101)
            mFrm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key mapping as GridView_KeyDown, so shortcuts behave alike while the location
    ''' grid has focus.
    ''' </summary>
    Private Sub GridViewLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Text = SwitchMode(Text)
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim mFrm As New Frm_language
            mFrm.Location = New Point(129, 101)
            mFrm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' A code change is checked for duplicates before the total is refreshed. A quantity change
    ''' only refreshes the total.
    ''' </summary>
    Private Sub GridViewLocation_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewLocation.CellValueChanged
        If e.Column.Name = "Locationcode" Then
            CheckDupLocation()
            CalQuan()
        End If
        If e.Column.Name = "Locationquan" Then
            CalQuan()
        End If
    End Sub

    ''' <summary>
    ''' UpdateTotalSummary must run first so SummaryValue reflects the current rows. The result is
    ''' then copied into TxtToolquan.
    ''' </summary>
    Private Sub CalQuan()
        GridViewLocation.UpdateTotalSummary()
        TxtToolquan.Value = Locationquan.SummaryItem.SummaryValue
    End Sub

    ''' <summary>
    ''' Looks up the focused row's Locationcode in the Locationcode column starting at row 0 and
    ''' treats any hit as a duplicate. For example, mLoc = 2 gives mCol "2", which triggers the
    ''' warning, while mLoc = -1 gives "Not Found" and passes.
    ''' </summary>
    Private Sub CheckDupLocation()
        If mChkLoop = False Then Exit Sub
        Dim mFocusedRow As Integer = GridViewLocation.FocusedRowHandle
        Dim mRowCount As Integer = GridViewLocation.RowCount
        Dim mGridColumnItem() As GridColumn = {Me.Locationcode}
        Dim mLocationcode As String = GridViewLocation.GetFocusedRowCellValue("Locationcode")
        Dim mStrItem() As Object = {mLocationcode}
        Dim mLoc As Integer = LocateRowByMultipleValues(GridViewLocation, mGridColumnItem, mStrItem, 0)
        Dim mCol As String
        Dim mRow As String
        If mLoc < 0 Then
            mCol = "Not Found"
            mRow = mFocusedRow
        Else
            mCol = mLoc
            mRow = mFocusedRow
        End If
        If mCol <> "Not Found" Then
            MessageBox.Show(mCheckStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GridViewLocation.FocusedRowHandle = mFocusedRow
            ' Writing a single space replaces the duplicate code. Doing so raises CellValueChanged
            ' again, which re-runs this check on the new value.
            GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), " ")
        End If
        ' Every path ends with KeyPreview off and mChkLoop set back on, so later edits are checked
        ' again.
        KeyPreview = False
        mChkLoop = True
    End Sub

    '*******************Insert Grid SN Location*********************'
    Private Sub BtnAdditemSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemSN.Click
        ' Two rows are filled with blank location and serial and a status of "Y", then the focused
        ' one is deleted. Duplicate checks here only run while mChkLoop is True, and
        ' GridViewSN_LostFocus clears that flag.
        For i As Integer = 0 To 1
            GridViewSN.AddNewRow()
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), "")
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), "")
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNstatus"), "Y")
        Next
        GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)
    End Sub

    Private Sub BtnRemoveItemSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItemSN.Click
        Dim mRowCount As Integer
        mRowCount = GridViewSN.RowCount
        If mRowCount = 0 Then
            Exit Sub
        End If
        GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' The choice is judged by its first letter, in any case. "Y" seeds one serial row with the
    ''' main location from GetLocationmain, but only if the grid is empty. Any other choice deletes
    ''' the focused row repeatedly.
    ''' </summary>
    Private Sub ComboToolsntype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboToolsntype.SelectedIndexChanged
        If Mid(ComboToolsntype.Text.ToUpper, 1, 1) = "Y" Then
            If GridViewSN.RowCount = 0 Then
                For i As Integer = 0 To 1
                    GridViewSN.AddNewRow()
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), GetLocationmain())
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), "")
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNstatus"), "Y")
                Next
                GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)
                GridViewSN.MoveFirst()
            End If
        Else
            Dim mRowCount As Integer = GridViewSN.RowCount
            ' The loop runs mRowCount + 1 times. For example, with 3 rows it calls DeleteRow 4
            ' times, each on whichever row is focused.
            For i As Integer = 0 To mRowCount
                GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)
            Next
        End If
    End Sub

    ''' <summary>
    ''' A change to either the location or the serial column runs the combined pair check in
    ''' CheckDup.
    ''' </summary>
    Private Sub GridViewSN_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSN.CellValueChanged
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Locationcode" Then CheckDup()
        If e.Column.Name = "SN" Then CheckDup()
    End Sub

    ''' <summary>
    ''' Does the same as CheckDupLocation, but only on the SN column and with the mCheckSN message.
    ''' On a hit it blanks the serial to a single space.
    ''' </summary>
    Private Sub CheckDupSN()
        If mChkLoop = False Then Exit Sub
        Dim mFocusedRow As Integer = GridViewSN.FocusedRowHandle
        Dim mRowCount As Integer = GridViewSN.RowCount
        Dim mGridColumnItem() As GridColumn = {Me.SN}
        Dim mSN As String = GridViewSN.GetFocusedRowCellValue("SN")
        Dim mStrItem() As Object = {mSN}
        Dim mLoc As Integer = LocateRowByMultipleValues(GridViewSN, mGridColumnItem, mStrItem, 0)
        Dim mCol As String
        Dim mRow As String
        If mLoc < 0 Then
            mCol = "Not Found"
            mRow = mFocusedRow
        Else
            mCol = mLoc
            mRow = mFocusedRow
        End If
        If mCol <> "Not Found" Then
            MessageBox.Show(mCheckSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GridViewSN.FocusedRowHandle = mFocusedRow
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), " ")
        End If
        KeyPreview = False
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Treats a row as a duplicate only when both Locationcode and SN match, so the same serial at
    ''' two locations passes. On a hit only the SN cell is blanked; the location is kept.
    ''' </summary>
    Private Sub CheckDup()
        If mChkLoop = False Then Exit Sub
        Dim mFocusedRow As Integer = GridViewSN.FocusedRowHandle
        Dim mRowCount As Integer = GridViewSN.RowCount
        Dim mGridColumnItem() As GridColumn = {Me.Locationcode, Me.SN}
        Dim mLocationcode As String = GridViewSN.GetFocusedRowCellValue("Locationcode")
        Dim mSN As String = GridViewSN.GetFocusedRowCellValue("SN")
        Dim mStrItem() As Object = {mLocationcode, mSN}
        Dim mLoc As Integer = LocateRowByMultipleValues(GridViewSN, mGridColumnItem, mStrItem, 0)
        Dim mCol As String
        Dim mRow As String
        If mLoc < 0 Then
            mCol = "Not Found"
            mRow = mFocusedRow
        Else
            mCol = mLoc
            mRow = mFocusedRow
        End If
        If mCol <> "Not Found" Then
            MessageBox.Show(mCheckSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            GridViewSN.FocusedRowHandle = mFocusedRow
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), " ")
        End If
        KeyPreview = False
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Entering the serial grid turns duplicate checks on, and leaving it turns them off.
    ''' KeyPreview moves the other way, so form keys are handled here only while the grid has focus.
    ''' </summary>
    Private Sub GridViewSN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSN.GotFocus
        mChkLoop = True
        KeyPreview = False
    End Sub

    Private Sub GridViewSN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSN.LostFocus
        mChkLoop = False
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Follows the same dialog and myFormParameterStrA flow as the location grid's lookup, but
    ''' targets the serial grid.
    ''' </summary>
    Private Sub RpSNLocation_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSNLocation.ButtonClick
        Dim mFrm As New Frm_seeklocationcode
        mFrm.Location = New Point(129, 101)
        mFrm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowLocationcodeSN(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same provider choice and query as ShowLocationcode, but writes the matched code
    ''' into the focused serial row. With mChkLoop on, that write goes through CheckDup.
    ''' </summary>
    Private Sub ShowLocationcodeSN(ByVal SeekCode As String)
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            mSql = "Select * From Locationcode Where Locationcode=" & If(myDatabasetype = 0, "?", "@Locationcode")
            With myCmd
                .CommandType = CommandType.Text : .CommandText = mSql : .Connection = myConn
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Locationcode" : mParam.Value = SeekCode
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), mySqldr.Item("Locationcode"))
            End If
            ' The connection is closed before the reader here, the reverse of the order used in
            ' ShowLocationcode.
            myConn.Close()
            mySqldr.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
