' Manages the presale item grid's add and remove buttons, generates a new document number, and
' loads a presale header from a typed or picked document number. Adding a row writes default
' values into the focused row while mChkLoop is False. Removing a row either recalculates totals
' through CalculateCost and CalTax or, once the grid is empty, zeroes every total box. Rundoc
' reopens the shared myConn with myStrConn and reads the Docno table through a command type chosen
' by myDatabasetype. Both the TxtDocno Leave event and the seek dialog end in ShowPresalehead.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        ' mChkLoop is held False while the loop writes cells and is set back to True only after
        ' the loop ends.
        mChkLoop = False
        GridView.AddNewRow()
        Dim I As Integer
        Dim mRowcount As Int32 = GridView.RowCount
        For I = 1 To mRowcount
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), I)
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
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumprice"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
            GridView.AddNewRow()
            GridView.DeleteRow(GridView.FocusedRowHandle)
        Next I
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
        ' Totals are recalculated only while rows remain. With no rows left, each total box is set
        ' straight to zero instead.
        If GridView.RowCount > 0 Then
            CalculateCost()
            CalTax()
        Else
            TxtTotalprice.Value = 0D
            TxtTotalreduceitem.Value = 0D
            TxtReducepercent.Value = 0D
            TxtTotalreduce.Value = 0D
            TxtTotalamount.Value = 0D
            TxtTotalcost.Value = 0D
            TxtTotalall.Value = 0D
            TxtTotaltax.Value = 0D
            TxtTotaltrade.Value = 0D
        End If
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Text = SetMode(mFormtext, "Add")
        ' The form caption is switched to Add mode and mChkrundoc is set to Y before the number is
        ' generated.
        mChkrundoc = "Y"
        Rundoc()
    End Sub

    Private Sub Rundoc()
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select
        Dim mySqlstring As String
        Dim mySqlDr0 As OleDbDataReader
        Dim mySqlDr1 As SqlDataReader
        Dim mySqlDr2 As MySqlDataReader
        Dim ex As Exception

        ' When myRunDoc is N, nothing is read and TxtDocno keeps its text, although myCmd has
        ' already been replaced above.
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySqlstring = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstring
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Only the first row of Docno is used. Read is called before HasRows is checked.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The new number is the stored Presaledocref prefix followed by RunDigit of the
                ' stored run plus one. For example, a stored Presaledocrun of 41 passes 42 to
                ' RunDigit.
                TxtDocno.Text = mySqldr.Item("Presaledocref") & RunDigit(mySqldr.Item("Presaledocrun") + 1)
                myConn.Close()
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex
            ' Any failure shows mErrorMsg followed by the exception text, closes the connection
            ' and leaves TxtDocno unchanged.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Return
        End Try
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' An empty document number skips the header lookup.
        If TxtDocno.Text.Length > 0 Then ShowPresalehead(TxtDocno.Text)
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim Frm As New Frm_seekpresale
        Frm.Location = New Point(129, 101)
        Frm.ShowDialog(Me)
        Frm.Dispose()
        ' The picked number comes back through the shared myFormParameterStrA. ShowPresalehead
        ' runs after every close of the dialog, whether or not a record was picked.
        ShowPresalehead(myFormParameterStrA)
    End Sub
End Class
