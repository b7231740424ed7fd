Imports System
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Windows.Forms
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    Private Sub Frm_recv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim mFile As String
        mFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(mFile) Then
            Exit Sub
        End If
        Dim objReader As System.IO.StreamReader
        Dim strLine As String
        Dim strData As String
        Dim strField() As String
        ComboBuytype.Items.Clear()
        ComboTaxtype.Items.Clear()
        ComboBuystatus.Items.Clear()
        RepositoryItemComboBox4.Items.Clear()
        objReader = System.IO.File.OpenText(mFile)
        Try
            strLine = objReader.ReadLine
            Do Until strLine Is Nothing
                strField = Split(strLine, ",")
                strData = Trim(strField(0))

                If strData = "LAB" Or strData = "BTN" Or strData = "CHB" Or strData = "TOT" Or strData = "GRB" Or strData = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, strField)
                End If
                If strData = "RBT" Then
                    ShowLangRadio(Me, TabControl, strField)
                End If
                If strData = "CMB" Then
                    ShowLangCombo(Me, TabControl, strField)
                End If
                If strData = "FRM" Then
                    ShowLangForm(Me, strField)
                End If
                If strData = "TST" Or strData = "TSP" Then
                    ShowLangToolStrip(Me, strField)
                End If
                If strData = "GRD" Then
                    ShowLangGrid(Me, Me.GridView, strField)
                End If
                If strData = "GRDR" Then
                    ShowLangGrid(Me, Me.GridViewRecvpay, strField)
                End If
                If strData = "GRDRP" Then
                    ShowLangRpComboEdit(Me, RepositoryItemComboBox4, strField)
                End If
                If strData = "MSG" Then
                    If strField(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "CSQ" Then
                        mChkSNQuan = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "CHD" Then
                        mChkDes = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "CKS" Then
                        mChkStock = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "CSN" Then
                        mChkSN = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "CSC" Then
                        mChkSNCount = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "SND" Then
                        mSNDup = ShowLangMSG(strField(1), strField)
                    End If
                    If strField(1) = "SSD" Then
                        mSNSDup = ShowLangMSG(strField(1), strField)
                    End If
                End If
                strLine = objReader.ReadLine
                If Trim(strLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        Finally
            If Not (objReader Is Nothing) Then
                objReader.Dispose()
            End If
        End Try
    End Sub
    Private Sub Frm_recv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 AndAlso ToolStripSave.Enabled Then
                SaveData()
            End If
            If e.KeyCode = Keys.F3 AndAlso ToolStripDel.Enabled Then
                DeleteData()
            End If
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F5 AndAlso ToolStripPrint.Enabled Then
                PrintData("P")
            End If
            If e.KeyCode = Keys.F6 AndAlso ToolStripDesign.Enabled Then
                PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then
                Text = SwitchMode(Text)
            End If
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim frm As New Frm_language With {.Location = New System.Drawing.Point(129, 101)}
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If
        End If
    End Sub
    Private Sub Frm_recv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        Me.TabControl.SelectedTab = Me.TabPage1
        Me.TxtDocno.Text = ""
        Me.TxtRefdoc.Text = ""
        Me.TxtPodoc.Text = ""
        Me.TxtDays.DateTime = DateTime.Now
        Me.TxtTimes.Text = Timenow()
        Me.TxtApcode.Text = ""
        Me.TxtAptitle.Text = ""
        Me.TxtApname.Text = ""
        Me.TxtApaddr1.Text = ""
        Me.TxtApaddr2.Text = ""
        Me.TxtAptel.Text = ""
        Me.TxtApfax.Text = ""
        Me.TxtAptaxid.Text = ""
        Me.TxtApbranchcode.Text = ""
        Me.ComboBuytype.SelectedIndex = 0
        Me.TxtDateline.DateTime = DateTime.Now
        Me.ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        Me.TxtTaxdoc.Text = ""
        Me.TxtTaxrate.Value = myTaxrate
        Me.TxtTotalamount.Value = 0
        Me.TxtReducepercent.Value = 0
        Me.TxtTotalreduce.Value = 0
        Me.TxtTotalall.Value = 0
        Me.TxtTotaltrade.Value = 0
        Me.TxtTotaltax.Value = 0

        Me.TxtComments.Text = ""

        mBuystatus = ""
        Me.ComboBuystatus.SelectedIndex = 0
        Call SetTempdetail()
        Call SetTemppay()
        Call SetRecvrefer()
        mChkrundoc = "N"
        Me.TxtDocno.Focus()
        mChkLoop = True
    End Sub
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFind As String
        mFind = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mMarkUser As String = "@Usercode"
            Dim mMarkForm As String = "@Formname"
            If TypeOf myCmd Is OleDb.OleDbCommand Then
                mMarkUser = "?"
                mMarkForm = "?"
            End If
            mSql = "Select * From Permission Where Usercode=" & mMarkUser & " "
            mSql = mSql & "And Formname=" & mMarkForm
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFind
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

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
End Class
