' Localizes, secures and resets a job-entry form, and gives it keyboard shortcuts. SetLanguage
' reads a comma-separated file named after the form and sends each line, by its first field, to
' helpers that relabel controls, grids and combos or fill message fields. CleckPermission looks up
' the current user and form in a Permission table and disables toolbar buttons whose flags are
' "N"; its error box uses mErrorMsg, which SetLanguage fills. ClearText resets every input for a
' new entry, keeping mChkLoop False until the reset ends.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The file path is built from the startup folder, for example
    ''' "&lt;startup&gt;\Language\Frm_job.ns" for a form named Frm_job. If that file is missing, the
    ''' method returns before anything is cleared, so the current captions and combo items stay.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFileName As String, mTextLine As String, mStrArray() As String, mCtrlName As String
        mFileName = Application.StartupPath & "\" & "Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFileName) Then Exit Sub
        ' The ten combo boxes are emptied only after the file is known to exist and before any
        ' line is read, so after this their items depend only on what the line handlers add.
        With ComboArpricetype
            .Items.Clear()
        End With
        With ComboJoblevel
            .Items.Clear()
        End With
        With ComboJobtype
            .Items.Clear()
        End With
        With ComboPaytype
            .Items.Clear()
        End With
        With ComboPdtype
            .Items.Clear()
        End With
        With ComboPrinttype
            .Items.Clear()
        End With
        With ComboServicetype
            .Items.Clear()
        End With
        With ComboServicevoice
            .Items.Clear()
        End With
        With ComboTaxtype
            .Items.Clear()
        End With
        With ComboWarrantytype
            .Items.Clear()
        End With
        Using MyReader As System.IO.StreamReader = System.IO.File.OpenText(mFileName)
            ' The first line is read before the loop, and the loop condition stops when ReadLine
            ' returns Nothing.
            mTextLine = MyReader.ReadLine
            Do While Not mTextLine Is Nothing
                ' Field 0, trimmed, is the line's type code and the rest is handed unchanged to
                ' the helpers. A MSG line needs at least one comma, because its second field is
                ' read by index 1.
                mStrArray = Split(mTextLine, ",")
                mCtrlName = Trim(mStrArray(0))

                ' All six plain caption codes go to one helper, which also gets the tab control
                ' and tooltip.
                If mCtrlName = "LAB" Or mCtrlName = "BTN" Or mCtrlName = "CHB" Or mCtrlName = "TOT" Or mCtrlName = "GRB" Or mCtrlName = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mStrArray)
                End If

                If mCtrlName = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mStrArray)
                End If

                If mCtrlName = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mStrArray)
                End If

                If mCtrlName = "FRM" Then
                    Call ShowLangForm(Me, mStrArray)
                End If

                If mCtrlName = "TST" Or mCtrlName = "TSP" Then
                    Call ShowLangToolStrip(Me, mStrArray)
                End If

                ' Each grid code targets one grid. The comparisons are exact, so "GRDP" does not
                ' also match "GRD".
                If mCtrlName = "GRD" Then
                    Call ShowLangGrid(Me, GridView, mStrArray)
                End If
                If mCtrlName = "GRDP" Then
                    Call ShowLangGrid(Me, GridViewPerson, mStrArray)
                End If
                If mCtrlName = "GRDS" Then
                    Call ShowLangGrid(Me, GridViewStatus, mStrArray)
                End If
                If mCtrlName = "GRDB" Then
                    Call ShowLangGrid(Me, GridViewSubstatus, mStrArray)
                End If
                If mCtrlName = "GRDD" Then
                    Call ShowLangGrid(Me, GridViewDoclink, mStrArray)
                End If
                ' For MSG lines the second field chooses which form-level string gets the text,
                ' for example "MSG,ERR,..." sets mErrorMsg. Keys not listed here are ignored.
                If mCtrlName = "MSG" Then
                    If mStrArray(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "WAN4" Then
                        mWarningMsg4 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "WAN5" Then
                        mWarningMsg5 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES01" Then
                        mDes01 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If

                    If mStrArray(1) = "DES02" Then
                        mDes02 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES03" Then
                        mDes03 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES04" Then
                        mDes04 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES05" Then
                        mDes05 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES06" Then
                        mDes06 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES07" Then
                        mDes07 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES08" Then
                        mDes08 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If

                    If mStrArray(1) = "DES09" Then
                        mDes09 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If

                    If mStrArray(1) = "DES10" Then
                        mDes10 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES11" Then
                        mDes11 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES12" Then
                        mDes12 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES13" Then
                        mDes13 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "DES14" Then
                        mDes14 = ShowLangMSG(mStrArray(1), mStrArray)
                    End If

                    If mStrArray(1) = "CLP" Then
                        mDeletePicture = ShowLangMSG(mStrArray(1), mStrArray)
                    End If


                    If mStrArray(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                    If mStrArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mStrArray(1), mStrArray)
                    End If
                End If
                mTextLine = MyReader.ReadLine()
                ' A blank or whitespace-only line ends reading, so lines after it are never
                ' applied. At end of file, Trim turns Nothing into an empty string, so this check
                ' also ends the loop.
                If Trim(mTextLine).Length = 0 Then Exit Do
            Loop
            MyReader.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Builds provider-specific connection and command objects, reads the Permission row for
    ''' myUserCode and this form's name, and turns "N" flags into disabled toolbar buttons.
    ''' </summary>
    Private Sub CleckPermission()
        ' 0 selects OLE DB, 1 SqlClient and 2 MySQL. Any other value leaves myConn and myCmd as
        ' they already were.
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

        Dim mSqlStr As String = "", mFormName As String = Me.Name
        Dim mMark1 As String = "@Usercode", mMark2 As String = "@Formname"
        Dim mParam As Object
        Try
            With myConn
                ' An already open connection is closed first, because the connection string can
                ' only be replaced while closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OLE DB uses positional "?" markers, so it binds values in the order they are added:
            ' user code first, then form name. The other providers match by the "@" names.
            If myDatabasetype = 0 Then
                mMark1 = "?"
                mMark2 = "?"
            End If
            mSqlStr = "Select * From Permission Where Usercode=" & mMark1 & " "
            mSqlStr = mSqlStr & "And Formname=" & mMark2
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                mParam = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFormName
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If there is none, the m-flags keep their
            ' earlier values and no button is changed.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased so "n" also counts as a denial. Only exactly "N" disables
                ' anything, and any other value, including empty, leaves a button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays usable if either adding or editing is allowed, and is disabled only
                ' when both are denied.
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
                ' A denied open only closes the connection here. The form itself is neither closed
                ' nor disabled by this method.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' The message is prefixed with mErrorMsg, which is the localized text from SetLanguage
            ' if an ERR line was loaded.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab ("+" means Shift in
    ''' SendKeys). The function keys map to save, delete, clear, print ("P"), the "S" print mode,
    ''' close and caption switching.
    ''' </summary>
    Private Sub Frm_job_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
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
            PrintData("S")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            ' The caption is replaced by whatever SwitchMode returns for the current caption.
            Me.Text = SwitchMode(Me.Text)
        End If
        ' In Visual Basic, "=" binds tighter than And, so this reads as Control held and the key
        ' is L. The dialog is skipped when myVersion is "SS", and it learns which form to edit
        ' through myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then 'Ctrl+L
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim ObjLang As New Frm_language()
                ObjLang.Location = New System.Drawing.Point(129, 101)
                ObjLang.ShowDialog()
                ObjLang.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marking the Enter character as handled stops its default processing. KeyDown has already
    ''' turned Enter into a Tab.
    ''' </summary>
    Private Sub Frm_job_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Puts the caption into Add mode and returns every field to its default. mChkLoop stays False
    ''' for the whole reset and becomes True only after focus moves to TxtDocno.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        ComboServicetype.SelectedIndex = 0
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()

        TxtArcode.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArmobile.Text = "" 'Version95_11
        TxtAremail.Text = ""
        TxtArwebsite.Text = ""
        TxtArtaxid.Text = ""
        TxtArbranchcode.Text = ""

        ComboArpricetype.SelectedIndex = 0

        TxtPdcode.Text = ""
        TxtBrandcode.Text = ""
        TxtPdclass.Text = ""
        TxtMachineno.Text = ""
        TxtErrorcode.Text = ""
        TxtErrdes1.Text = ""
        TxtErrdes2.Text = ""
        TxtErrdes3.Text = ""
        TxtErrdes4.Text = ""
        TxtAccessory1.Text = ""
        TxtAccessory2.Text = ""
        TxtMachineENV1.Text = ""
        TxtMachineENV2.Text = ""
        ComboPdtype.SelectedIndex = 0
        ComboWarrantytype.SelectedIndex = 0
        TxtWarrantycardno.Text = ""
        TxtWarrantyexp.Text = ""
        TxtTransferjobno.Text = ""
        ComboJobtype.SelectedIndex = 0
        ' Pay type starts at the third item, so that combo must hold at least three entries after
        ' SetLanguage.
        ComboPaytype.SelectedIndex = 2
        TxtMaxmoney.Value = 0
        TxtFinalday.DateTime = Date.Now
        TxtFinalTime.Text = Timenow()
        ComboJoblevel.SelectedIndex = 0
        TxtJobrecvcode.Text = myUserCode
        TxtJobrecvname.Text = myUserName
        ' The tax setting is one-based while the combo index is zero-based, for example a setting
        ' of "2" selects index 1.
        ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        TxtTaxrate.Value = myTaxrate
        TxtTotalamount.Value = 0
        TxtReducepercent.Value = 0
        TxtTotalreduce.Value = 0
        TxtTotalall.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0
        TxtComments.Text = ""
        TxtCurrstatus.Text = ""
        ComboServicevoice.SelectedIndex = 0
        ComboPrinttype.SelectedIndex = 0
        TxtJobmemo1.Text = ""
        TxtJobmemo2.Text = ""
        TxtJobmemo3.Text = ""
        TxtJobmemo4.Text = ""
        TxtJobmemo5.Text = ""
        ' The first tab is selected so the next entry starts at the document number.
        TabControl.SelectedTab = TabPage1
        Call SetTemp()
        mChkrundoc = "N" 'Vresion95

        TxtDocno.Focus() 'Version95_89 
        mChkLoop = True
    End Sub
End Class
