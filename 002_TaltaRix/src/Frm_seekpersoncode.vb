' Searches the Personcode table and shows the matching rows in a grid. Double-clicking a row puts
' that row's Personcode into the shared myFormParameterStrA and closes the form, so the caller
' reads the chosen code after the form closes. On load the form applies its language file, resets
' the input, clears the shared parameter and, when mySeekauto is "Y", searches at once. SeekData
' uses the shared myConn, myStrConn and myAdapter and picks the provider from myDatabasetype: 0
' for OleDb, 1 for SQL Server, 2 for MySQL. Keys F4, F7 and F9 match the clear, search and exit
' actions.
Imports System.IO
Imports System.Data.OleDb
Imports DevExpress

Public Class Frm_seekpersoncode
  ''' <summary>
  ''' Default prefix for error messages in SeekData. SetLanguage replaces it when the language file
  ''' has a MSG line with ERR.
  ''' </summary>
  Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

  '-----------------------------------------
  ' โหลด
  '-----------------------------------------
  Private Sub Frm_seekpersoncode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    CreateLanguageFileWithGrid(Me, TabControl, GridControl)
    SetLanguage()

    Call ClearText()

    ' Cleared so that closing the form without picking a row leaves the caller an empty code.
    myFormParameterStrA = ""

    If mySeekauto = "Y" Then
      Call SeekData()
    End If
  End Sub
  '-------------------------------
  ' ปรับภาษาจากไฟล์ภาษา
  '-------------------------------
  Public Sub SetLanguage()
    ' The file name comes from the form's Name, so each form reads its own language file.
    Dim mSteamname As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
    If Not System.IO.File.Exists(mSteamname) Then
      Exit Sub
    End If
    Using sr As StreamReader = File.OpenText(mSteamname)

      Dim mstr As String = sr.ReadLine
      Do While Not mstr Is Nothing
        ' The first comma-separated field is a control-kind tag, and the whole array goes to the
        ' matching helper.
        Dim aryName() As String = Split(mstr, ",")
        Dim objname As String = Trim(aryName(0))
        If objname = "LAB" Or objname = "BTN" Or objname = "CHB" Or objname = "TOT" Or objname = "GRB" Or objname = "TAB" Then
          Call ShowLangText(Me, TabControl, ToolTip, aryName)
        End If
        If objname = "RBT" Then
          Call ShowLangRadio(Me, TabControl, aryName)
        End If
        If objname = "CMB" Then
          Call ShowLangCombo(Me, TabControl, aryName)
        End If
        If objname = "FRM" Then
          Call ShowLangForm(Me, aryName)
        End If
        If objname = "TST" Or objname = "TSP" Then
          Call ShowLangToolStrip(Me, aryName)
        End If
        If objname = "GRD" Then
          Call ShowLangGrid(Me, GridView, aryName)
        End If
        If objname = "MSG" Then
          If aryName(1) = "ERR" Then
            mErrorMsg = ShowLangMSG(aryName(1), aryName)
          End If
        End If

        mstr = sr.ReadLine
        ' Reading stops at the first blank line. At end of file ReadLine returns Nothing, and Trim
        ' turns that into an empty string, so the loop also ends here.
        If Trim(mstr).Length = 0 Then
          Exit Do
        End If
      Loop
      sr.Close()
    End Using
  End Sub
  '-------------------------------
  ' ล้าง
  '-------------------------------
  Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
    Call ClearText()
  End Sub
  Private Sub ClearText()
    TxtSeek.Text = ""
    ' Searching by name is the default mode after every clear.
    RadioButton1.Checked = True
    TxtSeek.Focus()
  End Sub
  '-------------------------------
  ' ค้น
  '-------------------------------
  Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
    Call SeekData()
  End Sub
  Private Sub SeekData()
    ' A new connection object is made for each search. A myDatabasetype other than 0–2 leaves the
    ' previous myConn in place.
    Select Case myDatabasetype
      Case 0
        myConn = New OleDb.OleDbConnection
      Case 1
        myConn = New SqlClient.SqlConnection
      Case 2
        myConn = New MySql.Data.MySqlClient.MySqlConnection
    End Select

    Dim mySDS As DataSet
    Dim mySQLText As String = ""
    Dim mySeekParam As String = "@SeekText"
    If myDatabasetype = 0 Then
      ' OleDb binds by position with ? markers, while the other providers bind by the name
      ' @SeekText.
      mySeekParam = "?"
    End If
    Dim mySeekCount As Integer = 1
    If RadioButton1.Checked Then
      mySQLText = "Select * From Personcode Where Personname Like " & mySeekParam & " "
    End If
    If RadioButton2.Checked Then
      mySQLText = "Select * From Personcode Where Personcode Like " & mySeekParam & " "
    End If
    If RadioButton3.Checked Then
      mySQLText = "Select * From Personcode Where Personnickname Like " & mySeekParam & " "
    End If
    If RadioButton4.Checked Then
      mySQLText = "Select * From Personcode Where (Personaddr1 Like " & mySeekParam & " or Personaddr2 Like " & mySeekParam & " or Personlawaddr1 Like " & mySeekParam & " or Personlawaddr2 Like " & mySeekParam & ") "
      ' The address search uses the marker four times. OleDb needs one parameter per ?, so this
      ' count drives the loop below. SQL Server and MySQL bind one named parameter to all four
      ' uses.
      mySeekCount = 4
    End If
    mySQLText = mySQLText & "Order By Personcode"
    ' The value is wrapped so it matches anywhere in the field; for example "som" becomes "%som%".
    ' Empty input gives "%%", which matches every non-null value.
    Dim mySeekValue As String = "%" & TxtSeek.Text & "%"

    Try
      With myConn
        ' myConn is shared, so it is closed first if it is still open.
        If .State = ConnectionState.Open Then .Close()
        .ConnectionString = myStrConn
        .Open()
      End With

      Select Case myDatabasetype
        Case 0
          myAdapter = New OleDb.OleDbDataAdapter
          Dim myOleDbCommand As New OleDb.OleDbCommand(mySQLText, myConn)
          For i As Integer = 1 To mySeekCount
            ' OleDb ignores these names and binds in the order added. Each parameter carries the
            ' same value.
            myOleDbCommand.Parameters.AddWithValue("@p" & i, mySeekValue)
          Next
          myAdapter.SelectCommand = myOleDbCommand
        Case 1
          myAdapter = New SqlClient.SqlDataAdapter
          Dim mySqlCommand As New SqlClient.SqlCommand(mySQLText, myConn)
          mySqlCommand.Parameters.AddWithValue("@SeekText", mySeekValue)
          myAdapter.SelectCommand = mySqlCommand
        Case 2
          myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
          Dim myMySqlCommand As New MySql.Data.MySqlClient.MySqlCommand(mySQLText, myConn)
          myMySqlCommand.Parameters.AddWithValue("@SeekText", mySeekValue)
          myAdapter.SelectCommand = myMySqlCommand
      End Select
      mySDS = New DataSet
      ' The table name "Personcode" is what the grid binding looks up on the next line.
      myAdapter.Fill(mySDS, "Personcode")

      'แสดงใน GridView
      GridControl.DataSource = mySDS.Tables("Personcode")
      myConn.Close()
    Catch ex As Exception
      MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      ' The connection is closed on both the success path and the error path.
      myConn.Close()
    End Try
  End Sub
  '-------------------------------
  ' ดับเบิ้ลคลิก GridView
  '-------------------------------
  Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
    If GridView.RowCount > 0 Then
      ' The code is taken only when the grid has rows. The form closes either way, so with no rows
      ' the parameter stays empty.
      myFormParameterStrA = GridView.GetFocusedRowCellValue("Personcode")
    End If
    Me.Close()
  End Sub
  '-------------------------------
  ' กดแป้น
  '-------------------------------
  Private Sub Frm_seekpersoncode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter and Down move to the next control by sending Tab. Up sends Shift+Tab, written with
      ' the "+" prefix.
      System.Windows.Forms.SendKeys.SendWait("{Tab}")
    ElseIf e.KeyCode = Keys.Down Then
      System.Windows.Forms.SendKeys.SendWait("{Tab}")
    ElseIf e.KeyCode = Keys.Up Then
      System.Windows.Forms.SendKeys.SendWait("+{Tab}")
    End If
    If e.KeyCode = Keys.F4 Then
      Call ClearText()
    End If
    If e.KeyCode = Keys.F7 Then
      Call SeekData()
    End If
    If e.KeyCode = Keys.F9 Then
      Me.Close()
    End If
    If e.Control And e.KeyCode = Keys.L Then
      If myVersion <> "SS" Then
        ' This overwrites the shared parameter with the form name, which is how the language
        ' editor knows which form to edit. It is skipped when myVersion is "SS".
        myFormParameterStrA = Me.Name
        Dim myFrm As Frm_language = New Frm_language
        myFrm.Location = New Point(129, 101)
        myFrm.ShowDialog()
      End If
    End If
  End Sub
  '-------------------------------------------------------
  ' ไม่ให้มีเสียงติ๊ดเวลากด Enter
  '-------------------------------------------------------
  Private Sub Frm_seekpersoncode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    ' Marking carriage return as handled stops the beep when Enter is pressed.
    If e.KeyChar = ChrW(13) Then
      e.Handled = True
    End If
  End Sub
  '-----------------------------------------
  ' ออก
  '-----------------------------------------
  Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
    Me.Close()
  End Sub

End Class
