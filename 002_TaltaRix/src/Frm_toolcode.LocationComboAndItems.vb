' Fills the location combo from the Locationcode table, builds a new tool code from the Docno
' table, manages the rows of the tool item grid, and looks up a tool code typed in or chosen from
' a search dialog. Both database readers first rebuild the shared myConn and myCmd for the
' provider picked by myDatabasetype, open with myStrConn, and read through the shared mySqldr
' before closing both. GetLocationmain takes the code part back out of the combo text that
' ShowComboLocationmain builds. The item-grid handlers clear mChkLoop before their programmatic
' row edits.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    Private Sub ShowComboLocationmain()
        ' 0 selects OleDb, 1 SqlClient and 2 MySQL; any other value leaves whatever objects myConn
        ' and myCmd already hold.
        Select Case myDatabasetype
            Case Is = 0

                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1

                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = 2

                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim ds As DataSet
        Dim str As String = ""
        Dim dr As OleDbDataReader
        Dim drSQL As SqlDataReader
        Dim drMySQL As MySqlDataReader
        Dim ex As Exception
        Dim i As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn
                .Open()
            End With

            str = "Select * From Locationcode Order by Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = str
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboLocationmain.Items.Clear()
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read
                    ' Each entry reads "code = description", for example "A01 = Store", so that
                    ' GetLocationmain can split the code back out.
                    ComboLocationmain.Items.Add( _
                       mySqldr.Item("Locationcode") + " = " + mySqldr.Item("Locationdes"))
                Loop
                ' Selecting the first entry and moving to the first location row lets
                ' GetLocationmain read that entry's code and write it into the row's Locationcode
                ' cell.
                ComboLocationmain.SelectedIndex = 0
                GridViewLocation.MoveFirst()
                GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), GetLocationmain)
            End If

            mySqldr.Close()
            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            myConn.Close()
        End Try

    End Sub

    Function GetLocationmain() As String

        Dim Locationmain As String = ComboLocationmain.Text
        ' The scan runs from the second-to-last character down to the first, so the leftmost "="
        ' sets the result last; for "A01 = Store" the "=" is at position 5 and the result is "A01
        ' " with its trailing space. Text with no "=" is returned whole.
        For i As Integer = ComboLocationmain.Text.Length - 1 To 1 Step -1

            If Mid(ComboLocationmain.Text, i, 1) = "=" Then
                Locationmain = Mid(ComboLocationmain.Text, 1, i - 1)
            End If
        Next

        Return Locationmain
    End Function

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' With KeyPreview off, key presses go straight to the grid rather than passing through the
        ' form's key handlers first; leaving the grid turns it back on.
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click

        ' When the tool type starts with "Y", only one item row is allowed, so an existing row
        ' blocks the add.
        If Mid(ComboToolsntype.Text, 1, 1) = "Y" Then
            If GridView.RowCount > 0 Then
                MessageBox.Show(mCheckQuan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        mChkLoop = False
        GridView.AddNewRow()
        ' The focus never moves inside the loop, so each pass rewrites the focused new row, and
        ' the last pass leaves its Toolitem equal to RowCount; with two rows already present, the
        ' new row ends as "3".
        For i As Integer = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), CStr(i))
            GridView.SetFocusedRowCellValue(GridView.Columns("Usecount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0)
        Next
        mChkLoop = True
    End Sub
    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click

        Dim Toolitem As Integer

        Toolitem = GridView.GetFocusedRowCellValue("Toolitem")

        mChkLoop = False
        ' The row numbered 1 is never deleted.
        If Toolitem = 1 Then
        Else
            GridView.DeleteRow(GridView.FocusedRowHandle)
            mChkLoop = True
        End If

    End Sub

    Private Sub BtnSortItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSortItem.Click

        GridView.MoveFirst()
        ' Rows are renumbered from 1 in their current order; after item 2 of 3 is deleted, the
        ' remaining items become 1 and 2.
        For i As Integer = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), CStr(i))
            GridView.MoveNext()
        Next

    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Text = SetMode(mFormtext, "Add")

        ' mChkrundoc is set to "Y" before the code is generated.
        mChkrundoc = "Y"
        Call Rundoc()

    End Sub
    Private Sub Rundoc()

        Select Case myDatabasetype
            Case Is = 0

                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case Is = 1

                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case Is = 2

                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim ds As DataSet
        Dim str As String = ""
        Dim dr As OleDbDataReader
        Dim drSQL As SqlDataReader
        Dim drMySQL As MySqlDataReader
        Dim ex As Exception
        Dim i As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If

                .ConnectionString = myStrConn
                .Open()
            End With

            str = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = str
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Only the first Docno row is read. The code is Toolcoderef followed by RunDigit of
            ' the next running number; a stored Toolcoderun of 7 is passed as 8. Toolcoderun is
            ' only read here and never written back.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                TxtToolcode.Text = mySqldr.Item("Toolcoderef") _
                                    & RunDigit(mySqldr.Item("Toolcoderun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            myConn.Close()
        End Try
    End Sub

    Private Sub TxtToolcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtToolcode.Leave

        ' An empty code skips the lookup.
        If TxtToolcode.Text = "" Then
            Exit Sub
        End If
        Call ShowToolcode(TxtToolcode.Text)
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim frm_dialogseektoolcode As New Frm_seektoolcode

        frm_dialogseektoolcode.Location = New Point(129, 101)

        frm_dialogseektoolcode.ShowDialog(Me)
        ' The dialog hands its choice back through myFormParameterStrA, and the lookup runs only
        ' when that holds non-blank text.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowToolcode(myFormParameterStrA)

        End If

    End Sub
End Class
