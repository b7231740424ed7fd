' Fills the focused row of the tool grid from the database, and sends saves to add or edit.
' ShowToolcode looks up a tool code in View_toollocationcount, limited to Toolitem 1, and copies
' description, cut, count, location and type values into the row. RpToolcount_ButtonClick opens a
' search dialog; ShowToolcount then reloads Toolitem, Toolcut and Toolcount for the item held in
' myFormParameterStrA. Both lookups replace the shared myConn, myCmd and mySqldr fields on each
' call. They also hold mChkLoop False while writing cells and set it True again in Finally, even
' after an error.
#Region "Imports"

Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Management

#End Region

Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

#Region "Member"

#End Region

#Region "Private sub"

    ''' <summary>
    ''' An empty code returns without touching the row. On a match, Quan becomes 1 and Addquan
    ''' becomes Toolcut times 1, so Toolcut 3 gives Addquan 3.0. With no match, the row is blanked
    ''' and the cost is recalculated.
    ''' </summary>
    Private Sub ShowToolcode(ByVal SeekCode As String)

        If SeekCode.Length = 0 Then Return
        mChkLoop = False

        ' Provider by myDatabasetype: 0 is OleDb, 1 is SQL Server, 2 is MySQL. Any other value
        ' keeps whatever connection and command objects the fields already hold.
        Select Case myDatabasetype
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


        Dim mySql As String = ""

        Try
            With myConn
                ' ADO.NET refuses a ConnectionString change on an open connection, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds the ? placeholder by position, so the parameter name below only matters
            ' for the @Toolcode form used by the other two providers.
            If myDatabasetype = 0 Then
                mySql = "Select * From View_toollocationcount Where Toolcode=? And Toolitem=1"
            Else
                mySql = "Select * From View_toollocationcount Where Toolcode=@Toolcode And Toolitem=1"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn

                .Parameters.Clear()
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Toolcode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)

                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. Read returns False when nothing matched, and
            ' HasRows then picks the blanking branch.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), mySqldr.Item("Tooldes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), mySqldr.Item("Toolitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), mySqldr.Item("Toolcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), mySqldr.Item("Toolcount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), mySqldr.Item("Toolsntype"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mySqldr.Item("Toolcut") * 1.0)

            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("Tooldes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolsntype"), "")

                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)

                ' Cost is recalculated only in the no-match branch, after Quan and Addquan are
                ' zeroed.
                Calcalatecost()
            End If

            mySqldr.Close()
            myConn.Close()
            Me.KeyPreview = False

        Catch ex As Exception
            ' The message is prefixed with mErrorMsg. KeyPreview is left as it was, because only
            ' the success path turns it off.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try

    End Sub

    ''' <summary>
    ''' The dialog is primed with the focused row's code and description. After it closes, a
    ''' nonempty myFormParameterStrA is taken as the chosen item. It is loaded into the row and
    ''' written to the Item cell.
    ''' </summary>
    Private Sub RpToolcount_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpToolcount.ButtonClick

        Dim dlg As New Frm_seektoolcount
        dlg.Location = New System.Drawing.Point(129, 101)
        dlg.TxtToolcode.Text = GridView.GetFocusedRowCellValue("Toolcode")
        dlg.TxtTooldes.Text = GridView.GetFocusedRowCellValue("Tooldes")
        dlg.ShowDialog(Me)
        dlg.Dispose()

        If myFormParameterStrA.Length > 0 Then
            ShowToolcount(myFormParameterStrA)
            ' The Item cell is written with mChkLoop False, the same way the lookups write their
            ' cells.
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), myFormParameterStrA)
            mChkLoop = True
        End If

    End Sub

    ''' <summary>
    ''' Apart from the empty check, SeekCode is not used. Toolcode comes from the focused row and
    ''' Toolitem from CInt(myFormParameterStrA). A non-numeric value throws and ends in the Catch
    ''' block.
    ''' </summary>
    Private Sub ShowToolcount(ByVal SeekCode As String)

        If SeekCode.Length = 0 Then Return
        mChkLoop = False
        Dim Toolcode As String
        Dim Quan As String

        Select Case myDatabasetype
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


        Dim mySql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Toolcode = GridView.GetFocusedRowCellValue("Toolcode")

            If myDatabasetype = 0 Then
                mySql = "Select * From Toolcodecount Where Toolcode =?"
                mySql = mySql & " And Toolitem =?"
            Else
                mySql = "Select * From Toolcodecount Where Toolcode =@Toolcode"
                mySql = mySql & " And Toolitem =@Toolitem"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn

                .Parameters.Clear()
                Dim myParamCode As Object = .CreateParameter()
                myParamCode.ParameterName = "@Toolcode"
                myParamCode.Value = Toolcode
                .Parameters.Add(myParamCode)
                Dim myParamItem As Object = .CreateParameter()
                myParamItem.ParameterName = "@Toolitem"
                myParamItem.Value = CInt(myFormParameterStrA)
                .Parameters.Add(myParamItem)

                mySqldr = .ExecuteReader
            End With

            ' Quan is read as a string and converted implicitly at the multiplication. Toolcut 2.5
            ' with Quan "4" gives Addquan 10. An empty Quan fails that conversion and goes to the
            ' Catch block.
            Quan = GridView.GetFocusedRowCellValue("Quan")

            mySqldr.Read()
            ' With no matching row, every cell keeps its current value.
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), mySqldr.Item("Toolitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), mySqldr.Item("Toolcut"))
                ' The table's Usecount column fills the grid's Toolcount cell.
                GridView.SetFocusedRowCellValue(GridView.Columns("Toolcount"), mySqldr.Item("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), mySqldr.Item("Toolcut") * Quan)
            End If
            mySqldr.Close()
            myConn.Close()
            Me.KeyPreview = False

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click

        SaveData()

    End Sub

    ''' <summary>
    ''' Nothing is saved when both mCanadd and mCanedit are "N". Otherwise ChkMode on the form
    ''' caption decides: "A" adds, and any other result edits.
    ''' </summary>
    Private Sub SaveData()

        If mCanadd = "N" And mCanedit = "N" Then
            Return
        End If

        If myModule.ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If

    End Sub
#End Region

End Class
