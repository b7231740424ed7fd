' Handles the lookup dialogs on the presale form. The grid's button opens a stock-count seek
' dialog prefilled from the focused row. ShowStcount then reads the matching Stcodecount record
' and writes its item, count, cut and a price into that row, then recalculates cost and tax. The
' person and job buttons follow the same pattern: show a modal dialog, then read
' myFormParameterStrA once it closes. The database work shares the form-level myConn, myCmd and
' mySqldr.
Imports MySql.Data.MySqlClient
Imports System.Data.Oledb
Imports System.Data.SqlClient
Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog is disposed explicitly because a form shown with ShowDialog is not disposed when
    ''' it closes. myFormParameterStrA is read only afterwards and passed to ShowStcount as the
    ''' Stitem key.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim frmSeek_stcount As New Frm_seekstcount
        frmSeek_stcount.TxtStcode.Text = GridView.GetFocusedRowCellValue("Stcode")
        frmSeek_stcount.TxtStdes.Text = GridView.GetFocusedRowCellValue("Stdes")
        frmSeek_stcount.Location = New Point(129, 101)
        frmSeek_stcount.ShowDialog(Me)
        frmSeek_stcount.Dispose()
        Call ShowStcount(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' SeekCode is matched against Stitem, and the Stcode comes from the focused grid row, so the
    ''' lookup needs both keys.
    ''' </summary>
    Private Sub ShowStcount(ByVal SeekCode As String)
        ' myDatabasetype 0 uses OleDb, 1 uses SqlClient and 2 uses MySQL; any other value leaves
        ' myCmd unchanged.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select
        Dim MyStrSql, MyStcode As String
        Try
            ' An empty code returns before the connection or the grid is touched, so the row keeps
            ' its current values.
            If SeekCode.Length = 0 Then
                Exit Sub
            Else
                mChkLoop = False
            End If
            With myConn
                ' The connection is closed first because ADO.NET connections reject a
                ' ConnectionString change while open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            MyStcode = GridView.GetFocusedRowCellValue("Stcode")
            ' OleDb binds "?" placeholders by position, so the Stcode parameter must be added
            ' before Stitem; the names only matter for the other providers.
            Dim MyParStcode As String = If(myDatabasetype = 0, "?", "@Stcode")
            Dim MyParStitem As String = If(myDatabasetype = 0, "?", "@Stitem")
            MyStrSql = "Select * From Stcodecount Where Stcode=" & MyParStcode & " "
            MyStrSql = MyStrSql & " And Stitem =" & MyParStitem
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = MyStrSql
                .Connection = myConn
                .Parameters.Clear()
                Dim MyParam As Object
                MyParam = .CreateParameter()
                MyParam.ParameterName = "@Stcode"
                MyParam.Value = If(MyStcode, "")
                .Parameters.Add(MyParam)
                MyParam = .CreateParameter()
                MyParam.ParameterName = "@Stitem"
                MyParam.Value = SeekCode
                .Parameters.Add(MyParam)
                mySqldr = .ExecuteReader()
            End With
            Dim usecount, pricetype As String
            Dim stitem As Integer
            Dim pricea, priceb, pricec, priced, pricee, stcut As Decimal
            ' Only the first matching row is used; HasRows tells whether the query returned
            ' anything at all.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                stitem = mySqldr.Item("Stitem")
                usecount = mySqldr.Item("Usecount")
                stcut = mySqldr.Item("Stcut")
                pricea = mySqldr.Item("PriceA")
                priceb = mySqldr.Item("PriceB")
                pricec = mySqldr.Item("PriceC")
                priced = mySqldr.Item("PriceD")
                pricee = mySqldr.Item("PriceE")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), stitem)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), usecount)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), stcut)
                ' The first character of the price-type text picks the column: "C..." gives
                ' PriceC, while anything outside B–E, including empty text, falls back to PriceA.
                pricetype = Mid$(ComboArpricetype.Text, 1, 1)
                If pricetype = "B" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), priceb)
                ElseIf pricetype = "C" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), pricec)
                ElseIf pricetype = "D" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), priced)
                ElseIf pricetype = "E" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), pricee)
                Else
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), pricea)
                End If
                myConn.Close()
            Else
                ' With no match the row is reset to zero or empty, so values from a previously
                ' chosen item do not linger.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0)
                myConn.Close()
            End If
            ' Both branches reach this point, so cost and tax always reflect the row just written.
            CalculateCost()
            Call CalTax()
        Catch ex As Exception
            ' The connection is closed here too, so a failed lookup does not leave it open for the
            ' next call.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim frmSeek_personcode As New Frm_seekpersoncode
        frmSeek_personcode.Location = New Point(129, 101)
        frmSeek_personcode.ShowDialog(Me)
        frmSeek_personcode.Dispose()
        ' The text box is overwritten with whatever myFormParameterStrA holds once the dialog
        ' closes, even if it is empty.
        TxtSalecode.Text = myFormParameterStrA
    End Sub

    ''' <summary>
    ''' Tax depends on the tax type, so it is recalculated whenever the selection changes.
    ''' </summary>
    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        Call CalTax()
    End Sub


    Private Sub BtnSeekJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekJob.Click
        Dim frmSeek_job As New Frm_seekjob
        frmSeek_job.Location = New Point(129, 101)
        frmSeek_job.ShowDialog(Me)
        frmSeek_job.Dispose()
        Call ShowJob(myFormParameterStrA)
    End Sub

End Class
