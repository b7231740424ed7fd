' Sets up a sales entry form when it opens. It applies the texts from a per-form language file,
' shows the current work shift, reads the user's rights for this form, and blanks the fields for a
' new document. The language file also fills the shared message strings (mAddMsg, mErrorMsg and
' the others) that the rest of the form shows to the user. Order matters on load: SetLanguage runs
' before the title is saved and before CleckPermission, whose error box starts with mErrorMsg.
' ClearText runs last, after the rights are known. Form-level key handling maps Enter and the
' arrow keys to focus moves, and maps function keys to save, delete, clear, print, close and mode
' switching.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevComponents.DotNetBar
Imports Stimulsoft.Report
Imports MySql.Data.MySqlClient

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    Private Sub Frm_sale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' The title is saved only after SetLanguage has run, so any caption it sets becomes the
        ' base that ClearText and F12 use to build the Add/Edit title.
        mFormtext = Me.Text
        ' The shift label shows only when myTimecode holds more than blanks; the Thai wording is
        ' chosen when myLanguage is "TH", and English in every other case.
        If Trim(myTimecode).Length > 0 Then
            If myLanguage = "TH" Then
                LabelTimecode.Text = "[ กะการทำงาน : " & myTimecode & " ]"
            Else
                LabelTimecode.Text = "[ Work shift : " & myTimecode & " ]"
            End If
            LabelTimecode.Visible = True
        Else
            LabelTimecode.Text = ""
            LabelTimecode.Visible = False
        End If
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Reads "&lt;StartupPath&gt;\Language\&lt;form name&gt;.ns" one line at a time and splits each
    ''' line on commas. Field 0 is a tag that picks the handler, and every handler gets the whole
    ''' split line. Tags that match no branch are skipped. If a tag repeats, the later line wins,
    ''' because each branch just overwrites its target.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mLanguageFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' With no file the sub returns before clearing anything, so the designer's captions and
        ' combo items stay in place.
        If Not System.IO.File.Exists(mLanguageFile) Then Exit Sub
        ComboSaletype.Items.Clear()
        ComboTaxtype.Items.Clear()
        ComboArpricetype.Items.Clear()
        RpPaytype2.Items.Clear()
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mLanguageFile)
            Dim s As String
            Dim mArray() As String
            Dim mType As String
            s = sr.ReadLine()
            Do Until s Is Nothing
                mArray = Split(s, ",")
                ' The tag is trimmed, so "LAB" and " LAB " match the same branch. The fields after
                ' it are passed on untrimmed.
                mType = Trim(mArray(0))
                '-------------------------------------------
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or _
                   mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mArray)
                End If
                '-------------------------------------------
                If mType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mArray)
                End If
                '-------------------------------------------
                If mType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mArray)
                End If
                '-------------------------------------------
                If mType = "FRM" Then
                    Call ShowLangForm(Me, mArray)
                End If
                '-------------------------------------------
                If mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, mArray)
                End If
                '-------------------------------------------
                If mType = "GRD" Then
                    Call ShowLangGrid(Me, GridView, mArray)
                End If
                '-------------------------------------------
                If mType = "GRDS" Then
                    Call ShowLangGrid(Me, GridViewSalepay, mArray)
                End If
                '-------------------------------------------
                If mType = "GRDRPT" Then
                    Call ShowLangRpComboEdit(Me, RpPaytype2, mArray)
                End If
                '-------------------------------------------
                If mType = "MSG" Then
                    ' For MSG lines, field 1 names which message string to fill. For example, a
                    ' line starting "MSG,ADD" sets mAddMsg from ShowLangMSG. A code not listed
                    ' here is read and ignored.
                    If mArray(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "CSC" Then
                        mChkSNCount = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "CSP" Then
                        mChkSalepay = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "CKD" Then
                        mChkDes = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "CKS" Then
                        mChkStock = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "CSN" Then
                        mChkSN = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "CDS" Then
                        mChkDupSN = ShowLangMSG(mArray(1), mArray)
                    End If

                    If mArray(1) = "RTI" Then
                        mReceipttax = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "RPT" Then
                        mReceipt = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "TIV" Then
                        mTax = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "STI" Then
                        mSendtax = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "SIV" Then
                        mSend = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "RCT" Then
                        mReceipttemp = ShowLangMSG(mArray(1), mArray)
                    End If
                    If mArray(1) = "SIT" Then
                        mSendtemp = ShowLangMSG(mArray(1), mArray)
                    End If
                End If
                '--------------------------------------------
                s = sr.ReadLine()
                ' Trim of Nothing gives an empty string in VB, so this one test ends the loop both
                ' at end of file and at the first blank line. Any lines after a blank line are
                ' never read.
                If Trim(s).Length = 0 Then Exit Do

            Loop
            sr.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Enter and Down send Tab to move to the next control, and Up sends Shift+Tab to move back. F5
    ''' and F6 call PrintData with "P" and "D". F12 swaps the title between modes through
    ''' SwitchMode.
    ''' </summary>
    Private Sub Frm_sale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            Call SaveData()
        End If
        If e.KeyCode = Windows.Forms.Keys.F3 Then
            Call DeleteData()
        End If
        If e.KeyCode = Windows.Forms.Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            Call PrintData("P")
        End If
        If e.KeyCode = Windows.Forms.Keys.F6 Then
            Call PrintData("D")
        End If
        If e.KeyCode = Windows.Forms.Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Windows.Forms.Keys.F12 Then
            Me.Text = SwitchMode(Me.Text) 'Switch Add/Edit Mode
        End If
        ' Comparison binds tighter than And, so this reads as "Ctrl held and key is L".
        If e.Control And e.KeyCode = Windows.Forms.Keys.L Then
            ' The form name is put in the shared myFormParameterStrA before ShowDialog, so the
            ' language dialog can read it when it opens. When myVersion is "SS" the shortcut does
            ' nothing.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mFrmChLanguage As New Frm_language
                mFrmChLanguage.Location = New Point(129, 101)
                mFrmChLanguage.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_sale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already become Tab in KeyDown. Marking the Return character handled here keeps
        ' it from reaching the focused control as well.
        If e.KeyChar = System.Char.Parse(ChrW(Keys.Return)) Then
            e.Handled = True 'False = Sound Enable
        End If
    End Sub
    Private Sub CleckPermission()
        ' myDatabasetype picks the provider: 0 OleDb, 1 SqlClient, 2 MySQL. Any other value leaves
        ' whatever myConn and myCmd already held.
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
        Dim myPermissionsSQL As String = ""
        Dim myPermissionsForm As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mParamUser As String = "@Usercode"
            Dim mParamForm As String = "@Formname"
            ' OleDb takes positional "?" markers and ignores parameter names. So the two
            ' AddWithValue calls below must stay in the same order as Usercode and Formname in the
            ' SQL text.
            If myDatabasetype = 0 Then
                mParamUser = "?"
                mParamForm = "?"
            End If
            myPermissionsSQL = "Select * From Permission Where Usercode=" & mParamUser & " "
            myPermissionsSQL = myPermissionsSQL & "And Formname=" & mParamForm
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myPermissionsSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", myPermissionsForm)
                mySqldr = .ExecuteReader
            End With
            ' The first row is the one used. If there is no row for this user and form, no flags
            ' are set and every toolbar button keeps its current state.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Only the exact value "N" after upper-casing takes a right away; "Y", blanks or
                ' anything else leave the button on. Save is turned off only when both add and
                ' edit are "N".
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' The message begins with mErrorMsg, which is why SetLanguage has to run before this
            ' sub.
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
    ''' Puts the form back into Add mode for a new document. mChkLoop is False for the whole reset
    ''' and becomes True again only after focus returns to TxtDocno.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()
        TxtArcode.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArtaxid.Text = ""
        TxtArbranchcode.Text = ""
        ComboArpricetype.SelectedIndex = 0
        ComboSaletype.SelectedIndex = 0
        ' mySetTax is 1-based while the combo index is 0-based. For example, mySetTax "2" selects
        ' index 1, the second tax type.
        ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        TxtDateline.DateTime = Date.Now
        TxtSendday.DateTime = Date.Now
        TxtTaxdoc.Text = ""
        ' The tax rate starts from the shared myTaxrate default, not from the previous document.
        ' All totals are reset to 0.
        TxtTaxrate.Value = myTaxrate
        TxtTotalamount.Value = 0
        TxtReducepercent.Value = 0
        TxtTotalreduce.Value = 0
        TxtTotalall.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0
        TxtComments.Text = ""
        TxtSalecode.Text = ""
        TxtSalename.Text = ""
        TabControl.SelectedTab = TabPage1
        Call SetTemp()
        ' Both run flags go back to "N" for every new document.
        mChkrundoc = "N"
        mChkruntax = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
End Class
