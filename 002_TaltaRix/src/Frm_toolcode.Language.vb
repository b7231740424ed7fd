' Localizes the tool-code form when it loads by reading a comma-separated language file named
' after the form. Each line's first field is a tag that routes the line to a helper for labels,
' buttons, radios, combos, toolstrips, grids or the form itself. "MSG" lines instead fill the
' form's message-text fields. Load runs the language pass before storing the caption and checking
' permissions.
Imports DevExpress.XtraEditors
Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    Private Sub Frm_toolcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Builds the language file for the form and TabControl2 before SetLanguage reads it.
        CreateLanguageFileNoGrid(Me, TabControl2)
        SetLanguage()
        ' Stores the caption only after SetLanguage has run, so any caption set by a "FRM" line is
        ' what gets kept.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim mFilePath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' Without a file the method returns before the combos are cleared, so they keep the items
        ' they already have.
        If Not IO.File.Exists(mFilePath) Then Exit Sub
        ComboToolsntype.Items.Clear()
        ComboCuttype.Items.Clear()
        Dim mLineString As String
        Dim mStringArray() As String
        Dim mCaseString As String
        Using mySteamReader As IO.StreamReader = IO.File.OpenText(mFilePath)
            mLineString = mySteamReader.ReadLine
            Do While Not mLineString Is Nothing
                ' Each line is split on commas and field 0 is the tag, so "BTN2,..." gives the tag
                ' "BTN2".
                mStringArray = Split(mLineString, ",")
                mCaseString = Trim(mStringArray(0))
                If mCaseString = "LAB" Or mCaseString = "BTN" Or mCaseString = "CHB" Or mCaseString = "TOT" Or mCaseString = "GRB" Or mCaseString = "TAB" Then ShowLangText(Me, TabControl, ToolTip, mStringArray)
                ' Tags ending in "2" target TabControl2 rather than TabControl.
                If mCaseString = "BTN2" Or mCaseString = "TOT2" Or mCaseString = "TAB2" Then ShowLangText(Me, TabControl2, ToolTip, mStringArray)
                If mCaseString = "RBT" Then ShowLangRadio(Me, TabControl, mStringArray)
                If mCaseString = "CMB" Then ShowLangCombo(Me, TabControl, mStringArray)
                If mCaseString = "FRM" Then ShowLangForm(Me, mStringArray)
                If mCaseString = "TST" Or mCaseString = "TSP" Then ShowLangToolStrip(Me, mStringArray)
                If mCaseString = "GRD" Then ShowLangGrid(Me, GridView, mStringArray)
                If mCaseString = "GRDL" Then ShowLangGrid(Me, GridViewLocation, mStringArray)
                If mCaseString = "GRDS" Then ShowLangGrid(Me, GridViewSN, mStringArray)
                ' MSG lines must have a second field, since the message key is read from index 1.
                If mCaseString = "MSG" Then
                    If mStringArray(1) = "ADD" Then mAddMsg = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "EDT" Then mEditMsg = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "WAN" Then mWarningMsg = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "DUP" Then mDupMsg = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "ERR" Then mErrorMsg = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "CLP" Then mDeletePicture = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "CHQ" Then mCheckQuan = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "CCM" Then mCheckCountMain = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "CHL" Then mCheckLocation = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "CHC" Then mCheckCount = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "CHS" Then mCheckStock = ShowLangMSG(mStringArray(1), mStringArray)
                    If mStringArray(1) = "CSN" Then mCheckSN = ShowLangMSG(mStringArray(1), mStringArray)
                End If
                mLineString = mySteamReader.ReadLine
                ' Trim turns the Nothing returned at end of file into an empty string, so the loop
                ' ends there. It also ends at the first blank line, skipping any lines after it.
                If Trim(mLineString).Length = 0 Then Exit Do
            Loop
            mySteamReader.Close()
        End Using
    End Sub
End Class
