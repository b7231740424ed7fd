' A search dialog for presale header records, which hands one chosen document number back to its
' caller. Radio buttons pick the search mode: the date mode shows two date pickers, and the other
' modes show one text box. SeekData builds a SELECT on Presalehead and opens the shared connection
' for the database type in myDatabasetype. It then fills the grid with the result. Load empties
' the shared myFormParameterStrA, and a grid double-click writes the focused row's Docno into it
' before closing, so the caller reads the selection from there.
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing
Imports System.Data.OleDb
Public Class Frm_seekpresale
    ''' <summary>
    ''' Prefix put before exception text in SeekData's warning box; SetLanguage replaces it when the
    ''' language file has an MSG line whose second field is ERR.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    ''' <summary>
    ''' Load applies the language text first, then resets the inputs to date mode with both dates
    ''' set to today. When mySeekauto is "Y", the search runs at once over today's date only.
    ''' </summary>
    Private Sub Frm_seekpresale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        '********************************************************************
        Call ClearText()
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then SeekData()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder, one comma-separated entry per
    ''' line, with the control-type tag in the first field. Each line is handed to the helper for
    ''' that tag, and lines with an unknown tag are skipped. If the file is missing, the form keeps
    ''' its designer text.
    ''' </summary>
    Public Sub SetLanguage()
        Dim Line As String
        Dim Controlname As String
        Dim parts() As String
        Dim Filename As String
        '==========================================================================
        Filename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(Filename) = False Then Exit Sub

        Using SR As System.IO.StreamReader = System.IO.File.OpenText(Filename)
            Line = SR.ReadLine()

            Do While Not Line Is Nothing
                parts = Split(Line, ",")
                Controlname = Trim(parts(0))

                If Controlname = "LAB" Or Controlname = "BTN" Or Controlname = "CHB" Or
                    Controlname = "TOT" Or Controlname = "GRB" Or Controlname = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, parts)

                ElseIf Controlname = "RBT" Then ' RadioButton
                    Call ShowLangRadio(Me, TabControl, parts)

                ElseIf Controlname = "CMB" Then ' Combobox
                    Call ShowLangCombo(Me, TabControl, parts)

                ElseIf Controlname = "FRM" Then  'Formname
                    Call ShowLangForm(Me, parts)

                ElseIf Controlname = "TST" Or Controlname = "TSP" Then  'toolstrip 
                    Call ShowLangToolStrip(Me, parts)

                ElseIf Controlname = "GRD" Then  'Grid 
                    Call ShowLangGrid(Me, GridView, parts)

                ElseIf Controlname = "MSG" Then  'MSG
                    If parts(1) = "ERR" Then mErrorMsg = ShowLangMSG(parts(1), parts)

                End If

                Line = SR.ReadLine()
                ' Reading stops at end of file, because Trim of Nothing gives an empty string, and
                ' also at the first blank line, so any lines after a blank one are never applied.
                If Trim(Line).Length = 0 Then Exit Do
            Loop
            SR.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward as Tab does, and Up moves back with Shift+Tab. F4 clears,
    ''' F7 searches, F9 closes, and Ctrl+L opens the language dialog unless myVersion is "SS".
    ''' </summary>
    Private Sub Frm_seekpresale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()

        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()

        ElseIf e.KeyCode = Keys.F9 Then
            Close()

        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                ' The shared parameter holds the form name while the language dialog is open, so a
                ' value left there by an earlier step is overwritten.
                myFormParameterStrA = Me.Name
                Dim f As New Frm_language
                f.Location = New Point(129, 101)
                f.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter was already turned into a Tab in KeyDown, so the Return character is marked handled
    ''' and goes no further.
    ''' </summary>
    Private Sub Frm_seekpresale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to date mode with today in both pickers; checking RadioButton2 raises its
    ''' CheckedChanged handler only if it was not already checked.
    ''' </summary>
    Private Sub ClearText()
        TxtSeek.Text = ""
        LbBeginday.Visible = True
        LbEndday.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now

        TxtSeek.Visible = False
        RadioButton2.Checked = True
        RadioButton2.Focus()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub SeekData()
        Dim Select1 As String
        '*************************************************
        '    comdata
        '*************************************************
        Select Case myDatabasetype
            Case 0 : myConn = New OleDb.OleDbConnection()
            Case 1 : myConn = New SqlClient.SqlConnection()
            Case 2 : myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        Dim SeekParam As String = If(myDatabasetype = 0, "?", "@Seek")
        '**********************************************************************
        If RadioButton1.Checked = True Then 'ชื่อลูกค้า
            Select1 = "Select * From Presalehead Where  Arname Like " & SeekParam & "  "
            Select1 += " Order By Docno"
        End If
        If RadioButton2.Checked = True Then 'วันที่
            ' Between includes both ends, so picking the same day for both dates returns that
            ' day's rows.
            Select1 = "Select * From Presalehead Where Days  Between " & SeekDate(TxtBeginday.DateTime) & " "
            Select1 += " And  " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        If RadioButton3.Checked = True Then 'เลขที่ใบรับงาน
            Select1 = "Select * From Presalehead Where  JobNo Like " & SeekParam & "  "
            Select1 += " Order By Docno"
        End If
        If RadioButton4.Checked = True Then 'หมายเลขเครื่อง
            Select1 = "Select * From Presalehead Where PdSN  Like " & SeekParam & "  "
            Select1 += " Order By Docno"
        End If

        If RadioButton5.Checked = True Then 'เลขที่ใบเสนอราคา
            Select1 = "Select * From Presalehead Where  Docno Like " & SeekParam & "  "
            Select1 += " Order By Docno"
        End If

        Try
            With myConn
                ' A connection string cannot be changed while the connection is open, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '**********************
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(Select1, myConn)
                Case 1 : myAdapter = New SqlClient.SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(Select1, myConn)
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Select1, myConn)
            End Select
            ' The search text is wrapped in % so Like matches it anywhere: "A12" becomes "%A12%"
            ' and matches "XA123". Empty text gives "%%", which matches every non-null value.
            If RadioButton2.Checked = False Then
                myAdapter.SelectCommand.Parameters.AddWithValue(SeekParam, "%" & TxtSeek.Text & "%")
            End If

            Dim ds As New DataSet
            ' Each search fills a new DataSet, so binding its Presalehead table replaces the
            ' grid's previous rows rather than adding to them.
            myAdapter.Fill(ds, "Presalehead")
            '****************************************
            GridControl.DataSource = ds.Tables("Presalehead")
            myConn.Close()
        Catch ex As Exception
            ' The failure path also closes the connection, so the next search starts from a closed
            ' state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With no rows, the form still closes and myFormParameterStrA keeps whatever it already
        ' held.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Close()
    End Sub

    ''' <summary>
    ''' RadioButton1, 3, 4 and 5 all switch to text mode, hiding the date pickers and labels and
    ''' showing TxtSeek.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
    ''' <summary>
    ''' Date mode is the reverse of the text modes: the pickers and labels are shown and TxtSeek is
    ''' hidden.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub
End Class
