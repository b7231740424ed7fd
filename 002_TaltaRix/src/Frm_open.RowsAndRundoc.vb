' Partial-form logic for editing the item grid of an open document and for filling in its document
' number. ShowLocationfirst and CheckDupSN work on the focused grid row, and the add and remove
' handlers reshape the grid rows. Rundoc builds the next number from the Docno table, while the
' Leave and seek handlers pass a chosen number to ShowOpen. Most grid-writing routines set
' mChkLoop to False while they run and back to True afterwards. Any other code that checks that
' flag sees these edits as a batch.
Imports Infragistics.Win.UltraWinEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient

Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the focused row's Locationmain, Layer, Box and Channel from View_stlocation for that
    ''' row's Stcode and the given location code. When the first matching record has SNtype "Y", it
    ''' also takes the first active SN in SN order. If no location matches, or no active SN exists,
    ''' those columns are cleared instead.
    ''' </summary>
    Private Sub ShowLocationfirst(ByVal SeekCode As String)

        Dim Mydr As Object
        Dim Mycmd As Object = myConn.CreateCommand()
        Dim Sql, ItemCode As String
        Try
            ' An empty code leaves the row untouched, and because this exit is inside the Try, the
            ' Finally block still sets mChkLoop back to True.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            mChkLoop = False


            ' The shared connection is closed and reopened so the query always runs on a fresh
            ' connection built from myStrConn.
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If

            myConn.ConnectionString = myStrConn
            myConn.Open()

            ItemCode = GridView.GetFocusedRowCellValue("Stcode")
            Sql = "Select * From View_stlocation  Where Stcode = @Stcode "
            Sql = Sql & "And Locationcode = @Locationcode "
            With Mycmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", If(ItemCode, ""))
                .Parameters.AddWithValue("@Locationcode", SeekCode)
                Mydr = .ExecuteReader
            End With

            ' HasRows reports whether the result set has rows regardless of Read, so only the
            ' first matching record is used.
            Mydr.Read()
            If Mydr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), Mydr("Locationcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), Mydr("StLayer"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), Mydr("StBox"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), Mydr("StChannel"))
                ' SN is cleared on every hit so a serial from an earlier location cannot stay in
                ' the row.
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                If Mydr("SNtype") = "Y" Then
                    Sql = "Select  *  From View_stsn  WHERE  "
                    Sql = Sql & " Stcode=@Stcode "
                    Sql = Sql & " And Locationcode=@Locationcode "
                    Sql = Sql & " And SNStatus='Y'"
                    Sql = Sql & " Order by SN"
                    Mycmd.Parameters.Clear()
                    ' Stcode and Locationcode are taken from the open reader before Mydr.Close,
                    ' since the reader's values are unreadable once it is closed.
                    Mycmd.Parameters.AddWithValue("@Stcode", Mydr("Stcode"))
                    Mycmd.Parameters.AddWithValue("@Locationcode", Mydr("Locationcode"))
                    Mydr.Close()
                    With Mycmd
                        .CommandType = CommandType.Text
                        .CommandText = Sql
                        .Connection = myConn
                        Mydr = .ExecuteReader
                    End With
                    ' Ordered by SN, the first row is the lowest active serial, so that is the one
                    ' proposed.
                    Mydr.Read()
                    If Mydr.HasRows = True Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), Mydr("SN"))
                    Else
                        ' A serial-tracked item with no active serial at this location is treated
                        ' like an unknown location, and every location field is blanked.
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    End If
                End If

            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            End If


            Mydr.Close()
            myConn.Close()
        Catch ex As Exception
            ' Any database error is shown with the mErrorMsg prefix and not rethrown, so the
            ' caller cannot tell whether the row was updated.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        Finally
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' Returns True and warns the user when LocateDupData reports a duplicate in the SN column of
    ''' the grid. An empty grid returns False without any check.
    ''' </summary>
    Private Function CheckDupSN() As Boolean
        Dim DupColumn() As DevExpress.XtraGrid.Columns.GridColumn
        Dim DupRowCount, DupRowHandle As Integer
        Dim DupKeyValue As String
        Dim DupFindValues() As Object

        If GridView.RowCount = 0 Then
            Return False
        End If
        mChkLoop = False

        DupRowHandle = GridView.FocusedRowHandle
        DupRowCount = GridView.RowCount

        ReDim DupColumn(0)

        ' LocateDupData receives a one-element column array, so only the SN column decides whether
        ' two rows count as duplicates.
        DupColumn(0) = SN

        DupKeyValue = GridView.GetFocusedRowCellValue("SN")
        ReDim DupFindValues(0)

        DupFindValues(0) = DupKeyValue

        If LocateDupData(GridView, DupColumn) = True Then
            MessageBox.Show("หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' mChkLoop is restored on both exits, so the flag is back to True whatever the
            ' outcome.
            mChkLoop = True
            Return True
        Else
            mChkLoop = True
            Return False
        End If

    End Function
    ''' <summary>
    ''' While the grid has focus, form-level key preview is off, so the grid's keystrokes are not
    ''' seen first by the form's key handlers.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Leaving the grid turns key preview back on, so form-level key handling works again for
        ' the other controls.
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Starts a new grid row, then loops once per current row. Each pass writes default values into
    ''' the focused row, with Item set to the pass counter, Quan 1.0, Openstatus "PR" and Recvstatus
    ''' "-". Text fields are set to "" and amounts to 0.0. Each pass ends with AddNewRow followed by
    ''' DeleteRow on the focused row.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim i As Integer
        mChkLoop = False
        GridView.AddNewRow()
        For i = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), i)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")

            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)


            GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Openstatus"), "PR")
            GridView.SetFocusedRowCellValue(GridView.Columns("Recvstatus"), "-")
            GridView.SetFocusedRowCellValue(GridView.Columns("Returnquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stockstatus"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)

        Next i
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click

        mChkLoop = False
        ' Deleting comes before CalculateCost, so CalculateCost works only on the rows that
        ' remain.
        GridView.DeleteRow(GridView.FocusedRowHandle)

        Call CalculateCost()

        mChkLoop = True
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' mChkrundoc is set to "Y" before Rundoc runs, which marks the number in TxtDocno as
        ' generated rather than typed.
        mChkrundoc = "Y"
        Call Rundoc()
    End Sub
    ''' <summary>
    ''' Proposes the next document number as Opendocref followed by RunDigit(Opendocrun + 1), read
    ''' from the first row of Docno. For example, a stored run of 41 passes 42 to RunDigit. Only the
    ''' counter is read here, and nothing in this routine writes the incremented value back.
    ''' </summary>
    Private Sub Rundoc()
        ' The connection and command types follow myDatabasetype: 0 is OleDb, 1 is SQL Server and
        ' 2 is MySQL. Any other value keeps whatever objects myConn and myCmd already hold.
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
        Dim myDs As DataSet
        Dim Sql As String = ""
        Dim myOledr As OleDb.OleDbDataReader
        Dim mySqlReader As SqlClient.SqlDataReader
        Dim myMySqldr As MySql.Data.MySqlClient.MySqlDataReader
        Try
            'Open Connection
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Sql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The + 1 works on the raw Opendocrun field value, so the column must hold a
                ' number or the catch block reports the error.
                TxtDocno.Text = mySqldr.Item("Opendocref") & RunDigit(mySqldr.Item("Opendocrun") + 1)
                myConn.Close()

            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try
    End Sub


    ''' <summary>
    ''' Leaving the number box with any text in it loads that document through ShowOpen.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            'Show Main detail
            Call ShowOpen(TxtDocno.Text)
        End If
    End Sub
    Private Sub BtnSeekdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekdoc.Click
        Dim myfrm As New Frm_seekopen
        ' The search dialog opens modally at a fixed screen point, so the code after ShowDialog
        ' runs only once it closes.
        myfrm.Location = New System.Drawing.Point(129, 101)

        myfrm.ShowDialog(Me)

        ' The chosen number comes back through myFormParameterStrA. A value that is empty or only
        ' spaces is taken as no selection, and nothing is loaded.
        If Trim(myFormParameterStrA).Length > 0 Then
            'Show Main detail
            Call ShowOpen(myFormParameterStrA)
        End If
    End Sub

End Class
