' Localizes this form from a per-form language file, handles keyboard shortcuts, applies the
' user's permission flags to the toolstrip, and resets the return entry form with a fresh detail
' grid. SetLanguage fills the message variables, such as mErrorMsg, that the other methods later
' show, so it should run before them for messages to appear in the chosen language.
' CleckPermission and SetTemp share the form-level myConn, myCmd and myAdapter fields, each
' rebuilding them for the provider chosen by myDatabasetype. ClearText resets the header fields
' and then calls SetTemp to rebind the grid. Shortcut keys are handled twice, once by the form and
' once by the grid, and KeyPreview is switched whenever the grid gains or loses focus.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    '------------- Language Setting ------------------
    Private Sub SetLanguage()
        Dim strFilePath, strLineText, strCode As String
        Dim strChar() As String
        Dim StrReader As System.IO.StreamReader

        ' The path is built from the startup folder, a Language subfolder and the form's Name, so
        ' this form reads Language\Frm_returntool.ns; when the file is absent, captions stay as
        ' designed and the message variables keep their earlier values.
        strFilePath = Application.StartupPath & "\Language\" & Name & ".ns"
        If Not System.IO.File.Exists(strFilePath) Then
        Else
            ' *** Open File and Get Command & KeyWord
            StrReader = System.IO.File.OpenText(strFilePath)
            Try
                strLineText = StrReader.ReadLine
                While Not strLineText Is Nothing
                    ' Each line is split on commas, and the first field, trimmed, is the category
                    ' code; the whole array goes to the helpers, so a line with no comma yields a
                    ' one-element array.
                    strChar = Split(strLineText, ",")
                    strCode = Trim(strChar(0))
                    ' These six control categories share one helper, which is also handed the
                    ' TabControl and ToolTip.
                    If strCode = "LAB" Or strCode = "BTN" Or strCode = "CHB" Or strCode = "TOT" Or strCode = "GRB" Or strCode = "TAB" Then
                        ShowLangText(Me, TabControl, ToolTip, strChar)
                    End If
                    If strCode = "RBT" Then
                        ShowLangRadio(Me, TabControl, strChar)
                    End If
                    If strCode = "CMB" Then
                        ShowLangCombo(Me, TabControl, strChar)
                    End If
                    If strCode = "FRM" Then
                        ShowLangForm(Me, strChar)
                    End If
                    If strCode = "TST" Or strCode = "TSP" Then
                        ShowLangToolStrip(Me, strChar)
                    End If
                    If strCode = "GRD" Then
                        ShowLangGrid(Me, GridView, strChar)
                    End If
                    ' For MSG lines the second field picks which message variable is set, and
                    ' unknown subcodes are ignored; a repeated subcode overwrites the earlier
                    ' text, and a MSG line with no comma would fail on strChar(1).
                    If strCode = "MSG" Then
                        If strChar(1) = "ADD" Then
                            mAddMsg = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "EDT" Then
                            mEditMsg = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "DEL" Then
                            mDeleteMsg = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "WAN" Then
                            mWarningMsg = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "DUP" Then
                            mDupMsg = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "NFD" Then
                            mNotFoundMsg = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "CHD" Then
                            mChkDes = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "CKS" Then
                            mChkStock = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "CSC" Then
                            mChkSNCount = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "SND" Then
                            mSNDup = ShowLangMSG(strChar(1), strChar)
                        End If
                        If strChar(1) = "CSN" Then
                            mChkSN = ShowLangMSG(strChar(1), strChar)
                        End If
                    End If
                    strLineText = StrReader.ReadLine
                    ' Reading stops at the first empty or whitespace-only line, so entries after a
                    ' blank line are never applied; at end of file ReadLine returns Nothing, and
                    ' VB's Trim turns that into an empty string, so the loop also exits here.
                    If Trim(strLineText).Length = 0 Then Exit While
                End While
                StrReader.Close()
            Finally
                If Not StrReader Is Nothing Then
                    CType(StrReader, IDisposable).Dispose()
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' These shortcuts only reach this handler while KeyPreview is True. Enter and Down move focus
    ''' forward through a simulated Tab, and Up moves it back with Shift+Tab. F2 saves, F3 deletes,
    ''' F4 clears, F5 and F6 call PrintData with "P" and "D", F9 closes, and F12 replaces the title
    ''' through SwitchMode.
    ''' </summary>
    Private Sub Frm_returntool_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            Else
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                With frm
                    .Location = New Point(129, 101)
                    frm.ShowDialog()
                End With
                frm.Dispose()
            End If
        End If
    End Sub
    Private Sub Frm_returntool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The carriage return is marked handled so controls do not also process the Enter that
        ' KeyDown already turned into a Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub

    Private Sub CleckPermission()
        ' Type 0 uses OleDb, 1 uses SQL Server and 2 uses MySQL; any other value leaves the
        ' previous connection and command objects in place.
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
        Dim strFormRef, strSql As String
        strSql = ""
        strFormRef = Name
        Dim strUserParam As String = "@Usercode"
        Dim strFormParam As String = "@Formname"
        ' OleDb binds parameters by position with "?" placeholders, so the user code must be added
        ' before the form name, matching their order in the SQL.
        If myDatabasetype = 0 Then
            strUserParam = "?"
            strFormParam = "?"
        End If
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            strSql = "Select * From Permission Where Usercode=" & strUserParam & " "
            strSql = strSql + "And Formname=" & strFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue(strUserParam, myUserCode)
                .Parameters.AddWithValue(strFormParam, strFormRef)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is used; HasRows reports whether the reader returned any
            ' row, independent of this Read.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are uppercased, so "n" and "N" both deny; only exactly "N" disables a
                ' button, and an empty or other value leaves it enabled. Save is disabled only
                ' when both add and edit are denied.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanadd = "N" And mCanedit = "N" Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            ' When no permission row exists, every toolstrip button keeps its current state.
            myConn.Close()
        Catch ex As Exception
            ' The message is prefixed with mErrorMsg, which holds language-file text only if
            ' SetLanguage has already run.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' The title is reset to Add mode, and the date and time fields are set to the current
        ' moment.
        Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = DateTime.Now
        TxtTimes.Text = Timenow()
        TxtRefdoc.Text = ""
        TxtPersoncode.Text = ""
        TxtPersontitle.Text = ""
        TxtPersonname.Text = ""
        TxtTotalcost.Value = 0
        TxtComments.Text = ""
        ' The header is cleared before the grid is rebuilt; mChkrundoc is "N" here, while
        ' BtnAutorun sets it to "Y" before calling Rundoc.
        SetTemp()
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

    Private Sub SetTemp()
        ' The flag stays False for the whole reset and becomes True again only if the grid rebuild
        ' succeeds; after an exception it stays False.
        mChkLoop = False
        Dim myDs As DataSet
        Dim strSql As String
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
        strSql = ""
        ' This query is used to get the Returntooldetail columns for binding; any rows actually
        ' stored under Docno 'Blank' would also load, ahead of the blank rows.
        strSql = "Select * From Returntooldetail Where Docno='Blank'"
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(strSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(strSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(strSql, myConn)
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Returntooldetail")
            GridControl.DataSource = myDs.Tables("Returntooldetail")
            ' AddNewRow focuses the row it creates, so each SetFocusedRowCellValue writes into
            ' that new row. Items are numbered as text "1" to "18", numeric columns start at zero
            ' and text columns start empty.
            For i As Integer = 1 To 18
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(i))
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
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            Next
            ' Focus returns to row one so entry starts at the top of the grid.
            GridView.MoveFirst()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' Turning KeyPreview off stops the form's KeyDown from also firing while the grid handles
        ' the same shortcuts itself.
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Down and Up are marked handled so the grid does not also move its focused row. Enter is not
    ''' marked handled, so the grid still processes it as well. The other keys mirror the form-level
    ''' shortcuts.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            Else
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                With frm
                    .Location = New Point(129, 101)
                    frm.ShowDialog()
                End With
                frm.Dispose()
            End If
        End If
    End Sub
    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        ' After the focused row is removed, the totals are recalculated only if rows remain; an
        ' empty grid just zeroes the total cost.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        If GridView.RowCount > 0 Then
            CalTempall()
            CalcalateCost()
        Else
            TxtTotalcost.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Autorun switches the title to Add mode and sets mChkrundoc to "Y" before Rundoc runs.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub

End Class
