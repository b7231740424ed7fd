' Fills the focused row of the job grid from a Jobhead record chosen through either a job search
' dialog or a barcode dialog. Each dialog is shown modally and leaves the chosen job number in
' myModule.myFormParameterStrA, which ShowJob then looks up on a connection and command built for
' the configured database type. When a record is found its fields are copied into matching grid
' columns, and when none is found those columns are blanked.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form

#Region "RpJobNo"
    Private Sub RpJobNo_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJobNo.ButtonClick
        Dim mSeekObj As New Frm_seekjob With {.Location = New System.Drawing.Point(129, 101)}
        mSeekObj.TxtChkFrm.Text = Me.Name
        mSeekObj.ShowDialog(Me)
        ' ShowDialog blocks until the dialog closes, so the shared parameter is read only after
        ' the dialog has set it. An empty value makes ShowJob return early.
        ShowJob(myModule.myFormParameterStrA)
    End Sub

    Private Sub ShowJob(ByVal SeekCode As String)
        ' 0 is OLE DB, 1 is SQL Server and 2 is MySQL. Any other value keeps whatever myConn and
        ' myCmd objects were already assigned.
        Select Case myModule.myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim stQuery As String
        ' Cleared first so it stays False on empty input or an exception. It becomes True only
        ' after a complete lookup.
        mChkLoop = False
        Try
            If SeekCode.Length = 0 Then

                Exit Sub
            End If


            With myConn
                ' The connection string can't be changed on an open connection, so a connection
                ' left open is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OLE DB binds the "?" marker by position and ignores the parameter name. SqlClient
            ' and MySQL bind by "@Docno". For example, job "J001" with myJobprocess "Y" on SQL
            ' Server runs "Select * From Jobhead Where Docno=@Docno And (Currstatus='BJ')".
            Dim mParamName As String = If(myModule.myDatabasetype = 0, "?", "@Docno")
            If myJobprocess = "Y" Then
                stQuery = "Select * From Jobhead Where Docno=" & mParamName & " And (Currstatus='BJ')"
            Else
                stQuery = "Select * From Jobhead Where Docno=" & mParamName & " "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = stQuery
                .Connection = myConn
                ' The parameter is held as Object so the late-bound ParameterName and Value calls
                ' work for the parameter type of each of the three providers.
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Docno"
                mParam.Value = SeekCode
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. HasRows then tells whether the query matched
            ' anything.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values go into whichever row is focused, so the caller must focus the target row
                ' first.
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("JobNo"), mySqldr.Item("Docno"))

                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Arcode"), mySqldr.Item("Arcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Arname"), mySqldr.Item("Arname"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Artel"), mySqldr.Item("Artel"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Arfax"), mySqldr.Item("Arfax"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Armobile"), mySqldr.Item("Armobile"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Aremail"), mySqldr.Item("Aremail"))

                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Pdcode"), mySqldr.Item("Pdcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Brandcode"), mySqldr.Item("Brandcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Pdclass"), mySqldr.Item("Pdclass"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Machineno"), mySqldr.Item("Machineno"))
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Currstatus"), mySqldr.Item("Currstatus"))
            Else
                ' Blanking the same columns on a miss keeps values from an earlier job from
                ' lingering in the row.
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("JobNo"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Arcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Arname"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Artel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Arfax"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Armobile"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Aremail"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Pdcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Brandcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Pdclass"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Machineno"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns.Item("Currstatus"), "")

            End If
            mySqldr.Close()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            ' The reader is not closed on this path, and mChkLoop remains False.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarcode.Click
        Dim mSeekObj As New Frm_barcodejob
        mSeekObj.LabelChkFrm.Text = Me.Name
        mSeekObj.ShowDialog(Me)
        ' Trim keeps a whitespace-only result from triggering a lookup. After filling, focus moves
        ' to the next row so successive scans fill consecutive rows.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowJob(myFormParameterStrA)
            GridView.MoveNext()
        End If
    End Sub


#End Region

End Class
