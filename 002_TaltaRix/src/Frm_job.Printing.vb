' Builds a job document report from the database, then prints it, previews it or opens it in the
' report designer, and records that action in a log. It also handles two grid button editors that
' open lookup dialogs. PrintData reuses the form-level myConn, myCmd and myAdapter for every step.
' It fills four tables into one DataSet, loads the template chosen by ComboPrinttype, sets the
' company and total variables, then writes the log entry inside a transaction on the same open
' connection. The two grid handlers read their results from the shared myFormParameterStr fields
' after ShowDialog returns.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

#Region "Constant"
#End Region

#Region "print"


    ''' <summary>
    ''' A value of "P" means print and any other value means design. If the matching permission flag
    ''' is "N", the method returns silently before touching the database.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mRepname As String
        Dim sSql As String
        Dim mDs As DataSet
        Dim xReport As Stimulsoft.Report.StiReport

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        ' Provider objects follow myDatabasetype: 0 is OleDb, 1 is SqlClient and 2 is MySql. The
        ' same mapping is repeated for every query and for the log transaction below.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
       
        ' The report object is created before the Try, so its creation is not covered by the
        ' Catch.
        xReport = New Stimulsoft.Report.StiReport

        Try
            ' A blank or whitespace-only document number only shows a warning. The Finally block
            ' still runs, so the cursor is reset and the connection closed.
            If Len(Trim(TxtDocno.Text)) = 0 Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' An ADO.NET connection rejects a new ConnectionString while it is open, so any
                ' earlier open state is closed before the string is reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '*********head************
            sSql = "Select * From Jobhead Where Docno=@Docno "
            ' Each query gets a fresh adapter whose SelectCommand is bound to the shared open
            ' connection. The document number is passed as a parameter rather than spliced into
            ' the SQL text.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDbCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 2
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
            End Select
            
            mDs = New DataSet
            ' All four queries fill the same DataSet under distinct table names. RegData later
            ' hands the whole set to the report, so these names are what the templates see.
            myAdapter.Fill(mDs, "Jobhead")


            '*********detail************
            sSql = "Select * From Jobdetail Where Docno=@Docno Order By Item "
            ' Detail rows are ordered by Item, so lines print in item order.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDbCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 2
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
            End Select
          
            myAdapter.Fill(mDs, "Jobdetail")

            '********pdcode
            sSql = "Select * From Pdcode Where Pdcode=@Pdcode "
            ' This query is keyed by the product code text box rather than the document number, so
            ' it returns the Pdcode row for the code currently shown on the form.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDbCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                    End With
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                    End With
                Case 2
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Pdcode", TxtPdcode.Text)
                    End With
            End Select
         
            myAdapter.Fill(mDs, "Pdcode")

            '**********memo************
            sSql = "Select * From Jobmemo Where Docno=@Docno "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDbCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
                Case 2
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(sSql, myConn)
                        .SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
                    End With
            End Select
          
            myAdapter.Fill(mDs, "Jobmemo")

            ' Combo indexes 0 to 3 pick one of four templates, all under myReportPath. Index 0 is
            ' the full job template.
            If ComboPrinttype.SelectedIndex = 0 Then
                mRepname = myReportPath & "\Rep_joball.mrt"
            ElseIf ComboPrinttype.SelectedIndex = 1 Then
                mRepname = myReportPath & "\Rep_job1.mrt"
            ElseIf ComboPrinttype.SelectedIndex = 2 Then
                mRepname = myReportPath & "\Rep_job2.mrt"
            ElseIf ComboPrinttype.SelectedIndex = 3 Then
                mRepname = myReportPath & "\Rep_job3.mrt"
            End If

            xReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            xReport.Load(mRepname)
            ' The template is compiled before the variables are assigned. The values are set on
            ' the compiled report and then the data is registered.
            xReport.Compile()

            xReport("Companyname") = myCompanyName
            xReport("Companyaddr1") = myCompanyAddr1
            xReport("Companyaddr2") = myCompanyAddr2
            xReport("CompanyTel") = myCompanyTel
            xReport("CompanyFax") = myCompanyFax
            xReport("CompanyReg") = myCompanyReg
            xReport("CompanyTax") = myCompanyTax
            ' A zero total gives an empty amount-in-words line. Any other total is converted by
            ' ThaiBaht and wrapped as "( text )".
            If TxtTotalall.Value = 0 Then
                xReport("Thaibaht") = ""
            Else
                xReport("Thaibaht") = "( " & ThaiBaht(TxtTotalall.Value) & " )"
            End If

            xReport("Printname") = myUserName

            xReport.RegData(mDs)

            ' In print mode, index 0 prints straight to the printer without a print dialog, and
            ' the other templates open in the preview window. Design mode opens the designer on
            ' the loaded template.
            If mChkprintdata = "P" Then

                If ComboPrinttype.SelectedIndex = 0 Then
                    xReport.Print(False)
                Else
                    xReport.Show()
                End If
            Else
                xReport.Design()
            End If


            ' The log is written after the report action, with "P" for print or "S" for design. It
            ' uses a ReadCommitted transaction on the still-open connection and a fresh command.
            ' If SaveLog raises an error, Commit is skipped and the Catch shows the message.
            Select Case myDatabasetype
                Case 0
                    myCmd = New OleDbCommand
                    Dim ocnTrans As OleDbTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, ocnTrans)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, ocnTrans)
                    End If
                    ocnTrans.Commit()

                Case 1
                    myCmd = New SqlClient.SqlCommand
                    Dim ocnTrans As SqlClient.SqlTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, ocnTrans)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, ocnTrans)
                    End If
                    ocnTrans.Commit()

                Case 2
                    myCmd = New MySqlCommand
                    Dim ocnTrans As MySqlTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, ocnTrans)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, ocnTrans)
                    End If
                    ocnTrans.Commit()

            End Select
            myConn.Close()

        Catch ex As Exception
            ' Every error from loading, filling, the report or logging ends up here as a single
            ' warning that includes the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' The connection is closed again even on success. Closing an already closed ADO.NET
            ' connection has no effect.
            myConn.Close()
        End Try
    End Sub
#End Region

  

    ''' <summary>
    ''' Opens the discount calculator seeded with the focused row's Sumprice and Reduceitempercent.
    ''' After the modal dialog closes, the results are read from the shared parameter fields.
    ''' </summary>
    Private Sub RpReduceitem_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpReduceitem.ButtonClick
        Dim mFrm As New Frm_seekcalreduce

        mFrm.Location = New Point(129, 101)
        mFrm.TxtCost.Value = GridView.GetFocusedRowCellValue("Sumprice")
        mFrm.TxtReducepercent.Value = GridView.GetFocusedRowCellValue("Reduceitempercent")
        mFrm.ShowDialog(Me)

        ' An empty myFormParameterStrA is treated as no result and leaves the row unchanged.
        ' Otherwise StrB becomes the percent and StrA the discount amount, and the percent is
        ' written first.
        If myFormParameterStrA.Length > 0 Then
            Me.GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), myFormParameterStrB)
            Me.GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), myFormParameterStrA)
        End If
    End Sub

    Private Sub RpLocationmain_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpLocationmain.ButtonClick
        ' Rows without a stock code do not open the location dialog.
        If Len(Trim(GridView.GetFocusedRowCellValue("Stcode"))) = 0 Then : Exit Sub
        End If

        ' The dialog receives the focused row's code, description, count, Stcut and SNtype values
        ' so it can show and check locations for that item.
        Dim mFrm As New Frm_seekstlocation

        mFrm.Location = New Point(129, 101)
        mFrm.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        mFrm.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        mFrm.TxtStcount.Text = GridView.GetFocusedRowCellValue("Stcount")
        mFrm.mStcut = GridView.GetFocusedRowCellValue("Stcut")
        mFrm.mSNtype = GridView.GetFocusedRowCellValue("SNtype")
        mFrm.ShowDialog(Me)

        ' The five shared parameter fields are passed on whether or not the user picked a
        ' location. ShowLocationcode therefore receives whatever values the dialog left in them.
        ShowLocationcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD, myFormParameterStrE)

    End Sub
End Class
