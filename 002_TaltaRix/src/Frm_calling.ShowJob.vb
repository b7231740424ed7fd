' Looks up a job header by its document number and copies its customer and product fields into the
' focused row of the grid. A button on the job-number editor opens a modal search form, then
' passes the shared value myFormParameterStrA to the lookup. The lookup builds its connection and
' command from the configured database type, runs one parameterised query, and fills or blanks the
' row. It sets mChkLoop to mark whether the lookup ran to completion.
Imports DevExpress.Utils
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Drawing.Printing
Imports System.Drawing
Imports MySql.Data.MySqlClient
Imports System.Net.Sockets
Imports System.IO.Ports
Partial Public Class Frm_calling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The search form gets this form's name in TxtChkFrm before it is shown, and it is disposed
    ''' before the lookup runs. The lookup uses whatever myFormParameterStrA holds once the dialog
    ''' has closed.
    ''' </summary>
    Private Sub RpJobNo_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpJobNo.ButtonClick
        Dim frmSeek As New Frm_seekjob
        frmSeek.Location = New Point(129, 101)
        frmSeek.TxtChkFrm.Text = Me.Name
        frmSeek.ShowDialog(Me)
        frmSeek.Dispose()
        Call ShowJob(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Fresh connection and command objects are created on every call. They must match
    ''' myDatabasetype, because the parameter marker chosen below depends on the same setting.
    ''' </summary>
    Private Sub ShowJob(SeekCode As String)
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        ' mChkLoop starts False and becomes True only after the reader and connection are closed
        ' normally. An empty code or any exception therefore leaves it False.
        mChkLoop = False

        Try
            Dim strSql As String
            Dim strParam As String
            ' An empty code leaves the Try before any connection is opened, so the grid row is
            ' left untouched.
            If SeekCode.Length = 0 Then
                Exit Try
            End If
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Access commands bind parameters by position, so "?" works with the "@Docno" name
            ' added below. The other providers match the parameter by its name.
            If myDatabasetype = DatabaseType.Access Then
                strParam = "?"
            Else
                strParam = "@Docno"
            End If

            ' When myJobprocess is "Y", only jobs whose Currstatus is CL, RC, C1 or C2 match. A
            ' job with any other status is treated as not found.
            If myJobprocess = "Y" Then
                strSql = "Select * From Jobhead Where Docno=" & strParam & " "
                strSql &= " And  (Currstatus='CL' Or Currstatus='RC' Or " & _
                          "Currstatus='C1' Or Currstatus='C2') "
            Else
                strSql = "Select * From Jobhead Where Docno=" & strParam & " "
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mySqldr = .ExecuteReader
            End With

            ' Only the first returned row is used. If there are no rows, HasRows is False and that
            ' branch blanks the row instead.
            mySqldr.Read()
            If mySqldr.HasRows = True Then


                ' The twelve job columns on the focused grid row are copied directly from the
                ' same-named fields, except that JobNo takes Docno.
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("JobNo"), mySqldr.Item("Docno"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Arcode"), mySqldr.Item("Arcode"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Arname"), mySqldr.Item("Arname"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Artel"), mySqldr.Item("Artel"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Arfax"), mySqldr.Item("Arfax"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Armobile"), mySqldr.Item("Armobile"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Aremail"), mySqldr.Item("Aremail"))

                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Pdcode"), mySqldr.Item("Pdcode"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Brandcode"), mySqldr.Item("Brandcode"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Pdclass"), mySqldr.Item("Pdclass"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Machineno"), mySqldr.Item("Machineno"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns.Item("Currstatus"), mySqldr.Item("Currstatus"))

            Else
                ' Setting these same twelve columns to empty strings clears any job shown earlier
                ' when the code has no match.
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("JobNo"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arcode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arname"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Artel"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Arfax"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Armobile"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Aremail"), "")

                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Pdcode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Brandcode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Pdclass"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Machineno"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Currstatus"), "")

            End If
            mySqldr.Close()
            myConn.Close()

            mChkLoop = True

        Catch ex As Exception
            ' The message is mErrorMsg followed by the exception text. Closing the connection here
            ' keeps a failed lookup from leaving it open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
