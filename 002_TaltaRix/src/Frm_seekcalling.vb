' A lookup form that searches Callinghead records by date range, by person name or by document
' number, and passes the chosen Docno back through the shared myFormParameterStrA. On load it
' applies language text, resets the filters, clears the return value and, when mySeekauto is "Y",
' runs a search at once. SeekData picks its connection, command and adapter classes from
' myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL) and binds the result to the grid. Double-clicking
' a row stores its Docno and closes the form, and the caller then reads myFormParameterStrA.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class Frm_seekcalling
    ''' <summary>
    ''' Default prefix for error messages. SetLanguage replaces it when the language file has an
    ''' "MSG,ERR" line.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekcalling_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Cleared before any search so that a value left by an earlier form is not read as a
        ' selection from this one.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder one line at a time. Each line
    ''' is split on commas, and the first field, a control-type code, picks the ShowLang helper that
    ''' applies it. When the file is missing, the controls keep their designer text.
    ''' </summary>
    Public Sub SetLanguage()

        Dim myFileName As String, myFilePath As String
        myFileName = Me.Name
        myFilePath = Application.StartupPath & "\Language\" & myFileName & ".ns"

        If Not System.IO.File.Exists(myFilePath) Then
            Exit Sub
        End If

        Dim myFileVar As System.IO.StreamReader
        myFileVar = System.IO.File.OpenText(myFilePath)

        Try

            Dim myBuffer As String, myArray() As String, myControlType As String

            myBuffer = myFileVar.ReadLine()

            Do Until myBuffer Is Nothing

                myArray = Split(myBuffer, ",")
                myControlType = Trim(myArray(0))

                If myControlType = "LAB" Or myControlType = "BTN" Or myControlType = "CHB" Or myControlType = "TOT" Or myControlType = "GRB" Or myControlType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myArray)
                End If

                If myControlType = "RBT" Then
                    ShowLangRadio(Me, TabControl, myArray)
                End If

                If myControlType = "CMB" Then
                    ShowLangCombo(Me, TabControl, myArray)
                End If

                If myControlType = "FRM" Then
                    ShowLangForm(Me, myArray)
                End If

                If myControlType = "TST" Or myControlType = "TSP" Then
                    ShowLangToolStrip(Me, myArray)
                End If

                If myControlType = "GRD" Then
                    ShowLangGrid(Me, GridView, myArray)
                End If

                If myControlType = "MSG" Then
                    If myArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myArray(1), myArray)
                    End If

                End If

                myBuffer = myFileVar.ReadLine()
                ' Reading also stops at the first blank line, so any lines after it are ignored.
                ' In VB, Trim of Nothing gives an empty string, so end of file exits here too.
                If Trim(myBuffer).Length = 0 Then Exit Do

            Loop

            myFileVar.Close()

        Finally
            If myFileVar IsNot Nothing Then
                myFileVar.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back with Shift+Tab. F4 clears the
    ''' filters, F7 searches and F9 closes. Ctrl+L opens the language editor with this form's name
    ''' in myFormParameterStrA, except when myVersion is "SS".
    ''' </summary>
    Private Sub Frm_seekcalling_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim frm As New Frm_language()
            frm.Location = New Point(129, 101)
            frm.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled and
    ''' not passed on as input.
    ''' </summary>
    Private Sub Frm_seekcalling_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Checked is set before the visibility lines. Unchecking RadioButton02 or RadioButton03 raises
    ''' their CheckedChanged, which hides the date boxes. The lines that follow then restore
    ''' date-range mode, with both dates set to now.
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

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler uses Click instead of CheckedChanged, so checking this button from code does
    ''' not run it. ClearText sets the same visibility itself.
    ''' </summary>
    Private Sub RadioButton01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton01.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False

    End Sub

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

        Dim mySQLStr As String = ""
        Dim myCommandSQLstr As String
        Dim mySeekText As String = Nothing
        Dim myParamName As String = If(myDatabasetype = 0, "?", "@SeekText")

        If RadioButton01.Checked = True Then
            myCommandSQLstr = "Select * From Callinghead Where Days Between  "
            myCommandSQLstr = myCommandSQLstr & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
            myCommandSQLstr = myCommandSQLstr & " Order By Days,Docno"
        End If

        If RadioButton02.Checked = True Then
            mySeekText = "%" & TxtSeek.Text & "%"
            myCommandSQLstr = "Select * From Callinghead  Where Personname Like " & myParamName & " "
            myCommandSQLstr = myCommandSQLstr & " Order By Days,Docno"
        End If

        If RadioButton03.Checked = True Then
            mySeekText = "%" & TxtSeek.Text & "%"
            myCommandSQLstr = "Select * From Callinghead Where Docno Like " & myParamName & " "
            myCommandSQLstr = myCommandSQLstr & " Order By Days,Docno"
        End If

        Try

            With myConn
                ' ADO.NET does not allow ConnectionString to change while the connection is open,
                ' so the connection is closed first.
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0 : myAdapter = New Data.OleDb.OleDbDataAdapter
                    Dim myOleDbCommand As New OleDbCommand(myCommandSQLstr, myConn)
                    ' mySeekText stays Nothing in date mode, so no parameter is added to the date
                    ' query.
                    If mySeekText IsNot Nothing Then myOleDbCommand.Parameters.AddWithValue(myParamName, mySeekText)
                    myAdapter.SelectCommand = myOleDbCommand
                Case 1 : myAdapter = New Data.SqlClient.SqlDataAdapter
                    Dim mySqlCommand As New SqlCommand(myCommandSQLstr, myConn)
                    If mySeekText IsNot Nothing Then mySqlCommand.Parameters.AddWithValue(myParamName, mySeekText)
                    myAdapter.SelectCommand = mySqlCommand
                Case 2 : myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    Dim myMySqlCommand As New MySqlCommand(myCommandSQLstr, myConn)
                    If mySeekText IsNot Nothing Then myMySqlCommand.Parameters.AddWithValue(myParamName, mySeekText)
                    myAdapter.SelectCommand = myMySqlCommand
            End Select

            Dim myDatasetProd As New DataSet
            ' Each search builds a new DataSet and rebinds the grid, replacing any earlier
            ' results.
            myAdapter.Fill(myDatasetProd, "Callinghead")
            GridControl.DataSource = myDatasetProd.Tables("Callinghead")

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs after errors as well, so a failed Fill does not leave the shared connection
            ' open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
        End Try

    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The RowCount check keeps it from reading a cell when the grid is empty, and the form
        ' closes either way. With no row read, myFormParameterStrA keeps its earlier value.
        If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno")
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

End Class
