' Sets up the form on load, handles its keyboard shortcuts and resets its entry fields. Loading
' runs in a fixed order: translated captions, combo items and message strings are read from a
' per-form ".ns" file; the translated title is saved in mFormtext; the user's Permission row is
' read to disable toolbar actions; finally the fields are cleared into Add mode. The order matters
' because the permission error box uses mErrorMsg from the language file, and ClearText builds the
' caption from mFormtext. The database code shares the form-level myConn, myCmd and mySqldr
' objects.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Management
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_apcode
    Inherits System.Windows.Forms.Form

    Private Sub Frm_apcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        '=== SetLanguage ===
        SetLanguage()
        '=== End SetLanguage ===

        mFormtext = Me.Text

        CleckPermission()
        ' ClearText needs mFormtext, so it must run after the title is captured.
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' For this form the path is the startup folder plus "\Language\Frm_apcode.ns".
        Dim xLanguageFile As String = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        If Not System.IO.File.Exists(xLanguageFile) Then
            ' With no file, the designer captions and combo items stay as they are, and the
            ' message fields keep whatever values they already had.
            Exit Sub
        End If

        Using mySr As StreamReader = File.OpenText(xLanguageFile)
            Dim S As String
            Dim xSplit() As String
            Dim xTrim As String

            ' The items are cleared before reading, so only entries from the file fill these lists
            ' and a reload does not add duplicates.
            ComboAptype.Items.Clear()
            ComboAplevel.Items.Clear()
            ComboApsex.Items.Clear()
            RpApphonetype.Items.Clear()

            S = mySr.ReadLine
            Do Until S Is Nothing
                ' Each line is comma separated: the first field is a tag that picks the handler,
                ' and the full split array is passed on.
                xSplit = Split(S, ",")
                xTrim = Trim(xSplit(0))
                If xTrim = "LAB" Or xTrim = "BTN" Or xTrim = "CHB" Or xTrim = "TOT" Or xTrim = "GRB" Or xTrim = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, xSplit)
                End If

                If xTrim = "RBT" Then
                    ShowLangRadio(Me, TabControl, xSplit)
                End If

                If xTrim = "CMB" Then
                    ShowLangCombo(Me, TabControl, xSplit)
                End If

                If xTrim = "FRM" Then
                    ShowLangForm(Me, xSplit)
                End If

                If xTrim = "TST" Or xTrim = "TSP" Then
                    ShowLangToolStrip(Me, xSplit)
                End If

                ' GRD and GRDT use the same routine but target the main grid view and the contact
                ' grid view.
                If xTrim = "GRD" Then
                    ShowLangGrid(Me, GridView, xSplit)
                End If

                If xTrim = "GRDT" Then
                    ShowLangGrid(Me, GridViewContact, xSplit)
                End If

                If xTrim = "GRDRPP" Then
                    ShowLangRpComboEdit(Me, RpApphonetype, xSplit)
                End If

                ' For MSG lines, the second field selects which form-level message string receives
                ' the translated text.
                If xTrim = "MSG" Then
                    If xSplit(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(xSplit(1), xSplit)
                    End If
                    If xSplit(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(xSplit(1), xSplit)
                    End If
                    If xSplit(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(xSplit(1), xSplit)
                    End If
                    If xSplit(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(xSplit(1), xSplit)
                    End If
                    If xSplit(1) = "CLP" Then
                        mDeletePicture = ShowLangMSG(xSplit(1), xSplit)
                    End If
                    If xSplit(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(xSplit(1), xSplit)
                    End If
                    If xSplit(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(xSplit(1), xSplit)
                    End If
                    If xSplit(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(xSplit(1), xSplit)
                    End If
                End If

                S = mySr.ReadLine()
                ' Reading stops at the first blank line as well as at end of file, because VB Trim
                ' turns Nothing into an empty string. Any entries after a blank line are ignored.
                If Trim(S).Length = 0 Then Exit Do
            Loop
            mySr.Close()
        End Using
    End Sub

    Private Sub CleckPermission()
        ' The provider follows myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL.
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

        Dim xSql As String = ""
        Dim xFormname As String = Me.Name
        Try

            With myConn
                ' The connection is closed first because the connection string can only be
                ' assigned while it is closed.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            '=== myCmd ===
            Dim xUserParam As String = "@Usercode"
            Dim xFormParam As String = "@Formname"
            ' OleDb uses positional "?" markers, so the parameters bind in the order they are
            ' added. That is why Usercode is added before Formname, matching the order in the SQL
            ' text.
            If myDatabasetype = 0 Then
                xUserParam = "?"
                xFormParam = "?"
            End If
            xSql = "Select * From Permission Where Usercode=" & xUserParam & " "
            xSql = xSql & "And Formname=" & xFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = xSql
                .Connection = myConn
                .Parameters.Clear()
                ' The parameter is created through late-bound Object calls, so the same code works
                ' for all three provider command types.
                Dim xParam As Object = .CreateParameter()
                xParam.ParameterName = "@Usercode"
                xParam.Value = myUserCode
                .Parameters.Add(xParam)
                xParam = .CreateParameter()
                xParam.ParameterName = "@Formname"
                xParam.Value = xFormname
                .Parameters.Add(xParam)
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With

            '=== mySqldr ===
            mySqldr.Read()
            ' When the user has no matching row, the flags keep their previous values and no
            ' toolbar button is disabled here.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' The values are upper-cased before comparing, so "n" also denies. Any other
                ' value, including an empty one, counts as allowed. Save is disabled only when
                ' both add and edit are denied, since it serves both.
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

            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' The error text is prefixed with the translated mErrorMsg, which SetLanguage has
            ' already loaded.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' This check covers a failure that happens before any reader was ever assigned.
            If Not mySqldr Is Nothing Then mySqldr.Close()
            myConn.Close()
        End Try

    End Sub

    Private Sub Frm_apcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab to move back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            ' Function keys mirror the toolbar actions. F5 and F6 both call PrintData, passing the
            ' mode letters "P" and "D".
            If e.KeyCode = Keys.F2 Then
                SaveData()
            End If
            If e.KeyCode = Keys.F3 Then
                DeleteData()
            End If
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F5 Then
                PrintData("P")
            End If
            If e.KeyCode = Keys.F6 Then
                PrintData("D")
            End If
            If e.KeyCode = Keys.F7 Then
                Seekmap()
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then
                ' F12 replaces the caption with the result of SwitchMode, toggling the mode shown
                ' in the title.
                Me.Text = SwitchMode(Me.Text)
            End If

            ' Ctrl+L opens the language editor unless myVersion is "SS". The form name is passed
            ' through the shared myFormParameterStrA.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim MyFrm As New Frm_language
                    MyFrm.Location = New System.Drawing.Point(129, 101)
                    MyFrm.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_apcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Enter character is marked handled so the focused control does not process it again
        ' after KeyDown has already moved focus.
        If e.KeyChar = Chr(13) Then e.Handled = True ' Enter
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearMap()
        WebBrowser.Stop()

    End Sub

    Private Sub ClearPicture()
        If Not Picture.Image Is Nothing Then
            ' The old image is disposed before its reference is dropped, so its bitmap resources
            ' are released right away rather than waiting for collection.
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
    End Sub

    Private Sub ClearText()
        ' mChkLoop stays False while the fields are reset and is set True at the end, so code that
        ' reads it can tell this reset from user edits.
        mChkLoop = False

        ClearPicture()

        ' The caption is rebuilt from the saved translated title with the Add mode applied.
        Me.Text = SetMode(mFormtext, "Add")

        TxtApcode.Text = ""
        TxtAptitle.Text = ""
        TxtApname.Text = ""
        TxtApcallname.Text = ""
        ' Selecting index 0 requires the combo to hold at least one item. An empty list, for
        ' example after a language file with no entries for it, raises an error here.
        ComboAptype.SelectedIndex = 0
        SetApgroupcode()
        TxtApaddr1.Text = ""
        TxtApaddr2.Text = ""
        TxtApdocaddr1.Text = ""
        TxtApdocaddr2.Text = ""
        TxtApemail.Text = ""
        TxtApwebsite.Text = ""
        TxtApbirthday.Text = ""
        ComboApsex.SelectedIndex = 0
        ComboAplevel.SelectedIndex = 0
        TxtApcreditmoney.Value = 0
        TxtApcreditday.Value = 0
        TxtApcomments.Text = ""
        ' The picture path is cleared so a later save does not carry the previous record's image
        ' file.
        mPathfile = ""

        ' Both the phone and contact lists are reset together with the main fields.
        SetTempphone()
        SetTempcontact()

        TxtLatitude.Text = ""
        TxtLongitude.Text = ""
        TxtAptaxid.Text = ""
        TxtApbranchcode.Text = ""
        ' The map is hidden until a record with coordinates is shown.
        WebBrowser.Visible = False

        ' The view returns to the first tab, with focus on the code field, ready for a new entry.
        TabControl.SelectedTab = TabApcode
        TxtApcode.Focus()

        mChkLoop = True
    End Sub

End Class
