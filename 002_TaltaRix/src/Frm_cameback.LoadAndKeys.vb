' Builds the return-document entry form: on load it applies translated captions and messages,
' reads the current user's permissions, then resets the fields to an empty Add state. SetLanguage
' must run before mFormtext is captured, and mFormtext before ClearText, because ClearText derives
' the title from it. CleckPermission picks the ADO.NET provider from myDatabasetype, reads the
' Permission row for this user and form, and disables toolbar buttons. KeyDown turns Enter and
' arrow keys into focus moves and maps function keys to save, delete, clear, print, close and mode
' switching.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Repository

Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

    Private Sub Frm_cameback_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)

        Call SetLanguage()
        ' Captured after SetLanguage so a translated FRM caption becomes the base title that
        ' ClearText and SetMode decorate.
        mFormtext = MyBase.Text

        ' Runs before ClearText, so mErrorMsg may already hold a translated prefix if the
        ' permission query fails.
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim myStr, mLine, mType As String
        Dim myToken() As String

        ' Each form has its own file under Language, named after the form's Name property, not its
        ' caption.
        myStr = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        ' With no file, every caption and message variable keeps its design-time or default value.
        If System.IO.File.Exists(myStr) = False Then
            Return
        End If

        Using reader As System.IO.StreamReader = System.IO.File.OpenText(myStr)

            mLine = reader.ReadLine
            Do While mLine Is Nothing = False
                ' A line is comma separated; the first token is a control-type code and the rest
                ' is passed whole to the matching ShowLang routine.
                myToken = Split(mLine, ",")
                mType = Trim(myToken(0))

                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or _
                    mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, myToken)
                End If

                If mType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, myToken)
                End If

                If mType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, myToken)
                End If

                If mType = "FRM" Then
                    Call ShowLangForm(Me, myToken)
                End If

                If mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, myToken)
                End If

                If mType = "GRD" Then
                    Call ShowLangGrid(Me, GridView, myToken)
                End If


                ' For MSG lines the second token chooses which message field to fill, e.g.
                ' "MSG,DUP,..." sets mDupMsg; unknown keys are ignored.
                If mType = "MSG" Then
                    If myToken(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(myToken(1), myToken)

                    End If
                    If myToken(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(myToken(1), myToken)
                    End If

                    If myToken(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(myToken(1), myToken)
                    End If

                    If myToken(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "CHD" Then
                        mChkDes = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "CSN" Then
                        mChkSNnumber = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "CST" Then
                        mChkStock = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "CSQ" Then
                        mChkSNQuan = ShowLangMSG(myToken(1), myToken)
                    End If
                    If myToken(1) = "CSD" Then
                        mChkSNDup = ShowLangMSG(myToken(1), myToken)
                    End If


                End If

                mLine = reader.ReadLine
                ' A blank or whitespace-only line ends reading, so lines after it are never
                ' applied.
                If Trim(mLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            reader.Close()
        End Using
    End Sub

    Private Sub Frm_cameback_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both move focus forward with a simulated Tab; Up sends Shift+Tab to move
        ' back.
        If e.KeyCode = Keys.Enter Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Call SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 and F6 both go through PrintData, told apart only by the "P" or "D" argument.
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 swaps the title between modes through SwitchMode, which returns the new caption.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' The language editor is not offered when myVersion is "SS"; otherwise the form name
            ' is handed over through myFormParameterStrA before the dialog opens.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mfrm As New Frm_language
                mfrm.Location = New System.Drawing.Point(129, 101)
                mfrm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_cameback_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Enter character is marked handled so the focused control does not process it as
        ' well, since KeyDown has already turned it into a Tab.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value keeps whatever connection and
        ' command objects already exist.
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

        Dim mySqlStr, mPermissioncode As String
        Dim mParam As Object

        mySqlStr = ""
        mPermissioncode = Me.Name

        Try
            With myConn
                ' An open connection is closed first because ADO.NET does not allow changing
                ' ConnectionString while it is open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position, so the parameters below must stay in the
            ' order Usercode then Formname; the other providers match them by name.
            If myDatabasetype = 0 Then
                mySqlStr = "Select * From Permission Where Usercode=? "
                mySqlStr += "And Formname=?"
            Else
                mySqlStr = "Select * From Permission Where Usercode=@Usercode "
                mySqlStr += "And Formname=@Formname"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                mParam = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mPermissioncode
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read; if there is none, every button keeps its
            ' designer state.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Flags are upper-cased, so "n" also counts as a denial; any value other than "N"
                ' leaves the button enabled.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save stays available if either adding or editing is allowed, because one button
                ' serves both.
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

                ' A denied open only closes the connection here; all flags stay in the form's
                ' fields.
                If mCanopen = "N" Then
                    Call myConn.Close()
                End If

            End If
            Call myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call myConn.Close()
            Exit Sub
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        ' Rebuilds the title from the base text captured at load, marked as Add mode.
        MyBase.Text = SetMode(mFormtext, "Add")
        ' mChkLoop stays False while the fields are reset and turns True only at the end, so code
        ' that checks it can tell a reset is in progress.
        mChkLoop = False

        TxtDocno.Text = ""

        ' The document date and the deadline both default to now, and the time field gets
        ' Timenow's text.
        TxtDays.DateTime = Date.Now

        TxtTimes.Text = Timenow()

        TxtRefdoc.Text = ""

        TxtApcode.Text = ""
        TxtAptitle.Text = ""
        TxtApname.Text = ""
        TxtApaddr1.Text = ""
        TxtApaddr2.Text = ""
        TxtAptel.Text = ""
        TxtApfax.Text = ""

        TxtDateline.DateTime = Date.Now

        TxtPersoncode.Text = ""
        TxtPersontitle.Text = ""
        TxtPersonname.Text = ""
        ' The total goes back to 0 along with the cleared supplier and person fields, so no figure
        ' from the previous document remains.
        TxtTotalcost.Value = 0

        TxtComments.Text = ""

        ' SetTemp is called after the header fields are cleared and before mChkrundoc is reset to
        ' "N".
        Call SetTemp()
        mChkrundoc = "N"


        ' Focus returns to the document number so the next entry starts there.
        TxtDocno.Focus()
        mChkLoop = True

    End Sub

End Class
