' Builds the stock-code form's report output and manages its location grid. PrintData opens a
' connection for the configured database type, fills one DataSet from four queries keyed on the
' stock code, and hands it to a Stimulsoft report for preview or design before writing a log entry
' in a transaction. The grid handlers use the shared flag mChkLoop to keep CellValueChanged from
' running duplicate checks and quantity totals while rows are being added or removed
' programmatically. Key handlers map function keys to save, delete, clear, print, design, close
' and mode switching, and lookup dialogs return their choice through myFormParameterStrA.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Stimulsoft.Report

Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "P" shows the report viewer and any other value opens the designer; each mode first checks
    ''' its own permission flag and returns silently when that flag is "N".
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' myDatabasetype selects the provider: 0 is OleDb (Access), 1 is SQL Server, 2 is MySQL;
        ' the same value picks the matching adapter type for each query below.
        Select Case myDatabasetype
            Case 0              'ระบบใช้ Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1              'ระบบใช้ SQL Server
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2              'ระบบใช้ MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        'Create and open Report
        Dim mReport As New StiReport
        Dim mPath As String = myReportPath & "\" & "Rep_stcode.mrt"
        'Create connection
        Dim mySQL As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Closing first lets the shared connection object be re-pointed at myStrConn even
                ' if an earlier caller left it open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------------Main---------------------------------------------------------
            mySQL = "Select * From Stcodemain Where Stcode=@Stcode"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            ' OleDb binds parameters by position rather than name; this works because each query
            ' has exactly one parameter.
            myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            Dim myDsMain As New DataSet
            ' All four tables go into the same DataSet under fixed table names, which the report
            ' template's data sources must match.
            myAdapter.Fill(myDsMain, "Stcodemain")
            '------------------------------------------------------Sub---------------------------------------------------------
            mySQL = "Select * From Stcodecount Where Stcode=@Stcode  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            myAdapter.Fill(myDsMain, "Stcodecount")
            '-----------------------------------------------------FrmSubDetail-------------------------------------------------
            mySQL = "Select * From View_stlocation Where Stcode=@Stcode  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            myAdapter.Fill(myDsMain, "View_stlocation")
            '-----------------------------------------------------FrmSub_sn-------------------------------------------------
            mySQL = "Select * From View_stsn Where Stcode=@Stcode  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySQL, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySQL, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(mySQL, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            myAdapter.Fill(myDsMain, "View_stsn")
            '-----------------------------------------------------------------------------------------------------------------
            If mChkprintdata = "P" Then
                ' Only print mode stops on a missing stock code; design mode continues with empty
                ' tables so the layout can still be edited.
                If myDsMain.Tables("Stcodemain").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The template path is myReportPath plus Rep_stcode.mrt.
            mReport.Load(mPath)
            mReport.Compile()
            ' Variables are assigned after Compile so they land on the compiled report instance
            ' that is then shown.
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName

            mReport.RegData(myDsMain)
            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If
            '--------------------------------------------------------------
            '****Start Stcode
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0              'ระบบใช้ Access
                    If mChkprintdata = "P" Then SaveLogAccess(Me.Text, Me.Name, TxtStcode.Text, "P", "", myConn, myCmd, myTr) Else SaveLogAccess(Me.Text, Me.Name, TxtStcode.Text, "S", "", myConn, myCmd, myTr)
                Case 1              'ระบบใช้ SQL Server
                    If mChkprintdata = "P" Then SaveLogSQLServer(Me.Text, Me.Name, TxtStcode.Text, "P", "", myConn, myCmd, myTr) Else SaveLogSQLServer(Me.Text, Me.Name, TxtStcode.Text, "S", "", myConn, myCmd, myTr)
                Case 2              'ระบบใช้ MySQL
                    If mChkprintdata = "P" Then SaveLogMySQL(Me.Text, Me.Name, TxtStcode.Text, "P", "", myConn, myCmd, myTr) Else SaveLogMySQL(Me.Text, Me.Name, TxtStcode.Text, "S", "", myConn, myCmd, myTr)
            End Select
            myTr.Commit()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' Runs on every path, including the early not-found exit, which has already closed the
            ' connection.
            myConn.Close()
        End Try
    End Sub
#Region "Frm_stcode_DXEvents"


    ''' <summary>
    ''' Sets default values on a new row, then calls AddNewRow again and deletes the focused
    ''' placeholder, which leaves the first row holding those defaults.
    ''' </summary>
    Private Sub BtnAddItemStcodelocation_Click(sender As Object, e As EventArgs) Handles BtnAddItemStcodelocation.Click
        ' Clearing mChkLoop makes GridViewLocation_CellValueChanged exit early, so the default
        ' values do not trigger duplicate checks or recalculation.
        mChkLoop = False
        GridViewLocation.AddNewRow()
        GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), "")
        GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StLayer"), "")
        GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StBox"), "")
        GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("StChannel"), "")
        GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationquan"), 0)
        GridViewLocation.AddNewRow()

        GridViewLocation.DeleteRow(GridViewLocation.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveStcodelocation_Click(sender As Object, e As EventArgs) Handles BtnRemoveStcodelocation.Click
        mChkLoop = False
        Dim intRowCount As Integer
        intRowCount = GridViewLocation.RowCount
        ' The last remaining row is never deleted; the flag is restored in both branches so later
        ' edits are handled again.
        If intRowCount = 1 Then
            mChkLoop = True
        Else
            GridViewLocation.DeleteRow(GridViewLocation.FocusedRowHandle)
            ' Totals are recomputed because the deleted row's Locationquan no longer counts.
            CalQuan()

            mChkLoop = True
        End If
    End Sub


    Private Sub GridViewLocation_GotFocus(sender As Object, e As EventArgs) Handles GridViewLocation.GotFocus
        ' Turning off KeyPreview while the grid has focus stops form-level key handling, so
        ' GridViewLocation_KeyDown alone handles these keys; LostFocus turns it back on.
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewLocation_LostFocus(sender As Object, e As EventArgs) Handles GridViewLocation.LostFocus
        Me.KeyPreview = True
    End Sub


    Private Sub BtnRefreshLocation_Click(sender As Object, e As EventArgs) Handles BtnRefreshLocation.Click
        ShowComboLocationmain()
    End Sub

    ''' <summary>
    ''' Returns the text before an "=" in the combo text, or the whole text if none is found. The
    ''' loop scans positions Length-1 down to 1 and overwrites the result at each "=", so the
    ''' leftmost one wins; the last character is never checked. Example: "A01=Main store" has "=" at
    ''' position 4 and yields "A01". Empty text makes myLen -1, skips the loop and returns "".
    ''' </summary>
    Function GetLocationmain() As String
        Dim myStrPara As String
        Dim myLen As Integer
        myLen = (ComboLocationmain.Text.Length) - 1
        myStrPara = ComboLocationmain.Text
        While (myLen > 0)
            If VB.Mid(ComboLocationmain.Text, myLen, 1) = "=" Then
                myStrPara = VB.Mid(ComboLocationmain.Text, 1, myLen - 1)
            End If
            myLen = myLen - 1
        End While
        Return (myStrPara)
    End Function

    Private Sub RpLocationcode_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationcode.ButtonClick
        ' The lookup dialog is modal and writes its selection into the shared myFormParameterStrA,
        ' which is checked once it closes.
        Dim FrmNew As New Frm_seeklocationcode
        FrmNew.Location = New System.Drawing.Point(129, 101)
        FrmNew.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then ShowLocationcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Confirms the code exists in Locationcode and copies the stored value into the focused grid
    ''' row; an unknown code leaves the cell unchanged.
    ''' </summary>
    Private Sub ShowLocationcode(SeekCode As String)
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        ' A new connection and command are created on every call, so parameters from earlier
        ' lookups do not build up on the command.
        Select Case myDatabasetype
            Case 0              'ระบบใช้ Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1              'ระบบใช้ SQL Server
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2              'ระบบใช้ MySQL
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim strSQL As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strSQL = "Select * From Locationcode Where Locationcode=@Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                mySqldr = .ExecuteReader

            End With
            ' Read moves to the first row; HasRows is checked separately so an empty result does
            ' not reach Item.
            mySqldr.Read()
            If (mySqldr.HasRows = True) Then
                ' Setting the cell raises CellValueChanged, so when mChkLoop is True the duplicate
                ' check and quantity recalculation also run.
                GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), mySqldr.Item("Locationcode"))

            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Enter and Down move forward one cell by sending Tab, Up sends Shift+Tab; function keys run
    ''' the form's commands, F5 previewing and F6 designing the report. The handler has no Handles
    ''' clause, so it runs only if wired up in code.
    ''' </summary>
    Private Sub GridView_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language form is not offered when myVersion is "SS"; otherwise the form name
            ' goes through myFormParameterStrA so the dialog knows which form to edit.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FrmNew As New Frm_language
                FrmNew.Location = New System.Drawing.Point(129, 101)
                FrmNew.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same key map as GridView_KeyDown, but Down and Up set Handled so the grid does not also move
    ''' the focused row, leaving Tab navigation as the only movement.
    ''' </summary>
    Private Sub GridViewLocation_KeyDown(sender As Object, e As KeyEventArgs) Handles GridViewLocation.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FrmNew As New Frm_language
                FrmNew.Location = New System.Drawing.Point(129, 101)
                FrmNew.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any edit to Locationcode, StLayer, StBox or StChannel runs the duplicate-location check
    ''' before recalculating; a Locationquan edit only recalculates, since quantity plays no part in
    ''' a row's location.
    ''' </summary>
    Private Sub GridViewLocation_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewLocation.CellValueChanged
        ' This skip is what lets the add and remove handlers change rows without running these
        ' checks.
        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "Locationcode" Then
            CheckDupLocation()
            CalQuan()
        End If
        If e.Column.Name = "StLayer" Then
            CheckDupLocation()
            CalQuan()
        End If
        If e.Column.Name = "StBox" Then
            CheckDupLocation()
            CalQuan()
        End If
        If e.Column.Name = "StChannel" Then
            CheckDupLocation()
            CalQuan()
        End If
        If e.Column.Name = "Locationquan" Then
            CalQuan()
        End If
    End Sub

#End Region
End Class
