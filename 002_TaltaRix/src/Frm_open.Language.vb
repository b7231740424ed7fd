' Sets up the form's language on load, then checks permissions and clears input. Load writes a
' language file from the form's controls, grid and tab control, then applies the language file
' from the Language folder beside the executable, named after the form with an ".ns" extension.
' Each line is split on commas, and its trimmed first field picks which helper applies it. MSG
' lines instead store text in the form's message fields, keyed by the second field, for later use
' by the rest of the class.
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    Private Sub Frm_open_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' Read after SetLanguage, so mFormtext includes any caption change made by the language
        ' lines.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim filepath As String = (Application.StartupPath & "\Language\" & Me.Name & ".ns")
        ' With no language file, the designer text and existing combo items are kept, because
        ' clearing happens only after this check.
        If Not System.IO.File.Exists(filepath) Then Exit Sub
        Using oRead As System.IO.StreamReader = System.IO.File.OpenText(filepath)
            Dim Readline As String
            ' Cleared first so these lists hold only items added from the file.
            ComboOpentype.Items.Clear()
            ComboKeeptype.Items.Clear()
            RepositoryItemComboBox.Items.Clear()
            Readline = oRead.ReadLine()

            While Not Readline Is Nothing
                Dim strArray() As String
                Dim mName As String
                ' Fields cannot contain commas. An MSG line needs at least two fields, because the
                ' code reads strArray(1).
                strArray = Split(Readline, ",")
                mName = Trim(strArray(0))
                ' Tags are matched exactly after trimming, so they are case-sensitive, and lines
                ' with unknown tags are ignored.
                If mName = "LAB" Or mName = "BTN" Or mName = "CHB" Or mName = "TOT" Or mName = "GRB" Or mName = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strArray)
                End If
                If mName = "RBT" Then
                    ShowLangRadio(Me, TabControl, strArray)
                End If
                If mName = "CMB" Then
                    ShowLangCombo(Me, TabControl, strArray)
                End If
                If mName = "FRM" Then
                    ShowLangForm(Me, strArray)
                End If
                If mName = "TST" Or mName = "TSP" Then
                    ShowLangToolStrip(Me, strArray)
                End If
                If mName = "GRD" Then
                    ShowLangGrid(Me, GridView, strArray)
                End If
                If mName = "GRDRP" Then
                    ShowLangRpComboEdit(Me, RepositoryItemComboBox, strArray)
                End If


                If mName = "MSG" Then
                    ' For example, a line starting "MSG,ADD" sets mAddMsg. A repeated code
                    ' overwrites the earlier text.
                    If strArray(1) = "ADD" Then mAddMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "EDT" Then mEditMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "DEL" Then mDeleteMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "WAN" Then mWarningMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "DUP" Then mDupMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "ERR" Then mErrorMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "ADJ" Then mAdjustMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "WAN3" Then mWarningMsg3 = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "WAN5" Then mWarningMsg5 = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "WAN6" Then mWarningMsg6 = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "CHD" Then mChkDes = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "CSN" Then mChkSNnumber = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "CST" Then mChkStock = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "CSQ" Then mChkSNQuan = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "PR" Then mPendingMsg = ShowLangMSG(strArray(1), strArray)
                    If strArray(1) = "WT" Then mWatingMsg = ShowLangMSG(strArray(1), strArray)
                End If

                Readline = oRead.ReadLine()
                ' Trim of Nothing gives an empty string, so the loop stops at end of file or at
                ' the first blank line. Lines after a blank line are never applied.
                If Trim(Readline).Length = 0 Then Exit While
            End While
            oRead.Close()
        End Using
    End Sub
End Class
