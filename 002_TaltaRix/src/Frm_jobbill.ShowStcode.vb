' Fills the focused row of the job bill grid from a stock-code lookup and lets the user choose a
' stock count for that row through a modal dialog. ShowStcode reads one row of
' View_stlocationcount for the code, copies its fields and a tier price into the row, then reruns
' the form's totals, cost and tax calculations. The mChkLoop flag is shared by both methods:
' ShowStcode does its work only while it is True and clears it during the update, so a nested call
' made while cells change does nothing. The button handler also clears it while writing the chosen
' value.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors

Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    Private Sub ShowStcode(ByVal SeekCode As String, ByVal mLocationCode As String, ByVal mSN As String)
        Dim mSqlValue As String

        ' The command class follows myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL.
        ' Any other value leaves myCmd as it already was.
        Select Case myDatabasetype
            Case 0
                myCmd = New OleDbCommand
            Case 1
                myCmd = New SqlCommand
            Case 2
                myCmd = New MySqlCommand
        End Select

        If mChkLoop = True Then
            Try
                ' An empty code returns before the flag is cleared, and Finally still resets it to
                ' True.
                If SeekCode.Length = 0 Then
                    Exit Sub
                End If
                mChkLoop = False
                With myConn
                    ' The shared connection is closed and reopened so each lookup starts from
                    ' myStrConn, whatever state an earlier call left it in.
                    If .State = ConnectionState.Open Then
                        .Close()
                    End If
                    .ConnectionString = myStrConn
                    .Open()
                End With

                '----------------------
                Dim mParamMark As String = If(myDatabasetype = 0, "?", "@Stcode")
                mSqlValue = "Select * From " _
                                    & "View_stlocationcount" _
                                    & " Where Stcode=" & mParamMark & " And Stitem=1"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSqlValue
                    .Connection = myConn
                    Dim mParam As Object = .CreateParameter()
                    mParam.ParameterName = "@Stcode"
                    mParam.Value = SeekCode
                    .Parameters.Add(mParam)
                    mySqldr = .ExecuteReader()
                End With

                ' Read is called before HasRows is tested, so the reader sits on the first row
                ' when the fields are copied, and only that row is used.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' A Sttype of "1" asks a Yes/No question first. Answering No writes "-" into
                    ' the code cell and into myFormParameterStrA, then closes the reader and
                    ' connection and leaves without any recalculation.
                    If mySqldr.Item("Sttype") = "1" Then

                        If MessageBox.Show("ชนิดสินค้าไม่ใช่บริการ ต้องการเพิ่มข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "-")
                            myFormParameterStrA = "-"
                            mySqldr.Close()
                            myConn.Close()
                            Exit Sub
                        End If
                    End If
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), mySqldr.Item("Stcode"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), mySqldr.Item("Stdes"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), mySqldr.Item("Stitem"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), mySqldr.Item("Stcut"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), mySqldr.Item("Stcount"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), mySqldr.Item("Locationmain"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), mySqldr.Item("Stlayer"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Box"), mySqldr.Item("Stbox"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), mySqldr.Item("Stchannel"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), mySqldr.Item("Cuttype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), mySqldr.Item("Costtype"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), mySqldr.Item("SNtype"))
                    ' A found item always starts with a quantity of 1.0.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)

                    ' The price tier follows the combo index: index 0 gives PriceA, and index 2
                    ' gives PriceC. An index outside 0 to 4 leaves the Price cell unchanged.
                    If ComboArpricetype.SelectedIndex = 0 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceA"))
                    ElseIf ComboArpricetype.SelectedIndex = 1 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceB"))
                    ElseIf ComboArpricetype.SelectedIndex = 2 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceC"))
                    ElseIf ComboArpricetype.SelectedIndex = 3 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceD"))
                    ElseIf ComboArpricetype.SelectedIndex = 4 Then
                        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), mySqldr.Item("PriceE"))
                    End If
                    ' Multiplying by 1.0 stores Stcut as a Double, so the cut quantity equals the
                    ' per-unit cut for a quantity of one.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mySqldr.Item("Stcut") * 1.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), mSN)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), mySqldr.Item("Sttype"))
                Else
                    ' When no row matches, every copied cell is blanked or zeroed, so no values
                    ' from an earlier item remain in the row.
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationmain"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Layer"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Box"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Channel"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("SNtype"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                    GridView.SetFocusedRowCellValue(GridView.Columns("SN"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Sttype"), "")
                End If
                ' The flag is set back before the recalculations, so ShowStcode can run again from
                ' within them.
                mChkLoop = True
                CalTempall()
                CalculateCost()
                CalTaxPaytype()


                myConn.Close()
                Me.KeyPreview = False
            Catch ex As Exception
                ' On any error the user sees mErrorMsg followed by the exception text, and the
                ' connection is closed. Finally then resets the flag.
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
            Finally
                mChkLoop = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the stock-count search dialog for the focused row, then applies the value it leaves in
    ''' myFormParameterStrA.
    ''' </summary>
    Private Sub RpStcount_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpStcount.ButtonClick
        Dim mFrmSeekstcount As New Frm_seekstcount

        ' The dialog is placed at a fixed point and starts with the code and description of the
        ' row it searches for.
        mFrmSeekstcount.Location = New Point(129, 101)
        mFrmSeekstcount.TxtStcode.Text = CStr(GridView.GetFocusedRowCellValue("Stcode"))
        mFrmSeekstcount.TxtStdes.Text = CStr(GridView.GetFocusedRowCellValue("Stdes"))
        mFrmSeekstcount.ShowDialog(Me)

        ' myFormParameterStrA is passed to ShowStcount even when it is empty. Only the Item cell
        ' write below depends on it being non-empty.
        ShowStcount(myFormParameterStrA)

        If myFormParameterStrA.Length > 0 Then
            ' Clearing mChkLoop makes any ShowStcode call triggered by the Item cell change return
            ' at once.
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Item"), myFormParameterStrA)
            mChkLoop = True
        End If
    End Sub

End Class
