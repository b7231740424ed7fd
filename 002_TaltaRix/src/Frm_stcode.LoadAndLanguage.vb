' Loads the form by preparing the language file, applying translations, saving the title, checking
' permission and clearing the inputs, in that order. SetLanguage reads the comma-separated file
' named after the form from the Language folder under the startup path. The first field of each
' line picks a helper that updates the matching controls, grids, tool strip or form. MSG lines
' fill the message fields used elsewhere in the class.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports System.IO

Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    Private Sub Frm_stcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' The title is saved only after SetLanguage has run, so it keeps whatever form text the
        ' language pass left.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()

        ' With KeyPreview on, the form gets key events before the focused control does.
        Me.KeyPreview = True

    End Sub

    Private Sub SetLanguage()
        Dim objFile As String = System.Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' When there is no language file, nothing is changed, and the combo boxes keep their
        ' items.
        If Not File.Exists(objFile) Then
            Exit Sub
        End If
        Dim strStreamReader As StreamReader = File.OpenText(objFile)
        Dim strArr() As String
        Dim strKey As String
        Try
            Dim line As String
            line = strStreamReader.ReadLine
            ' The five combo boxes are emptied before the loop, even when the file turns out to
            ' have no lines.
            ComboCosttype.Items.Clear()
            ComboCuttype.Items.Clear()
            ComboSNtype.Items.Clear()
            ComboStreducetype.Items.Clear()
            ComboSttype.Items.Clear()

            While Not line Is Nothing
                strArr = Split(line, ",")
                strKey = Trim(strArr(0))
                If strKey = "LAB" Or strKey = "BTN" Or strKey = "CHB" Or strKey = "TOT" Or strKey = "GRB" Or strKey = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strArr)
                End If
                ' Keys ending in 2 apply the same text handling as their plain forms, but to
                ' TabControl2 instead of TabControl.
                If strKey = "BTN2" Or strKey = "TOT2" Or strKey = "TAB2" Then
                    ShowLangText(Me, TabControl2, ToolTip, strArr)
                End If

                If strKey = "RBT" Then ShowLangRadio(Me, TabControl, strArr)
                If strKey = "CMB" Then ShowLangCombo(Me, TabControl, strArr)

                If strKey = "FRM" Then ShowLangForm(Me, strArr)

                If strKey = "TST" Or strKey = "TSP" Then ShowLangToolStrip(Me, strArr)
                If strKey = "GRD" Then ShowLangGrid(Me, GridView, strArr)
                If strKey = "GRDL" Then ShowLangGrid(Me, GridViewLocation, strArr)
                If strKey = "GRDS" Then ShowLangGrid(Me, GridViewSN, strArr)
                ' The second field names which message field is set, and MSG lines with any other
                ' code are ignored.
                If strKey = "MSG" Then
                    If strArr(1) = "ADD" Then mAddMsg = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "EDT" Then mEditMsg = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "WAN" Then mWarningMsg = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "DUP" Then mDupMsg = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "CLP" Then mDeletePicture = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "CHQ" Then mCheckQuan = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "CCM" Then mCheckCountMain = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "CHL" Then mCheckLocation = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "CHC" Then mCheckCount = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "CHS" Then mCheckStock = ShowLangMSG(strArr(1), strArr)
                    If strArr(1) = "CSN" Then mCheckSN = ShowLangMSG(strArr(1), strArr)
                End If

                line = strStreamReader.ReadLine
                ' Trim of Nothing gives an empty string, so reading ends at end of file and also
                ' at the first blank line.
                If Trim(line).Length = 0 Then Exit While
            End While
            strStreamReader.Close()
        Finally
            If Not strStreamReader Is Nothing Then strStreamReader.Dispose()
        End Try

    End Sub
End Class
