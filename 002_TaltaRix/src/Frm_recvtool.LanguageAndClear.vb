' Sets up a tool-receiving entry form: it loads translated captions and messages, applies the
' user's permissions to the toolbar, and resets the header fields and detail grid to a blank entry
' state. Load runs these in a fixed order: the language file is built from the controls and then
' applied, the translated caption is stored, permissions are read, and the form is cleared.
' ClearText is shared by Load, the Clear button and F4, and it rebuilds the grid through
' SetTempdetail. The mChkLoop flag is lowered while fields and grid are being reset. KeyPreview is
' turned off while the grid has focus so that the form's Enter and arrow shortcuts do not fire
' inside it.
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views

Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    Private Sub Frm_recvtool_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file is built from the form's controls and then read back, so SetLanguage
        ' can find an entry for each control.
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        ' The caption is stored after translation, so SetMode in ClearText uses the translated
        ' caption as its base text.
        mFormtext = Me.Text

        ' Permissions are read after SetLanguage because its error message starts with mErrorMsg,
        ' which comes from the language file.
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns and applies each line to the matching controls or
    ''' message field. If the file is missing, the designer captions stay as they are.
    ''' </summary>
    Private Sub SetLanguage()
        Dim strFileName As String
        Dim strItem As String
        Dim strName As String
        Dim strArr() As String

        strFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(strFileName) = False Then Exit Sub

        Using objReader As StreamReader = File.OpenText(strFileName)
            strItem = objReader.ReadLine
            Do While Not (strItem Is Nothing)

                ' Each line is split on commas. The first field is a type tag, and the helper for
                ' that tag reads the rest of the array; for example, a line tagged MSG with ERR in
                ' its second field fills mErrorMsg.
                strArr = Split(strItem, ",")     'แยกข้อความเก็บใส่อาร์เรย์
                strName = Trim$(strArr(0))         'ตรวจสอบใน Array ตัวแรกว่าเป็น Object อะไร
                'Label , Button , CheckBox , RadioButton , ToolStripMenu
                If (strName = "LAB") Or (strName = "BTN") Or (strName = "CHB") Or (strName = "TOT") Or (strName = "GRB") Or (strName = "TAB") Then
                    Call ShowLangText(Me, TabControl, ToolTip, strArr)
                End If
                If strName = "RBT" Then                      'ตรวจสอบ RadioButton
                    Call ShowLangRadio(Me, TabControl, strArr)
                End If
                If strName = "CMB" Then                      'ตรวจสอบ ComboBox
                    Call ShowLangCombo(Me, TabControl, strArr)
                End If
                If strName = "FRM" Then                     'ตรวจสอบ Form
                    Call ShowLangForm(Me, strArr)
                End If
                If (strName = "TST") Or (strName = "TSP") Then                     'ตรวจสอบ ToolStrip
                    Call ShowLangToolStrip(Me, strArr)
                End If
                If strName = "GRD" Then                      'ตรวจสอบ GridView
                    Call ShowLangGrid(Me, GridView, strArr)
                End If
                If strName = "MSG" Then                                 'ตรวจสอบ MessageBox
                    ' For MSG lines the second field chooses which message field gets the text.
                    ' Unknown codes are ignored, and a code that appears again overwrites the
                    ' earlier value.
                    If strArr(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "CSS" Then
                        mChkSNStock = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "CSC" Then
                        mChkSNCount = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "CHD" Then
                        mChkDes = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "CSN" Then
                        mChkSN = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "CST" Then
                        mChkStock = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "CSQ" Then
                        mChkSNquan = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "CPS" Then
                        mChkPutSN = ShowLangMSG(strArr(1), strArr)
                    End If
                End If

                strItem = objReader.ReadLine()     '********** อ่าน Line ต่อไป  
                ' Reading stops at the first blank line. Trim$ of Nothing gives an empty string,
                ' so reaching the end of the file also ends the loop here.
                If Trim$(strItem).Length = 0 Then      ' Check ค่าว่าง
                    Exit Do
                End If
            Loop
            objReader.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Reads this user's Permission row for this form and disables toolbar buttons whose right is
    ''' "N". If no row is found, no button is changed and the mCan fields keep their previous
    ''' values.
    ''' </summary>
    Private Sub CleckPermission()
        ''เช็คว่า User คนนี้มีสิทธิเข้าใช้ Function ต่างๆไหม
        Select Case myDatabasetype
            Case 0
                ' A new command object is created on each call, so the two parameters added below
                ' do not pile up on top of earlier ones.
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim Strsel As String = ""
        Dim myForm As String = Me.Name()

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb uses positional ? markers and ignores parameter names, so the order of the two
            ' AddWithValue calls must match the order of the markers in the text.
            If myDatabasetype = 0 Then
                Strsel = "Select * From Permission Where Usercode=? "
                Strsel &= "And Formname=?"
            Else
                Strsel = "Select * From Permission Where Usercode=@Usercode "
                Strsel &= "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Strsel
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", myForm)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read. Values are upper-cased, so "n" and "N" are
            ' treated the same.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save stays enabled if either adding or editing is allowed. For example, Canadd
                ' "Y" with Canedit "N" keeps it enabled.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' These shortcuts work only while KeyPreview is True, which the grid focus handlers switch off
    ''' and back on.
    ''' </summary>
    Private Sub Frm_recvtool_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward, and Up sends Shift+Tab to move back.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmlang As New Frm_language
                frmlang.Location = New Point(129, 101)
                frmlang.ShowDialog()
                frmlang.Dispose()
            End If
        End If

    End Sub

    Private Sub Frm_recvtool_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already been turned into Tab in KeyDown. Marking its character as handled
        ' stops any further processing of it.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub


    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form into Add mode and empties the header. The date and time are set to now and the
    ''' total cost is set to zero.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtRefdoc.Text = ""
        TxtDays.DateTime = Date.Now
        TxtTimes.Text = Timenow()
        TxtApcode.Text = ""
        TxtAptitle.Text = ""
        TxtApname.Text = ""
        TxtApaddr1.Text = ""
        TxtApaddr2.Text = ""
        TxtAptel.Text = ""
        TxtApfax.Text = ""
        TxtTotalcost.Value = 0
        TxtComments.Text = ""
        ' SetTempdetail sets mChkLoop back to True in its Finally block, so the lines after this
        ' call already run with the flag True.
        Call SetTempdetail()
        ' mChkrundoc is set back to "N" every time the form is cleared.
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Binds a fresh DataSet to the grid, using the Recvtooldetail column layout from a query on
    ''' Docno 'Blank'. It then appends 17 blank rows to the grid.
    ''' </summary>
    Private Sub SetTempdetail()
        Dim MydsDetail As DataSet
        Dim i As Integer
        Dim strsql As String

        mChkLoop = False

        ' A new connection of the configured provider type is created on each call. It uses the
        ' shared myStrConn, and the myConn field is replaced.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select

        strsql = ""
        strsql = "Select * From Recvtooldetail Where Docno='Blank'"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strsql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strsql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strsql, myConn)
            End Select
            MydsDetail = New DataSet
            myAdapter.Fill(MydsDetail, "Recvtooldetail")
            ' The grid is bound before rows are added, so AddNewRow creates rows in this new table
            ' and not in the one bound earlier.
            GridControl.DataSource = MydsDetail.Tables("Recvtooldetail")
            myConn.Close()

            ' Each loop adds a row and writes to the focused row, which is the new one. For
            ' example, when i is 3 the Item value is "3". Toolitem is set as an integer 0, and the
            ' numeric columns are set as Double 0.
            For i = 1 To 17
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Item"), CStr(i))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), CDbl(0))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), CDbl(0))
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), CDbl(0))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), CDbl(0))
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), CDbl(0))
            Next
            ' Focus goes back to the first of the rows just added.
            GridView.MoveFirst()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The flag is set back in Finally, so it returns to True even if the connection or
            ' fill fails.
            mChkLoop = True
            myConn.Close()
        End Try

    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' With KeyPreview off, Enter and the arrow keys reach the grid's own navigation and
        ' editors, not the form's Tab shortcuts.
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Leaving the grid turns the form-level shortcuts back on.
        Me.KeyPreview = True
    End Sub
End Class
