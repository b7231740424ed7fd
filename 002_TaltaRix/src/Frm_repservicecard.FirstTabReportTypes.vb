' Switches the filter panel of the report form between report types and fills code-range boxes
' from lookup dialogs. Each RadioButton0xx CheckedChanged handler sets the visibility of the same
' group of labels, text boxes, combos and seek buttons. It moves some of them onto a shared grid
' of rows and empties the two code-range boxes. The seek button handlers check which report type
' is selected to choose a lookup dialog, show it modally, then copy the value of
' myFormParameterStrA into the matching begin or end box. The second pair of seek buttons does the
' same for RadioButton104 and the second pair of range boxes.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Partial Public Class Frm_repservicecard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exit item of the tool strip; closing the form ends work with this report screen.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Chooses the lookup by report type: RadioButton003, 007, 013 and 015 open Frm_seekarcode, and
    ''' 009, 011 and 017 open Frm_seekpersoncode. The dialog returns nothing directly; after it
    ''' closes, the value in myFormParameterStrA is what fills TxtMultibegin.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        ' This list has to stay in step with the CheckedChanged handlers below that make
        ' BtnSeekBegin visible (003, 007, 009, 011, 013). A report type that shows the seek
        ' buttons but is missing here would get a button that opens no dialog.
        If RadioButton003.Checked Or RadioButton007.Checked Or RadioButton013.Checked Or RadioButton015.Checked Then
            Dim vFrmseekarcode As New Frm_seekarcode
            vFrmseekarcode.Location = New System.Drawing.Point(129, 101)
            ' ShowDialog(Me) blocks until the lookup is closed and makes this form its owner, so
            ' myFormParameterStrA is read only after the user has finished with the dialog.
            vFrmseekarcode.ShowDialog(Me)
            ' A form shown with ShowDialog is hidden rather than disposed when it closes, so it is
            ' disposed here explicitly once it has been used.
            vFrmseekarcode.Dispose()
        End If
        ' Same pattern as above for the report types whose codes come from Frm_seekpersoncode.
        If RadioButton009.Checked Or RadioButton011.Checked Or RadioButton017.Checked Then
            Dim vFrmseekpersoncode As New Frm_seekpersoncode
            vFrmseekpersoncode.Location = New System.Drawing.Point(129, 101)
            vFrmseekpersoncode.ShowDialog(Me)
            vFrmseekpersoncode.Dispose()
        End If
        ' In VB, Trim of Nothing returns an empty string, so an unset value counts as blank
        ' instead of throwing. A blank value leaves whatever is already in the box untouched.
        If Trim(myFormParameterStrA).Length > 0 Then
            ' The untrimmed value is stored, so any leading or trailing spaces it carries reach
            ' the text box.
            TxtMultibegin.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Upper-bound twin of BtnSeekBegin_Click: it chooses the dialog by the same report-type lists
    ''' and writes the result to TxtMultiend.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton003.Checked Or RadioButton007.Checked Or RadioButton013.Checked Or RadioButton015.Checked Then
            Dim vFrmseekarcode As New Frm_seekarcode
            vFrmseekarcode.Location = New System.Drawing.Point(129, 101)
            vFrmseekarcode.ShowDialog(Me)
            vFrmseekarcode.Dispose()
        End If
        If RadioButton009.Checked Or RadioButton011.Checked Or RadioButton017.Checked Then
            Dim vFrmseekpersoncode As New Frm_seekpersoncode
            vFrmseekpersoncode.Location = New System.Drawing.Point(129, 101)
            vFrmseekpersoncode.ShowDialog(Me)
            vFrmseekpersoncode.Dispose()
        End If
        ' A blank value keeps the current contents of TxtMultiend.
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtMultiend.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Seek handler for the second pair of range boxes. Only report type RadioButton104 opens a
    ''' lookup here, and that lookup is Frm_seekarcode.
    ''' </summary>
    Private Sub BtnSeekBegin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin2.Click
        If RadioButton104.Checked Then
            Dim vFrmseekarcode As New Frm_seekarcode
            vFrmseekarcode.Location = New System.Drawing.Point(129, 101)
            vFrmseekarcode.ShowDialog(Me)
            vFrmseekarcode.Dispose()
        End If
        ' As with the first pair, whether the box is written depends only on myFormParameterStrA
        ' being non-blank.
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtMultibegin2.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Upper-bound counterpart of BtnSeekBegin2_Click, writing to TxtMultiend2.
    ''' </summary>
    Private Sub BtnSeekEnd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd2.Click
        If RadioButton104.Checked Then
            Dim vFrmseekarcode As New Frm_seekarcode
            vFrmseekarcode.Location = New System.Drawing.Point(129, 101)
            vFrmseekarcode.ShowDialog(Me)
            vFrmseekarcode.Dispose()
        End If
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtMultiend2.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' RadioButton001 layout: begin and end date boxes plus the card status combo on the row at y
    ''' 79. The handler does not test Checked, so it also runs when this button is unchecked. The
    ''' layout that stays on screen is therefore whichever CheckedChanged handler runs last. This
    ''' works because each handler sets Visible on every filter control, not only on the ones it
    ''' shows.
    ''' </summary>
    Private Sub RadioButton001_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton001.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbServicepaytype.Visible = False
        LbCardstatus.Visible = True
        ' Grid shared by all handlers: labels sit at x 469, inputs at x 584 and seek buttons at x
        ' 744. Rows for inputs are at y 27, 53, 79 and 105, with labels placed slightly lower, for
        ' example 82 against 79 and 108 against 105.
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        ' Although hidden, the code-range labels, boxes and buttons are put back on the lower two
        ' rows. These are the same positions RadioButton011 and RadioButton013 use when they show
        ' them.
        LbCodebegin.Location = New System.Drawing.Point(469, 82)
        LbCodeend.Location = New System.Drawing.Point(469, 108)
        LbNDay.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ' Emptying the range boxes on every report-type change drops codes picked for the previous
        ' type. A code from one lookup is therefore not carried into a type that uses the other
        ' lookup.
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = False
        TxtMultiend.Visible = False
        TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        TxtMultiend.Location = New System.Drawing.Point(584, 105)
        ' The pay-type label and combo only have their visibility changed here; they keep whatever
        ' location the last handler that moved them gave them.
        ComboServicepaytype.Visible = False
        ComboCardstatus.Visible = True
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
    End Sub

    ''' <summary>
    ''' RadioButton002 layout: date range with card status on the row at y 79 and service pay type
    ''' below it at y 105, so both combos and both date boxes are visible together.
    ''' </summary>
    Private Sub RadioButton002_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton002.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbServicepaytype.Visible = True
        LbServicepaytype.Location = New System.Drawing.Point(469, 108)
        LbCardstatus.Visible = True
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        LbCodebegin.Location = New System.Drawing.Point(469, 82)
        LbCodeend.Location = New System.Drawing.Point(469, 108)
        LbNDay.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = False
        TxtMultiend.Visible = False
        TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        TxtMultiend.Location = New System.Drawing.Point(584, 105)
        ComboServicepaytype.Visible = True
        ComboServicepaytype.Location = New System.Drawing.Point(584, 105)
        ComboCardstatus.Visible = True
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
    End Sub

    ''' <summary>
    ''' RadioButton003 layout: no dates. The code range takes the top two rows with seek buttons
    ''' beside it, and card status stays on the row at y 79 underneath. Because 003 is in the seek
    ''' handlers' first list, its buttons open Frm_seekarcode.
    ''' </summary>
    Private Sub RadioButton003_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton003.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbServicepaytype.Visible = False
        LbServicepaytype.Location = New System.Drawing.Point(469, 108)
        LbCardstatus.Visible = True
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = True
        LbCodeend.Visible = True
        ' Worked placement: labels at y 30 and 58, boxes at 27 and 53, buttons at 25 and 53. This
        ' leaves the y 79 row free for LbCardstatus and ComboCardstatus.
        LbCodebegin.Location = New System.Drawing.Point(469, 30)
        LbCodeend.Location = New System.Drawing.Point(469, 58)
        LbNDay.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        TxtMultibegin.Location = New System.Drawing.Point(584, 27)
        TxtMultiend.Location = New System.Drawing.Point(584, 53)
        ComboServicepaytype.Visible = False
        ComboServicepaytype.Location = New System.Drawing.Point(584, 105)
        ComboCardstatus.Visible = True
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
        BtnSeekBegin.Location = New System.Drawing.Point(744, 25)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 53)
    End Sub

    ''' <summary>
    ''' RadioButton004 layout: the same placement as RadioButton003, but both seek buttons are
    ''' hidden, so the code range can only be typed by hand. 004 is also absent from both lists in
    ''' the seek handlers.
    ''' </summary>
    Private Sub RadioButton004_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton004.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbServicepaytype.Visible = False
        LbServicepaytype.Location = New System.Drawing.Point(469, 108)
        LbCardstatus.Visible = True
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = True
        LbCodeend.Visible = True
        LbCodebegin.Location = New System.Drawing.Point(469, 30)
        LbCodeend.Location = New System.Drawing.Point(469, 58)
        LbNDay.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        TxtMultibegin.Location = New System.Drawing.Point(584, 27)
        TxtMultiend.Location = New System.Drawing.Point(584, 53)
        ComboServicepaytype.Visible = False
        ComboServicepaytype.Location = New System.Drawing.Point(584, 105)
        ComboCardstatus.Visible = True
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnSeekBegin.Location = New System.Drawing.Point(744, 25)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 53)
    End Sub

    ''' <summary>
    ''' RadioButton005 layout: date range plus tax type. LbTaxtype and ComboTaxtype are positioned
    ''' only in this handler, on the y 79 row that card status uses elsewhere, and card status is
    ''' hidden to free that row.
    ''' </summary>
    Private Sub RadioButton005_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton005.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbServicepaytype.Visible = False
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = True
        LbTaxtype.Location = New System.Drawing.Point(469, 82)
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        LbCodebegin.Location = New System.Drawing.Point(469, 82)
        LbCodeend.Location = New System.Drawing.Point(469, 108)
        LbNDay.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = False
        TxtMultiend.Visible = False
        TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        TxtMultiend.Location = New System.Drawing.Point(584, 105)
        ComboServicepaytype.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = True
        ComboTaxtype.Location = New System.Drawing.Point(584, 79)
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
    End Sub

    ''' <summary>
    ''' RadioButton006 layout: the only visible input is TxtBeginday, labelled by LbNDay instead of
    ''' LbBeginday. TxtEndday and every combo, code box and seek button are hidden.
    ''' </summary>
    Private Sub RadioButton006_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton006.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbServicepaytype.Visible = False
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        LbCodebegin.Location = New System.Drawing.Point(469, 82)
        LbCodeend.Location = New System.Drawing.Point(469, 108)
        LbNDay.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = False
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = False
        TxtMultiend.Visible = False
        TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        TxtMultiend.Location = New System.Drawing.Point(584, 105)
        ComboServicepaytype.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
    End Sub

    ''' <summary>
    ''' RadioButton007 layout: TxtBeginday with LbNDay, plus a code range moved up one row (boxes at
    ''' y 53 and 79, buttons at 53 and 77). Its seek buttons open Frm_seekarcode.
    ''' </summary>
    Private Sub RadioButton007_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton007.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbServicepaytype.Visible = False
        LbServicepaytype.Location = New System.Drawing.Point(469, 108)
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = True
        LbCodeend.Visible = True
        LbCodebegin.Location = New System.Drawing.Point(469, 58)
        LbCodeend.Location = New System.Drawing.Point(469, 82)
        LbNDay.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = False
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        ' With the range shifted up one row, the bottom row at y 105 stays empty for this report
        ' type.
        TxtMultibegin.Location = New System.Drawing.Point(584, 53)
        TxtMultiend.Location = New System.Drawing.Point(584, 79)
        ComboServicepaytype.Visible = False
        ComboServicepaytype.Location = New System.Drawing.Point(584, 105)
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
        BtnSeekBegin.Location = New System.Drawing.Point(744, 53)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 77)
    End Sub

    ''' <summary>
    ''' RadioButton008 layout: TxtBeginday with LbNDay plus service pay type. It is the only handler
    ''' that moves the pay-type combo to y 53 and its label to y 58.
    ''' </summary>
    Private Sub RadioButton008_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton008.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbServicepaytype.Visible = True
        LbServicepaytype.Location = New System.Drawing.Point(469, 58)
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        ' The hidden code-range controls are reset to the one-row-up positions used by 007 and
        ' 009, not to the lower rows used by the date-range types.
        LbCodebegin.Location = New System.Drawing.Point(469, 58)
        LbCodeend.Location = New System.Drawing.Point(469, 82)
        LbNDay.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = False
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = False
        TxtMultiend.Visible = False
        TxtMultibegin.Location = New System.Drawing.Point(584, 53)
        TxtMultiend.Location = New System.Drawing.Point(584, 79)
        ComboServicepaytype.Visible = True
        ComboServicepaytype.Location = New System.Drawing.Point(584, 53)
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnSeekBegin.Location = New System.Drawing.Point(744, 53)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 77)
    End Sub

    ''' <summary>
    ''' RadioButton009 layout: identical to RadioButton007. The only difference is in the seek
    ''' handlers, where 009 opens Frm_seekpersoncode instead of Frm_seekarcode.
    ''' </summary>
    Private Sub RadioButton009_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton009.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbServicepaytype.Visible = False
        LbServicepaytype.Location = New System.Drawing.Point(469, 108)
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = True
        LbCodeend.Visible = True
        LbCodebegin.Location = New System.Drawing.Point(469, 58)
        LbCodeend.Location = New System.Drawing.Point(469, 82)
        LbNDay.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = False
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        TxtMultibegin.Location = New System.Drawing.Point(584, 53)
        TxtMultiend.Location = New System.Drawing.Point(584, 79)
        ComboServicepaytype.Visible = False
        ComboServicepaytype.Location = New System.Drawing.Point(584, 105)
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
        BtnSeekBegin.Location = New System.Drawing.Point(744, 53)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 77)
    End Sub
    ''' <summary>
    ''' RadioButton010 layout: the plain date-range filter, with every combo, code box and seek
    ''' button hidden.
    ''' </summary>
    Private Sub RadioButton010_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton010.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbServicepaytype.Visible = False
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        LbCodebegin.Location = New System.Drawing.Point(469, 82)
        LbCodeend.Location = New System.Drawing.Point(469, 108)
        LbNDay.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = False
        TxtMultiend.Visible = False
        TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        TxtMultiend.Location = New System.Drawing.Point(584, 105)
        ComboServicepaytype.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
    End Sub

    ''' <summary>
    ''' RadioButton011 layout: date range plus a code range on the lower two rows (boxes at y 79 and
    ''' 105, buttons at 77 and 102). Its seek buttons go through Frm_seekpersoncode.
    ''' </summary>
    Private Sub RadioButton011_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton011.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbServicepaytype.Visible = False
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = True
        LbCodeend.Visible = True
        LbCodebegin.Location = New System.Drawing.Point(469, 82)
        LbCodeend.Location = New System.Drawing.Point(469, 108)
        LbNDay.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        TxtMultiend.Location = New System.Drawing.Point(584, 105)
        ComboServicepaytype.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
        BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
    End Sub

    ''' <summary>
    ''' RadioButton012 layout: date range with service pay type on the row at y 79 (label at 82),
    ''' the row that card status takes in RadioButton001.
    ''' </summary>
    Private Sub RadioButton012_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton012.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbServicepaytype.Visible = True
        LbServicepaytype.Location = New System.Drawing.Point(469, 82)
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        LbCodebegin.Location = New System.Drawing.Point(469, 82)
        LbCodeend.Location = New System.Drawing.Point(469, 108)
        LbNDay.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = False
        TxtMultiend.Visible = False
        TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        TxtMultiend.Location = New System.Drawing.Point(584, 105)
        ComboServicepaytype.Visible = True
        ComboServicepaytype.Location = New System.Drawing.Point(584, 79)
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
    End Sub

    ''' <summary>
    ''' RadioButton013 layout: identical to RadioButton011, but 013 is in the seek handlers' first
    ''' list, so its buttons open Frm_seekarcode.
    ''' </summary>
    Private Sub RadioButton013_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton013.CheckedChanged
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbServicepaytype.Visible = False
        LbCardstatus.Visible = False
        LbCardstatus.Location = New System.Drawing.Point(469, 82)
        LbTaxtype.Visible = False
        LbCodebegin.Visible = True
        LbCodeend.Visible = True
        LbCodebegin.Location = New System.Drawing.Point(469, 82)
        LbCodeend.Location = New System.Drawing.Point(469, 108)
        LbNDay.Visible = False
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        ' The range boxes are emptied here too, so switching between 011 and 013 does not keep
        ' codes that were picked with the other lookup.
        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        TxtMultiend.Location = New System.Drawing.Point(584, 105)
        ComboServicepaytype.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus.Location = New System.Drawing.Point(584, 79)
        ComboTaxtype.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
        BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
    End Sub

End Class
