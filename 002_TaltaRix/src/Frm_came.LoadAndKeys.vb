' Sets up the data-entry form: on load it translates the controls, reads this user's permission
' row to disable toolbar actions, then resets the fields for a new entry. SetLanguage reads a
' per-form language file and sends each line to a handler chosen by its leading tag. It also fills
' the message strings that later prompts and the permission error box use, so it has to run before
' CleckPermission. Keyboard handlers map Enter and the arrow keys to focus movement and the
' function keys to save, delete, clear, print, design, close and mode switching.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing.Printing

Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

#Region "Form"

    ''' <summary>
    ''' Order matters: the language file is made before it is read, and mFormtext is taken after
    ''' translation so that ClearText builds the title from the translated caption.
    ''' </summary>
    Private Sub Frm_came_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns quietly when there is no language file, and the form keeps its design-time text.
    ''' </summary>
    Private Sub SetLanguage()
        Dim fileFullPath As String = System.Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(fileFullPath) Then
            Exit Sub
        End If
        Using objReader As StreamReader = File.OpenText(fileFullPath)
            Dim sLine As String
            Dim sSubLine() As String
            Dim sTextType As String
            sLine = objReader.ReadLine
            ' Reading stops at end of file or at the first blank or all-space line, because Trim
            ' of Nothing gives an empty string. Any lines after a blank line are never applied.
            Do While Not sLine Is Nothing
                ' Fields are split on plain commas. For example, "LAB,..." goes to ShowLangText,
                ' and "MSG,ADD,..." fills mAddMsg from ShowLangMSG.
                sSubLine = Split(sLine, ",")
                sTextType = Trim(sSubLine(0))
                If sTextType = "LAB" Or sTextType = "BTN" Or sTextType = "CHB" Or sTextType = "TOT" Or sTextType = "GRB" Or sTextType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, sSubLine)
                End If
                If sTextType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, sSubLine)
                End If
                If sTextType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, sSubLine)
                End If
                If sTextType = "FRM" Then
                    Call ShowLangForm(Me, sSubLine)
                End If
                If sTextType = "TST" Or sTextType = "TSP" Then
                    Call ShowLangToolStrip(Me, sSubLine)
                End If
                If sTextType = "GRD" Then
                    Call ShowLangGrid(Me, GridView, sSubLine)
                End If
                ' For MSG lines the second field picks the message variable. A code with no match
                ' is ignored, and a repeated code overwrites the earlier value.
                If sTextType = "MSG" Then
                    If sSubLine(1) = "ADD" Then mAddMsg = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "EDT" Then mEditMsg = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "DEL" Then mDeleteMsg = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "WAN" Then mWarningMsg = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "DUP" Then mDupMsg = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "ERR" Then mErrorMsg = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "CHD" Then mChkDes = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "CSN" Then mChkSNnumber = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "CST" Then mChkStock = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "CSQ" Then mChkSNQuan = ShowLangMSG(sSubLine(1), sSubLine)
                    If sSubLine(1) = "CSD" Then mChkSNDup = ShowLangMSG(sSubLine(1), sSubLine)
                End If
                sLine = objReader.ReadLine
                If Trim(sLine).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Each run builds a new connection and command of the provider chosen by myDatabasetype: 0 is
    ''' OLE DB, 1 is SQL Server and 2 is MySQL.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select

        Dim sql As String = ""
        Dim nFormname As String = Me.Name
        Dim pUsercode As String = "@Usercode"
        Dim pFormname As String = "@Formname"
        ' OLE DB takes positional "?" markers instead of named ones. The values are bound by
        ' order, so Usercode must be added before Formname to match the WHERE clause.
        If myDatabasetype = 0 Then
            pUsercode = "?"
            pFormname = "?"
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From Permission Where Usercode=" & pUsercode & " "
            sql = sql & "And Formname=" & pFormname

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                ' Joining with "" turns a Nothing user code into an empty string.
                .Parameters.AddWithValue("@Usercode", "" & myUserCode)
                .Parameters.AddWithValue("@Formname", nFormname)
                mySqldr = .ExecuteReader
                ' Clearing the parameters lets the shared myCmd be reused without stale values.
                .Parameters.Clear()
            End With
            Call mySqldr.Read()

            ' With no permission row, nothing is disabled and the m-flags keep their earlier
            ' values.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' The flags are upper-cased, so "n" also counts as a denial. Save is disabled only
                ' when both adding and editing are denied.
                If mCanadd = "N" And mCanedit = "N" Then Me.ToolStripSave.Enabled = False
                If mCandelete = "N" Then Me.ToolStripDel.Enabled = False
                If mCanprint = "N" Then Me.ToolStripPrint.Enabled = False
                If mCandesign = "N" Then Me.ToolStripDesign.Enabled = False

                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()

        Catch ex As Exception
            ' mErrorMsg holds the translated prefix that SetLanguage loaded earlier.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Button"

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab. F2
    ''' through F12 duplicate the toolbar actions. PrintData gets "P" for F5 and "D" for F6.
    ''' </summary>
    Private Sub Frm_came_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim F As New Frm_language
                F.Location = New Point(129, 101)
                F.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_came_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallowing the Enter character stops it from reaching the focused control after KeyDown
        ' has already turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to Add mode with empty fields and today's date and time. mChkLoop is False
    ''' while the fields are reset and SetTemp runs, and it becomes True only after focus is on
    ''' TxtDocno.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")

        mChkLoop = False

        Me.TxtDocno.Text = ""
        Me.TxtDays.DateTime = System.DateTime.Now
        Me.TxtTimes.Text = Timenow()
        Me.TxtApcode.Text = ""
        Me.TxtAptitle.Text = ""
        Me.TxtApname.Text = ""
        Me.TxtApaddr1.Text = ""
        Me.TxtApaddr2.Text = ""
        Me.TxtAptel.Text = ""
        Me.TxtApfax.Text = ""
        Me.TxtDateline.DateTime = System.DateTime.Now
        Me.TxtPersoncode.Text = ""
        Me.TxtPersontitle.Text = ""
        Me.TxtPersonname.Text = ""
        Me.TxtTotalcost.Value = 0
        Me.TxtComments.Text = ""

        Call SetTemp()

        ' Sets mChkrundoc to "N" after SetTemp has run.
        mChkrundoc = "N"

        Me.TxtDocno.Focus()
        mChkLoop = True
    End Sub

#End Region

End Class
