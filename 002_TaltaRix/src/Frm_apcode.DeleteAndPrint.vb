Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_apcode
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the supplier in TxtApcode with its phones and contacts, and logs the delete, in
    ''' one transaction.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
            Exit Sub
        End If
        If Trim(TxtApcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection()
                myCmd = New OleDbCommand()
            Case 1
                myConn = New SqlConnection()
                myCmd = New SqlCommand()
            Case 2
                myConn = New MySqlConnection()
                myCmd = New MySqlCommand()
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select * From Apcode Where Apcode=@Apcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If

            For Each mTable As String In New String() {"Apcode", "Apphone", "Apcontact"}
                mSql = "Delete From " & mTable & " Where Apcode=@Apcode"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                    .ExecuteNonQuery()
                End With
            Next
            myCmd.Parameters.Clear()

            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtApcode.Text, "D", "", _
                   CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtApcode.Text, "D", "", _
                   CType(myConn, SqlConnection), CType(myCmd, SqlCommand), CType(myTr, SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtApcode.Text, "D", "", _
                   CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select

            myTr.Commit()
            myConn.Close()
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripPrint.Click
        ' Tab index 2 (the map) prints an image of the form instead of the report.
        If TabControl.SelectedIndex = 2 Then
            PrintFormData()
        Else
            PrintData("P")
        End If
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    Private Sub PrintFormData()
        PrintForm.PrinterSettings.DefaultPageSettings.Landscape = True
        PrintForm.PrinterSettings.DefaultPageSettings.Margins.Top = 50
        PrintForm.PrinterSettings.DefaultPageSettings.Margins.Left = 150
        PrintForm.Print()
    End Sub

    ''' <summary>
    ''' "P" shows the supplier report Rep_apcode.mrt with the tables Apcode, Apphone and Apcontact.
    ''' Any other value opens the designer.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection()
                myCmd = New OleDbCommand()
            Case 1
                myConn = New SqlConnection()
                myCmd = New SqlCommand()
            Case 2
                myConn = New MySqlConnection()
                myCmd = New MySqlCommand()
        End Select

        Dim mStimul As New Stimulsoft.Report.StiReport
        Dim mPrintFileName As String = myReportPath & "\Rep_apcode.mrt"
        Dim mSql As String = ""
        Dim mDs As DataSet

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mDs = New DataSet()
            For Each mTable As String In New String() {"Apcode", "Apphone", "Apcontact"}
                mSql = "Select * From " & mTable & " Where Apcode=@Apcode "
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter()
                        myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter()
                        myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter()
                        myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                myAdapter.Fill(mDs, mTable)
            Next

            If mChkprintdata = "P" Then
                If mDs.Tables("Apcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            mStimul.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mStimul.Load(mPrintFileName)
            mStimul.Compile()
            mStimul("Companyname") = myCompanyName
            mStimul("Printname") = myUserName
            mStimul.RegData(mDs)

            If mChkprintdata = "P" Then
                mStimul.Show()
            Else
                mStimul.Design()
            End If

            ' The log marks a print "P" and a design "S".
            Dim mLogtype As String = If(mChkprintdata = "P", "P", "S")
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtApcode.Text, mLogtype, "", _
                    CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtApcode.Text, mLogtype, "", _
                    CType(myConn, SqlConnection), CType(myCmd, SqlCommand), CType(myTr, SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtApcode.Text, mLogtype, "", _
                    CType(myConn, MySqlConnection), CType(myCmd, MySqlCommand), CType(myTr, MySqlTransaction))
            End Select
            myTr.Commit()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub GridViewContact_GotFocus(sender As Object, e As EventArgs) Handles GridViewContact.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewContact_LostFocus(sender As Object, e As EventArgs) Handles GridViewContact.LostFocus
        KeyPreview = True
    End Sub

    Private Sub BtnAddcontact_Click(sender As Object, e As EventArgs) Handles BtnAddcontact.Click
        mChkLoop = False
        GridViewContact.AddNewRow()
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontacttitle"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontactname"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontactposition"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontactbirthday"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontacttel"), "")
        GridViewContact.SetFocusedRowCellValue(GridViewContact.Columns("Apcontactemail"), "")
        ' As in BtnAddItem_Click: a second new row is added and deleted at once, which leaves only
        ' the blanked row.
        GridViewContact.AddNewRow()
        GridViewContact.DeleteRow(GridViewContact.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemovecontact_Click(sender As Object, e As EventArgs) Handles BtnRemovecontact.Click
        mChkLoop = False
        If GridViewContact.RowCount > 0 Then
            GridViewContact.DeleteRow(GridViewContact.FocusedRowHandle)
        End If
        mChkLoop = True
    End Sub

    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles BtnCopy.Click
        TxtApdocaddr1.Text = TxtApaddr1.Text
        TxtApdocaddr2.Text = TxtApaddr2.Text
    End Sub

    Private Sub BtnOpenFile_Click(sender As Object, e As System.EventArgs) Handles BtnOpenFile.Click
        Me.OpenFileDialog.Filter = _
                    "Jpg files (*.jpg)|*.jpg|" & _
                    "Png files (*.png)|*.png|" & _
                    "Bitmap files(*.bmp)|*.bmp|" & _
                    "Gif files(*.gif)|*.gif|" & _
                    "All files (*.*)|*.*"
        Me.OpenFileDialog.FilterIndex = 1
        Me.OpenFileDialog.ShowDialog()
        ' A cancelled dialog leaves FileName empty and keeps the current picture. The file is read
        ' into Appicture when the supplier is saved.
        mPathfile = Me.OpenFileDialog.FileName
        If mPathfile.Length > 0 Then
            Dim oldImage As Drawing.Image = Me.Picture.Image
            Me.Picture.Image = Drawing.Image.FromFile(mPathfile)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
        Me.OpenFileDialog.FileName = ""
    End Sub

    Private Sub BtnClearImg_Click(sender As Object, e As System.EventArgs) Handles BtnClearImg.Click
        If Me.Picture.Image Is Nothing Then
            Exit Sub
        End If
        If MessageBox.Show(mDeletePicture, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ClearPicture()
        mPathfile = ""
    End Sub

    Private Sub BtnSeekMap_Click(sender As Object, e As System.EventArgs) Handles BtnSeekMap.Click
        Seekmap()
    End Sub

    ''' <summary>
    ''' Shows the supplier's latitude/longitude (named by TxtApname) on the map in WebBrowser, or
    ''' the country map when either coordinate is blank.
    ''' </summary>
    Private Sub Seekmap()
        WebBrowser.Visible = True
        WebBrowser.ScriptErrorsSuppressed = True
        Dim URLAddress As String = ""
        If Trim(TxtLatitude.Text).Length > 0 And Trim(TxtLongitude.Text).Length > 0 Then
            If Trim(TxtApname.Text).Length > 0 Then
                URLAddress = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & "(" & Uri.EscapeDataString(TxtApname.Text) & ")"
            Else
                URLAddress = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & ""
            End If
        Else
            If myLanguage = "TH" Then
                URLAddress = "http://maps.google.com/maps?q=Thailand"
            Else
                URLAddress = "http://maps.google.com"
            End If
        End If
        Try
            WebBrowser.Navigate(URLAddress)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
