' Windows form that previews a pre-sale report, or opens its designer, from the Presalehead table.
' The report is always filtered by a date range and optionally by Presalestatus, Salecode, Arcode
' or Pdcode. On load it applies the per-form language file, reads the current user's rights for
' this form from the Permission table, and resets the inputs; the radio buttons then choose which
' filter inputs are visible. PrintData opens the shared connection, fills a DataSet for the chosen
' filter, calls ShowArtel once per row to write phone numbers into the Artel column, and hands the
' data to a Stimulsoft report file. The connection, command, reader, adapter and lookup result
' string are shared globals, so ShowArtel depends on PrintData having opened myConn first.
#Region "Imports"

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports System.Management

#End Region
''' <summary>
''' The form's own state is the permission flags and message texts below; connection objects, user
''' details and report paths come from shared globals.
''' </summary>
Public Class Frm_reppresale

#Region "Data"
    ''' <summary>
    ''' Rights default to Y, so when the Permission table has no row for this user and form,
    ''' opening, printing and designing all stay allowed; CleckPermission overwrites them with the
    ''' upper-cased column values.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Default message texts, replaced by SetLanguage from MSG lines whose second field is ERR,
    ''' WAN1, WAN2, NFD or DUP; mErrorMsg is put in front of the exception text in the error boxes.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

#End Region

#Region "Form Load"
    ''' <summary>
    ''' Order matters: the language file is applied before mFormtext captures the caption, and
    ''' ClearText runs last because it selects index 0 of the status combo, which SetLanguage
    ''' empties before reading the file.
    ''' </summary>
    Private Sub Frm_reppresale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
#End Region

#Region "Set Language"
    Private Sub SetLanguage()
        ' The language file is StartupPath\Language\<form name>.ns; without it the designer texts
        ' and default messages stay as they are.
        Dim xlgname As String = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        If Not System.IO.File.Exists(xlgname) Then Exit Sub
        ' Emptied only when the file exists; since ClearText then sets SelectedIndex to 0, the
        ' combo must hold at least one item again by then or that assignment throws.
        Me.ComboPresalestatus.Items.Clear()
        ' PROCESS READ EACH LINE
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(xlgname)
            Dim sLine As String
            Dim sTrimline As String
            Dim strarray() As String
            sLine = objReader.ReadLine()
            Do While sLine IsNot Nothing
                ' Each line is comma separated; the first field is a tag that picks the handler,
                ' and the whole array is passed on, so each handler reads the remaining fields
                ' itself. A MSG line needs at least two fields, since strarray(1) is read
                ' unguarded.
                strarray = Split(sLine, ",")
                sTrimline = Trim(strarray(0))
                ' Captions and tooltips of labels, buttons, check boxes, group boxes and tabs
                ' share one handler; radio buttons, combos, the form caption and tool strip items
                ' each have their own.
                If sTrimline = "LAB" Or sTrimline = "BTN" Or sTrimline = "CHB" Or sTrimline = "TOT" Or sTrimline = "GRB" Or sTrimline = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strarray)
                End If
                If sTrimline = "RBT" Then
                    ShowLangRadio(Me, TabControl, strarray)
                End If
                If sTrimline = "CMB" Then
                    ShowLangCombo(Me, TabControl, strarray)
                End If
                If sTrimline = "FRM" Then
                    ShowLangForm(Me, strarray)
                End If
                If sTrimline = "TST" Or sTrimline = "TSP" Then
                    ShowLangToolStrip(Me, strarray)
                End If
                If sTrimline = "MSG" Then
                    ' Only the five known MSG keys are applied; any other key on a MSG line is
                    ' ignored.
                    If strarray(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(strarray(1), strarray)
                    End If
                    If strarray(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(strarray(1), strarray)
                    End If
                    If strarray(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strarray(1), strarray)
                    End If
                    If strarray(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strarray(1), strarray)
                    End If
                    If strarray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strarray(1), strarray)
                    End If
                End If
                sLine = objReader.ReadLine()
                ' A blank line stops reading early. At end of file ReadLine returns Nothing and
                ' VB's Trim turns that into an empty string, so this same test also ends the loop
                ' before the While check sees Nothing.
                If Trim(sLine).Length = 0 Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub
#End Region

#Region "Cleck Permission"
    Private Function ParamName(ByVal xName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & xName
    End Function

    ''' <summary>
    ''' Reads this user's rights for this form, matching Usercode and the form's Name, and disables
    ''' the print and design buttons where the value is N. It builds new global myConn and myCmd
    ''' objects for the configured provider, replacing whatever those globals held before.
    ''' </summary>
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim cmdtext As String = ""
        Dim chkFormname As String = Me.Name
        Try
            With myConn
                ' Closed first because ConnectionString can't be changed on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            cmdtext = "Select * From Permission Where Usercode=" & ParamName("Usercode") & " "
            cmdtext = cmdtext & "And Formname=" & ParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = cmdtext
                .Connection = myConn
                ' Added in the same order as the placeholders, which is what OLE DB binds by.
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", chkFormname)
                mySqldr = .ExecuteReader
            End With
            With mySqldr
                ' Only the first matching row is used; any further rows for the same user and form
                ' are ignored.
                .Read()
                If .HasRows = True Then
                    ' Upper-cased so a stored lowercase n also denies the right.
                    mCanopen = .Item("Canopen").ToString.ToUpper
                    mCanprint = .Item("Canprint").ToString.ToUpper
                    mCandesign = .Item("Candesign").ToString.ToUpper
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
            End With
            myConn.Close()
        Catch ex As Exception
            ' On any failure the flags keep their Y defaults, so print and design remain enabled.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Keypress"
    ''' <summary>
    ''' Enter and Down move focus forward, and Up moves it back with Shift+Tab. The function keys
    ''' mirror the toolbar: F4 clears, F5 previews, F6 opens the designer and F9 closes.
    ''' </summary>
    Private Sub Frm_reppresale_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")

        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' Ctrl+L opens the language editor for this form, passing the form name through the shared
        ' myFormParameterStrA; it is skipped when myVersion is SS.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim xform As New Frm_language
                xform.Location = New Point(129, 101)
                xform.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_reppresale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character handled, since KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "ClearText"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to the date-only layout of RadioButton1: both dates set to today, code
    ''' boxes emptied, status combo on its first item, and focus on the first radio button.
    ''' </summary>
    Private Sub ClearText()
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbProductgroup.Visible = False
        LbStatus.Visible = False
        LbArcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboPresalestatus.Visible = False

        ' Selected even while hidden, so switching to the status mode starts from the first
        ' status.
        ComboPresalestatus.SelectedIndex = 0

        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

#End Region

#Region "Print"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' P shows the report preview; any other value opens the report designer. Every branch follows
    ''' the same steps: build the Presalehead query, fill one DataSet table, fill in Artel for each
    ''' row, load and compile the .mrt file, set the Companyname, Printname and ShowCondition
    ''' variables, register the data, then Show or Design. A branch runs for each radio button that
    ''' is checked.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' The rights are checked here as well because F5 and F6 reach PrintData even when the
        ' toolbar buttons are disabled.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        ' A fresh connection object replaces the global; ShowArtel runs its queries on this same
        ' myConn while it is open.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim mCmd As New SqlCommand
        Dim xFile As String
        Dim ShowCondition As String
        Dim cmdtext As String
        Dim mData As DataSet
        Dim Report As New Stimulsoft.Report.StiReport
        Dim t As DataTable
        Dim r As DataRow
        Dim i As Integer
        Dim Arcode As String
        Dim Artel As String
        Dim j As Integer
        Dim Arcode1 As String
        Dim Artel1 As String
        Dim k As Integer
        Dim Arcode2 As String
        Dim Artel2 As String
        Dim x As Integer
        Dim Arcode3 As String
        Dim Artel3 As String
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                ' Mode 1 filters on the date range only; every mode orders by Days, then Docno.
                xFile = myReportPath & "\Rep_presalebyday.mrt"
                ShowCondition = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text
                cmdtext = "Select * From Presalehead "
                ' Dates come from SeekDate and are written into the SQL text rather than bound as
                ' parameters, so their format is whatever SeekDate produces for the provider.
                cmdtext = cmdtext & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                cmdtext = cmdtext & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(cmdtext, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(cmdtext, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(cmdtext, myConn)
                End Select

                mData = New DataSet
                myAdapter.Fill(mData, "Presalehead")
                t = mData.Tables("Presalehead")
                ' The empty check applies to preview only; the designer still opens on an empty
                ' table so the layout can be edited.
                If mChkprintdata = "P" Then
                    If t.Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Artel = ""
                ' ShowArtel runs one Arphone query per row on the open connection, so N rows mean
                ' N extra queries. Its result overwrites the Artel column, which must exist in
                ' Presalehead, and a DBNull Arcode fails the conversion to String and lands in the
                ' Catch.
                For i = 0 To t.Rows.Count - 1
                    r = t.Rows(i)
                    Arcode = r.Item("Arcode")
                    Artel = ShowArtel(Arcode)
                    r = t.Rows(i)
                    r.BeginEdit()
                    r.Item("Artel") = Artel
                    r.EndEdit()
                Next
                Report.ScriptLanguage = StiReportLanguageType.VB
                ' The .mrt file is loaded from myReportPath and compiled, then the three variables
                ' and the DataSet are handed over; their names have to match what the report file
                ' defines.
                Report.Load(xFile)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = ShowCondition
                ' Registered under the table name Presalehead given to Fill.
                Report.RegData(mData)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()

            End If
            If RadioButton2.Checked = True Then
                xFile = myReportPath & "\Rep_presalebystatus.mrt"
                ' ShowCondition is the filter line shown on the report, built from the visible
                ' labels' captions so that it follows the language file.
                ShowCondition = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & " " & LbStatus.Text & ": " & ComboPresalestatus.Text
                cmdtext = "Select *From Presalehead "
                cmdtext = cmdtext & " Where Presalestatus =" & ParamName("Status") & " "
                cmdtext = cmdtext & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                cmdtext = cmdtext & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(cmdtext, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(cmdtext, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(cmdtext, myConn)
                End Select
                ' Only the first character of the combo text is bound; an item text such as "A
                ' xyz" binds A, so each item's text must begin with its status code.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Status", Mid(ComboPresalestatus.Text, 1, 1))

                mData = New DataSet
                myAdapter.Fill(mData, "Presalehead")
                t = mData.Tables("Presalehead")
                If mChkprintdata = "P" Then
                    If t.Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Artel1 = ""
                For j = 0 To t.Rows.Count - 1
                    r = t.Rows(j)
                    Arcode1 = r.Item("Arcode")
                    Artel1 = ShowArtel(Arcode1)
                    r = t.Rows(j)
                    r.BeginEdit()
                    r.Item("Artel") = Artel1
                    r.EndEdit()
                Next
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(xFile)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName

                Report.Item("ShowCondition") = ShowCondition
                Report.RegData(mData)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
            End If
            If RadioButton3.Checked = True Then
                ' Filters on Salecode with the code typed or picked into TxtCode1; an empty
                ' TxtCode1 matches only rows whose Salecode is an empty string.
                xFile = myReportPath & "\Rep_presalebysalecode.mrt"
                ShowCondition = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & " " & LbBegincode.Text & ": " & TxtCode1.Text
                cmdtext = "Select * From Presalehead "
                cmdtext = cmdtext & " Where Salecode =" & ParamName("Code") & " "
                cmdtext = cmdtext & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                cmdtext = cmdtext & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(cmdtext, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(cmdtext, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(cmdtext, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)

                mData = New DataSet
                myAdapter.Fill(mData, "Presalehead")
                t = mData.Tables("Presalehead")
                If mChkprintdata = "P" Then
                    If t.Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Artel2 = ""
                For k = 0 To t.Rows.Count - 1
                    r = t.Rows(k)
                    Arcode2 = r.Item("Arcode")
                    Artel2 = ShowArtel(Arcode2)
                    r = t.Rows(k)
                    r.BeginEdit()
                    r.Item("Artel") = Artel2
                    r.EndEdit()
                Next
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(xFile)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = ShowCondition
                Report.RegData(mData)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
            End If

            If RadioButton4.Checked = True Then
                ' Same flow as the Salecode branch but filtered on Arcode, reusing the loop
                ' variables of the first branch.
                xFile = myReportPath & "\Rep_presalebyarcode.mrt"
                ShowCondition = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & " " & LbArcode.Text & ": " & TxtCode1.Text
                cmdtext = "Select *  From Presalehead "
                cmdtext = cmdtext & " Where Arcode =" & ParamName("Code") & " "
                cmdtext = cmdtext & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & " "
                cmdtext = cmdtext & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(cmdtext, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(cmdtext, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(cmdtext, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)

                mData = New DataSet
                myAdapter.Fill(mData, "Presalehead")
                t = mData.Tables("Presalehead")
                If mChkprintdata = "P" Then
                    If t.Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Artel = ""
                For i = 0 To t.Rows.Count - 1
                    r = t.Rows(i)
                    Arcode = r.Item("Arcode")
                    Artel = ShowArtel(Arcode)
                    r = t.Rows(i)
                    r.BeginEdit()
                    r.Item("Artel") = Artel
                    r.EndEdit()
                Next
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(xFile)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = ShowCondition
                Report.RegData(mData)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
            End If

            If RadioButton5.Checked = True Then
                ' Filtered on Pdcode; the caption placed in ShowCondition is LbProductgroup's.
                xFile = myReportPath & "\Rep_presalebypdcode.mrt"
                ShowCondition = LbBeginday.Text & ": " & TxtBeginday.Text & "   " & LbEndday.Text & ": " & TxtEndday.Text & " " & LbProductgroup.Text & ": " & TxtCode1.Text
                cmdtext = "Select * From Presalehead "
                cmdtext = cmdtext & " Where Pdcode =" & ParamName("Code") & " "
                cmdtext = cmdtext & "And Days Between " & SeekDate(TxtBeginday.DateTime) & "And " & SeekDate(TxtEndday.DateTime) & ""
                cmdtext = cmdtext & "Order By Days,Docno"
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(cmdtext, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(cmdtext, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(cmdtext, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", TxtCode1.Text)

                mData = New DataSet
                myAdapter.Fill(mData, "Presalehead")
                t = mData.Tables("Presalehead")
                If mChkprintdata = "P" Then
                    If t.Rows.Count = 0 Then
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                Artel3 = ""
                For x = 0 To t.Rows.Count - 1
                    r = t.Rows(x)
                    Arcode3 = r.Item("Arcode")
                    Artel3 = ShowArtel(Arcode3)
                    r = t.Rows(x)
                    r.BeginEdit()
                    r.Item("Artel") = Artel3
                    r.EndEdit()
                Next
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(xFile)
                Report.Compile()
                Report.Item("Companyname") = myCompanyName
                Report.Item("Printname") = myUserName
                Report.Item("ShowCondition") = ShowCondition
                Report.RegData(mData)
                If mChkprintdata = "P" Then
                    Report.Show()
                Else
                    Report.Design()
                End If
                myConn.Close()
            End If
        Catch ex As Exception
            ' Any failure, including a missing report file or Artel column, shows mErrorMsg
            ' followed by the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally also runs after the Exit Sub of an empty preview, so the cursor and
            ' connection are reset on every path.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Open Report"

    ''' <summary>
    ''' Returns up to four phone numbers for one Arcode from Arphone, comma separated, each followed
    ''' by a dash and the extension when Arphoneext is not empty. It uses the global myConn, which
    ''' must already be open, and the globals myCmd and mySqldr.
    ''' </summary>
    Function ShowArtel(ByVal ChkArcode As String) As String
        Select Case myDatabasetype
            Case 0
                ' A new command on each call keeps the @Arcode parameter from piling up on a
                ' reused command.
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim ShowTel As String = ""
        Dim xTel As String = ""
        Dim cmdText As String
        cmdText = "Select * From Arphone "
        cmdText = cmdText & "Where Arcode=" & ParamName("Arcode")
        With myCmd
            .CommandType = CommandType.Text
            .CommandText = cmdText
            .Connection = myConn
            .Parameters.AddWithValue("@Arcode", ChkArcode)
            mySqldr = .ExecuteReader
        End With
        Dim i As Integer = 0
        ' Every row is read, but only the first four are kept, since i runs 1, 2, 3, 4 before i <
        ' 5 fails; there is no Order By, so which four depends on the order the database returns
        ' them in.
        Do While mySqldr.Read
            i += 1
            If i < 5 Then
                ShowTel = ShowTel & "," & mySqldr.Item("Arphoneno").ToString
                If mySqldr.Item("Arphoneext").ToString.Length <> 0 Then
                    ShowTel = ShowTel & "-" & mySqldr.Item("Arphoneext")
                End If
            End If
        Loop
        ' The reader has to be closed before returning, because the next call opens another reader
        ' on the same connection and SqlClient allows only one open reader per connection by
        ' default.
        mySqldr.Close()
        If ShowTel.Length > 0 Then
            ' Each entry carries a leading comma, so dropping the first character removes only the
            ' first one. Rows 111 with extension 5 and 222 with none give ",111-5,222" and return
            ' "111-5,222"; no rows return an empty string.
            xTel = Mid(ShowTel, 2, ShowTel.Length)
        End If
        Return xTel
    End Function

#End Region

#Region "Button"
    ''' <summary>
    ''' Opens the lookup that matches the current mode (RadioButton3 Frm_seekpersoncode,
    ''' RadioButton4 Frm_seekarcode, RadioButton5 Frm_seekpdcode) and reads the pick from the shared
    ''' myFormParameterStrA. A blank result leaves TxtCode1 unchanged.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton3.Checked = True Then
            Dim xform As New Frm_seekpersoncode
            xform.Location = New Point(129, 101)
            xform.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If

        If RadioButton4.Checked = True Then
            Dim xform As New Frm_seekarcode
            xform.Location = New Point(129, 101)
            xform.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If

        If RadioButton5.Checked = True Then
            Dim xform As New Frm_seekpdcode
            xform.Location = New Point(129, 101)
            xform.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode1.Text = myFormParameterStrA
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks an Arcode into TxtCode2 in every mode except that of RadioButton1.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        If RadioButton2.Checked = True Or RadioButton3.Checked = True Or RadioButton4.Checked = True Or RadioButton5.Checked = True Then
            Dim xform As New Frm_seekarcode
            xform.Location = New Point(129, 101)
            xform.ShowDialog(Me)
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode2.Text = myFormParameterStrA
            End If
        End If
    End Sub

#End Region

#Region "Radiobutton"
    ''' <summary>
    ''' Each radio handler sets which labels and inputs are visible for its mode and resets both
    ''' dates to today. The visible label matters beyond layout, because PrintData puts that label's
    ''' caption into ShowCondition.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbProductgroup.Visible = False
        LbStatus.Visible = False
        LbArcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ComboPresalestatus.Visible = False

        ' Unlike the other modes, the code boxes are not cleared here, and the date-only query
        ' doesn't read them.
        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbProductgroup.Visible = False
        LbStatus.Visible = True
        LbArcode.Visible = False

        TxtCode1.Visible = False
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        ' Status mode shows only the combo, while the code box and lookup buttons stay hidden.
        ComboPresalestatus.Visible = True

        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        ' Salecode mode uses TxtCode1 with the Begincode label and the first lookup button.
        LbBegincode.Visible = True
        LbEndcode.Visible = False
        LbProductgroup.Visible = False
        LbStatus.Visible = False
        LbArcode.Visible = False

        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        ComboPresalestatus.Visible = False

        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbProductgroup.Visible = False
        LbStatus.Visible = False
        ' Arcode mode shares TxtCode1 and BtnSeek1 with the Salecode and Pdcode modes, so TxtCode1
        ' is cleared on each switch to keep a code of one kind from being queried as another.
        LbArcode.Visible = True

        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        ComboPresalestatus.Visible = False

        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        ' Pdcode mode, labelled by LbProductgroup.
        LbProductgroup.Visible = True
        LbStatus.Visible = False
        LbArcode.Visible = False

        TxtCode1.Visible = True
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        ComboPresalestatus.Visible = False

        TxtBeginday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.Visible = True
        TxtEndday.DateTime = Date.Now
        TxtCode1.Text = ""
        TxtCode2.Text = ""
    End Sub

#End Region
End Class
