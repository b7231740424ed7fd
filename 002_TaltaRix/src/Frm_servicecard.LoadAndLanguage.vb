' Loads the service card form: it builds or refreshes the form's language data, applies translated
' texts and message strings from a comma-separated .ns file, reads the current user's permission
' row to disable toolbar buttons, and clears the inputs. SetLanguage runs before CleckPermission,
' so mErrorMsg already holds its translated text when a database error is shown. The permission
' flags read here are checked again by KeyDown, so function-key shortcuts respect the same rights
' as the toolbar buttons.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    Private Sub Frm_servicecard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' Stored after SetLanguage, so the saved caption is whatever the language pass left in
        ' Me.Text.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()

    End Sub

    Private Sub SetLanguage()
        ' For a form named Frm_servicecard the path is StartupPath\Language\Frm_servicecard.ns;
        ' when the file is missing, the designer texts, combo items and message fields stay as
        ' they are.
        Dim myLangFilePath As String = System.Windows.Forms.Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(myLangFilePath) Then
            Exit Sub
        End If

        ' The two combos are emptied only once the file is known to exist, so a missing file never
        ' leaves them blank.
        ComboServicepaytype.Items.Clear()
        ComboTaxtype.Items.Clear()

        Dim myFileReader As StreamReader = File.OpenText(myLangFilePath)
        Try
            Dim myLine As String = myFileReader.ReadLine()
            While myLine IsNot Nothing
                ' Field 0 is a type tag that picks the handler; a line such as MSG,ADD,... stores
                ' its text into mAddMsg. MSG lines must have at least two fields, because
                ' myArray(1) is read for them.
                Dim myArray As String() = Split(myLine, ",")
                Dim sType As String = Trim(myArray(0))

                ' Tags matched by none of these checks are skipped without error.
                If sType = "LAB" Or sType = "BTN" Or sType = "CHB" Or sType = "TOT" Or sType = "GRB" Or sType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myArray)
                End If
                If sType = "RBT" Then
                    ShowLangRadio(Me, TabControl, myArray)
                End If
                If sType = "CMB" Then
                    ShowLangCombo(Me, TabControl, myArray)
                End If
                If sType = "FRM" Then
                    ShowLangForm(Me, myArray)
                End If
                If sType = "TST" Or sType = "TSP" Then
                    ShowLangToolStrip(Me, myArray)
                End If
                If sType = "GRD" Then
                    ShowLangGrid(Me, GridView, myArray)
                End If
                ' GRDP lines go to the second grid, GridViewPerson, while GRD lines go to
                ' GridView.
                If sType = "GRDP" Then
                    ShowLangGrid(Me, GridViewPerson, myArray)
                End If
                If sType = "MSG" Then
                    If myArray(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(myArray(1), myArray)
                    End If
                    If myArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myArray(1), myArray)
                    End If

                End If
                myLine = myFileReader.ReadLine()
                ' Reading stops at the first blank line, so any lines after it are ignored. At end
                ' of file ReadLine returns Nothing, and Trim turns that into an empty string,
                ' which also ends the loop.
                If Trim(myLine).Length = 0 Then
                    Exit While
                End If
            End While
            myFileReader.Close()
        Finally
            ' Dispose in Finally releases the file even if a handler throws partway through the
            ' file.
            If myFileReader IsNot Nothing Then
                myFileReader.Dispose()
            End If
        End Try
    End Sub

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value keeps whatever connection and
        ' command objects were already assigned.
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

        'Check  Permission
        Dim mySql As String = ""
        Dim mFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, so the two AddWithValue calls must stay in
            ' Usercode, Formname order. The named forms bind by name.
            If myDatabasetype = 0 Then
                mySql = "Select * From Permission Where Usercode=? "
                mySql &= "And Formname=?"
            Else
                mySql = "Select * From Permission Where Usercode=@Usercode "
                mySql &= "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read. If the user has no row, no button is disabled
            ' and the flags keep their earlier values.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so "n" in the table counts as a denial just like "N".
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled if either adding or editing is allowed.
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
            ' If no language file supplied an ERR line, only the exception text follows the empty
            ' prefix.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_servicecard_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab; Up sends Shift+Tab to move back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then
            ' Each shortcut checks the same flag that disables its toolbar button, so a denied
            ' action can't be reached by keyboard either.
            If Not (mCanadd = "N" And mCanedit = "N") Then
                SaveData()
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            If mCandelete <> "N" Then
                DeleteData()
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            If mCanprint <> "N" Then
                PrintData("P")
            End If

        End If
        If e.KeyCode = Keys.F6 Then
            If mCandesign <> "N" Then
                PrintData("D")
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Close()
        End If
        If e.KeyCode = Keys.F12 Then
            ' F12 replaces the caption with the result of SwitchMode applied to the current
            ' caption.
            Text = SwitchMode(Text)
        End If

        ' The form name is passed to the language editor through myFormParameterStrA. The editor
        ' is not offered when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

End Class
