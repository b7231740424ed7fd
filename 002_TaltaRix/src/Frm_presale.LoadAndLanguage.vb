' Sets up the presale form when it opens: it applies the translated captions and messages from a
' per-form language file, reads the user's permissions from the database, and resets every field
' to a fresh document in Add mode. Load runs these steps in a fixed order. The caption is captured
' after translation, and ClearText later builds the title from it. ClearText also refills the
' detail grid with four blank lines from the Presaledetail table. Keyboard handlers map Enter and
' the arrow keys to focus moves, and map the function keys to the save, delete, clear, print,
' design, close and mode actions.
Imports System.IO
Imports MySql.Data
Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

    Private Sub Frm_presale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The language file is created or updated from the form's controls and grid before
        ' SetLanguage reads it back.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' The title is stored only after translation, because ClearText passes this stored title
        ' to SetMode on every reset.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()

    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder; if the file is absent the form
    ''' keeps its designer captions and the combos keep their items.
    ''' </summary>
    Private Sub SetLanguage()
        Dim findfile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(findfile) = False Then
            Exit Sub
        End If
        ' The four combos are emptied before any lines are read, so their items come only from the
        ' file's lines.
        ComboPresalestatus.Items.Clear()
        ComboArpricetype.Items.Clear()
        ComboSaletype.Items.Clear()
        ComboTaxtype.Items.Clear()

        Dim buf As String
        Dim sb As String
        Dim arr() As String
        Using sr As StreamReader = File.OpenText(findfile)
            buf = sr.ReadLine
            Do While Not buf Is Nothing

                ' Each line is comma-separated and its first field is a tag that picks the
                ' handler; a line whose tag matches none of the checks below is skipped.
                arr = Split(buf, ",")
                sb = Trim(arr(0))
                If sb = "LAB" Or sb = "BTN" Or sb = "CHB" Or sb = "TOT" Or sb = "GRB" Or sb = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, arr)
                End If
                If sb = "RBT" Then
                    ShowLangRadio(Me, TabControl, arr)
                End If
                If sb = "CMB" Then
                    ShowLangCombo(Me, TabControl, arr)
                End If
                If sb = "FRM" Then
                    ShowLangForm(Me, arr)
                End If
                If sb = "TST" Or sb = "TSP" Then
                    ShowLangToolStrip(Me, arr)
                End If
                If sb = "GRD" Then
                    ShowLangGrid(Me, GridView, arr)
                End If
                ' For MSG lines the second field chooses which message variable is set, e.g.
                ' "MSG,DUP,..." fills mDupMsg, which later prefixes warnings such as mErrorMsg
                ' does in the Catch blocks.
                If sb = "MSG" Then
                    If arr(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(arr(1), arr)
                    End If
                    If arr(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(arr(1), arr)
                    End If
                    If arr(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(arr(1), arr)
                    End If
                    If arr(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(arr(1), arr)
                    End If
                    If arr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(arr(1), arr)
                    End If
                    If arr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(arr(1), arr)
                    End If
                    If arr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(arr(1), arr)
                    End If
                End If
                buf = sr.ReadLine
                ' At end of file ReadLine returns Nothing, Trim turns that into an empty string,
                ' and the loop exits; a blank line in the middle also stops reading, so later
                ' lines are ignored.
                If Trim(buf).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using

    End Sub
    ''' <summary>
    ''' Looks up the Permission row for the current user and this form's name, stores the six flags,
    ''' and turns off the toolbar buttons they forbid.
    ''' </summary>
    Private Sub CleckPermission()
        'Connect databade
        Select Case myDatabasetype
            ' The provider is chosen from myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is
            ' MySQL; the shared myConn and myCmd are replaced on each call.
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim strsql As String = ""
        Dim mFormcode As String = Me.Name

        Try

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mUserMark As String = "@Usercode"
            Dim mFormMark As String = "@Formname"
            ' OleDb binds "?" placeholders by position, so the two AddWithValue calls below must
            ' stay in user-then-form order for type 0.
            If myDatabasetype = 0 Then
                mUserMark = "?"
                mFormMark = "?"
            End If
            strsql = "Select * From Permission Where Usercode=" & mUserMark & " "
            strsql = strsql & "And Formname=" & mFormMark

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormcode)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read; if no row matches, the flags keep their earlier
            ' values and every toolbar button stays as the designer left it.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are upper-cased so that "n" and "N" both count as a denial.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save is disabled only when both adding and editing are denied, since one button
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
    ''' Enter and Down move focus forward by sending Tab, and Up moves it back by sending Shift+Tab;
    ''' the function keys are checked only when none of those three keys was pressed.
    ''' </summary>
    Private Sub Frm_presale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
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
                PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then
                Me.Text = SwitchMode(Me.Text)
            End If
            ' Ctrl+L opens the language editor for this form, except when myVersion is "SS"; the
            ' form name is handed over through the shared myFormParameterStrA.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim f As New Frm_language
                    f.Location = New System.Drawing.Point(129, 101)
                    f.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_presale_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled
        ' here to keep it from reaching the focused control.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to an empty new document in Add mode: the dates are set to now, the totals
    ''' to zero, the tax rate to myTaxrate, and the detail grid to four blank lines.
    ''' </summary>
    Private Sub ClearText()

        Me.Text = SetMode(mFormtext, "Add")
        ' mChkLoop is False while the fields are reset and becomes True again only after the grid,
        ' tax type and focus are set.
        mChkLoop = False
        '============================================ Clear Code =======================================
        TxtDocno.Text = ""
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()
        TxtJobNo.Text = ""
        TxtArcode.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtPdcode.Text = ""
        TxtPddes.Text = ""
        TxtBrandcode.Text = ""
        TxtPdclass.Text = ""
        TxtPdmodel.Text = ""
        TxtPdSN.Text = ""
        TxtErrorcode.Text = ""
        TxtErrdes1.Text = ""
        TxtErrdes2.Text = ""
        TxtErrdes3.Text = ""
        TxtErrdes4.Text = ""
        ' These indexes assume each combo holds at least one item; SetLanguage clears the items
        ' before the file's lines are read.
        ComboArpricetype.SelectedIndex = 0
        ComboSaletype.SelectedIndex = 0
        TxtDateline.DateTime = Date.Now
        TxtSendday.DateTime = Date.Now
        TxtSendtime.Text = Timenow()
        TxtTaxrate.Value = myTaxrate
        TxtTotalprice.Value = 0
        TxtTotalreduceitem.Value = 0
        TxtTotalamount.Value = 0
        TxtReducepercent.Value = 0
        TxtTotalreduce.Value = 0
        TxtTotalall.Value = 0
        TxtTotalcost.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0
        TxtComments.Text = ""
        TxtCondition1.Text = ""
        TxtCondition2.Text = ""
        TxtCondition3.Text = ""
        TxtSalecode.Text = ""
        ComboPresalestatus.SelectedIndex = 0
        SetPresaledetail()
        ' mySetTax is treated as a one-based number, so a setting of "2" selects index 1, the
        ' second tax type.
        ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Binds the grid to a new table from Presaledetail and appends four numbered starter lines.
    ''' </summary>
    Private Sub SetPresaledetail()
        Dim myDs As DataSet
        Dim rc As Integer
        Dim strsql As String

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlClient.MySqlConnection
        End Select
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The filter on the literal document number 'Blank' gives the grid the table's
            ' columns, plus any stored rows that carry that number.
            strsql = "Select * From Presaledetail Where Docno='Blank'"

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                Case 2
                    myAdapter = New MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlClient.MySqlCommand(strsql, myConn)
            End Select

            myDs = New DataSet
            myAdapter.Fill(myDs, "Presaledetail")
            GridControl.DataSource = myDs.Tables("Presaledetail")
            ' Each pass adds a row, which becomes the focused row, and then fills its cells; Item
            ' runs 1 to 4, Quan starts at 1, and the money and quantity columns start at 0.
            For rc = 1 To 4
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), rc)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
            Next
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

End Class
