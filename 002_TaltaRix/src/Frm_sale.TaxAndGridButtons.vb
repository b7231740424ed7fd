' Event handlers for the sale form's tax fields and grid-row lookup buttons. Changing the tax type
' rebuilds the document-type list, and leaving the discount or tax-rate boxes recomputes the
' discount amount or totals through CalTax. Each grid button opens a modal seek dialog at a fixed
' position and reads its choice from the shared myFormParameterStr fields. A non-empty
' myFormParameterStrA counts as a selection, which is written back into the focused grid row.
' mChkLoop is set to False while some of these row updates run and set back to True afterwards.
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        ' Only the first character of the tax-type text is tested: text starting with "3" offers
        ' just the two temp document types, and any other value offers the five regular ones.
        If Not Mid(ComboTaxtype.Text, 1, 1) = "3" Then
            ComboDoctype.Items.Clear()
            ComboDoctype.Items.Add(mReceipttax)
            ComboDoctype.Items.Add(mReceipt)
            ComboDoctype.Items.Add(mTax)
            ComboDoctype.Items.Add(mSendtax)
            ComboDoctype.Items.Add(mSend)
            ' Selecting index 0 after refilling means the document type is never left blank when
            ' the tax type changes.
            ComboDoctype.SelectedIndex = 0
        Else
            ComboDoctype.Items.Clear()
            ComboDoctype.Items.Add(mReceipttemp)
            ComboDoctype.Items.Add(mSendtemp)
            ComboDoctype.SelectedIndex = 0
        End If
        CalTax()
    End Sub

    Private Sub TxtReducepercent_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtReducepercent.Leave
        ' The discount amount is derived from the percent. For example, a total of 2000 at 5
        ' percent gives 2000 * 5 / 100 = 100, and CalTax then runs on that amount.
        TxtTotalreduce.Value = TxtTotalamount.Value * TxtReducepercent.Value / 100
        CalTax()
    End Sub

    Private Sub TxtTaxrate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        CalTax()
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTax()
    End Sub

    Private Sub BtnStcode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnStcode.ButtonClick
        Dim myFrmseek As New Frm_seekstsale
        myFrmseek.Location = New Point(129, 101)
        myFrmseek.ShowDialog(Me)
        ' An empty myFormParameterStrA after the dialog closes is taken as no selection, so the
        ' row is left unchanged.
        If myFormParameterStrA.Length > 0 Then
            ShowStcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD, myFormParameterStrE, myFormParameterStrF)
            mChkLoop = False
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
            mChkLoop = True
        End If
    End Sub

    Private Sub BtnReduceitem_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnReduceitem.ButtonClick
        Dim myFrmseek As New Frm_seekcalreduce
        myFrmseek.Location = New Point(129, 101)
        ' CDec needs the focused row's Sumprice and Reduceitempercent cells to hold numeric values
        ' before the dialog is filled.
        myFrmseek.TxtCost.Value = CDec(GridView.GetFocusedRowCellValue("Sumprice"))
        myFrmseek.TxtReducepercent.Value = CDec(GridView.GetFocusedRowCellValue("Reduceitempercent"))
        myFrmseek.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ' The dialog returns the percent in B and the discount amount in A. The percent is
            ' written before the amount.
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), myFormParameterStrB)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), myFormParameterStrA)
        End If
    End Sub

    Private Sub BtnLocationmain_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnLocationmain.ButtonClick
        ' mChkLoop stays False for the whole dialog and until the returned location has been
        ' applied.
        mChkLoop = False
        Dim myFrmseek As New Frm_seekstlocation
        myFrmseek.TxtStcode.Text = CStr(GridView.GetFocusedRowCellValue("Stcode"))
        myFrmseek.TxtStdes.Text = CStr(GridView.GetFocusedRowCellValue("Stdes"))
        myFrmseek.TxtStcount.Text = CStr(GridView.GetFocusedRowCellValue("Stcount"))
        myFrmseek.mStcut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
        myFrmseek.mSNtype = CStr(GridView.GetFocusedRowCellValue("SNtype"))
        myFrmseek.Location = New Point(129, 101)
        myFrmseek.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then ShowLocationcode(myFormParameterStrA, myFormParameterStrB, myFormParameterStrC, myFormParameterStrD)
        mChkLoop = True
    End Sub

    Private Sub BtnStcount_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BtnStcount.ButtonClick
        ' The Stcount dialog result is passed to ShowStcount and also written to the row's Stitem
        ' column before mChkLoop is set back to True.
        mChkLoop = False
        Dim myFrmseek As New Frm_seekstcount
        myFrmseek.TxtStcode.Text = CStr(GridView.GetFocusedRowCellValue("Stcode"))
        myFrmseek.TxtStdes.Text = CStr(GridView.GetFocusedRowCellValue("Stdes"))
        myFrmseek.Location = New Point(129, 101)
        myFrmseek.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            ShowStcount(myFormParameterStrA)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myFormParameterStrA)
        End If
        mChkLoop = True
    End Sub

End Class
