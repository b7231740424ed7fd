' Handles the stock-code form's two grids (stock locations and serial numbers), their picker
' dialogs, code extraction from combo text, and the picture box. A shared flag, mChkLoop, gates
' the duplicate checks: handlers that add or delete rows set it False first and back to True
' afterward, and grid focus changes flip it together with KeyPreview. Each duplicate check reads
' the focused row's key cells and passes parallel column and value arrays to
' LocateRowByMultipleValues; a non-negative handle triggers a warning and blanks cells. Picker
' dialogs hand their choice back through the shared myFormParameterStrA, which the caller reads
' after ShowDialog returns.
Imports System.Data.SqlClient
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

#Region "nonform global variable"
#End Region
#Region "Other function,sub routine"

    ''' <summary>
    ''' Recomputes the location grid's summaries before reading, so TxtStquan gets the Locationquan
    ''' summary value including the latest edit rather than a stale one.
    ''' </summary>
    Private Sub CalQuan()
        GridViewLocation.UpdateTotalSummary()
        TxtStquan.Value = Locationquan.SummaryItem.SummaryValue
    End Sub
    ''' <summary>
    ''' Checks the focused location row against the grid by location code, layer, box and channel;
    ''' ColArray and ValueArray are parallel, so entry i of each must describe the same column.
    ''' </summary>
    Private Sub CheckDupLocation()
        ''If it is not in add mode or edit do nothing
        If mChkLoop = False Then ''Do nothing,checking pause

        Else
            Dim ReturnVal As String
            Dim SelectRow As Integer
            Dim RtnRowHandle As Integer
            Dim TmpcurRow As Integer
            Dim TmpWk As String
            Dim TmpWk2 As String
            Dim TmpWk3 As String
            Dim TmpWk4 As String
            Dim ColArray() As DevExpress.XtraGrid.Columns.GridColumn
            Dim ValueArray() As Object
            SelectRow = GridViewLocation.FocusedRowHandle  ''get current row handle
            TmpcurRow = GridViewLocation.RowCount
            ReDim Preserve ColArray(3)
            ColArray(0) = Locationcode
            ColArray(1) = StLayer
            ColArray(2) = StBox
            ColArray(3) = StChannel

            ' Values are read by field name while the search takes column objects; keep both lists
            ' in the same order when adding or removing a key column.
            TmpWk = GridViewLocation.GetFocusedRowCellValue("Locationcode")
            TmpWk2 = GridViewLocation.GetFocusedRowCellValue("StLayer")
            TmpWk3 = GridViewLocation.GetFocusedRowCellValue("StBox")
            TmpWk4 = GridViewLocation.GetFocusedRowCellValue("StChannel")
            ReDim Preserve ValueArray(3)
            ValueArray(0) = TmpWk
            ValueArray(1) = TmpWk2
            ValueArray(2) = TmpWk3
            ValueArray(3) = TmpWk4

            ' A negative handle means no match; any other handle is stored as text in ReturnVal,
            ' so only the literal "Not Found" selects the no-match path below.
            RtnRowHandle = LocateRowByMultipleValues(GridViewLocation, ColArray, ValueArray, 0)
            If RtnRowHandle < 0 Then
                ReturnVal = "Not Found"
                TmpWk = SelectRow
            Else
                ReturnVal = RtnRowHandle
                TmpWk = SelectRow
            End If
            If ReturnVal = "Not Found" Then
            Else
                ' On a match, focus goes back to the edited row and its layer, box and channel are
                ' set to a single space; the location code is kept as entered.
                MessageBox.Show(mCheckStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GridViewLocation.FocusedRowHandle = SelectRow '' Clear the row 
                GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StLayer"), " ")
                GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StBox"), " ")
                GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StChannel"), " ")

            End If
            ' Leaves KeyPreview off so keys stay with the grid, and turns checking back on.
            KeyPreview = False
            mChkLoop = True
        End If
    End Sub
    ''' <summary>
    ''' Checks are paused so the cell writes below skip the duplicate handlers while rows are half
    ''' filled. The loop runs for TmpcurRow 0 and 1, creating two default rows (main location, blank
    ''' position and SN, status Y); the focused one is then deleted, leaving one net new row.
    ''' </summary>
    Private Sub BtnAdditemSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditemSN.Click
        mChkLoop = False
        Dim TmpcurRow As Integer
        TmpcurRow = 0
        Do While TmpcurRow <= 1
            GridViewSN.AddNewRow()
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), GetLocationmain())
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNLayer"), "")
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNBox"), "")
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNChannel"), "")
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), "")
            GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNstatus"), "Y")
            TmpcurRow = TmpcurRow + 1
        Loop
        GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)  ''delete duplicate row    
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' On an empty grid mChkLoop stays False, so checks remain paused until something else, such as
    ''' GridViewSN_GotFocus, sets it back to True.
    ''' </summary>
    Private Sub BtnRemoveItemSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItemSN.Click
        Dim TmpRowcount As Integer
        TmpRowcount = GridViewSN.RowCount
        mChkLoop = False
        ''Check Blank line
        If TmpRowcount = 0 Then
        Else 'Remove Current line
            GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)
            mChkLoop = True
        End If
    End Sub
    ''' <summary>
    ''' A type starting with Y (any case) seeds an empty SN grid with one default row by the same
    ''' add-twice, delete-once pattern as BtnAdditemSN_Click, then focuses the first row. Any other
    ''' type deletes the focused row RowCount + 1 times to empty the grid.
    ''' </summary>
    Private Sub ComboSNtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Tmprow As Integer
        Dim TmpcurRow As Integer

        If Mid(ComboSNtype.Text.ToUpper, 1, 1) = "Y" Then

            If GridViewSN.RowCount = 0 Then

                TmpcurRow = 0
                Do While TmpcurRow <= 1
                    GridViewSN.AddNewRow()
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), GetLocationmain())
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNLayer"), "")
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNBox"), "")
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNChannel"), "")
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), "")
                    GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNstatus"), "Y")
                    TmpcurRow = TmpcurRow + 1
                Loop
                GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)  ''delete duplicate row 
                GridViewSN.MoveFirst()
            End If
        Else
            Tmprow = GridViewSN.RowCount
            For TmpcurRow = 0 To Tmprow
                GridViewSN.DeleteRow(GridViewSN.FocusedRowHandle)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Routes by the column object's Name, not its field name: the four position columns run the
    ''' combined check, the SN column runs the SN-only check.
    ''' </summary>
    Private Sub GridViewSN_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSN.CellValueChanged
        If mChkLoop = False Then ''Do nothing,checking pause
        Else
            If e.Column.Name = "SNLocationcode" Then CheckDup()
            If e.Column.Name = "SNLayer" Then CheckDup()
            If e.Column.Name = "SNBox" Then CheckDup()
            If e.Column.Name = "SNChannel" Then CheckDup()
            If e.Column.Name = "SN" Then CheckDupSN()
        End If
    End Sub
    ''' <summary>
    ''' Searches the SN grid on the SN column alone, using the focused row's SN as the value; on a
    ''' match it warns with mCheckSN and sets that SN to a single space.
    ''' </summary>
    Private Sub CheckDupSN()
        ''If it is not in add mode or edit do nothing
        If mChkLoop = False Then ''Do nothing,checking pause
        Else
            Dim ReturnVal As String
            Dim SelectRow As Integer
            Dim RtnRowHandle As Integer
            Dim TmpRowcount As Integer
            Dim TmpSN As String
            Dim ColArray() As DevExpress.XtraGrid.Columns.GridColumn
            Dim ValueArray() As Object

            SelectRow = GridViewSN.FocusedRowHandle  ''get current row handle
            TmpRowcount = GridViewSN.RowCount
            ReDim Preserve ColArray(0)
            ColArray(0) = SN

            TmpSN = GridViewSN.GetFocusedRowCellValue("SN")

            ReDim Preserve ValueArray(0)
            ValueArray(0) = TmpSN

            RtnRowHandle = LocateRowByMultipleValues(GridViewSN, ColArray, ValueArray, 0)
            If RtnRowHandle < 0 Then
                ReturnVal = "Not Found"
                TmpSN = SelectRow
            Else
                ReturnVal = RtnRowHandle
                TmpSN = SelectRow
            End If

            If ReturnVal = "Not Found" Then
            Else
                MessageBox.Show(mCheckSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GridViewSN.FocusedRowHandle = SelectRow
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), " ")
            End If
            KeyPreview = False
            mChkLoop = True
        End If
    End Sub
    ''' <summary>
    ''' Searches on all five columns, so a row counts as a match only when location, layer, box,
    ''' channel and SN all agree; any position edit rechecks the full key.
    ''' </summary>
    Private Sub CheckDup()
        ''If it is not in add mode or edit do nothing
        If mChkLoop = False Then ''Do nothing,checking pause
        Else
            Dim ReturnVal As String
            Dim SelectRow As Integer
            Dim RtnRowHandle As Integer
            Dim TmpRowcount As Integer
            Dim TmpWk As String
            Dim TmpWk2 As String
            Dim TmpWk3 As String
            Dim TmpWk4 As String
            Dim TmpWk5 As String
            Dim TmpCarunqstr As String
            Dim ColArray() As DevExpress.XtraGrid.Columns.GridColumn
            Dim ValueArray() As Object

            SelectRow = GridViewSN.FocusedRowHandle  ''get current row handle
            TmpRowcount = GridViewSN.RowCount
            ReDim Preserve ColArray(4)
            ColArray(0) = SNLocationcode
            ColArray(1) = SNLayer
            ColArray(2) = SNBox
            ColArray(3) = SNChannel
            ColArray(4) = SN

            TmpWk = GridViewSN.GetFocusedRowCellValue("Locationcode")
            TmpWk2 = GridViewSN.GetFocusedRowCellValue("SNLayer")
            TmpWk3 = GridViewSN.GetFocusedRowCellValue("SNBox")
            TmpWk4 = GridViewSN.GetFocusedRowCellValue("SNChannel")
            TmpWk5 = GridViewSN.GetFocusedRowCellValue("SN")

            ReDim Preserve ValueArray(4)
            ValueArray(0) = TmpWk
            ValueArray(1) = TmpWk2
            ValueArray(2) = TmpWk3
            ValueArray(3) = TmpWk4
            ValueArray(4) = TmpWk5

            RtnRowHandle = LocateRowByMultipleValues(GridViewSN, ColArray, ValueArray, 0)
            If RtnRowHandle < 0 Then
                ReturnVal = "Not Found"
                TmpCarunqstr = SelectRow
            Else
                ReturnVal = RtnRowHandle
                TmpCarunqstr = SelectRow
            End If

            If ReturnVal = "Not Found" Then
            Else
                ' Only the SN cell is blanked on a match; the position cells keep what was
                ' entered.
                MessageBox.Show(mCheckSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GridViewSN.FocusedRowHandle = SelectRow
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SN"), " ")
            End If

            KeyPreview = False
            mChkLoop = True
        End If
    End Sub
    ''' <summary>
    ''' While the SN grid has focus, checks run and the form stops previewing keys, so
    ''' GridViewSN_KeyDown receives them directly.
    ''' </summary>
    Private Sub GridViewSN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSN.GotFocus
        mChkLoop = True
        KeyPreview = False
    End Sub
    ''' <summary>
    ''' Leaving the grid pauses checks and hands key handling back to the form.
    ''' </summary>
    Private Sub GridViewSN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSN.LostFocus
        mChkLoop = False
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Opens the location picker modally; its choice comes back in myFormParameterStrA, and a blank
    ''' or whitespace-only result skips the lookup.
    ''' </summary>
    Private Sub RpSNLocation_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpSNLocation.ButtonClick
        Dim SeekForm = New Frm_seeklocationcode
        SeekForm.Location = New Point(129, 101)
        SeekForm.ShowDialog((Me))
        If Trim(myFormParameterStrA).Length > 0 Then ShowSNLocationcode((myFormParameterStrA))
    End Sub

    ''' <summary>
    ''' Confirms the picked code exists in the Locationcode table before writing it to the focused
    ''' SN row; myDatabasetype selects OLE DB (0), SQL Server (1) or MySQL (2) objects.
    ''' </summary>
    Private Sub ShowSNLocationcode(ByVal SeekCode As String)
        Dim mySql As String

        If (SeekCode.Length = 0) Then

            Exit Sub

        End If
        ' Connection and command are shared fields, recreated for the chosen provider on each call
        ' and then given myStrConn.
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
        mySql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OLE DB binds positional ? markers, so the parameter name added below does not matter
            ' there; SQL Server and MySQL bind by the @Locationcode name.
            If myDatabasetype = 0 Then
                mySql = "Select * From Locationcode Where Locationcode=?"
            Else
                mySql = "Select * From Locationcode Where Locationcode=@Locationcode"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                mySqldr = .ExecuteReader()
            End With

            ' Only the first row is read. The cell takes the database value rather than SeekCode,
            ' so the stored form of the code is used; with no matching row the cell stays
            ' unchanged.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), mySqldr("Locationcode"))
            End If
            myConn.Close()
        Catch myerror As Exception
            ' Any failure while opening, querying or reading shows mErrorMsg followed by the
            ' exception text, then closes the connection.
            MessageBox.Show(mErrorMsg & myerror.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down move to the next cell by sending Tab, Up sends Shift+Tab; Down and Up are
    ''' marked handled so the grid does not also change rows.
    ''' </summary>
    Private Sub GridViewSN_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewSN.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        Else
            ' Function keys call the form's save, delete, clear, print ("P" and "D"), close and
            ' mode-switch routines; Ctrl+L opens the language form unless myVersion is "SS",
            ' passing this form's name through myFormParameterStrA.
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData("P")
            If e.KeyCode = Keys.F6 Then PrintData("D")
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then

                    myFormParameterStrA = Me.Name
                    Dim SeekForm = New Frm_language
                    SeekForm.Location = New Point(129, 101)
                    SeekForm.ShowDialog()
                End If
            End If
        End If
    End Sub
    Private Sub BtnRefreshBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshBrand.Click
        ShowComboBrandcode()
    End Sub
    ''' <summary>
    ''' Returns the combo text before its leftmost "=", scanning from the second-to-last character
    ''' back to the first so each earlier "=" overwrites the result. Example: "AB=Brand" has length
    ''' 8; the scan finds "=" at position 3 and returns Mid(text, 1, 2) = "AB". Text with no "=" in
    ''' the scanned positions is returned whole.
    ''' </summary>
    Function GetBrandcode() As String
        ''=================================================================================
        Dim i As Integer = ComboBrandcode.Text.Length - 1
        GetBrandcode = ComboBrandcode.Text
        While i > 0
            If Mid(ComboBrandcode.Text, i, 1) = "=" Then
                GetBrandcode = Mid(ComboBrandcode.Text, 1, i - 1)
            End If
            i = i - 1
        End While
    End Function
    ''---------------------------------------------------------------------------
    Private Sub BtnLayer_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnLayer.ButtonClick
        ' The picker's result is written to the focused location row without the blank check used
        ' in RpSNLocation_ButtonClick.
        Dim SeekForm = New Frm_seeklayer
        SeekForm.Location = New Point(20, 50)
        SeekForm.ShowDialog((Me))
        GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StLayer"), myFormParameterStrA)

    End Sub
    ''--------------------------------------------------------------------------------
    Private Sub BtnBox_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnBox.ButtonClick
        ' Same picker pattern for the location grid's box cell.
        Dim SeekForm = New Frm_seekbox
        SeekForm.Location = New Point(30, 50)
        SeekForm.ShowDialog((Me))
        GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StBox"), myFormParameterStrA)

    End Sub
    ''--------------------------------------------------------------------------------
    Private Sub BtnChannel_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnChannel.ButtonClick
        ' Same picker pattern for the location grid's channel cell.
        Dim SeekForm = New Frm_seekchannel
        SeekForm.Location = New Point(40, 50)
        SeekForm.ShowDialog((Me))
        GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StChannel"), myFormParameterStrA)

    End Sub

    ''' <summary>
    ''' Same picker pattern for the SN grid's layer cell; when checks are on, the write reaches
    ''' GridViewSN_CellValueChanged and so CheckDup.
    ''' </summary>
    Private Sub BtnSNLayer_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnSNLayer.ButtonClick
        Dim SeekForm = New Frm_seeklayer
        SeekForm.Location = New Point(50, 70)
        SeekForm.ShowDialog((Me))
        GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNLayer"), myFormParameterStrA)

    End Sub

    ''' <summary>
    ''' Same pattern for the SN grid's box cell, also feeding CheckDup through the cell-change
    ''' handler.
    ''' </summary>
    Private Sub BtnSNBox_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnSNBox.ButtonClick
        Dim SeekForm = New Frm_seekbox
        SeekForm.Location = New Point(50, 60)
        SeekForm.ShowDialog((Me))
        GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNBox"), myFormParameterStrA)

    End Sub

    ''' <summary>
    ''' Same pattern for the SN grid's channel cell.
    ''' </summary>
    Private Sub BtnSNChannel_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnSNChannel.ButtonClick
        Dim SeekForm = New Frm_seekchannel
        SeekForm.Location = New Point(50, 50)
        SeekForm.ShowDialog((Me))
        GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("SNChannel"), myFormParameterStrA)

    End Sub
    ''---------------------------------------------------------------------------------
    ''--------------------------------------------------------------------------------
    Private Sub BtnRefreshPdcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshPdcode.Click
        ShowComboPdcode()
    End Sub
    ''' <summary>
    ''' Same extraction as GetBrandcode applied to ComboPdcode: text before the leftmost "=", e.g.
    ''' "P1=Name" gives "P1".
    ''' </summary>
    Function GetPdcode() As String
        ''=================================================================================
        Dim i As Integer = ComboPdcode.Text.Length - 1
        GetPdcode = ComboPdcode.Text
        While i > 0
            If Mid(ComboPdcode.Text, i, 1) = "=" Then
                GetPdcode = Mid(ComboPdcode.Text, 1, i - 1)
            End If
            i = i - 1
        End While
    End Function
    ''' <summary>
    ''' Loads the chosen file into Stpicture and disposes of the image it replaces, keeping the path
    ''' in mPathfile. An empty FileName leaves the picture untouched; FileName is cleared at the end
    ''' so the next opening starts blank.
    ''' </summary>
    Private Sub BtnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenFile.Click
        ''Open picture from picturebox
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Png files (*.png)|*.png|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        OpenFileDialog.ShowDialog()
        mPathfile = OpenFileDialog.FileName
        If mPathfile.Length > 0 Then
            Dim oldImage As Image = Stpicture.Image
            Stpicture.Image = Image.FromFile(mPathfile)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
        OpenFileDialog.FileName = ""
    End Sub

    ''' <summary>
    ''' Asks before clearing. The picture box is emptied before the old image is disposed, so the
    ''' control never shows a disposed image, and mPathfile is reset.
    ''' </summary>
    Private Sub BtnClearImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearImg.Click
        If Stpicture.Image Is Nothing Then
        Else
            If MessageBox.Show(mDeletePicture, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            Else
                Dim oldImage As Image = Stpicture.Image
                Stpicture.Image = Nothing
                oldImage.Dispose()
                mPathfile = ""
            End If
        End If
    End Sub
    Private Sub BtnRefreshstgroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshstgroup.Click
        ShowComboStgroupcode()
    End Sub
    ''' <summary>
    ''' Only in add mode (ChkMode returns "A"): moves to the first location row, and to the first SN
    ''' row when the SN type starts with an uppercase Y, and writes the new main location into its
    ''' location code.
    ''' </summary>
    Private Sub ComboLocationmain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboLocationmain.SelectedIndexChanged
        If ChkMode(Me.Text) = "A" Then
            GridViewLocation.MoveFirst()
            GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), GetLocationmain())
            If Mid(ComboSNtype.Text, 1, 1) = "Y" Then
                GridViewSN.MoveFirst()
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), GetLocationmain())
            End If
        End If
    End Sub
#End Region
End Class
