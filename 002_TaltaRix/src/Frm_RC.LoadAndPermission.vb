' Sets up the Frm_RC form when it loads: applies translated captions, messages and grid headings
' from a comma-separated language file, then reads the current user's permission row for this form
' to switch off toolbar actions. The load handler fixes the order: SetLanguage runs before
' CleckPermission, so the error text that CleckPermission shows is already the translated one. The
' database type and connection string come from shared settings, and the permission flags are
' stored in module fields.
Imports System.IO

Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form

    Private Sub Frm_RC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, Me.TabControl, GridControl)
        SetLanguage()
        ' Read after SetLanguage has run, so it holds whatever caption the language file set.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim str As String
        ' For this form the path is StartupPath\Language\Frm_RC.ns; when the file is missing the
        ' form keeps its designer texts.
        Dim strFilePath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        Dim strCtrlType As String
        If Not File.Exists(strFilePath) Then
            Exit Sub
        Else
            Using sr As StreamReader = File.OpenText(strFilePath)
                str = sr.ReadLine
                Do Until str Is Nothing
                    ' Each line is "code,..." and its first field chooses the handler, so a line
                    ' with an unknown code is skipped.
                    Dim arrList() As String = Split(str, ",")
                    strCtrlType = Trim(arrList(0))
                    If strCtrlType = "LAB" Or strCtrlType = "BTN" Or strCtrlType = "CHB" Or strCtrlType = "TOT" Or strCtrlType = "GRB" Or strCtrlType = "TAB" Then
                        ShowLangText(Me, TabControl, ToolTip, arrList)
                    End If
                    If strCtrlType = "RBT" Then
                        ShowLangRadio(Me, TabControl, arrList)
                    End If
                    If strCtrlType = "CMB" Then
                        ShowLangCombo(Me, TabControl, arrList)
                    End If
                    If strCtrlType = "FRM" Then
                        ShowLangForm(Me, arrList)
                    End If
                    If strCtrlType = "TST" Or strCtrlType = "TSP" Then
                        ShowLangToolStrip(Me, arrList)
                    End If
                    If strCtrlType = "GRD" Then
                        ShowLangGrid(Me, Me.GridView, arrList)
                    End If
                    If strCtrlType = "GRDD" Then
                        ShowLangGrid(Me, Me.GridViewDes, arrList)
                    End If
                    If strCtrlType = "MSG" Then
                        ' The second field chooses which message field gets the text; other MSG
                        ' codes are ignored.
                        If arrList(1) = "ADD" Then mAddMsg = ShowLangMSG(arrList(1), arrList)
                        If arrList(1) = "EDT" Then mEditMsg = ShowLangMSG(arrList(1), arrList)
                        If arrList(1) = "DEL" Then mDeleteMsg = ShowLangMSG(arrList(1), arrList)
                        If arrList(1) = "WAN" Then mWarningMsg = ShowLangMSG(arrList(1), arrList)
                        If arrList(1) = "DUP" Then mDupMsg = ShowLangMSG(arrList(1), arrList)
                        If arrList(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(arrList(1), arrList)
                        If arrList(1) = "ERR" Then mErrorMsg = ShowLangMSG(arrList(1), arrList)
                    End If
                    str = sr.ReadLine
                    ' Trim turns Nothing into an empty string, so both the end of the file and the
                    ' first blank line stop reading.
                    If Trim(str).Length = 0 Then Exit Do
                Loop
                sr.Close()
            End Using
        End If
    End Sub
    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL; any other value keeps
        ' whatever myConn and myCmd already hold.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim strSQL As String = ""
        Dim strForm_Name As String = Me.Name
        Dim strUserParam As String = "@Usercode"
        Dim strFormParam As String = "@Formname"
        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' OleDb uses positional "?" markers, so the user parameter must be added before the
            ' form parameter to match the SQL.
            If myDatabasetype = 0 Then
                strUserParam = "?"
                strFormParam = "?"
            End If
            strSQL = "Select * From Permission Where Usercode=" & strUserParam & " "
            strSQL = strSQL & "And Formname=" & strFormParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                .Parameters.Clear()
                Dim prmUser As Object = .CreateParameter()
                prmUser.ParameterName = "@Usercode"
                prmUser.Value = myUserCode
                .Parameters.Add(prmUser)
                Dim prmForm As Object = .CreateParameter()
                prmForm.ParameterName = "@Formname"
                prmForm.Value = strForm_Name
                .Parameters.Add(prmForm)
                mySqldr = .ExecuteReader
                ' Clearing here lets the shared command be reused by later queries without stale
                ' parameters.
                .Parameters.Clear()
            End With
            ' Only the first matching row is used.
            mySqldr.Read()
            ' When no row matches, the permission fields keep their earlier values and every
            ' button stays enabled.
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so "n" also denies; only "N" disables a button, and
                ' values such as "Y" or "" leave it enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays usable if the user may either add or edit, for example Canadd "Y"
                ' with Canedit "N".
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg has already been loaded by SetLanguage, so the prefix is in the form's
            ' language.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
