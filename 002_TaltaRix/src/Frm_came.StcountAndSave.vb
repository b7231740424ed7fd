' Fills the focused grid row's stock fields from the View_stcount view and saves the form's data.
' ShowStcount opens the shared connection for whichever provider myDatabasetype selects and
' queries by the row's Stcode and myFormParameterStrA. It writes the Stitem, Stcount and Stcut
' cells and then reruns CalculateCost and CalTax. The Save button goes through SaveData, which
' chooses between adding and editing.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SeekCode is only checked for emptiness; the lookup key is read from the focused row, not
    ''' from SeekCode.
    ''' </summary>
    Private Sub ShowStcount(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Return
        ' mChkLoop stays False while the cells are rewritten and is set back to True in Finally,
        ' whether the lookup succeeds or fails.
        mChkLoop = False

        Dim sqlStr As String
        Dim mStcode As String
        Dim mStitem As Integer
        Dim mStcount As String
        Dim mStcut As Decimal
        Select Case myDatabasetype
          Case DatabaseType.Access
            myConn = New OleDb.OleDbConnection
            myCmd = New OleDb.OleDbCommand
          Case DatabaseType.SqlServer
            myConn = New SqlClient.SqlConnection
            myCmd = New SqlClient.SqlCommand
          Case DatabaseType.MySql
            myConn = New MySql.Data.MySqlClient.MySqlConnection
            myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        sqlStr = ""
        Try
            With myConn
                ' An already open shared connection is closed first, because ADO.NET rejects a
                ' ConnectionString change on an open connection.
                If .State = ConnectionState.Open Then .Close()

                .ConnectionString = myStrConn
                .Open()

            End With

            mStcode = GridView.GetFocusedRowCellValue("Stcode")
            sqlStr = "Select * From View_stcount " & _
                      " Where Stcode = @Stcode"
            sqlStr = sqlStr & " And Stitem = @Stitem"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sqlStr
                .Connection = myConn
                ' Parameters come from the command itself, so @-named parameters work with each
                ' provider; a Nothing key or item is sent as an empty string.
                Dim prmStcode As Object = .CreateParameter()
                prmStcode.ParameterName = "@Stcode"
                prmStcode.Value = If(mStcode, "")
                .Parameters.Add(prmStcode)
                Dim prmStitem As Object = .CreateParameter()
                prmStitem.ParameterName = "@Stitem"
                prmStitem.Value = If(myFormParameterStrA, "")
                .Parameters.Add(prmStitem)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()

            ' Only the first matching row is used, and its Usecount goes into the Stcount cell;
            ' with no match, Stitem and Stcut become 0 and Stcount blank.
            If mySqldr.HasRows = True Then
                mStitem = mySqldr.Item("Stitem")
                mStcount = mySqldr.Item("Usecount")
                mStcut = mySqldr.Item("Stcut")

                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mStitem)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mStcount)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mStcut)
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                myConn.Close()
            End If

            ' Cost and then tax are recalculated from the new cell values on both branches.
            Call CalculateCost()
            Call CalTax()

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
        End Try
    End Sub


    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

#Region "User Function"
    Private Sub SaveData()
        ' Saving stops only when both flags are "N"; otherwise an "A" mode from the caption calls
        ' AddData and any other mode calls EditData.
        If mCanadd = "N" And mCanedit = "N" Then Return
        If ChkMode(Me.Text) = "A" Then AddData() Else EditData()
    End Sub

#End Region


End Class
