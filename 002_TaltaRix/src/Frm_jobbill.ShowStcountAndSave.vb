' Fills the focused grid row with stock-count figures looked up by its Stcode, then recalculates
' cost and tax, and routes saving to add or edit. ShowStcount builds a command for the database
' type, reopens the shared connection, reads the Stcodecount row and writes it into the grid.
' mChkLoop is false while the lookup runs and is set back to true in Finally. Saving does nothing
' when both add and edit rights are N.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    Private Sub ShowStcount(ByVal SeekCode As String)
        Dim xQuan, xStcode As String
        Dim mySql As String
        ' 0 selects OleDb, 1 SqlClient and 2 MySql; any other value leaves myCmd as it was.
        Select Case myDatabasetype
            Case 0 : myCmd = New OleDbCommand
            Case 1 : myCmd = New SqlCommand
            Case 2 : myCmd = New MySqlCommand
        End Select

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            mChkLoop = False

            With myConn
                ' Closing first lets the connection string be reassigned, since it can only be set
                ' on a closed connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            xStcode = GridView.GetFocusedRowCellValue("Stcode")
            mySql = "Select * From Stcodecount Where Stcode ='" & Replace(xStcode, "'", "''") & "'"
            mySql = mySql & " And Stitem =" & myFormParameterStrA
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            xQuan = GridView.GetFocusedRowCellValue("Quan")
            ' Only the first matching row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Usecount"))
                ' For example, Stcut 2 and Quan 5 give Cutquan 10.
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), (mySqldr.Item("Stcut") * xQuan))
            End If
            myConn.Close()

            CalculateCost()
            CalTaxPaytype()

            Me.KeyPreview = False

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then
        Else
            ' ChkMode reads the form title: "A" adds, anything else edits.
            If ChkMode(Me.Text) = "A" Then
                Call AddData()
            Else
                Call EditData()
            End If
        End If
    End Sub

End Class
