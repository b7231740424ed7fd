' Lookup dialog that searches the Apgroupcode table by description or by code and hands the chosen
' code back through the shared myFormParameterStrA. On load it applies the language file, resets
' the search fields, clears the return value and runs a search at once when mySeekauto is "Y".
' SeekData picks the connection, placeholder style and adapter from myDatabasetype, wraps the
' typed text in wildcards and binds the result to the grid. Double-clicking a row stores its code
' and closes the form, and function keys mirror the toolbar actions.
Imports DevExpress.Utils
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class Frm_seekapgroupcode
   ''' <summary>
   ''' Prefix put before the exception text in SeekData's error box; an MSG line whose second field
   ''' is ERR in the language file replaces it.
   ''' </summary>
   Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
#Region "Form"
   Private Sub Frm_seekapgroupcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      CreateLanguageFileWithGrid(Me, TabControl, GridControl)
      SetLanguage()
      ClearText()
      ' Cleared so a caller reading it after the form closes gets an empty string unless a row was
      ' double-clicked.
      myFormParameterStrA = ""
      If mySeekauto = "Y" Then
         SeekData()
      End If
   End Sub
   Sub SetLanguage()
      Dim cFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
      If Not System.IO.File.Exists(cFile) Then Exit Sub
      Dim iFile As StreamReader = System.IO.File.OpenText(cFile) : Dim cDetail As String, Buff() As String, cCommand As String
      Try
         cDetail = iFile.ReadLine()
         Do While Not (cDetail Is Nothing)
            ' Each line is split on commas, and its first field decides which helper applies the
            ' remaining fields.
            Buff = Split(cDetail, ",") : cCommand = Trim(Buff(0))
            If cCommand = "LAB" Or cCommand = "BTN" Or cCommand = "CHB" Or cCommand = "TOT" Or cCommand = "GRB" Or cCommand = "TAB" Then ShowLangText(Me, TabControl, ToolTip, Buff)
            If cCommand = "RBT" Then ShowLangRadio(Me, TabControl, Buff)
            If cCommand = "CMB" Then ShowLangCombo(Me, TabControl, Buff)
            If cCommand = "FRM" Then ShowLangForm(Me, Buff)
            If cCommand = "TST" Or cCommand = "TSP" Then ShowLangToolStrip(Me, Buff)
            If cCommand = "GRD" Then ShowLangGrid(Me, GridView, Buff)
            If cCommand = "MSG" Then If Buff(1) = "ERR" Then mErrorMsg = ShowLangMSG(Buff(1), Buff)
            cDetail = iFile.ReadLine()
            ' A blank line ends reading early. At end of file Trim of Nothing yields an empty
            ' string, so this also exits there.
            If Trim(cDetail).Length = 0 Then Exit Do
         Loop
         iFile.Close()
      Finally
         If iFile IsNot Nothing Then
            iFile.Dispose()
         End If
      End Try
   End Sub
   Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
      Me.Close()
   End Sub
   Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
      SeekData()
   End Sub
   Private Sub SeekData()
      '------------------------------------------------------------------------------------------------------------------------------
      Select Case myDatabasetype
         Case 0
            myConn = New OleDbConnection
         Case 1
            myConn = New SqlConnection
         Case 2
            myConn = New MySqlConnection
      End Select
      Dim cSql As String = ""
      Dim cParam As String = "@Seek"
      ' OleDb binds by position with ?, so the "@Seek" name added below only matters for SqlClient
      ' and MySQL.
      If myDatabasetype = 0 Then cParam = "?"
      ' Gives a contains-match, for example "ab" becomes "%ab%"; empty text gives "%%", which
      ' matches every non-null value.
      Dim cSeek As String = "%" & TxtSeek.Text & "%"
      ' RadioButton1 searches descriptions and RadioButton2 searches codes; ClearText makes the
      ' description search the default.
      If RadioButton1.Checked = True Then
         cSql = "Select * From Apgroupcode Where Apgroupdes Like " & cParam & " Order By Apgroupcode"
      End If
      If RadioButton2.Checked = True Then
         cSql = "Select * From Apgroupcode Where Apgroupcode Like " & cParam & " Order By Apgroupcode"
      End If
      '------------------------------------------------------------------------------------------------------------------------------
      Try
         With myConn
            ' A connection still open from earlier use is closed first, because ConnectionString
            ' cannot be changed while it is open.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn : .Open()
         End With
         '------------------------------------------------------------------------------------------------------------------------------
         Select Case myDatabasetype
            Case 0
               myAdapter = New OleDbDataAdapter : myAdapter.SelectCommand = New OleDbCommand(cSql, myConn)
               myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", cSeek)
            Case 1
               myAdapter = New SqlDataAdapter : myAdapter.SelectCommand = New SqlCommand(cSql, myConn)
               myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", cSeek)
            Case 2
               myAdapter = New MySqlDataAdapter : myAdapter.SelectCommand = New MySqlCommand(cSql, myConn)
               myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", cSeek)
         End Select
         ' A fresh DataSet each time, so every search replaces the grid contents instead of
         ' appending to them.
         Dim ds As New DataSet : myAdapter.Fill(ds, "Apgroupcode") : GridControl.DataSource = ds.Tables("Apgroupcode")
         myConn.Close()
      Catch ex As Exception
         ' The connection is closed here too, so a failed query does not leave it open for the
         ' next search.
         MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : myConn.Close()
      End Try
   End Sub
   Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
      ClearText()
   End Sub
#End Region
#Region "Function"
   Private Sub ClearText()
      TxtSeek.Text = ""
      RadioButton1.Checked = True
      TxtSeek.Focus()
   End Sub
#End Region
#Region "Grid"
   Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
      ' The code is only stored when the grid has rows, but the form closes either way, so a
      ' double-click on an empty grid returns an empty string.
      If GridView.RowCount > 0 Then myFormParameterStrA = GridView.GetFocusedRowCellValue("Apgroupcode")
      Me.Close()
   End Sub
#End Region
#Region "KeyControl"
   Private Sub Frm_seekapgroupcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      ' Enter and Down move focus forward with a simulated Tab, and Up moves it back with
      ' Shift+Tab.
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
         If myVersion <> "SS" Then
            myFormParameterStrA = Me.Name
            Dim objFrm As New Frm_language
            objFrm.Location = New Point(129, 101) : objFrm.ShowDialog()
         End If
      End If
   End Sub
   Private Sub Frm_seekapgroupcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
      ' Marks the Enter character handled after KeyDown has already turned it into a Tab, so the
      ' focused control does not process it again.
      If e.KeyChar = Chr(13) Then e.Handled = True
   End Sub
#End Region
End Class
