' Opens the program's master-data, data-entry and report windows as MDI children of the main form,
' with one click handler per menu item or toolbar button. Every handler runs the same three gates
' in order. It stops with the mConnectMsg warning when the first character of DataStatus.Text is
' "N". It then asks OpenPermission about the form's name and goes on only on the exact string "Y".
' Last, it asks CheckForm about the same name and builds a new instance only when that returns
' False, setting Me as MdiParent before Show so the window opens inside this form.
Imports DevExpress.XtraEditors
Imports DevComponents.DotNetBar
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    '----------------------Master----------------------------
    Private Sub mnuChannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChannel.Click
        ' The local lives only for this click, so Frm_main holds no reference to the child once
        ' Show returns; on the Exit Sub path it is never assigned.
        Dim objChannel As Frm_channel
        ' Mid(..., 1, 1) takes just the first character, so a status like "N" followed by any text
        ' counts as disconnected. An empty DataStatus.Text yields "" and lets the click go on to
        ' the permission check.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            ' The warning has only an OK button. The Exit Sub after it means OpenPermission and
            ' CheckForm are never consulted while the status starts with "N".
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The literal must match both the class built below and the string given to CheckForm. Any
        ' result other than exactly "Y", including an empty one, skips the form with no message to
        ' the user.
        If OpenPermission("Frm_channel") = "Y" Then
            ' CheckForm gets the same name. Only a False result leads to a new instance, so a True
            ' result ends the click without showing or activating anything.
            If Not CheckForm("Frm_channel") Then
                ' Construction waits until both checks pass, so whatever the form's constructor
                ' does never runs for a user without permission or while disconnected.
                objChannel = New Frm_channel
                ' MdiParent must be set before Show so the form opens as a child inside Frm_main.
                ' WinForms throws ArgumentException here if Me is not an MDI container.
                objChannel.MdiParent = Me
                ' Show rather than ShowDialog, since an MDI child cannot be shown modally. The
                ' handler returns at once and the child stays open on its own.
                objChannel.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gate order as the handler above: connection status, then permission, then CheckForm.
    ''' Only the first gate tells the user why it stopped.
    ''' </summary>
    Private Sub mnuBrandcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBrandcode.Click
        Dim objBrandcode As Frm_brandcode
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Permission is looked up by the string "Frm_brandcode". Renaming the class means changing
        ' this literal and the CheckForm literal together, or the checks will no longer refer to
        ' the form that opens.
        If OpenPermission("Frm_brandcode") = "Y" Then
            If Not CheckForm("Frm_brandcode") Then
                objBrandcode = New Frm_brandcode
                objBrandcode.MdiParent = Me
                objBrandcode.Show()
            End If
        End If
    End Sub

    Private Sub mnuStgroupcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStgroupcode.Click
        Dim objStgroupcode As Frm_stgroupcode
        ' Traced example: a DataStatus.Text starting "N" ends here with the warning. Otherwise, if
        ' OpenPermission("Frm_stgroupcode") returns "N" or "", nothing opens and nothing is shown.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_stgroupcode") = "Y" Then
            If Not CheckForm("Frm_stgroupcode") Then
                objStgroupcode = New Frm_stgroupcode
                objStgroupcode.MdiParent = Me
                objStgroupcode.Show()
            End If
        End If
    End Sub

    Private Sub mnuLocationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLocationcode.Click
        ' The declared type Frm_locationcode alone decides which class is created. The string
        ' literals below only drive the permission and CheckForm checks and do not choose the
        ' class.
        Dim objLocationcode As Frm_locationcode
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_locationcode") = "Y" Then
            If Not CheckForm("Frm_locationcode") Then
                objLocationcode = New Frm_locationcode
                objLocationcode.MdiParent = Me
                objLocationcode.Show()
            End If
        End If
    End Sub

    Private Sub mnuStcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStcode.Click
        Dim objStcode As Frm_stcode
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The permission string is compared with "=" against "Y". A Nothing result compares like
        ' an empty string in VB and so counts as a denial rather than an error.
        If OpenPermission("Frm_stcode") = "Y" Then
            If Not CheckForm("Frm_stcode") Then
                objStcode = New Frm_stcode
                objStcode.MdiParent = Me
                objStcode.Show()
            End If
        End If
    End Sub

    Private Sub mnuCarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCarcode.Click
        Dim objCarcode As Frm_carcode
        ' This connection test reads the status label's text at click time, so the gate follows
        ' whatever the label shows at that moment and is not cached per handler.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_carcode") = "Y" Then
            If Not CheckForm("Frm_carcode") Then
                objCarcode = New Frm_carcode
                objCarcode.MdiParent = Me
                objCarcode.Show()
            End If
        End If
    End Sub

    Private Sub mnuErrorcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuErrorcode.Click
        Dim objErrorcode As Frm_errorcode
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Three names must agree for this window: the type Frm_errorcode, and the two literals
        ' passed to OpenPermission and CheckForm.
        If OpenPermission("Frm_errorcode") = "Y" Then
            If Not CheckForm("Frm_errorcode") Then
                objErrorcode = New Frm_errorcode
                objErrorcode.MdiParent = Me
                objErrorcode.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepairposition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepairposition.Click
        ' The local's spelling plays no part. Only the type Frm_repairposition and the literal
        ' used in both checks decide which form is gated and shown.
        Dim objRecairposition As Frm_repairposition
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_repairposition") = "Y" Then
            If Not CheckForm("Frm_repairposition") Then
                objRecairposition = New Frm_repairposition
                objRecairposition.MdiParent = Me
                objRecairposition.Show()
            End If
        End If
    End Sub

    Private Sub mnuSubstatuscode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubstatuscode.Click
        Dim objSubstatuscode As Frm_substatuscode
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Permission is checked on every click, not once per session, so a change in what
        ' OpenPermission returns takes effect on the next click.
        If OpenPermission("Frm_substatuscode") = "Y" Then
            If Not CheckForm("Frm_substatuscode") Then
                objSubstatuscode = New Frm_substatuscode
                objSubstatuscode.MdiParent = Me
                objSubstatuscode.Show()
            End If
        End If
    End Sub

    Private Sub mnuCancelcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancelcode.Click
        Dim objCancelcode As Frm_cancelcode
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_cancelcode") = "Y" Then
            ' A True result from CheckForm skips construction entirely, so no second instance of
            ' Frm_cancelcode is built by this handler in that case.
            If Not CheckForm("Frm_cancelcode") Then
                objCancelcode = New Frm_cancelcode
                objCancelcode.MdiParent = Me
                objCancelcode.Show()
            End If
        End If
    End Sub



    '----------------------Data Entry----------------------------


    Private Sub ToolsBtnPersoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnPersoncode.Click
        ' Toolbar buttons go through the same gates as the menu items above. The click source does
        ' not change the permission name, which is the form's class name in each handler here.
        Dim objPersoncode As Frm_personcode
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_personcode") = "Y" Then
            If Not CheckForm("Frm_personcode") Then
                objPersoncode = New Frm_personcode
                objPersoncode.MdiParent = Me
                objPersoncode.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnJob.Click
        Dim objJob As Frm_job
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Job entry is gated by the literal "Frm_job". It differs from "Frm_jobbill" and
        ' "Frm_canceljob" below, so each of those has its own permission and CheckForm entry.
        If OpenPermission("Frm_job") = "Y" Then
            If Not CheckForm("Frm_job") Then
                objJob = New Frm_job
                objJob.MdiParent = Me
                objJob.Show()
            End If
        End If
    End Sub
    Private Sub ToolsBtnSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnSale.Click
        Dim objSale As Frm_sale
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' "Frm_sale" is a separate permission key from "Frm_repsale" and "Frm_presale" further
        ' down. Allowing one does not allow the others.
        If OpenPermission("Frm_sale") = "Y" Then
            If Not CheckForm("Frm_sale") Then
                objSale = New Frm_sale
                objSale.MdiParent = Me
                objSale.Show()
            End If
        End If
    End Sub
    Private Sub ToolsBtnCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCompany.Click
        Dim objCompany As Frm_company
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_company") = "Y" Then
            If Not CheckForm("Frm_company") Then
                ' The form is only created after the connection test, so a disconnected status
                ' never builds Frm_company.
                objCompany = New Frm_company
                objCompany.MdiParent = Me
                objCompany.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnDocno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnDocno.Click
        Dim objDocno As Frm_docno
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' A denied permission gives no feedback at all. Only the disconnected case shows a message
        ' box, so silent clicks point to OpenPermission or CheckForm.
        If OpenPermission("Frm_docno") = "Y" Then
            If Not CheckForm("Frm_docno") Then
                objDocno = New Frm_docno
                objDocno.MdiParent = Me
                objDocno.Show()
            End If
        End If
    End Sub
    Private Sub ToolsBtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnOpen.Click
        Dim objOpen As Frm_open
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_open") = "Y" Then
            If Not CheckForm("Frm_open") Then
                ' The new child takes Me as its parent just before Show, so it is laid out inside
                ' Frm_main's client area.
                objOpen = New Frm_open
                objOpen.MdiParent = Me
                objOpen.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnPo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnPo.Click
        Dim objPo As Frm_po
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Gated by the literal "Frm_po", which is distinct from "Frm_reppo" in the report
        ' handlers, so each has its own permission answer.
        If OpenPermission("Frm_po") = "Y" Then
            If Not CheckForm("Frm_po") Then
                objPo = New Frm_po
                objPo.MdiParent = Me
                objPo.Show()
            End If
        End If
    End Sub
    Private Sub ToolsBtnRecv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRecv.Click
        Dim objRecv As Frm_recv
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Same sequence as every other handler here: warn and exit on "N", then act only on "Y"
        ' from OpenPermission and False from CheckForm.
        If OpenPermission("Frm_recv") = "Y" Then
            If Not CheckForm("Frm_recv") Then
                objRecv = New Frm_recv
                objRecv.MdiParent = Me
                objRecv.Show()
            End If
        End If
    End Sub

    '----------------------Data Entry----------------------------


    Private Sub mnuEA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEA.Click
        ' Menu handlers from here on keep the same connection, permission and CheckForm order as
        ' the toolbar handlers. Only the type and the two literals change.
        Dim objEA As Frm_EA
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_EA") = "Y" Then
            If Not CheckForm("Frm_EA") Then
                objEA = New Frm_EA
                objEA.MdiParent = Me
                objEA.Show()
            End If
        End If
    End Sub

    Private Sub mnuPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPD.Click
        Dim objPD As Frm_PD
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The literal "Frm_PD" keeps the exact case of the class name. The handler adds no other
        ' condition beyond the three shared gates.
        If OpenPermission("Frm_PD") = "Y" Then
            If Not CheckForm("Frm_PD") Then
                objPD = New Frm_PD
                objPD.MdiParent = Me
                objPD.Show()
            End If
        End If
    End Sub

    Private Sub mnuRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRC.Click
        Dim objRC As Frm_RC
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' As with the other handlers, the Exit Sub above means this permission lookup only happens
        ' when the status does not start with "N".
        If OpenPermission("Frm_RC") = "Y" Then
            If Not CheckForm("Frm_RC") Then
                objRC = New Frm_RC
                objRC.MdiParent = Me
                objRC.Show()
            End If
        End If
    End Sub

    Private Sub mnuCalling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalling.Click
        Dim objCalling As Frm_calling
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Permission key "Frm_calling". An answer such as "y" in lower case is not equal to "Y"
        ' under a binary comparison and would keep the window closed.
        If OpenPermission("Frm_calling") = "Y" Then
            If Not CheckForm("Frm_calling") Then
                objCalling = New Frm_calling
                objCalling.MdiParent = Me
                objCalling.Show()
            End If
        End If
    End Sub
    Private Sub ToolsBtnRepSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepSale.Click
        ' objSale is local to this handler, so reusing the same name with different form types in
        ' the next handlers causes no conflict.
        Dim objSale As Frm_repsale
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_repsale") = "Y" Then
            If Not CheckForm("Frm_repsale") Then
                objSale = New Frm_repsale
                objSale.MdiParent = Me
                objSale.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepanalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepanalysis.Click
        Dim objSale As Frm_repanalysis
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Report windows use the same gate as entry windows. No separate read-only permission is
        ' checked here, only the "Y" answer for "Frm_repanalysis".
        If OpenPermission("Frm_repanalysis") = "Y" Then
            If Not CheckForm("Frm_repanalysis") Then
                objSale = New Frm_repanalysis
                objSale.MdiParent = Me
                objSale.Show()
            End If
        End If
    End Sub
    Private Sub ToolsBtnPresale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnPresale.Click
        Dim objSale As Frm_presale
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_presale") = "Y" Then
            If Not CheckForm("Frm_presale") Then
                ' The instance is created, parented and shown in that order. Showing before
                ' parenting would open it as a top-level window instead of inside Frm_main.
                objSale = New Frm_presale
                objSale.MdiParent = Me
                objSale.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnJobbill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnJobbill.Click
        Dim objJob As Frm_jobbill
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' "Frm_jobbill" has its own permission and CheckForm entry, separate from the report
        ' "Frm_repjobbill" at the end of this class.
        If OpenPermission("Frm_jobbill") = "Y" Then
            If Not CheckForm("Frm_jobbill") Then
                objJob = New Frm_jobbill
                objJob.MdiParent = Me
                objJob.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnCanceljob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCanceljob.Click
        Dim objJob As Frm_canceljob
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The nested Ifs mean CheckForm is only called after permission is granted, so a denied
        ' user never reaches the CheckForm lookup for "Frm_canceljob".
        If OpenPermission("Frm_canceljob") = "Y" Then
            If Not CheckForm("Frm_canceljob") Then
                objJob = New Frm_canceljob
                objJob.MdiParent = Me
                objJob.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnAdjust.Click
        Dim objAdjust As Frm_adjust
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Permission key "Frm_adjust". Its report counterpart "Frm_repadjust" below is checked
        ' separately, so access to one does not imply access to the other.
        If OpenPermission("Frm_adjust") = "Y" Then
            If Not CheckForm("Frm_adjust") Then
                objAdjust = New Frm_adjust
                objAdjust.MdiParent = Me
                objAdjust.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepstock.Click
        Dim objRepstock As Frm_repstock
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Traced example: status "Y...", OpenPermission gives "Y", CheckForm gives False; then a
        ' Frm_repstock is built and shown inside Frm_main. Any other outcome at any step leaves
        ' the screen unchanged.
        If OpenPermission("Frm_repstock") = "Y" Then
            If Not CheckForm("Frm_repstock") Then
                objRepstock = New Frm_repstock
                objRepstock.MdiParent = Me
                objRepstock.Show()
            End If
        End If
    End Sub

    Private Sub mnuReppo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReppo.Click
        Dim objReppo As Frm_reppo
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Gated by "Frm_reppo". If this literal drifted from the class name, the permission and
        ' CheckForm answers would refer to a different entry than the form actually shown.
        If OpenPermission("Frm_reppo") = "Y" Then
            If Not CheckForm("Frm_reppo") Then
                objReppo = New Frm_reppo
                objReppo.MdiParent = Me
                objReppo.Show()
            End If
        End If
    End Sub

    Private Sub mnuReprecv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReprecv.Click
        Dim objReprecv As Frm_reprecv
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' No try/catch surrounds construction or Show, so an exception from Frm_reprecv's
        ' constructor or load propagates out of this click handler.
        If OpenPermission("Frm_reprecv") = "Y" Then
            If Not CheckForm("Frm_reprecv") Then
                objReprecv = New Frm_reprecv
                objReprecv.MdiParent = Me
                objReprecv.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepopen.Click
        Dim objRepopen As Frm_repopen
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' "Frm_repopen" is checked on its own, apart from the entry window "Frm_open" above.
        If OpenPermission("Frm_repopen") = "Y" Then
            If Not CheckForm("Frm_repopen") Then
                objRepopen = New Frm_repopen
                objRepopen.MdiParent = Me
                objRepopen.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepadjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepadjust.Click
        Dim objRepadjust As Frm_repadjust
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Same three gates as the rest. Only when all pass does a new Frm_repadjust get Frm_main
        ' as parent.
        If OpenPermission("Frm_repadjust") = "Y" Then
            If Not CheckForm("Frm_repadjust") Then
                objRepadjust = New Frm_repadjust
                objRepadjust.MdiParent = Me
                objRepadjust.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepjobtotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepjobtotal.Click
        Dim objRepjobtotal As Frm_repjobtotal
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The report window for job totals shares no state with the other handlers. Each click
        ' reads DataStatus afresh and calls the helpers with its own literal.
        If OpenPermission("Frm_repjobtotal") = "Y" Then
            If Not CheckForm("Frm_repjobtotal") Then
                objRepjobtotal = New Frm_repjobtotal
                objRepjobtotal.MdiParent = Me
                objRepjobtotal.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepjob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepjob.Click
        Dim objRepjob As Frm_repjob
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' "Frm_repjob" is a different key from "Frm_repjobtotal" and "Frm_repjobbill", so the
        ' three job reports are permitted independently.
        If OpenPermission("Frm_repjob") = "Y" Then
            If Not CheckForm("Frm_repjob") Then
                objRepjob = New Frm_repjob
                objRepjob.MdiParent = Me
                objRepjob.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepjobbill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepjobbill.Click
        Dim objRepjobbill As Frm_repjobbill
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The class ends with this handler. Adding a new window means copying this pattern and
        ' keeping the type and both literals equal.
        If OpenPermission("Frm_repjobbill") = "Y" Then
            If Not CheckForm("Frm_repjobbill") Then
                objRepjobbill = New Frm_repjobbill
                objRepjobbill.MdiParent = Me
                objRepjobbill.Show()
            End If
        End If
    End Sub

End Class
