' A lookup dialog that finds PDhead records by date range, by a Personname pattern or by a Docno
' pattern, and lists them in GridControl. Clicking a listed row loads that document's PDdetail
' rows into GridControlDetail. Double-clicking a row writes its Docno into the shared
' myFormParameterStrA and closes the form, so the caller reads the choice from that variable.
' Every query builds a new connection and adapter for the provider picked by myDatabasetype and
' stores them in the shared myConn and myAdapter. Each query then opens the connection and closes
' it again, even on error.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Public Class Frm_seekPD
    ''' <summary>
    ''' Prefix for every error message box on this form; SetLanguage replaces it when the language
    ''' file has a MSG line whose second field is ERR.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
#Region "Load Setting Language"
    ''' <summary>
    ''' Texts are applied before ClearText so the reset acts on the translated controls. Emptying
    ''' myFormParameterStrA means that closing without a double-click hands the caller an empty
    ''' string. When mySeekauto is "Y", today's date-range search runs at once.
    ''' </summary>
    Private Sub Frm_seekPD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()

        ClearText()
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then Call SeekData()
    End Sub
    Public Sub SetLanguage()
        ' One file per form, named after the form, in the Language folder under the startup path;
        ' without it the designer texts stay.
        Dim myLanguageFile As String = Application.StartupPath & "\Language\" & Name & ".ns"
        If IO.File.Exists(myLanguageFile) = False Then Exit Sub

        Using mySteam As StreamReader = File.OpenText(myLanguageFile)
            Dim sLine As String = mySteam.ReadLine()
            Do While sLine IsNot Nothing
                ' Each line is comma-separated, and its first field is a tag that routes the whole
                ' field array to the matching helper.
                Dim sdata() As String = Split(sLine, ",")
                Select Case Trim(sdata(0))
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB" : Call ShowLangText(Me, TabControl, ToolTip, sdata)
                    Case "RBT" : Call ShowLangRadio(Me, TabControl, sdata)
                    Case "CMB" : Call ShowLangCombo(Me, TabControl, sdata)
                    Case "FRM" : Call ShowLangForm(Me, sdata)
                    Case "TST", "TSP" : Call ShowLangToolStrip(Me, sdata)
                    Case "GRD" : Call ShowLangGrid(Me, GridView, sdata)
                    ' GRD lines go to the header grid and GRDD lines to the detail grid.
                    Case "GRDD" : Call ShowLangGrid(Me, GridViewDetail, sdata)
                    Case "MSG" : If sdata(1) = "ERR" Then mErrorMsg = ShowLangMSG(sdata(1), sdata)
                End Select
                sLine = mySteam.ReadLine()
                ' Reading stops at the first blank line. At end of file, ReadLine returns Nothing
                ' and Trim turns that into an empty string, so the loop also ends there.
                If Trim(sLine).Length = 0 Then Exit Do
            Loop
            mySteam.Close()
        End Using
    End Sub
#End Region

    '*** Check ปุ่มทั่วไป
    Private Sub Frm_seekPD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by simulating Tab, and Up moves back with Shift+Tab.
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
            Me.Close()

        ElseIf e.Control And e.KeyCode = (Keys.L) Then
            ' When myVersion is "SS", Ctrl+L does nothing. Otherwise the language editor learns
            ' which form to edit through the shared myFormParameterStrA.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myfrmLanguage = New Frm_language
                myfrmLanguage.Location = New Point(129, 101)
                myfrmLanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_seekPD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the carriage return as handled, because KeyDown has already turned Enter into a
        ' Tab.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to date-range mode with today as both bounds, then empties the detail grid
    ''' through SetTemp.
    ''' </summary>
    Private Sub ClearText()
        RadioButton01.Checked = True
        RadioButton01.Focus()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False

        ' The detail grid is bound to a query on the literal Docno 'Blank'. It gets PDdetail's
        ' columns and shows only rows stored under that exact Docno.
        Call SetTemp()
    End Sub

    Private Sub SetTemp()

        Dim sql As String
        Dim Ds As DataSet

        ' 0 selects OleDb, 1 SqlClient and 2 MySql; any other value keeps whatever myConn already
        ' holds.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select

        Try
            With myConn
                ' The connection is closed first because ADO.NET does not allow ConnectionString
                ' to change while a connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            sql = "Select * From PDdetail Where Docno='Blank'"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter With {.SelectCommand = New OleDbCommand(sql, myConn)}
                Case 1 : myAdapter = New SqlDataAdapter With {.SelectCommand = New SqlCommand(sql, myConn)}
                Case 2 : myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(sql, myConn)}
            End Select

            Ds = New DataSet
            myAdapter.Fill(Ds, "PDdetail")
            GridControlDetail.DataSource = Ds.Tables("PDdetail")
            GridViewDetail.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            ' On failure, the prefixed message is shown and the connection is closed, so the next
            ' query starts from a closed state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ClearText sets RadioButton01.Checked in code and so repeats these visibility settings
    ''' itself, since this handler reacts to Click.
    ''' </summary>
    Private Sub RadioButton01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton01.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' Both text-search modes hide the date pickers and show the single search box.
    ''' </summary>
    Private Sub RadioButton02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton02.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton03.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub


    Private Sub SeekData()

        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select

        Dim mySql As String = ""
        Dim ds As DataSet
        Dim Sql As String
        Dim SeekParam As String = "@Seek"
        ' OleDb uses positional ? markers while the other providers use the named @Seek. The
        ' parameter is always added under the name @Seek, and OleDb matches it by position.
        If myDatabasetype = 0 Then SeekParam = "?"
        Dim SeekText As String = Nothing
        If RadioButton01.Checked = True Then
            Sql = "Select * From PDhead Where Days Between  "
            ' Dates go into the SQL text through SeekDate rather than as parameters, and BETWEEN
            ' includes both ends. With both pickers on the same day, only that day's rows are
            ' returned.
            Sql = Sql & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            Sql = Sql & " Order By Days,Docno"
        End If

        If RadioButton02.Checked = True Then
            Sql = "Select * From PDhead  Where Personname Like " & SeekParam & " "
            Sql = Sql & " Order By Days,Docno"
            ' Wildcards on both sides match anywhere in the field. For example, typing 55 gives
            ' "%55%", which finds "A55B" as well as "550".
            SeekText = "%" & TxtSeek.Text & "%"
        End If

        If RadioButton03.Checked = True Then
            Sql = "Select * From PDhead Where Docno Like " & SeekParam & " "
            Sql = Sql & " Order By Days,Docno"
            SeekText = "%" & TxtSeek.Text & "%"
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter With {.SelectCommand = New OleDbCommand(Sql, myConn)}
                Case 1 : myAdapter = New SqlDataAdapter With {.SelectCommand = New SqlCommand(Sql, myConn)}
                Case 2 : myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(Sql, myConn)}
            End Select
            ' In date mode SeekText stays Nothing, so no parameter is attached.
            If SeekText IsNot Nothing Then myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", SeekText)

            ds = New DataSet()
            myAdapter.Fill(ds, "PDhead")
            ' Each search replaces the grid's source with a new table and does not append to the
            ' old one.
            GridControl.DataSource = ds.Tables("PDhead")

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The form closes even when the grid is empty. In that case the caller keeps the empty
        ' string set in Load.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        ' A single click shows the detail rows of whichever row now has focus.
        Call ShowTemp(GridView.GetFocusedRowCellValue("Docno"))
    End Sub

    Private Sub ShowTemp(ByVal SeekDocno As String)

        ' A blank Docno leaves the detail grid as it is and opens no connection.
        If Trim(SeekDocno).Length = 0 Then Exit Sub

        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection
            Case 1 : myConn = New SqlConnection
            Case 2 : myConn = New MySqlConnection
        End Select

        Dim Sql As String
        Dim Ds As DataSet
        Dim SeekParam As String = "@Seek"
        If myDatabasetype = 0 Then SeekParam = "?"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' An exact Docno match, bound through the same @Seek or ? scheme as SeekData.
            Sql = "Select * From PDdetail Where Docno=" & SeekParam & " "
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter With {.SelectCommand = New OleDbCommand(Sql, myConn)}
                Case 1 : myAdapter = New SqlDataAdapter With {.SelectCommand = New SqlCommand(Sql, myConn)}
                Case 2 : myAdapter = New MySqlDataAdapter With {.SelectCommand = New MySqlCommand(Sql, myConn)}
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", SeekDocno)

            Ds = New DataSet
            myAdapter.Fill(Ds, "PDdetail")
            GridControlDetail.DataSource = Ds.Tables("PDdetail")
            ' Focus moves to the first detail row so the view starts at the top of the new data.
            GridViewDetail.MoveFirst()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
