' Form code that loads the location list into a combo box, readies the item, location and
' serial-number grids with default rows, and handles the buttons that add, remove and renumber
' item rows. Each database method picks the provider from myDatabasetype (0 OleDb, 1 SQL Server, 2
' MySQL), opens the shared myConn with myStrConn, and reuses the form-level myCmd, myAdapter and
' mySqldr fields. mChkLoop is False while rows are written from code. ShowComboLocationmain writes
' into the focused row of GridViewLocation, so it relies on that grid already holding a row, such
' as the one SetTemp adds.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports System.IO


Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboLocationmain with one "code = description" entry per Locationcode row, in code
    ''' order. If any rows exist, it selects the first entry and writes GetLocationmain() into the
    ''' Locationcode cell of the first location-grid row. A failure shows mErrorMsg plus the
    ''' exception text and closes the connection.
    ''' </summary>
    Private Sub ShowComboLocationmain()
        ' A myDatabasetype outside 0 to 2 creates nothing here, so the connection and command
        ' already held in the fields are used.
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
                ' The connection is shared across methods, so it is closed before its connection
                ' string is replaced.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Locationcode Order by Locationcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ComboLocationmain.Items.Clear()
            If mySqldr.HasRows = True Then
                Do While mySqldr.Read
                    ComboLocationmain.Items.Add(mySqldr.Item("Locationcode") + " = " + mySqldr.Item("Locationdes"))
                Loop
                ' Only reached when rows were read, so index 0 exists.
                ComboLocationmain.SelectedIndex = 0

                With GridViewLocation
                    GridViewLocation.MoveFirst()
                    .SetFocusedRowCellValue(.Columns("Locationcode"), GetLocationmain())
                End With

            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the three detail grids to the Stitem='Blank' result of their tables, giving each grid
    ''' its columns. It then gives each grid default values through two AddNewRow passes followed by
    ''' deleting the focused row. mChkLoop stays False for the whole run and is reset in Finally, so
    ''' a failed query still restores it.
    ''' </summary>
    Private Sub SetTemp()
        mChkLoop = False
        Dim mydtset As DataSet
        Dim I As Integer
        Dim mSql As String

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        mSql = ""
        mSql = "Select * From Stcodecount Where Stcode='Blank'"

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select

            mydtset = New DataSet
            myAdapter.Fill(mydtset, "Stcodecount")
            GridControl.DataSource = mydtset.Tables("Stcodecount")

            myConn.Close()

            With GridView
                ' Two rows are added with Stitem "0" and "1", with MoveFirst after each, so the
                ' delete below removes whichever row MoveFirst left focused.
                For I = 0 To 1
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Stitem"), CStr(I))
                    .SetFocusedRowCellValue(.Columns("Usecount"), "")
                    .SetFocusedRowCellValue(.Columns("Stcut"), 0)
                    .SetFocusedRowCellValue(.Columns("PriceA"), 0)
                    .SetFocusedRowCellValue(.Columns("PriceB"), 0)
                    .SetFocusedRowCellValue(.Columns("PriceC"), 0)
                    .SetFocusedRowCellValue(.Columns("PriceD"), 0)
                    .SetFocusedRowCellValue(.Columns("PriceE"), 0)
                    .MoveFirst()
                Next
                .DeleteRow(.FocusedRowHandle)
                .MoveFirst()
            End With

            mSql = "Select * From Stcodelocation Where Stcode='Blank'"

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select

            mydtset = New DataSet
            myAdapter.Fill(mydtset, "Stcodelocation")
            GridControlLocation.DataSource = mydtset.Tables("Stcodelocation")

            myConn.Close()

            ' No MoveFirst inside this loop, so the delete acts on the row focused after the
            ' second AddNewRow.
            With GridViewLocation
                For I = 0 To 1
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Locationcode"), "")
                    .SetFocusedRowCellValue(.Columns("StLayer"), "")
                    .SetFocusedRowCellValue(.Columns("StBox"), "")
                    .SetFocusedRowCellValue(.Columns("StChannel"), "")
                    .SetFocusedRowCellValue(.Columns("Locationquan"), 0)
                Next
                .DeleteRow(.FocusedRowHandle)
                .MoveFirst()
            End With

            mSql = "Select * From StcodeSN Where Stcode='Blank'"

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select

            mydtset = New DataSet
            myAdapter.Fill(mydtset, "StcodeSN")
            GridControlSN.DataSource = mydtset.Tables("StcodeSN")

            myConn.Close()

            With GridViewSN
                For I = 0 To 1
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Locationcode"), "")
                    .SetFocusedRowCellValue(.Columns("SNLayer"), "")
                    .SetFocusedRowCellValue(.Columns("SNBox"), "")
                    .SetFocusedRowCellValue(.Columns("SNChannel"), "")
                    .SetFocusedRowCellValue(.Columns("SN"), "")
                    ' Serial rows start with status "Y".
                    .SetFocusedRowCellValue(.Columns("SNstatus"), "Y")
                Next
                .DeleteRow(.FocusedRowHandle)
                .MoveFirst()
            End With

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' KeyPreview is turned off while the grid has focus, so keys typed into cells are not passed
    ''' to the form's own key handling first. LostFocus turns it back on.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' When ComboSNtype's text starts with "Y", a grid that already has any row is refused with
    ''' mCheckQuan, so that mode keeps the item grid to at most one row.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddItem.Click
        If Mid(ComboSNtype.Text, 1, 1) = "Y" Then
            If GridView.RowCount > 0 Then
                MessageBox.Show(mCheckQuan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        mChkLoop = False
        Dim I As Integer

        With GridView
            .AddNewRow()
            ' Every pass writes to the same focused new row without moving, so only the last value
            ' stays. With two rows before the click and a RowCount of 3 after AddNewRow, the new
            ' row ends with Stitem "3".
            For I = 1 To GridView.RowCount
                .SetFocusedRowCellValue(.Columns("Stitem"), CStr(I))
                .SetFocusedRowCellValue(.Columns("Usecount"), "")
                .SetFocusedRowCellValue(.Columns("Stcut"), 0)
                .SetFocusedRowCellValue(.Columns("PriceA"), 0)
                .SetFocusedRowCellValue(.Columns("PriceB"), 0)
                .SetFocusedRowCellValue(.Columns("PriceC"), 0)
                .SetFocusedRowCellValue(.Columns("PriceD"), 0)
                .SetFocusedRowCellValue(.Columns("PriceE"), 0)
            Next
        End With

        mChkLoop = True
    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRemoveItem.Click
        ' The cell value is converted to Integer, so a stored "1" compares equal to 1. The row
        ' numbered 1 is never removed; pressing the button on it does nothing.
        Dim myStitem As Integer = GridView.GetFocusedRowCellValue("Stitem")
        mChkLoop = False
        If myStitem = 1 Then
        Else
            GridView.DeleteRow(GridView.FocusedRowHandle)
        End If
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Renumbers Stitem 1 to RowCount in the grid's current row order, moving down one row per
    ''' pass. For example, rows numbered 1, 3, 4 after a removal become 1, 2, 3.
    ''' </summary>
    Private Sub BtnSortItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSortItem.Click
        Dim I As Integer

        With Me.GridView
            .MoveFirst()
            For I = 1 To GridView.RowCount
                .SetFocusedRowCellValue(.Columns("Stitem"), CStr(I))
                .MoveNext()
            Next
        End With
    End Sub

    ''' <summary>
    ''' imageObj must hold a Byte array; any other value, DBNull included, makes DirectCast throw.
    ''' The stream is left open because Image.FromStream needs its source stream for as long as the
    ''' image is used.
    ''' </summary>
    Private Shared Function ConvertToImage(ByVal imageObj As Object) As Image
        Dim mydata As Byte() = DirectCast(imageObj, Byte())
        Dim imageStream As MemoryStream = New MemoryStream(mydata)
        Return Image.FromStream(imageStream)
    End Function

    ''' <summary>
    ''' Switches the title to Add mode and sets mChkrundoc to "Y" before calling Rundoc. If a stock
    ''' code is then present and mySetbarcode is "Y", the code is copied into the barcode box.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
        If TxtStcode.Text.Length > 0 Then
            If mySetbarcode = "Y" Then TxtStbarcode.Text = TxtStcode.Text
        End If
    End Sub

End Class
