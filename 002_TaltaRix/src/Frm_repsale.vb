' Builds the filter screen for sales reports: two groups of radio buttons (summary
' RadioButton1–14, detail RadioButton15–25) each choose a report, and their click handlers show
' the date range plus only the code range, type combo or location list that report filters on.
' Loading runs in a fixed order: the language file, then the permission lookup, then ClearText,
' which resets both groups and reloads the location list from the database. The permission and
' location queries share the module-level myConn, myCmd and mySqldr, rebuilt for the provider
' chosen by myDatabaseType. Print, design, clear and close are reached from the tool strip or from
' F5, F6, F4 and F9. The lookup forms and the language form exchange values with this form through
' myModule.myFormParameterStrA.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class Frm_repsale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The filter controls come in two parallel sets. TxtCode1/2, BtnSeek1/2, the combos without a
    ''' "2" suffix and Label3–8 serve RadioButton1–14. TxtCode3/4, BtnSeek3/4, the "2" combos,
    ''' ComboLocationcode, BtnRefresh and Label9–17 serve RadioButton15–25.
    ''' </summary>
    Friend WithEvents BtnSeek2 As System.Windows.Forms.Button
    Friend WithEvents TxtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnSeek1 As System.Windows.Forms.Button
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboSttype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboSaletype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArpricetype As System.Windows.Forms.ComboBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboArpricetype2 As System.Windows.Forms.ComboBox
    Friend WithEvents Combosttype2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTaxtype2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboSaletype2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BtnSeek4 As System.Windows.Forms.Button
    Friend WithEvents TxtEndday2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtCode4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBeginday2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BtnSeek3 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtCode3 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboLocationcode As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' The three permission flags hold the uppercased Canopen, Canprint and Candesign values from
    ''' the Permission row. mFormtext keeps the title as it stood after the language lines were
    ''' applied.
    ''' </summary>
    Dim mCanopen, mCanprint, mCandesign, mFormtext As String
    ''' <summary>
    ''' These messages are set only by MSG lines in the language file. Without such lines they stay
    ''' Nothing, which the &amp; operator treats as an empty string when building error boxes.
    ''' </summary>
    Dim mErrorMsg, mWarningMsg1, mWarningMsg2, mNotFoundMsg, mDupMsg As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward, and Up moves it back, by sending Tab keystrokes. The
    ''' function keys mirror the tool strip buttons. Ctrl+L hands this form's name to Frm_language
    ''' through myFormParameterStrA and does nothing when myVersion is "SS".
    ''' </summary>
    Private Sub Frm_repsale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' The new title is whatever myModule.SwitchMode returns for the current title.
            Text = myModule.SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myModule.myFormParameterStrA = Me.Name
                Dim Frmlng As New Frm_language
                Frmlng.Location = New Point(129, 101)
                Frmlng.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_repsale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown already turns Enter into Tab. Marking the carriage-return character as handled
        ' keeps controls from also receiving it as typed input.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub Frm_repsale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myModule.CreateLanguageFileNoGrid(Me, TabControl)
        ' SetLanguage must run before CleckPermission and ClearText, because both show mErrorMsg
        ' on a database error and that text comes from the language file.
        Call SetLanguage()
        ' The title is captured after the language lines are applied and before F12 can change it.
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Applies Language\&lt;form name&gt;.ns line by line. The first comma-separated field is a tag
    ''' such as LAB, BTN, RBT, CMB, FRM, TST or MSG, and it picks the helper that handles the rest
    ''' of the line. Lines with unknown tags are ignored.
    ''' </summary>
    Private Sub SetLanguage()
        Dim lang() As String
        Dim tmp, Fields As String

        'Cehck if language file not exist, keep default message.
        Dim filepath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        ' Without the file nothing changes: the combos keep their designer items and the messages
        ' keep their defaults.
        If Not (System.IO.File.Exists(filepath)) Then
            Exit Sub
        End If

        'Create the Instance of the StreamReader Class
        Using objReader As New System.IO.StreamReader(filepath)

            tmp = objReader.ReadLine()
            ' The eight type combos are emptied only when the file exists, and once before any CMB
            ' line reaches ShowLangCombo. Clearing them later would undo whatever those lines set
            ' up.
            ComboArpricetype.Items.Clear()
            ComboArpricetype2.Items.Clear()
            ComboSaletype.Items.Clear()
            ComboSaletype2.Items.Clear()
            ComboSttype.Items.Clear()
            Combosttype2.Items.Clear()
            ComboTaxtype.Items.Clear()
            ComboTaxtype2.Items.Clear()

            'File could contain many line.
            Do Until tmp Is Nothing
                'Read the First Line of Text
                lang = Split(tmp, ",")
                ' Fields is the trimmed tag. For example, a line "MSG,ERR,..." gives Fields =
                ' "MSG" and lang(1) = "ERR", which stores ShowLangMSG's result in mErrorMsg.
                Fields = Trim(lang(0))

                If Fields = "LAB" Or Fields = "BTN" Or Fields = "CHB" Or Fields = "TOT" Or Fields = "GRB" Or Fields = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, lang)
                End If

                If Fields = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, lang)
                End If

                If Fields = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, lang)
                End If

                If Fields = "FRM" Then
                    Call ShowLangForm(Me, lang)
                End If

                If Fields = "TST" Or Fields = "TSP" Then
                    Call ShowLangToolStrip(Me, lang)
                End If

                If Fields = "MSG" Then
                    ' Only the five keys WAN1, WAN2, DUP, NFD and ERR are kept. Any other MSG key
                    ' is read and dropped.
                    If lang(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(lang(1), lang)
                    If lang(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(lang(1), lang)
                    If lang(1) = "DUP" Then mDupMsg = ShowLangMSG(lang(1), lang)
                    If lang(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(lang(1), lang)
                    If lang(1) = "ERR" Then mErrorMsg = ShowLangMSG(lang(1), lang)
                End If

                'Read the next line of Text
                tmp = objReader.ReadLine()

                'Dont read the lastline again.
                If Len(Trim(tmp)) = 0 Then
                    ' Reading stops at the end of the file or at the first blank or
                    ' whitespace-only line. Anything after an empty line is never applied.
                    Exit Do
                End If
            Loop
            'Close The File
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Looks up this user's row for this form in Permission. It disables the print or design button
    ''' when Canprint or Candesign is "N" in any case, since the values are uppercased. With no
    ''' matching row, both buttons stay as the designer left them.
    ''' </summary>
    Private Sub CleckPermission()
        ' The provider objects are picked by myDatabaseType: 0 for OleDb, 1 for the SQL Server
        ' client, 2 for MySQL. Any other value leaves myConn and myCmd as they were.
        Select Case myDatabaseType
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

        Dim strSql As String = ""
        Dim mFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position and ignores parameter names, so Usercode must
            ' be added before Formname. The other two providers match the @ names.
            If myDatabaseType = 0 Then
                strSql = "Select * From Permission Where Usercode=? "
                strSql = strSql & "And Formname=?"
            Else
                strSql = "Select * From Permission Where Usercode=@Usercode "
                strSql = strSql & "And Formname=@Formname"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                ' Parameters are made by the command itself and held as Object, so the same
                ' late-bound code serves all three providers.
                Dim prmUsercode As Object = .CreateParameter()
                prmUsercode.ParameterName = "@Usercode"
                prmUsercode.Value = myUserCode
                .Parameters.Add(prmUsercode)
                Dim prmFormname As Object = .CreateParameter()
                prmFormname.ParameterName = "@Formname"
                prmFormname.Value = mFormname
                .Parameters.Add(prmFormname)
                mySqldr = .ExecuteReader
                ' Clearing right after ExecuteReader leaves the shared myCmd with no parameters
                ' for whatever query uses it next.
                .Parameters.Clear()
            End With

            ' Only the first matching row is read. HasRows is true whenever the query returned at
            ' least one row.
            mySqldr.Read()
            If mySqldr.HasRows = True Then

                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                'Check Security can Open, PrintPreview, Print, Edit.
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
            ' The connection is closed on failure as well, so the shared myConn is not left open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Puts both report groups back to their start state. Only the date range is shown, both dates
    ''' are today, the codes are blank, the combos and location list are hidden, and the progress
    ''' bar is hidden at 0. Setting Checked from code raises no Click, so the visibility the click
    ''' handlers would set is written out here by hand.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        TxtCode1.Visible = False
        TxtCode2.Visible = False
        TxtCode1.Text = ""
        TxtCode2.Text = ""

        BtnSeek1.Visible = False
        BtnSeek2.Visible = False

        ComboSttype.Visible = False
        ComboArpricetype.Visible = False
        ComboSaletype.Visible = False
        ComboTaxtype.Visible = False

        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        ProgressBar.Visible = False
        ProgressBar.Value = 0

        RadioButton1.Checked = True
        RadioButton1.Focus()

        Label14.Visible = True
        Label13.Visible = True
        Label15.Visible = False
        Label16.Visible = False
        Label12.Visible = False
        Label11.Visible = False
        Label10.Visible = False
        Label9.Visible = False
        Label17.Visible = False
        TxtCode3.Visible = False
        TxtCode4.Visible = False
        TxtCode3.Text = ""
        TxtCode4.Text = ""

        BtnSeek3.Visible = False
        BtnSeek4.Visible = False

        Combosttype2.Visible = False
        ComboArpricetype2.Visible = False
        ComboSaletype2.Visible = False
        ComboTaxtype2.Visible = False
        ComboLocationcode.Visible = False

        TxtBeginday2.Visible = True
        TxtEndday2.Visible = True
        TxtBeginday2.DateTime = Date.Now
        TxtEndday2.DateTime = Date.Now

        BtnRefresh.Visible = False

        ' The location list is reloaded from the database on every clear and ends with its first
        ' "all" item selected.
        Call SetLocationcode()

        RadioButton15.Checked = True
        RadioButton15.Focus()

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" and "D" are the mode letters PrintData receives, the same ones F5 and F6 send.
        Call PrintData("P")

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")

    End Sub


    ''' <summary>
    ''' Each summary report shows only the filter that PrintData reads for it: a code range
    ''' (TxtCode1/TxtCode2) or one of the type combos, all placed on the same spot.
    ''' </summary>
    Private Sub RadioButtonSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click, RadioButton4.Click, RadioButton5.Click, RadioButton6.Click, RadioButton7.Click, RadioButton8.Click, RadioButton9.Click, RadioButton10.Click, RadioButton11.Click, RadioButton12.Click, RadioButton13.Click, RadioButton14.Click
        ' The code-range reports are RadioButton2, 5, 6, 7, 10 and 14. BtnSeek_Click decides which
        ' lookup form each of them opens.
        Dim mCode As Boolean = RadioButton2.Checked Or RadioButton5.Checked Or RadioButton6.Checked Or RadioButton7.Checked Or RadioButton10.Checked Or RadioButton14.Checked
        Label3.Visible = mCode : Label4.Visible = mCode
        TxtCode1.Visible = mCode : TxtCode2.Visible = mCode
        BtnSeek1.Visible = mCode : BtnSeek2.Visible = mCode
        ' Codes are cleared on every switch, so a customer code is not reused as an item code.
        TxtCode1.Text = "" : TxtCode2.Text = ""
        Label5.Visible = RadioButton3.Checked : ComboTaxtype.Visible = RadioButton3.Checked
        Label6.Visible = RadioButton4.Checked : ComboSaletype.Visible = RadioButton4.Checked
        Label7.Visible = RadioButton8.Checked : ComboArpricetype.Visible = RadioButton8.Checked
        Label8.Visible = RadioButton12.Checked : ComboSttype.Visible = RadioButton12.Checked
        ' A combo that is shown with nothing selected gets its first item, so a shown combo with
        ' items always has a selection. An empty combo is left alone.
        For Each mCombo As ComboBox In New ComboBox() {ComboTaxtype, ComboSaletype, ComboArpricetype, ComboSttype}
            If mCombo.Visible And mCombo.SelectedIndex < 0 And mCombo.Items.Count > 0 Then mCombo.SelectedIndex = 0
        Next
    End Sub

    ''' <summary>
    ''' The same for the detail reports, with TxtCode3/TxtCode4, the second set of combos and the
    ''' location list (with its refresh button).
    ''' </summary>
    Private Sub RadioButtonDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton15.Click, RadioButton16.Click, RadioButton17.Click, RadioButton18.Click, RadioButton19.Click, RadioButton20.Click, RadioButton21.Click, RadioButton22.Click, RadioButton23.Click, RadioButton24.Click, RadioButton25.Click
        ' Code ranges apply to RadioButton16, 19, 20 and 21. The location list and its refresh
        ' button apply to RadioButton24 and 25 and follow Label17's visibility.
        Dim mCode As Boolean = RadioButton16.Checked Or RadioButton19.Checked Or RadioButton20.Checked Or RadioButton21.Checked
        Label16.Visible = mCode : Label15.Visible = mCode
        TxtCode3.Visible = mCode : TxtCode4.Visible = mCode
        BtnSeek3.Visible = mCode : BtnSeek4.Visible = mCode
        TxtCode3.Text = "" : TxtCode4.Text = ""
        Label12.Visible = RadioButton17.Checked : ComboTaxtype2.Visible = RadioButton17.Checked
        Label11.Visible = RadioButton18.Checked : ComboSaletype2.Visible = RadioButton18.Checked
        Label10.Visible = RadioButton22.Checked : ComboArpricetype2.Visible = RadioButton22.Checked
        Label9.Visible = RadioButton23.Checked : Combosttype2.Visible = RadioButton23.Checked
        Label17.Visible = RadioButton24.Checked Or RadioButton25.Checked
        ComboLocationcode.Visible = Label17.Visible : BtnRefresh.Visible = Label17.Visible
        For Each mCombo As ComboBox In New ComboBox() {ComboTaxtype2, ComboSaletype2, ComboArpricetype2, Combosttype2}
            If mCombo.Visible And mCombo.SelectedIndex < 0 And mCombo.Items.Count > 0 Then mCombo.SelectedIndex = 0
        Next
    End Sub

    ''' <summary>
    ''' Opens the lookup for the kind of code the chosen report filters on, and puts the chosen
    ''' code (myFormParameterStrA) into the box beside the button.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click, BtnSeek2.Click, BtnSeek3.Click, BtnSeek4.Click
        Dim mText As TextBox
        Dim mFrm As Form
        ' BtnSeek1 to BtnSeek4 fill TxtCode1 to TxtCode4 in turn.
        If sender Is BtnSeek1 Then
            mText = TxtCode1
        ElseIf sender Is BtnSeek2 Then
            mText = TxtCode2
        ElseIf sender Is BtnSeek3 Then
            mText = TxtCode3
        Else
            mText = TxtCode4
        End If
        ' The seek buttons are visible only for the code-range reports. So the last Else on the
        ' summary side stands for RadioButton14 (Frm_seeksale), and on the detail side for
        ' RadioButton21 (Frm_seekusercode).
        If mText Is TxtCode1 Or mText Is TxtCode2 Then
            If RadioButton2.Checked Or RadioButton10.Checked Then
                mFrm = New Frm_seekarcode
            ElseIf RadioButton5.Checked Then
                mFrm = New Frm_seekstcode
            ElseIf RadioButton6.Checked Then
                mFrm = New Frm_seekpersoncode
            ElseIf RadioButton7.Checked Then
                mFrm = New Frm_seekusercode
            Else
                mFrm = New Frm_seeksale
            End If
        Else
            If RadioButton16.Checked Then
                mFrm = New Frm_seekarcode
            ElseIf RadioButton19.Checked Then
                mFrm = New Frm_seekstcode
            ElseIf RadioButton20.Checked Then
                mFrm = New Frm_seekpersoncode
            Else
                mFrm = New Frm_seekusercode
            End If
        End If
        mFrm.Location = New Point(129, 101)
        ' ShowDialog blocks until the lookup closes. A blank or Nothing value in
        ' myFormParameterStrA trims to "" and leaves the box as it was.
        mFrm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            mText.Text = myFormParameterStrA
        End If
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        ' Reloads the list without touching the other filters. Reloading also moves the selection
        ' back to the first "all" item.
        Call SetLocationcode()
    End Sub

    ''' <summary>
    ''' Fills ComboLocationcode with "code=description" items from Locationcode, after a first
    ''' "all locations" item, and selects that first item.
    ''' </summary>
    Private Sub SetLocationcode()
        ' Same provider switch as CleckPermission. The shared myConn and myCmd are rebuilt on
        ' every call.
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

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = "Select * From Locationcode Order by Locationcode"
                .Connection = myConn
                ' The command is new, yet Parameters is cleared anyway, since this query takes
                ' none.
                .Parameters.Clear()
                mySqldr = .ExecuteReader
            End With

            ' The list is cleared only after the query has run. A failed connection or query
            ' therefore leaves the previous items in place.
            ComboLocationcode.Items.Clear()
            ' The first item is the Thai word for "all" when myLanguage is "TH", and "ALL"
            ' otherwise.
            If myLanguage = "TH" Then
                ComboLocationcode.Items.Add("ทั้งหมด")
            Else
                ComboLocationcode.Items.Add("ALL")
            End If
            Do While mySqldr.Read
                ' Each item is "code=description". For example, code A01 with description Main
                ' gives "A01=Main", and GetLocationcode cuts the code back out at the "=".
                ComboLocationcode.Items.Add(mySqldr.Item("Locationcode") & "=" & mySqldr.Item("Locationdes"))
            Loop
            mySqldr.Close()
            ' This is set only after every row has been read. An error while reading skips it, and
            ' nothing stays selected because Items.Clear reset the selection.
            ComboLocationcode.SelectedIndex = 0
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The location code of the selected ComboLocationcode item: the text before its first "=".
    ''' The first item has no "=" and gives "".
    ''' </summary>
    Function GetLocationcode() As String
        Dim mLocationcode As String = ""
        Dim I As Integer
        ' Mid is 1-based, and the loop walks positions Length-1 down to 1. Each "=" found
        ' overwrites the result, so the lowest one wins, and the last character is never checked.
        ' For "A01=Main" (length 8), the "=" at position 4 gives Mid(text, 1, 3) = "A01". "X=Y=Z"
        ' gives "X", and empty text runs the loop zero times.
        For I = ComboLocationcode.Text.Length - 1 To 1 Step -1
            If Mid(ComboLocationcode.Text, I, 1) = "=" Then
                mLocationcode = Mid(ComboLocationcode.Text, 1, I - 1)
            End If
        Next
        GetLocationcode = mLocationcode
    End Function

End Class
