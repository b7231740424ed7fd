' Rearranges the form's search area whenever a report-type radio button changes. It does this by
' toggling Visible and setting Location on three sets of controls: the unsuffixed ones driven by
' RadioButton014 to 017, the ones ending in 2 driven by RadioButton101 to 105, and TxtCode,
' ComboCardstatus3 and BtnSeekcode driven by RadioButton201 to 207. Within a set, several controls
' share one screen slot, and visibility decides which of them occupies it. CheckedChanged is
' raised both when a button gains the check and when it loses it, and no handler tests Checked, so
' each handler writes the complete state of its set rather than adjusting the previous one.
' BtnSeekcode_Click opens a modal lookup dialog for the code field, then copies
' myFormParameterStrA into TxtCode.
Partial Public Class Frm_repservicecard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows only the begin and end day inputs. Every other control in the unsuffixed set is hidden
    ''' but still moved to its slot, so a later handler that shows it finds it in the standard
    ''' position.
    ''' </summary>
    Private Sub RadioButton014_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton014.CheckedChanged
        Me.LbBeginday.Visible = True
        Me.LbEndday.Visible = True

        Me.LbServicepaytype.Visible = False
        Me.LbCardstatus.Visible = False
        ' LbCardstatus, LbCodebegin and LbServicepaytype share the slot at (469, 82), and
        ' ComboCardstatus, TxtMultibegin and ComboServicepaytype share (584, 79). Each handler
        ' keeps at most one of each group visible so they don't draw over each other.
        Me.LbCardstatus.Location = New Point(469, 82)

        Me.LbTaxtype.Visible = False


        Me.LbCodebegin.Visible = False
        Me.LbCodeend.Visible = False
        ' Labels sit at y 82 and 108 and text boxes at y 79 and 105, so rows are 26 px apart and
        ' each label is 3 px below the top of its box. Seek buttons use y 77 and 102 at x 744, to
        ' the right of the boxes at x 584.
        Me.LbCodebegin.Location = New Point(469, 82)
        Me.LbCodeend.Location = New Point(469, 108)

        Me.LbNDay.Visible = False


        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        ' Clearing the range boxes on every switch stops a code range typed for one report type
        ' from carrying into another, including a type that hides the boxes.
        Me.TxtMultibegin.Text = ""
        Me.TxtMultiend.Text = ""
        Me.TxtMultibegin.Visible = False
        Me.TxtMultiend.Visible = False
        Me.TxtMultibegin.Location = New Point(584, 79)
        Me.TxtMultiend.Location = New Point(584, 105)

        Me.ComboServicepaytype.Visible = False
        Me.ComboCardstatus.Visible = False
        Me.ComboCardstatus.Location = New Point(584, 79)

        Me.ComboTaxtype.Visible = False

        Me.BtnSeekBegin.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.BtnSeekBegin.Location = New Point(744, 77)
        Me.BtnSeekEnd.Location = New Point(744, 102)
    End Sub

    ''' <summary>
    ''' Day range plus a code range: LbCodebegin, LbCodeend, both TxtMulti boxes and both seek
    ''' buttons become visible in the shared slots and the row beneath them.
    ''' </summary>
    Private Sub RadioButton015_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton015.CheckedChanged
        Me.LbBeginday.Visible = True
        Me.LbEndday.Visible = True

        Me.LbServicepaytype.Visible = False
        Me.LbCardstatus.Visible = False
        Me.LbCardstatus.Location = New Point(469, 82)

        Me.LbTaxtype.Visible = False

        Me.LbCodebegin.Visible = True
        Me.LbCodeend.Visible = True
        Me.LbCodebegin.Location = New Point(469, 82)
        Me.LbCodeend.Location = New Point(469, 108)

        Me.LbNDay.Visible = False


        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtMultibegin.Text = ""
        Me.TxtMultiend.Text = ""
        Me.TxtMultibegin.Visible = True
        Me.TxtMultiend.Visible = True
        Me.TxtMultibegin.Location = New Point(584, 79)
        Me.TxtMultiend.Location = New Point(584, 105)

        Me.ComboServicepaytype.Visible = False
        Me.ComboCardstatus.Visible = False
        Me.ComboCardstatus.Location = New Point(584, 79)
        Me.ComboTaxtype.Visible = False

        Me.BtnSeekBegin.Visible = True
        Me.BtnSeekEnd.Visible = True
        Me.BtnSeekBegin.Location = New Point(744, 77)
        Me.BtnSeekEnd.Location = New Point(744, 102)
    End Sub

    ''' <summary>
    ''' Day range plus the service pay type pair, placed in the shared slots at (469, 82) and (584,
    ''' 79); the code range and its seek buttons stay hidden.
    ''' </summary>
    Private Sub RadioButton016_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton016.CheckedChanged
        Me.LbBeginday.Visible = True
        Me.LbEndday.Visible = True

        Me.LbServicepaytype.Visible = True
        Me.LbServicepaytype.Location = New Point(469, 82)
        Me.LbCardstatus.Visible = False
        Me.LbCardstatus.Location = New Point(469, 82)

        Me.LbTaxtype.Visible = False

        Me.LbCodebegin.Visible = False
        Me.LbCodeend.Visible = False
        Me.LbCodebegin.Location = New Point(469, 82)
        Me.LbCodeend.Location = New Point(469, 108)

        Me.LbNDay.Visible = False


        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtMultibegin.Text = ""
        Me.TxtMultiend.Text = ""
        Me.TxtMultibegin.Visible = False
        Me.TxtMultiend.Visible = False
        Me.TxtMultibegin.Location = New Point(584, 79)
        Me.TxtMultiend.Location = New Point(584, 105)

        Me.ComboServicepaytype.Visible = True
        Me.ComboServicepaytype.Location = New Point(584, 79)
        Me.ComboCardstatus.Visible = False
        Me.ComboCardstatus.Location = New Point(584, 79)

        Me.ComboTaxtype.Visible = False

        Me.BtnSeekBegin.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.BtnSeekBegin.Location = New Point(744, 77)
        Me.BtnSeekEnd.Location = New Point(744, 102)
    End Sub

    ''' <summary>
    ''' Writes exactly the same state as RadioButton015_CheckedChanged, so a layout change for one
    ''' of these report types has to be copied to the other to keep them matching.
    ''' </summary>
    Private Sub RadioButton017_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton017.CheckedChanged
        Me.LbBeginday.Visible = True
        Me.LbEndday.Visible = True

        Me.LbServicepaytype.Visible = False
        Me.LbCardstatus.Visible = False
        Me.LbCardstatus.Location = New Point(469, 82)

        Me.LbTaxtype.Visible = False

        Me.LbCodebegin.Visible = True
        Me.LbCodeend.Visible = True
        Me.LbCodebegin.Location = New Point(469, 82)
        Me.LbCodeend.Location = New Point(469, 108)

        Me.LbNDay.Visible = False

        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtMultibegin.Text = ""
        Me.TxtMultiend.Text = ""
        Me.TxtMultibegin.Visible = True
        Me.TxtMultiend.Visible = True
        Me.TxtMultibegin.Location = New Point(584, 79)
        Me.TxtMultiend.Location = New Point(584, 105)

        Me.ComboServicepaytype.Visible = False
        Me.ComboCardstatus.Visible = False
        Me.ComboCardstatus.Location = New Point(584, 79)
        Me.ComboTaxtype.Visible = False

        Me.BtnSeekBegin.Visible = True
        Me.BtnSeekEnd.Visible = True
        Me.BtnSeekBegin.Location = New Point(744, 77)
        Me.BtnSeekEnd.Location = New Point(744, 102)
    End Sub

    ''' <summary>
    ''' In the set ending in 2, every handler from 101 to 105 shows LbCardstatus2 and
    ''' ComboCardstatus2 at y 82/79. The code rows therefore normally sit below them, at 109/135 for
    ''' labels, 106/132 for boxes and 104/129 for buttons. This case adds only the day range.
    ''' </summary>
    Private Sub RadioButton101_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton101.CheckedChanged
        Me.LbBeginday2.Visible = True
        Me.LbEndday2.Visible = True

        Me.LbServicepaytype2.Visible = False

        Me.LbCardstatus2.Visible = True
        Me.LbCardstatus2.Location = New Point(469, 82)

        Me.LbCodebegin2.Visible = False
        Me.LbCodeend2.Visible = False
        ' Hidden code-range controls still get a Location, so the last handler to run leaves them
        ' in the row it expects.
        Me.LbCodebegin2.Location = New Point(469, 109)
        Me.LbCodeend2.Location = New Point(469, 135)

        Me.LbTaxtype2.Visible = False

        Me.TxtBeginday2.Visible = True
        Me.TxtEndday2.Visible = True

        Me.TxtMultibegin2.Text = ""
        Me.TxtMultiend2.Text = ""
        Me.TxtMultibegin2.Visible = False
        Me.TxtMultiend2.Visible = False
        Me.TxtMultibegin2.Location = New Point(584, 106)
        Me.TxtMultiend2.Location = New Point(584, 132)

        Me.ComboServicepaytype2.Visible = False
        Me.ComboCardstatus2.Visible = True
        Me.ComboCardstatus2.Location = New Point(584, 79)

        Me.ComboTaxtype2.Visible = False

        Me.BtnSeekBegin2.Visible = False
        Me.BtnSeekEnd2.Visible = False
        Me.BtnSeekBegin2.Location = New Point(744, 104)
        Me.BtnSeekEnd2.Location = New Point(744, 129)
    End Sub

    ''' <summary>
    ''' Like the card-status-only case, plus LbServicepaytype2 and ComboServicepaytype2. Their
    ''' Location is not assigned, so they stay where they already are.
    ''' </summary>
    Private Sub RadioButton102_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton102.CheckedChanged
        Me.LbBeginday2.Visible = True
        Me.LbEndday2.Visible = True

        Me.LbServicepaytype2.Visible = True
        Me.LbCardstatus2.Visible = True
        Me.LbCardstatus2.Location = New Point(469, 82)

        Me.LbCodebegin2.Visible = False
        Me.LbCodeend2.Visible = False
        Me.LbCodebegin2.Location = New Point(469, 109)
        Me.LbCodeend2.Location = New Point(469, 135)

        Me.LbTaxtype2.Visible = False

        Me.TxtBeginday2.Visible = True
        Me.TxtEndday2.Visible = True

        Me.TxtMultibegin2.Text = ""
        Me.TxtMultiend2.Text = ""
        Me.TxtMultibegin2.Visible = False
        Me.TxtMultiend2.Visible = False
        Me.TxtMultibegin2.Location = New Point(584, 106)
        Me.TxtMultiend2.Location = New Point(584, 132)

        Me.ComboServicepaytype2.Visible = True
        Me.ComboCardstatus2.Visible = True
        Me.ComboCardstatus2.Location = New Point(584, 79)

        Me.ComboTaxtype2.Visible = False

        Me.BtnSeekBegin2.Visible = False
        Me.BtnSeekEnd2.Visible = False
        Me.BtnSeekBegin2.Location = New Point(744, 104)
        Me.BtnSeekEnd2.Location = New Point(744, 129)
    End Sub

    ''' <summary>
    ''' The only case that hides the day range and moves the code rows up, to y 32/58 for labels,
    ''' 27/53 for boxes and 27/52 for buttons; card status stays at y 82 below them. The seek
    ''' buttons are moved but stay hidden, so codes can only be typed.
    ''' </summary>
    Private Sub RadioButton103_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton103.CheckedChanged
        Me.LbBeginday2.Visible = False
        Me.LbEndday2.Visible = False

        Me.LbServicepaytype2.Visible = False

        Me.LbCardstatus2.Visible = True
        Me.LbCardstatus2.Location = New Point(469, 82)

        Me.LbCodebegin2.Visible = True
        Me.LbCodeend2.Visible = True
        Me.LbCodebegin2.Location = New Point(469, 32)
        Me.LbCodeend2.Location = New Point(469, 58)

        Me.LbTaxtype2.Visible = False

        Me.TxtBeginday2.Visible = False
        Me.TxtEndday2.Visible = False

        Me.TxtMultibegin2.Text = ""
        Me.TxtMultiend2.Text = ""
        Me.TxtMultibegin2.Visible = True
        Me.TxtMultiend2.Visible = True
        Me.TxtMultibegin2.Location = New Point(584, 27)
        Me.TxtMultiend2.Location = New Point(584, 53)

        Me.ComboServicepaytype2.Visible = False
        Me.ComboCardstatus2.Visible = True
        Me.ComboCardstatus2.Location = New Point(584, 79)

        Me.ComboTaxtype2.Visible = False

        Me.BtnSeekBegin2.Visible = False
        Me.BtnSeekEnd2.Visible = False
        Me.BtnSeekBegin2.Location = New Point(744, 27)
        Me.BtnSeekEnd2.Location = New Point(744, 52)
    End Sub

    ''' <summary>
    ''' Day range, card status and the code range with seek buttons. It puts the code rows back at
    ''' 109/135, 106/132 and 104/129 in case RadioButton103 had moved them up.
    ''' </summary>
    Private Sub RadioButton104_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton104.CheckedChanged
        Me.LbBeginday2.Visible = True
        Me.LbEndday2.Visible = True

        Me.LbServicepaytype2.Visible = False
        Me.LbCardstatus2.Visible = True
        Me.LbCardstatus2.Location = New Point(469, 82)

        Me.LbCodebegin2.Visible = True
        Me.LbCodeend2.Visible = True
        Me.LbCodebegin2.Location = New Point(469, 109)
        Me.LbCodeend2.Location = New Point(469, 135)

        Me.LbTaxtype2.Visible = False

        Me.TxtBeginday2.Visible = True
        Me.TxtEndday2.Visible = True

        Me.TxtMultibegin2.Text = ""
        Me.TxtMultiend2.Text = ""
        Me.TxtMultibegin2.Visible = True
        Me.TxtMultiend2.Visible = True
        Me.TxtMultibegin2.Location = New Point(584, 106)
        Me.TxtMultiend2.Location = New Point(584, 132)

        Me.ComboServicepaytype2.Visible = False
        Me.ComboCardstatus2.Visible = True
        Me.ComboCardstatus2.Location = New Point(584, 79)

        Me.ComboTaxtype2.Visible = False

        Me.BtnSeekBegin2.Visible = True
        Me.BtnSeekEnd2.Visible = True
        Me.BtnSeekBegin2.Location = New Point(744, 104)
        Me.BtnSeekEnd2.Location = New Point(744, 129)
    End Sub

    ''' <summary>
    ''' Day range and card status plus LbTaxtype2 and ComboTaxtype2, whose positions are left
    ''' unchanged; the code range is cleared and hidden.
    ''' </summary>
    Private Sub RadioButton105_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton105.CheckedChanged
        Me.LbBeginday2.Visible = True
        Me.LbEndday2.Visible = True

        Me.LbServicepaytype2.Visible = False

        Me.LbCardstatus2.Visible = True
        Me.LbCardstatus2.Location = New Point(469, 82)

        Me.LbCodebegin2.Visible = False
        Me.LbCodeend2.Visible = False
        Me.LbCodebegin2.Location = New Point(469, 109)
        Me.LbCodeend2.Location = New Point(469, 135)

        Me.LbTaxtype2.Visible = True

        Me.TxtBeginday2.Visible = True
        Me.TxtEndday2.Visible = True

        Me.TxtMultibegin2.Text = ""
        Me.TxtMultiend2.Text = ""
        Me.TxtMultibegin2.Visible = False
        Me.TxtMultiend2.Visible = False
        Me.TxtMultibegin2.Location = New Point(584, 106)
        Me.TxtMultiend2.Location = New Point(584, 132)

        Me.ComboServicepaytype2.Visible = False
        Me.ComboCardstatus2.Visible = True
        Me.ComboCardstatus2.Location = New Point(584, 79)

        Me.ComboTaxtype2.Visible = True

        Me.BtnSeekBegin2.Visible = False
        Me.BtnSeekEnd2.Visible = False
        Me.BtnSeekBegin2.Location = New Point(744, 104)
        Me.BtnSeekEnd2.Location = New Point(744, 129)
    End Sub

    ''' <summary>
    ''' Keeps LbCardstatus3 and ComboCardstatus3 shown while hiding TxtCode and BtnSeekcode.
    ''' Emptying TxtCode drops any code entered under another choice.
    ''' </summary>
    Private Sub RadioButton201_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton201.CheckedChanged
        Me.LbArcode.Visible = False
        Me.LbPersoncode.Visible = False

        Me.LbCardstatus3.Visible = True

        Me.TxtCode.Visible = False
        Me.TxtCode.Text = ""
        Me.ComboCardstatus3.Visible = True
        ' Setting SelectedIndex to 0 needs ComboCardstatus3 to hold at least one item, since
        ' ComboBox throws ArgumentOutOfRangeException for an index past the end.
        Me.ComboCardstatus3.SelectedIndex = 0

        Me.BtnSeekcode.Visible = False
    End Sub


    ''' <summary>
    ''' Same state as RadioButton201_CheckedChanged.
    ''' </summary>
    Private Sub RadioButton202_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton202.CheckedChanged
        Me.LbArcode.Visible = False
        Me.LbPersoncode.Visible = False

        Me.LbCardstatus3.Visible = True

        Me.TxtCode.Visible = False
        Me.TxtCode.Text = ""
        Me.ComboCardstatus3.Visible = True
        Me.ComboCardstatus3.SelectedIndex = 0

        Me.BtnSeekcode.Visible = False
    End Sub

    ''' <summary>
    ''' Shows TxtCode, captioned by LbArcode, and BtnSeekcode; while this button is checked,
    ''' BtnSeekcode_Click opens Frm_seekarcode.
    ''' </summary>
    Private Sub RadioButton203_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton203.CheckedChanged
        Me.LbArcode.Visible = True
        Me.LbPersoncode.Visible = False

        Me.LbCardstatus3.Visible = True

        Me.TxtCode.Visible = True
        Me.TxtCode.Text = ""
        Me.ComboCardstatus3.Visible = True
        Me.ComboCardstatus3.SelectedIndex = 0

        Me.BtnSeekcode.Visible = True
    End Sub

    ''' <summary>
    ''' Same state as RadioButton201_CheckedChanged.
    ''' </summary>
    Private Sub RadioButton204_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton204.CheckedChanged
        Me.LbArcode.Visible = False
        Me.LbPersoncode.Visible = False

        Me.LbCardstatus3.Visible = True

        Me.TxtCode.Visible = False
        Me.TxtCode.Text = ""
        Me.ComboCardstatus3.Visible = True
        Me.ComboCardstatus3.SelectedIndex = 0

        Me.BtnSeekcode.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors RadioButton203 with LbPersoncode as the caption; for this choice BtnSeekcode_Click
    ''' opens Frm_seekpersoncode.
    ''' </summary>
    Private Sub RadioButton205_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton205.CheckedChanged
        Me.LbArcode.Visible = False
        Me.LbPersoncode.Visible = True

        Me.LbCardstatus3.Visible = True

        Me.TxtCode.Visible = True
        Me.TxtCode.Text = ""
        Me.ComboCardstatus3.Visible = True
        Me.ComboCardstatus3.SelectedIndex = 0

        Me.BtnSeekcode.Visible = True
    End Sub

    ''' <summary>
    ''' Hides the whole code and card status area. The combo is still reset to index 0 while hidden,
    ''' so the first item shows when another choice makes it visible again.
    ''' </summary>
    Private Sub RadioButton206_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton206.CheckedChanged
        Me.LbArcode.Visible = False
        Me.LbPersoncode.Visible = False

        Me.LbCardstatus3.Visible = False

        Me.TxtCode.Visible = False
        Me.TxtCode.Text = ""
        Me.ComboCardstatus3.Visible = False
        Me.ComboCardstatus3.SelectedIndex = 0

        Me.BtnSeekcode.Visible = False
    End Sub

    ''' <summary>
    ''' Same state as RadioButton206_CheckedChanged.
    ''' </summary>
    Private Sub RadioButton207_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton207.CheckedChanged
        Me.LbArcode.Visible = False
        Me.LbPersoncode.Visible = False

        Me.LbCardstatus3.Visible = False

        Me.TxtCode.Visible = False
        Me.TxtCode.Text = ""
        Me.ComboCardstatus3.Visible = False
        Me.ComboCardstatus3.SelectedIndex = 0

        Me.BtnSeekcode.Visible = False
    End Sub

    ''' <summary>
    ''' Only the 203 and 205 handlers make BtnSeekcode visible, so one of these two independent If
    ''' blocks is expected to run.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click

        If Me.RadioButton203.Checked = True Then
            ' ShowDialog(Me) blocks this handler until the dialog closes, with this form as its
            ' owner.
            Dim frm As New Frm_seekarcode()
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            ' A form shown with ShowDialog is only hidden when it closes, not disposed, so Dispose
            ' releases it here.
            frm.Dispose()
        End If

        If Me.RadioButton205.Checked = True Then
            Dim frm As New Frm_seekpersoncode()
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
        End If


        ' myFormParameterStrA is read after the dialog returns. VB's Trim turns Nothing into an
        ' empty string, so a Nothing or whitespace-only value leaves TxtCode unchanged, while any
        ' other value is copied untrimmed.
        If Trim(myFormParameterStrA).Length > 0 Then
            Me.TxtCode.Text = myFormParameterStrA
        End If


    End Sub

End Class
