' Provides a search dialog over the Argroupcode table that returns the code chosen by the user
' through the shared myFormParameterStrA variable. On load it applies captions from a per-form
' language file, resets the inputs and clears that variable, and it can run the search at once.
' SeekData builds a LIKE query on the description or the code, depending on the selected radio
' button. It uses whichever of the three providers myDatabasetype names and binds the grid to the
' result. Double-clicking a row stores its code and closes the form.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class Frm_seekargroupcode
    ''' <summary>
    ''' Default prefix for error messages; SetLanguage replaces it when the language file has a MSG
    ''' line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_seekargroupcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ClearText()
        ' Cleared here so that an empty value after the form closes means no row was picked.
        myFormParameterStrA = ""
        ' When the shared auto-seek flag is "Y", the grid is filled on open with the empty search
        ' text, which becomes "%%" and so matches every row.
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    Public Sub SetLanguage()
        Dim myFile As String
        Dim myComponent As String
        myFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        ' Without a language file the designer captions are kept.
        If System.IO.File.Exists(myFile) = False Then Exit Sub
        Dim ReadStream As System.IO.StreamReader
        ReadStream = System.IO.File.OpenText(myFile)

        Try
            ' อ่านบรรทัดแรก
            Dim Line As String
            Line = ReadStream.ReadLine

            Do While Not Line Is Nothing
                Dim myPart() As String
                ' Each line is comma-separated, and the first field is a control-type tag that
                ' selects which helper applies the rest of the fields.
                myPart = Split(Line, ",")
                myComponent = Trim(myPart(0))

                '-- สำหรับ Control ที่ขึ้นต้น ARray ด้วย "LAB, TXT, TOT, etc"
                If myComponent = "LAB" Or myComponent = "BTN" Or myComponent = "CHB" Or myComponent = "TOT" _
                Or myComponent = "GRB" Or myComponent = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, myPart)
                End If

                '-- สำหรับ Control ที่ขึ้นต้น ARray ด้วย "RBT"
                If myComponent = "RBT" Then
                    ShowLangRadio(Me, TabControl, myPart)
                End If

                '-- สำหรับ Control ที่ขึ้นต้น ARray ด้วย "CMB"
                If myComponent = "CMB" Then
                    ShowLangCombo(Me, TabControl, myPart)
                End If

                '-- สำหรับ Form -----------------------------
                If myComponent = "FRM" Then
                    ShowLangForm(Me, myPart)
                End If

                '-- สำหรับ ToolStrip ที่ขึ้นต้น ARray ด้วย "TST, TSP"
                If myComponent = "TST" Or myComponent = "TSP" Then
                    ShowLangToolStrip(Me, myPart)
                End If

                '-- สำหรับ Grid
                If myComponent = "GRD" Then
                    ShowLangGrid(Me, GridView, myPart)
                End If

                '-- สำหรับข้อความ MessageBox
                If myComponent = "MSG" Then
                    If myPart(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(myPart(1), myPart)
                    End If
                End If

                ' อ่านบรรทัดต่อไป
                Line = ReadStream.ReadLine
                ' Trim turns the Nothing returned at end of file into an empty string, so the loop
                ' stops at the end of the file or at the first blank line.
                If Trim(Line).Length = 0 Then Exit Do
            Loop
            ReadStream.Close()
        Finally
            If Not ReadStream Is Nothing Then ReadStream.Dispose()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub
    Private Sub Frm_seekargroupcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward and Up moves it back, which makes the form usable
            ' from the keyboard alone.
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F7 Then
            SeekData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        ' Here = binds tighter than And, so this reads as Control held and the key being L; it
        ' opens the language editor for this form unless the version is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myFrm As New Frm_language
                myFrm.Location = New System.Drawing.Point(129, 101)
                myFrm.ShowDialog()
            End If
        End If

    End Sub

    Private Sub Frm_seekargroupcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, since KeyDown has already converted the Enter key
        ' into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    ''' <summary>
    ''' myConn and myAdapter are shared variables that are replaced on each search with objects of
    ''' the configured provider: 0 is OleDb, 1 is SqlClient and 2 is MySQL.
    ''' </summary>
    Private Sub SeekData()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim myStr As String = ""
        Dim myParam As String = "@Seek"
        ' OleDb only supports positional "?" placeholders, so the "@Seek" name given later is
        ' ignored there and the value is bound by its position.
        If myDatabasetype = 0 Then myParam = "?"
        If RadioButton1.Checked = True Then
            myStr = "Select * From Argroupcode Where Argroupdes Like " & myParam & " Order By Argroupcode"
        End If
        If RadioButton2.Checked = True Then
            myStr = "Select * From Argroupcode Where Argroupcode Like " & myParam & " Order By Argroupcode"
        End If
        Dim myDs As DataSet
        Try
            With myConn
                ' The connection string cannot be changed while the connection is open, so any
                ' open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    Dim myOleCmd As New OleDbCommand(myStr, myConn)
                    ' The search text is wrapped in % so the match is a contains match; for
                    ' example, "AB" becomes "%AB%" and matches both "XABY" and "AB".
                    myOleCmd.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = myOleCmd
                Case 1
                    myAdapter = New SqlDataAdapter
                    Dim mySqlCmd As New SqlCommand(myStr, myConn)
                    mySqlCmd.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = mySqlCmd
                Case 2
                    myAdapter = New MySqlDataAdapter
                    Dim myMySqlCmd As New MySqlCommand(myStr, myConn)
                    myMySqlCmd.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
                    myAdapter.SelectCommand = myMySqlCmd
            End Select
            myDs = New DataSet
            myAdapter.Fill(myDs, "Argroupcode")
            ' Rebinding replaces any earlier result, and the column names come from the Select *.
            GridControl.DataSource = myDs.Tables("Argroupcode")
            myConn.Close()
        Catch ex As Exception
            ' The connection is closed on both paths so that the next search starts clean.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With an empty grid no value is stored, so the caller still sees the empty string set at
        ' load.
        If GridView.RowCount > 0 Then
            myFormParameterStrA = GridView.GetFocusedRowCellValue("Argroupcode")
        End If
        Me.Close()
    End Sub
End Class
