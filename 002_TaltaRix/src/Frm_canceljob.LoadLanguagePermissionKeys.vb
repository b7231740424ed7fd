' Sets up the cancel-job form when it opens and handles its keys. On load, translated captions and
' message texts are read from a comma-separated language file, and the user's permission row for
' this form disables toolbar buttons. The inputs are then cleared. The shared connection, command,
' reader, message strings and permission flags set here are module-level, so other handlers see
' them. SetLanguage runs before CleckPermission so that mErrorMsg already holds its translated
' text if the permission query fails.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Design
Imports Stimulsoft.Report.Print
Imports Stimulsoft.Base
Imports Stimulsoft.Report.Dialogs
Imports System.IO
Imports System.Drawing
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns


Partial Public Class Frm_canceljob
    Inherits System.Windows.Forms.Form

    'Language******************
    Private Sub Frm_canceljob_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' Taken after SetLanguage has run, so it holds the caption as it stands after any FRM line
        ' was applied.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()


        Dim filename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' When no language file exists, the method returns before the combos are cleared, so the
        ' designer's captions and items stay.
        If Not File.Exists(filename) Then
            Exit Sub
        End If

        ComboJobstatus.Items.Clear()
        ComboCustomerpickup.Items.Clear()
        ComboServicetype.Items.Clear()

        ' Open the file to read from.
        Using sr As StreamReader = File.OpenText(filename)
            Dim s As String
            s = sr.ReadLine
            Do While (Not s Is Nothing)
                ' Each line is split on commas, and its first field picks a handler. For example,
                ' "BTN,..." goes to ShowLangText with the whole array. Lines whose prefix matches
                ' no case are skipped.
                Dim a() As String = Split(s, ",")
                Dim prefix As String = Trim(a(0))
                If prefix = "LAB" Or prefix = "BTN" Or prefix = "CHB" Or prefix = "TOT" Or prefix = "GRB" Or prefix = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, a)
                End If
                If prefix = "RBT" Then
                    ShowLangRadio(Me, TabControl, a)
                End If
                If prefix = "CMB" Then
                    ShowLangCombo(Me, TabControl, a)
                End If
                If prefix = "FRM" Then
                    ShowLangForm(Me, a)
                End If
                If prefix = "TST" Or prefix = "TSP" Then
                    ShowLangToolStrip(Me, a)
                End If
                If prefix = "MSG" Then
                    ' The second field names the message slot. For example, "MSG,DEL,..." fills
                    ' mDeleteMsg, while an unlisted code such as "MSG,XYZ,..." sets nothing.
                    If a(1) = "ADD" Then mAddMsg = ShowLangMSG(a(1), a)
                    If a(1) = "EDT" Then mEditMsg = ShowLangMSG(a(1), a)
                    If a(1) = "DEL" Then mDeleteMsg = ShowLangMSG(a(1), a)
                    If a(1) = "WAN" Then mWarningMsg = ShowLangMSG(a(1), a)
                    If a(1) = "JOBD1" Then mJobdes1 = ShowLangMSG(a(1), a)
                    If a(1) = "JOBD2" Then mJobdes2 = ShowLangMSG(a(1), a)
                    If a(1) = "JOBD3" Then mJobdes3 = ShowLangMSG(a(1), a)
                    If a(1) = "DUP" Then mDupMsg = ShowLangMSG(a(1), a)
                    If a(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(a(1), a)
                    If a(1) = "ERR" Then mErrorMsg = ShowLangMSG(a(1), a)
                End If
                s = sr.ReadLine
                ' Reading stops at the first blank or whitespace-only line. It also stops at end
                ' of file, where Trim of Nothing gives an empty string, so any lines after a blank
                ' line are ignored.
                If Trim(s).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub
    'Check Permission***********************
    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL. Any other value leaves whatever connection
        ' and command objects were set before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim strCheck As String = ""
        Dim str As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position, so the parameters must be added user
            ' first, then form name. The other providers bind by the "@" names.
            Dim userParam As String = If(myDatabasetype = 0, "?", "@Usercode")
            Dim formParam As String = If(myDatabasetype = 0, "?", "@Formname")
            strCheck = "Select * From Permission Where Usercode=" & userParam & " "
            strCheck = strCheck & "And Formname=" & formParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strCheck
                .Connection = myConn
                .Parameters.Clear()
                Dim userPar As Object = .CreateParameter()
                userPar.ParameterName = "@Usercode"
                userPar.Value = myUserCode
                .Parameters.Add(userPar)
                Dim formPar As Object = .CreateParameter()
                formPar.ParameterName = "@Formname"
                formPar.Value = str
                .Parameters.Add(formPar)
                mySqldr = .ExecuteReader
            End With

            ' Read advances to the first matching row. When no row exists, the flags keep their
            ' earlier values and every toolbar button stays enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' The values are upper-cased, so "n" counts as "N". Save is disabled only when
                ' adding and editing are both denied. Any value other than "N", including an empty
                ' one, leaves a button enabled.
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
            ' The translated error prefix loaded by SetLanguage is joined to the exception text.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. The function keys
    ''' reach the same routines as the toolbar: F5 calls PrintData with "P" and F6 with "D".
    ''' </summary>
    Private Sub Frm_canceljob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            ' SwitchMode takes the current caption and its result becomes the new caption.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language editor opens for any version other than "SS". It reads this form's name
            ' from the shared myFormParameterStrA, which is set just before.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Using Frm As New Frm_language
                    Frm.Location = New Point(129, 101)
                    Frm.ShowDialog()
                End Using
            End If
        End If
    End Sub

    Private Sub Frm_canceljob_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the carriage return as handled, so the control does not process Enter itself after
        ' KeyDown has already moved focus.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
        End If
    End Sub


    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ' The same clearing routine runs on load and on F4.
        ClearText()
    End Sub


End Class
