' On load, the form applies a per-form language file, keeps its caption, reads the current user's
' permission row to disable toolbar buttons, and clears the entry fields. SetLanguage reads a
' comma-separated file line by line and passes each line, by its first field, to shared helpers
' that relabel controls, combo lists, grids and tool strip items, or set message strings.
' CleckPermission builds its connection and command from myDatabasetype, then queries Permission
' by user code and form name. Key handlers turn Enter and arrows into Tab moves and map function
' keys to save, delete, clear, print, design, close and mode switching.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Language runs first so that mFormtext stores the translated caption and the error text shown
    ''' by the permission check is the translated mErrorMsg.
    ''' </summary>
    Private Sub Frm_arcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '开始语言转换
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()

        '结束语言转换
        mFormtext = Text

        ' 检查权限
        CleckPermission()

        ' 清除文本
        ClearText()

    End Sub
    ' 设定语言
    Private Sub SetLanguage()
        Dim mfilename As String
        Dim mreader As StreamReader
        Dim mStr As String
        Dim mStrSplit() As String
        Dim mTtype As String

        ' For a form named Frm_arcode this is StartupPath\Language\Frm_arcode.ns.
        mfilename = Application.StartupPath & "\Language\" & Name & ".ns"
        ' 如果文件存在,用新语言代替缺省语言
        If Not File.Exists(mfilename) Then
            Return
        End If
        ' The combos are emptied only when the file exists, so its CMB lines can refill them;
        ' without the file the designer items stay.
        ComboArlevel.Items.Clear()
        ComboArpricetype.Items.Clear()
        ComboArsex.Items.Clear()
        ComboArtype.Items.Clear()

        mreader = File.OpenText(mfilename)

        Try
            mStr = mreader.ReadLine
            While Not mStr Is Nothing

                ' Field 0 is the line type; for MSG lines field 1 picks which message variable
                ' receives the text.
                mStrSplit = Split(mStr, ",")
                mTtype = Trim(mStrSplit(0))
                ' These six tags all go to ShowLangText, which also gets the ToolTip so tooltip
                ' text can be replaced.
                If mTtype = "LAB" Or mTtype = "BTN" Or mTtype = "CHB" Or mTtype = "TOT" Or mTtype = "GRB" Or mTtype = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mStrSplit)
                End If
                If mTtype = "RBT" Then
                    ShowLangRadio(Me, TabControl, mStrSplit)
                End If
                If mTtype = "CMB" Then
                    ShowLangCombo(Me, TabControl, mStrSplit)
                End If
                If mTtype = "FRM" Then
                    ShowLangForm(Me, mStrSplit)
                End If
                If mTtype = "TST" Or mTtype = "TSP" Then
                    ShowLangToolStrip(Me, mStrSplit)
                End If
                ' GRD lines retitle GridView, while GRDC lines retitle GridViewContact.
                If mTtype = "GRD" Then
                    ShowLangGrid(Me, GridView, mStrSplit)
                End If
                If mTtype = "GRDC" Then
                    ShowLangGrid(Me, GridViewContact, mStrSplit)
                End If
                If mTtype = "MSG" Then
                    If mStrSplit(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If
                    If mStrSplit(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If
                    If mStrSplit(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If
                    If mStrSplit(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If
                    ' CLP and DPM both write mDeletePicture, so whichever of them comes later in
                    ' the file wins.
                    If mStrSplit(1) = "CLP" Then
                        mDeletePicture = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If

                    If mStrSplit(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If
                    If mStrSplit(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If
                    If mStrSplit(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If

                    If mStrSplit(1) = "DPM" Then
                        mDeletePicture = ShowLangMSG(mStrSplit(1), mStrSplit)
                    End If

                End If
                mStr = mreader.ReadLine
                ' Trim of Nothing gives an empty string, so reading ends at end of file and also
                ' at the first blank line; any lines after a blank line are ignored.
                If Trim(mStr).Length = 0 Then
                    Exit While
                End If

            End While
            mreader.Close()
        Finally
            ' Finally releases the reader even when a helper throws while a line is applied.
            If Not mreader Is Nothing Then
                mreader.Dispose()
            End If
        End Try
        Return
    End Sub
    ' 检查权限
    Private Sub CleckPermission()
        ' 0 uses OleDb, 1 the SQL Server client and 2 MySQL; any other value leaves myConn and
        ' myCmd as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mysql As String = ""
        Dim mFormname As String
        mFormname = Me.Name

        Try
            With myConn
                ' The connection string cannot be changed on an open connection, so a connection
                ' left open by other code is closed first.
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn


                .Open()
            End With

            Dim mUserMark As String = "@Usercode"
            Dim mFormMark As String = "@Formname"
            ' OleDb uses positional ? markers, so the user code parameter must be added before the
            ' form name parameter to match their order in the SQL.
            If myDatabasetype = 0 Then
                mUserMark = "?"
                mFormMark = "?"
            End If

            mysql = "Select * From Permission Where Usercode=" & mUserMark & " "
            mysql = mysql & "And Formname=" & mFormMark

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Parameters.Clear()
                Dim mParam As Object
                mParam = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFormname
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read; with no row the permission flags keep whatever
            ' values they already had.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Flags are upper-cased, so "n" also denies; any value other than N leaves the
                ' button enabled. Save stays enabled if either add or edit is allowed.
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
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' The message is prefixed with mErrorMsg, which the language file can set.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Enter and Down send Tab, and Up sends Shift+Tab, giving field-to-field movement with the
    ''' keyboard.
    ''' </summary>
    Private Sub Frm_arcode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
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
            ' "P" and "D" are the two modes passed to PrintData, from F5 and F6.
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        End If
        ' Ctrl+L opens Frm_language modally unless myVersion is "SS", handing it this form's name
        ' through myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myForm As New Frm_language
                myForm.Location = New System.Drawing.Point(129, 101)
                myForm.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_arcode_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into Tab, so the carriage return character is marked
        ' handled and goes no further.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If

    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub


End Class
