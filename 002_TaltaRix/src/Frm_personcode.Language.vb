' Translates the form's captions, tooltips, grid headers, combo items and message texts from a
' per-form language file when the form loads. The Load handler first has
' CreateLanguageFileWithGrid process the form, tab control and grid, and then SetLanguage reads
' the file for this form. SetLanguage sends each comma-separated line to a helper chosen by its
' leading code, or stores it in one of the form's message fields. Permission checks and field
' clearing run only after the text is in place.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports TaltaRix.myModule
Imports System.IO

Partial Public Class Frm_personcode
    Inherits System.Windows.Forms.Form

    Private Sub Frm_personcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' This runs after SetLanguage, so mFormtext holds the caption as set by any FRM line
        ' rather than the designer caption.
        mFormtext = Me.Text
        Me.CleckPermission()
        ClearText()

    End Sub

    Private Sub SetLanguage()
        Dim strFileName As String
        ' The file name comes from the form's Name, so renaming the form breaks the link to its
        ' language file.
        strFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(strFileName) Then Exit Sub

        ' Both lists are emptied before reading, so any items they receive come from this file and
        ' never pile up on top of earlier items.
        ComboPrguser.Items.Clear()
        Dim objReader As StreamReader
        objReader = System.IO.File.OpenText(strFileName)

        Try
            RpPersonphoneno.Items.Clear()
            Dim strLine As String = objReader.ReadLine
            While Not strLine Is Nothing
                ' Fields are not trimmed here; only the code in field 0 is trimmed, so for a MSG
                ' line "MSG, ADD" the leading space keeps it from matching "ADD".
                Dim ItemArr As String() = Split(strLine, ",")
                Dim strCode As String

                strCode = Trim(ItemArr(0))
                If strCode = "LAB" Or strCode = "BTN" Or strCode = "CHB" Or strCode = "TOT" Or strCode = "GRB" Or strCode = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, ItemArr)
                End If
                If strCode = "RBT" Then
                    ShowLangRadio(Me, TabControl, ItemArr)
                End If
                If strCode = "CMB" Then
                    ShowLangCombo(Me, TabControl, ItemArr)
                End If
                If strCode = "FRM" Then
                    ShowLangForm(Me, ItemArr)
                End If

                If strCode = "TST" Or strCode = "TSP" Then
                    ShowLangToolStrip(Me, ItemArr)
                End If
                If strCode = "GRD" Then
                    ShowLangGrid(Me, GridView, ItemArr)
                End If
                If strCode = "GRDRPP" Then
                    ShowLangRpComboEdit(Me, RpPersonphoneno, ItemArr)
                End If
                ' The second field picks which message variable receives the text, and any
                ' unrecognised subcode is ignored.
                If strCode = "MSG" Then
                    If ItemArr(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(ItemArr(1), ItemArr)
                    End If
                    If ItemArr(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(ItemArr(1), ItemArr)
                    End If
                    If ItemArr(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(ItemArr(1), ItemArr)
                    End If
                    If ItemArr(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(ItemArr(1), ItemArr)
                    End If
                    If ItemArr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(ItemArr(1), ItemArr)
                    End If
                    If ItemArr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(ItemArr(1), ItemArr)
                    End If
                    If ItemArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(ItemArr(1), ItemArr)
                    End If
                End If
                strLine = objReader.ReadLine
                ' Trim turns Nothing at end of file into an empty string, so the loop ends there,
                ' and also at the first blank or whitespace-only line, which skips anything after
                ' it.
                If Trim(strLine).Length = 0 Then Exit While
            End While
            objReader.Close()
        Finally
            If Not objReader Is Nothing Then objReader.Dispose()
        End Try
    End Sub

End Class
