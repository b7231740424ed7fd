' Looks up machine location and sub-status codes in the database and fills the matching code and
' description into the focused row of a grid, alongside button handlers for the job's grids. Each
' lookup picks the provider from myDatabasetype (0 OleDb, 1 SqlClient, 2 MySQL), runs a
' one-parameter query and reads only the first row. A hit writes the code and its description; a
' miss blanks both cells. The shared mChkLoop flag is cleared while cells are written, so
' GridViewSubstatus_CellValueChanged does not start another lookup, and is set back to True
' afterwards. Picker dialogs return their choice through myFormParameterStrA.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

#Region "Machinelocationcode"
    Private Sub ShowMachinelocation(ByVal SeekCode As String)
        Dim mySeekCode As String
        Dim mySql As String
        Dim myParam As Object
        ' An empty code returns before any connection is opened, so the row keeps its current
        ' values.
        If SeekCode.Length = 0 Then Exit Sub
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

        mySql = ""
        mySeekCode = ""
        Try
            ' Cleared so that writing the code cell below cannot fire the cell-changed lookup
            ' again while this one is running.
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb takes positional "?" markers, while the other two providers bind by name to
            ' "@SeekCode". The parameter is named "@SeekCode" in both cases, and OleDb matches it
            ' by position.
            mySql = "Select  *  From Machinelocationcode  WHERE  Machinelocationcode=" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row. If several rows match, only that first row's
            ' description is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationcode"), SeekCode)
                GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationdes"), mySqldr.Item("Machinelocationdes"))
            Else
                ' An unknown code is erased from the row rather than kept, so the cell only ever
                ' holds a code found in Machinelocationcode.
                GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationcode"), "")
                GridViewStatus.SetFocusedRowCellValue(GridViewStatus.Columns("Machinelocationdes"), "")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Runs on success and on error, so lookups triggered by cell edits work again after a
            ' failed query.
            mChkLoop = True
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Renumbers Joblinkitem by display order. For example, three rows get "1", "2" and "3". Focus
    ''' then returns to the first row.
    ''' </summary>
    Private Sub BtnSortItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSortItem.Click
        Dim loopRow As Integer
        GridViewDoclink.MoveFirst()
        For loopRow = 1 To GridViewDoclink.RowCount
            GridViewDoclink.SetFocusedRowCellValue(GridViewDoclink.Columns("Joblinkitem"), CStr(loopRow))
            GridViewDoclink.MoveNext()
        Next
        GridViewDoclink.MoveFirst()
    End Sub

    Private Sub BtnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalc.Click
        CalTaxPaytype()
    End Sub

    Private Sub BtnBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarcode.Click
        Dim myfrm As New Frm_barcodejob
        myfrm.ShowDialog(Me)
        ' Frm_barcodejob leaves its result in myFormParameterStrA. A blank or whitespace-only
        ' value skips loading a document.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowDoc(myFormParameterStrA)
        End If
    End Sub

    Private Sub BtnAddsubstatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddsubstatus.Click
        Dim loopRow As Integer
        ' Blanking Substatuscode below would otherwise reach the cell-changed handler and run a
        ' lookup on an empty code.
        mChkLoop = False
        GridViewSubstatus.AddNewRow()
        For loopRow = 1 To GridViewSubstatus.RowCount
            GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Docno"), "")
            ' A new entry is stamped with the current date and with the time given by TimenowPlus.
            GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Substatusday"), Date.Now)
            GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Substatustime"), TimenowPlus())
            GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Substatuscode"), "")
            GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Substatusdes"), "")
            GridViewSubstatus.AddNewRow()
            GridViewSubstatus.DeleteRow(GridViewSubstatus.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    Private Sub BtnRemovesubstatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemovesubstatus.Click
        GridViewSubstatus.DeleteRow(GridViewSubstatus.FocusedRowHandle)
    End Sub

    Private Sub GridViewSubstatus_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewSubstatus.CellValueChanged
        ' The guard is what stops ShowSubstatuscode's own write to the code cell from calling
        ' itself again.
        If mChkLoop = False Then Exit Sub
        ' Compares the column's Name, not its field name, so the grid column must be named
        ' "Substatuscode".
        If e.Column.Name = "Substatuscode" Then
            ShowSubstatuscode(Convert.ToString(e.Value))
        End If
    End Sub


    Private Sub GridViewSubstatus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSubstatus.GotFocus
        ' Form-level key preview is turned off while the grid has focus, so the form's key
        ' handling does not take keys typed into cells. It is restored when focus leaves.
        Me.KeyPreview = False
    End Sub

    Private Sub GridViewSubstatus_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSubstatus.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub RpSubstatus_ButtonClick(ByVal sender As System.Object, ByVal e As ButtonPressedEventArgs) Handles RpSubstatus.ButtonClick
        Dim myfrm As New Frm_seeksubstatuscode
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        ' If the picker returns an empty string, ShowSubstatuscode exits at once and the row is
        ' left unchanged.
        ShowSubstatuscode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Follows the same steps as ShowMachinelocation, but queries the Substatuscode table and
    ''' writes to GridViewSubstatus.
    ''' </summary>
    Private Sub ShowSubstatuscode(ByVal SeekCode As String)
        Dim mySql As String
        Dim myParam As Object
        If SeekCode.Length = 0 Then Exit Sub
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

        mySql = ""
        Try
            mChkLoop = False
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select  *  From Substatuscode  WHERE  Substatuscode =" & If(myDatabasetype = 0, "?", "@SeekCode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                myParam = .CreateParameter()
                myParam.ParameterName = "@SeekCode"
                myParam.Value = SeekCode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A hit stores the code and Substatusdes. A miss blanks both cells, so only codes that
            ' exist stay in the grid.
            If mySqldr.HasRows = True Then
                GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Substatuscode"), SeekCode)
                GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Substatusdes"), mySqldr.Item("Substatusdes"))
            Else
                GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Substatuscode"), "")
                GridViewSubstatus.SetFocusedRowCellValue(GridViewSubstatus.Columns("Substatusdes"), "")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub

End Class
