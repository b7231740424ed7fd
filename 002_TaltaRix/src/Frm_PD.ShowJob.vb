' Lets the user fill the focused row of GridView with a job's header data, found through either a
' job lookup dialog or a barcode dialog. Each dialog is shown modally, and the shared
' myFormParameterStrA is read once it closes. ShowJob opens a connection for the configured
' database type and queries Jobhead by document number. It copies twelve fields into the focused
' row, or blanks them when no row matches. mChkLoop is false during a load and becomes true only
' after a load that got past the empty check.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports MySql.Data.MySqlClient
Partial Public Class Frm_PD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After the modal lookup closes, ShowJob is always called, even if nothing was chosen;
    ''' ShowJob's empty-code check covers that case.
    ''' </summary>
    Private Sub RpJobNo_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJobNo.ButtonClick
        Dim mForm As New Frm_seekjob With {.Location = New Point(129, 101)}
        mForm.TxtChkFrm.Text = Me.Name
        mForm.TxtPerson.Text = Me.TxtPersoncode.Text
        mForm.ShowDialog(Me)
        Call ShowJob(myFormParameterStrA)
    End Sub
    Private Sub ShowJob(ByVal SeekCode As String)
        ' Type 0 uses OleDb, 1 uses SQL Server and 2 uses MySQL; any other value reuses whatever
        ' myConn and myCmd already hold.
        If myDatabasetype = 0 Then
            myConn = New OleDb.OleDbConnection : myCmd = New OleDb.OleDbCommand
        ElseIf myDatabasetype = 1 Then
            myConn = New SqlClient.SqlConnection : myCmd = New SqlClient.SqlCommand
        ElseIf myDatabasetype = 2 Then
            myConn = New MySqlConnection : myCmd = New MySqlCommand
        End If
        mChkLoop = False
        Try
            ' An empty code exits before any connection is opened, leaving mChkLoop false; a
            ' Nothing code throws here and lands in the Catch.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mSql As String
            ' OleDb binds by position with "?", while the other providers bind by the name
            ' "@Docno", so the one parameter fits either style.
            Dim mParamName As String = If(myDatabasetype = 0, "?", "@Docno")
            With myCmd
                ' When myJobprocess is "Y", only jobs whose status is QT or EA can be loaded;
                ' otherwise any status matches.
                If myJobprocess = "Y" Then
                    mSql = "Select * From Jobhead Where Docno=" & mParamName & " And (Currstatus='QT' Or Currstatus='EA')"
                Else : mSql = "Select * From Jobhead Where Docno=" & mParamName & " "
                End If


                .CommandType = CommandType.Text
                .CommandText = mSql
                ' The parameter is typed as Object, so the same late-bound code works for each
                ' provider's parameter class.
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Docno"
                mParam.Value = SeekCode
                .Parameters.Add(mParam)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first returned row is used; HasRows tells whether the query matched
            ' anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), mySqldr.Item("Docno"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Arcode"), mySqldr.Item("Arcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Arname"), mySqldr.Item("Arname"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Artel"), mySqldr.Item("Artel"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Arfax"), mySqldr.Item("Arfax"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Armobile"), mySqldr.Item("Armobile"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Aremail"), mySqldr.Item("Aremail"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdcode"), mySqldr.Item("Pdcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Brandcode"), mySqldr.Item("Brandcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdclass"), mySqldr.Item("Pdclass"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Machineno"), mySqldr.Item("Machineno"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Currstatus"), mySqldr.Item("Currstatus"))
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("JobNo"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arname"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Artel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Arfax"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Armobile"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Aremail"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Brandcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Pdclass"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Machineno"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Currstatus"), "")
            End If
            mySqldr.Close() : myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            ' The shown text is mErrorMsg followed by the exception's own message, and mChkLoop
            ' stays false.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarcode.Click
        Dim mForm As New Frm_barcodejob
        mForm.LabelChkFrm.Text = Me.Name
        mForm.LabelChkPerson.Text = Me.TxtPersoncode.Text
        mForm.ShowDialog(Me)
        ' A blank or spaces-only result skips the load, but a non-blank one is passed untrimmed;
        ' MoveNext then moves focus so the next scan fills the following row.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowJob(myFormParameterStrA)
            GridView.MoveNext()
        End If
    End Sub
End Class
