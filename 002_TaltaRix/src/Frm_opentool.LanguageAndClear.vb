' Sets up the tool-opening form and resets it for a new document. On load it applies the
' translated captions and messages from the form's language file, reads the current user's
' permissions for this form, and clears the entry fields. Clearing also rebinds the detail grid to
' an empty Opentooldetail table holding 19 numbered blank rows. The methods share module-level
' state: the connection, command, adapter and reader objects, the permission flags and the message
' strings. The same function keys work whether the form or the grid has focus, because KeyPreview
' is switched off while the grid is focused and the grid's own handler repeats the shortcuts.
Imports System.IO
Imports System.Data
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports Infragistics.Win.UltraWinEditors
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters: captions are translated before mFormtext is stored, so the base title
    ''' that ClearText passes to SetMode is the translated one. SetLanguage also fills mErrorMsg
    ''' before CleckPermission can show an error.
    ''' </summary>
    Private Sub Frm_opentool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns beside the executable one line at a time and splits each
    ''' line on commas. The first field is a tag that picks which helper applies the line. If the
    ''' file is missing, nothing is changed, and controls and message variables keep their current
    ''' values.
    ''' </summary>
    Private Sub SetLanguage()
        Dim strfile As String = ""
        Dim sr As StreamReader
        Dim streadline As String = ""
        Dim strType As String = ""
        Dim strArray() As String

        strfile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(strfile) = False Then

        Else
            sr = File.OpenText(strfile)
            Try
                ' The items are emptied before any line is read. ClearText later sets
                ' SelectedIndex to 0, which needs at least one item by then.
                ComboOpentype.Items.Clear()
                streadline = sr.ReadLine
                Do While Not streadline Is Nothing
                    ' Example: the line "MSG,DUP,..." gives strArray(0) = "MSG" and strArray(1) =
                    ' "DUP", so the whole array is passed to ShowLangMSG and the result goes to
                    ' mDupMsg. Only the tag is trimmed; the second field is compared exactly as
                    ' written.
                    strArray = Split(streadline, ",")
                    strType = Trim(strArray(0))
                    ' These six tags all go through the same text helper. A line whose tag matches
                    ' none of the checks below is skipped.
                    If strType = "LAB" Or strType = "BTN" Or strType = "CHB" Or strType = "TOT" Or strType = "GRB" Or strType = "TAB" Then
                        Call ShowLangText(Me, TabControl, ToolTip, strArray)
                    End If
                    If strType = "RBT" Then
                        Call ShowLangRadio(Me, TabControl, strArray)
                    End If
                    If strType = "CMB" Then
                        Call ShowLangCombo(Me, TabControl, strArray)
                    End If
                    If strType = "FRM" Then
                        Call ShowLangForm(Me, strArray)
                    End If
                    If strType = "TST" Or strType = "TSP" Then
                        Call ShowLangToolStrip(Me, strArray)
                    End If
                    If strType = "GRD" Then
                        Call ShowLangGrid(Me, GridView, strArray)
                    End If
                    ' For a MSG line the second field chooses which form-level message variable
                    ' receives the translated text. A code that is not listed leaves every
                    ' variable unchanged.
                    If strType = "MSG" Then
                        If strArray(1) = "ADD" Then
                            mAddMsg = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "EDT" Then
                            mEditMsg = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "DEL" Then
                            mDeleteMsg = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "WAN" Then
                            mWarningMsg = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "DUP" Then
                            mDupMsg = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "NFD" Then
                            mNotFoundMsg = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "CHD" Then
                            mChkDes = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "CSN" Then
                            mChkSNnumber = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "CST" Then
                            mChkStock = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "CSQ" Then
                            mChkSNQuan = ShowLangMSG(strArray(1), strArray)
                        End If
                        If strArray(1) = "CSD" Then
                            mChkSNDup = ShowLangMSG(strArray(1), strArray)
                        End If
                    End If
                    streadline = sr.ReadLine
                    ' A blank line ends the read, so any entries after the first empty line are
                    ' never applied.
                    If Trim(streadline).Length = 0 Then Exit Do
                Loop
                sr.Close()
            Finally
                ' The reader is disposed even if a helper throws, and the exception still reaches
                ' the Load handler.
                If Not sr Is Nothing Then
                    DirectCast(sr, IDisposable).Dispose()
                End If
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Form-level shortcuts. Enter and Down send Tab to move to the next control, and Up sends
    ''' Shift+Tab. F2 saves, F3 deletes, F4 clears, F5 and F6 call PrintData with "P" and "D", F9
    ''' closes, and F12 switches the title's mode text.
    ''' </summary>
    Private Sub Frm_opentool_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens the language editor as a modal dialog unless myVersion is "SS". The form's
        ' name is handed over through the shared myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FLanguage As New Frm_language
                FLanguage.Location = New Point(129, 101)
                FLanguage.ShowDialog()
                FLanguage.Dispose()
            End If
        End If
    End Sub
    Private Sub Frm_opentool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character as handled stops the focused control from also acting on it
        ' after KeyDown has turned it into a Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Builds the connection and command for the configured provider: 0 is OleDb, 1 is SQL Server,
    ''' 2 is MySQL. It then reads this user's Permission row for this form and disables a toolbar
    ''' button for each right set to "N".
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim strSql As String = ""
        Dim frmName As String = Me.Name

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            strSql = "Select * From Permission Where Usercode=@Usercode "
            strSql = strSql & "And Formname=@Formname"
            ' OleDb binds parameters by position, so the named markers become "?". Parameters are
            ' added in the same order as they appear in the SQL, Usercode first and then Formname.
            If myDatabasetype = 0 Then strSql = strSql.Replace("@Usercode", "?").Replace("@Formname", "?")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                ' The parameters come from the command's own CreateParameter and are handled as
                ' Object, so one block of code serves all three providers.
                Dim prmUser As Object = .CreateParameter()
                prmUser.ParameterName = "@Usercode"
                prmUser.Value = myUserCode & ""
                .Parameters.Add(prmUser)
                Dim prmForm As Object = .CreateParameter()
                prmForm.ParameterName = "@Formname"
                prmForm.Value = frmName & ""
                .Parameters.Add(prmForm)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If there is no row, the permission variables
            ' keep their earlier values and no button is disabled here.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Values are upper-cased first, so "n" also counts as denied. Save is turned off
                ' only when both adding and editing are denied; for example, Canadd "Y" with
                ' Canedit "N" keeps Save enabled.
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
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg is the ERR text loaded from the language file, used here as a prefix to
            ' the exception message.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to a blank new document: the title is built from mFormtext in "Add" mode,
    ''' the date and time are set to now, the text fields are emptied and the grid is rebuilt.
    ''' mChkLoop is lowered first; SetTemp's Finally already raises it again, so the last two steps
    ''' run with it True.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()
        TxtPersoncode.Text = ""
        TxtPersontitle.Text = ""
        TxtPersonname.Text = ""
        ComboOpentype.SelectedIndex = 0
        TxtTotalcost.Value = 0
        TxtComments.Text = ""
        Call SetTemp()
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Binds the grid to an empty table that carries the Opentooldetail columns, using a filter on
    ''' Docno 'Blank', and then appends 19 default rows. mChkLoop stays False while the rows are
    ''' filled.
    ''' </summary>
    Private Sub SetTemp()
        Dim mDataSet As DataSet
        Dim strSql As String = ""
        Dim mRecord As Integer
        mChkLoop = False

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
        End Select


        strSql = ""
        strSql = "Select * From Opentooldetail Where Docno='Blank'"
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(strSql, myConn)
            End Select

            ' A new DataSet on each call replaces the grid's data source, so rows from the
            ' previous document are dropped.
            mDataSet = New DataSet
            myAdapter.Fill(mDataSet, "Opentooldetail")
            GridControl.DataSource = mDataSet.Tables("Opentooldetail")
            myConn.Close()

            ' Example: after the loop the grid holds rows with Item "1" through "19", empty text
            ' fields, zero for every quantity and cost column, and Stockstatus "Y".
            For mRecord = 1 To 19
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(mRecord))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), CDbl(0))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), CDbl(0))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), CDbl(0))
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), CDbl(0))
                GridView.SetFocusedRowCellValue(GridView.Columns("Returnquan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stockstatus"), "Y")
            Next
            ' Focus goes back to the first row, so editing starts at item 1 rather than on the
            ' last row added.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' While the grid has focus the form's KeyDown does not fire, so each shortcut is handled
        ' once, by GridView_KeyDown.
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Leaving the grid turns form-level key handling back on for the header fields.
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' The grid's copy of the form shortcuts. Down and Up are marked handled so the grid does not
    ''' also move to another row; Enter is not marked and only sends Tab.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim FLanguage As New Frm_language
                FLanguage.Location = New Point(129, 101)
                FLanguage.ShowDialog()
                FLanguage.Dispose()
            End If
        End If
    End Sub
End Class
