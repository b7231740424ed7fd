' Loads localized captions and messages for the document-number form, checks the current user's
' permission for it, and writes every document prefix and running number back to the Docno table.
' On load, CreateLanguageFileNoGrid runs first, then SetLanguage reads the .ns file, then
' CleckPermission, then ShowDocno. CleckPermission and SaveData each replace the shared myConn and
' myCmd with objects of the provider chosen by myDatabasetype before building SQL. AddTextParam
' adds parameters to whatever myCmd holds at that moment, so it must only be called after that
' replacement. Both F2 and the Save button go through SaveData.
Imports System.IO
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_docno
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SetLanguage runs before CleckPermission so that mErrorMsg already holds its localized text
    ''' if the permission query fails.
    ''' </summary>
    Private Sub Frm_docno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        Call CleckPermission()
        Call ShowDocno()
    End Sub
    Private Sub SetLanguage()
        Dim myFile As String
        ' The path is built from the form name, e.g. StartupPath\Language\Frm_docno.ns. If the
        ' file is missing, captions and the message fields are left unchanged.
        myFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(myFile) Then
            Exit Sub
        End If
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(myFile)
            Dim TextLine As String
            Dim txt() As String
            Dim texttype As String
            TextLine = objReader.ReadLine()
            Do While Not TextLine Is Nothing
                ' Each line is comma separated, with the first field a type code. The whole split
                ' array is passed on so each helper can read its own fields.
                txt = Split(TextLine, ",")
                texttype = Trim(txt(0))
                If texttype = "LAB" Or texttype = "BTN" Or texttype = "CHB" Or texttype = "TOT" Or texttype = "GRB" Or texttype = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, txt)
                End If
                If texttype = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, txt)
                End If
                If texttype = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, txt)
                End If
                If texttype = "FRM" Then
                    Call ShowLangForm(Me, txt)
                End If
                If texttype = "TST" Or texttype = "TSP" Then
                    Call ShowLangToolStrip(Me, txt)
                End If
                If texttype = "MSG" Then
                    ' MSG lines use the second field as the message key. A MSG line with no comma
                    ' has no txt(1), and reading it throws.
                    If txt(1) = "ADD" Then mAddMsg = ShowLangMSG(txt(1), txt)
                    If txt(1) = "EDT" Then mEditMsg = ShowLangMSG(txt(1), txt)
                    If txt(1) = "DEL" Then mDeleteMsg = ShowLangMSG(txt(1), txt)
                    If txt(1) = "WAN" Then mWarningMsg = ShowLangMSG(txt(1), txt)
                    If txt(1) = "DUP" Then mDupMsg = ShowLangMSG(txt(1), txt)
                    If txt(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(txt(1), txt)
                    If txt(1) = "ERR" Then mErrorMsg = ShowLangMSG(txt(1), txt)
                End If
                TextLine = objReader.ReadLine()
                ' Reading stops at the first blank or whitespace-only line, so entries after one
                ' are ignored. End of file also exits here, because Trim of Nothing gives an empty
                ' string.
                If Trim(TextLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using
    End Sub

    Private Function AddTextParam(ByVal paramName As String, ByVal paramValue As String) As String
        Dim myParam As Object = myCmd.CreateParameter()
        myParam.ParameterName = "@" & paramName
        myParam.Value = If(paramValue, "")
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@" & paramName
    End Function

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 SqlClient and 2 MySQL. Any other value leaves the previous connection
        ' and command objects in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myStr As String = ""
        Dim myFormName As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The user code and form name are passed as parameters, so the query selects the
            ' Permission row for this user and this form.
            myStr = "Select * From Permission Where Usercode=" & AddTextParam("Usercode", myUserCode) & " "
            myStr &= "And Formname=" & AddTextParam("Formname", myFormName)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read advances to the first matching row, and only that row is used. If no row
            ' matches, mCanopen and mCanadd keep their previous values and Save stays enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                ' The flags are upper-cased first, so a stored "n" also disables Save.
                If mCanadd = "N" Then ToolStripSave.Enabled = False
                ' Canopen "N" only closes the connection here; this method does not close the
                ' form.
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, and Up sends Shift+Tab. F2 saves, F9
    ''' closes the form, F12 retitles it through SwitchMode, and Ctrl+L opens the language editor.
    ''' </summary>
    Private Sub Frm_docno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then System.Windows.Forms.SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then System.Windows.Forms.SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        End If
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' "=" binds tighter than And, so this reads as e.Control And (KeyCode = L).
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
            Else
                ' The form name is handed to Frm_language through the shared myFormParameterStrA
                ' field before the dialog is shown modally.
                myFormParameterStrA = Me.Name
                Dim FORMLANG As New Frm_language
                FORMLANG.Location = New Point(129, 101)
                FORMLANG.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_docno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character so that Enter only moves focus, through the Tab sent in
        ' KeyDown.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        ' The flag is checked again here because the F2 key reaches SaveData even when the Save
        ' button is disabled.
        If mCanadd = "N" Then Exit Sub
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim myStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' All the columns are written by one UPDATE inside this transaction, so either every
            ' value is stored or none is.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The statement has no WHERE clause, so it writes the same values to every row of
            ' Docno.
            myStr = "Update Docno Set "
            ' Each prefix text is bound as a parameter, while each running number's Value is
            ' written directly into the SQL text. For example, prefix "INV" with run 15 gives
            ' "Ardocref=?,Ardocrun=15," under OleDb. Keep each AddTextParam call in the same order
            ' as its column, because OleDb binds "?" by position.
            myStr &= "Ardocref=" & AddTextParam("Ardocref", TxtArdocref.Text) & ","
            myStr &= "Ardocrun=" & TxtArdocrun.Value & ","

            myStr &= "Apdocref=" & AddTextParam("Apdocref", TxtApdocref.Text) & ","
            myStr &= "Apdocrun=" & TxtApdocrun.Value & ","

            myStr &= "Stcoderef=" & AddTextParam("Stcoderef", TxtStcoderef.Text) & ","
            myStr &= "Stcoderun=" & TxtStcoderun.Value & ","

            myStr &= "Personcoderef=" & AddTextParam("Personcoderef", TxtPersoncoderef.Text) & ","
            myStr &= "Personcoderun=" & TxtPersoncoderun.Value & ","

            myStr &= "Saledocref=" & AddTextParam("Saledocref", TxtSaledocref.Text) & ","
            myStr &= "Saledocrun=" & TxtSaledocrun.Value & ","

            myStr &= "Tempdocref=" & AddTextParam("Tempdocref", TxtTempdocref.Text) & ","
            myStr &= "Tempdocrun=" & TxtTempdocrun.Value & ","

            myStr &= "Taxdocref=" & AddTextParam("Taxdocref", TxtTaxdocref.Text) & ","
            myStr &= "Taxdocrun=" & TxtTaxdocrun.Value & ","

            myStr &= "Servicedocref=" & AddTextParam("Servicedocref", TxtServicedocref.Text) & ","
            myStr &= "Servicedocrun=" & TxtServicedocrun.Value & ","

            myStr &= "Servicetempdocref=" & AddTextParam("Servicetempdocref", TxtServicetempdocref.Text) & ","
            myStr &= "Servicetempdocrun=" & TxtServicetempdocrun.Value & ","

            myStr &= "Servicetaxdocref=" & AddTextParam("Servicetaxdocref", TxtServicetaxdocref.Text) & ","
            myStr &= "Servicetaxdocrun=" & TxtServicetaxdocrun.Value & ","

            myStr &= "Jobnodocref=" & AddTextParam("Jobnodocref", TxtJobnodocref.Text) & ","
            myStr &= "Jobnodocrun=" & TxtJobnodocrun.Value & ","

            myStr &= "Presaledocref=" & AddTextParam("Presaledocref", TxtPresaledocref.Text) & ","
            myStr &= "Presaledocrun=" & TxtPresaledocrun.Value & ","

            myStr &= "Recvdocref=" & AddTextParam("Recvdocref", TxtRecvdocref.Text) & ","
            myStr &= "Recvdocrun=" & TxtRecvdocrun.Value & ","

            myStr &= "Podocref=" & AddTextParam("Podocref", TxtPodocref.Text) & ","
            myStr &= "Podocrun=" & TxtPodocrun.Value & ","

            myStr &= "Opendocref=" & AddTextParam("Opendocref", TxtOpendocref.Text) & ","
            myStr &= "Opendocrun=" & TxtOpendocrun.Value & ","

            myStr &= "Analysisdocref=" & AddTextParam("Analysisdocref", TxtAnalysisdocref.Text) & ","
            myStr &= "Analysisdocrun=" & TxtAnalysisdocrun.Value & ","

            myStr &= "Canceljobdocref=" & AddTextParam("Canceljobdocref", TxtCanceljobdocref.Text) & ","
            myStr &= "Canceljobdocrun=" & TxtCanceljobdocrun.Value & ","

            myStr &= "Adjustdocref=" & AddTextParam("Adjustdocref", TxtAdjustdocref.Text) & ","
            myStr &= "Adjustdocrun=" & TxtAdjustdocrun.Value & ","
            myStr &= "Camedocref=" & AddTextParam("Camedocref", TxtCamedocref.Text) & ","
            myStr &= "Camedocrun=" & TxtCamedocrun.Value & ","

            myStr &= "Camebackdocref=" & AddTextParam("Camebackdocref", TxtCamebackdocref.Text) & ","
            myStr &= "Camebackdocrun=" & TxtCamebackdocrun.Value & ","

            myStr &= "Toolcoderef=" & AddTextParam("Toolcoderef", TxtToolcoderef.Text) & ","
            myStr &= "Toolcoderun=" & TxtToolcoderun.Value & ","
            myStr &= "Recvtooldocref=" & AddTextParam("Recvtooldocref", TxtRecvtooldocref.Text) & ","
            myStr &= "Recvtooldocrun=" & TxtRecvtooldocrun.Value & ","

            myStr &= "Opentooldocref=" & AddTextParam("Opentooldocref", TxtOpentooldocref.Text) & ","
            myStr &= "Opentooldocrun=" & TxtOpentooldocrun.Value & ","

            myStr &= "Returntooldocref=" & AddTextParam("Returntooldocref", TxtReturntooldocref.Text) & ","
            myStr &= "Returntooldocrun=" & TxtReturntooldocrun.Value & ","

            myStr &= "Calldocref=" & AddTextParam("Calldocref", TxtCalldocref.Text) & ","
            myStr &= "Calldocrun=" & TxtCalldocrun.Value & ","

            myStr &= "EAdocref=" & AddTextParam("EAdocref", TxtEAdocref.Text) & ","
            myStr &= "EAdocrun=" & TxtEAdocrun.Value & ","

            myStr &= "PDdocref=" & AddTextParam("PDdocref", TxtPDdocref.Text) & ","
            myStr &= "PDdocrun=" & TxtPDdocrun.Value & ","

            myStr &= "RCdocref=" & AddTextParam("RCdocref", TxtRCdocref.Text) & ","
            myStr &= "RCdocrun=" & TxtRCdocrun.Value & ","

            myStr &= "Cardnoref=" & AddTextParam("Cardnoref", TxtCardnoref.Text) & ","
            ' The last pair ends with a space instead of a comma, so the SET list does not end in
            ' a trailing comma.
            myStr &= "Cardnorun=" & TxtCardnorun.Value & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                ' The command must be enlisted in the open transaction; SqlClient refuses to
                ' execute a command on a connection with a pending transaction otherwise.
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            myTr.Commit()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped in its own Try because it can fail if the error came before
            ' BeginTransaction or the connection is already broken. Any such failure is ignored so
            ' that the first error message is the one shown.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' The connection is closed on both the success and failure paths.
            myConn.Close()
        End Try
    End Sub
End Class
