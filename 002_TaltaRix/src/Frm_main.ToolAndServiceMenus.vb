' Opens child windows inside the main form from menu and toolbar buttons. All handlers but the
' last run the same three checks in order: they stop with mConnectMsg when DataStatus.Text starts
' with "N", then need OpenPermission to return "Y" for the form's name, then need CheckForm not to
' return True for that name. Only after that do they create the form, make this form its MdiParent
' and show it. The string passed to both checks is the name of the class being created, so a new
' entry needs all three changed together. The last handler opens a modal dialog with a different
' check.
Imports MySql.Data.MySqlClient
Imports TaltaRix.myModule
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region "#### MAIN ROUTINE ####"

    ''' <summary>
    ''' Opens Frm_repcanceljob; the other MDI handlers below repeat this pattern with their own form
    ''' name and class, so a change to the checks must be made in each of them.
    ''' </summary>
    Private Sub mnuRepcanceljob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepcanceljob.Click
        Dim mRepcancel As Frm_repcanceljob
        ' Mid takes only the first character, so any status text starting with "N" blocks the
        ' form. An empty status gives an empty result, which is not "N", so it goes on to the
        ' permission check.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            ' The warning has only an OK button and the handler ends after it, so the user must
            ' click the item again once the status changes.
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The connection test runs first, so no permission lookup is made while the status
            ' reads "N". Only the exact string "Y" opens the form; any other result ends the
            ' handler with no message.
            If OpenPermission("Frm_repcanceljob") = "Y" Then
                ' When CheckForm returns True nothing is created or shown; any other result lets a
                ' new instance be built.
                If CheckForm("Frm_repcanceljob") <> True Then
                    mRepcancel = New Frm_repcanceljob
                    ' MdiParent is set before Show so the window opens inside this form's client
                    ' area and not as a separate top-level window. WinForms throws if this form is
                    ' not an MDI container.
                    mRepcancel.MdiParent = Me
                    ' Show is modeless, so the handler returns at once; no field here keeps a
                    ' reference to the new window.
                    mRepcancel.Show()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' The literal "Frm_reppresale" is the only link between this item and its permission entry, so
    ''' renaming the form class means editing both literals too.
    ''' </summary>
    Private Sub mnuReppresale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReppresale.Click
        Dim mRepperesale As Frm_reppresale
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The permission key is the same string used for CheckForm, so a typo in either one
            ' breaks that check for this item alone.
            If OpenPermission("Frm_reppresale") = "Y" Then
                If CheckForm("Frm_reppresale") <> True Then
                    mRepperesale = New Frm_reppresale
                    mRepperesale.MdiParent = Me
                    mRepperesale.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuToolcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolcode.Click
        Dim mToolcode As Frm_toolcode
        ' The connection warning reuses the shared mConnectMsg text with an Exclamation icon, the
        ' same as every other MDI handler here.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_toolcode") = "Y" Then
                If CheckForm("Frm_toolcode") <> True Then
                    mToolcode = New Frm_toolcode
                    mToolcode.MdiParent = Me
                    mToolcode.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRecvtool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecvtool.Click
        Dim mRecvtool As Frm_recvtool
        ' A status text that begins with "N" always wins, even when the user holds "Y" permission
        ' for the form.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_recvtool") = "Y" Then
                If CheckForm("Frm_recvtool") <> True Then
                    mRecvtool = New Frm_recvtool
                    mRecvtool.MdiParent = Me
                    mRecvtool.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuOpentool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpentool.Click
        Dim mOpentool As Frm_opentool
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' A permission result other than "Y" leaves the menu click with no visible effect,
            ' which can look like a dead menu item while testing.
            If OpenPermission("Frm_opentool") = "Y" Then
                If CheckForm("Frm_opentool") <> True Then
                    mOpentool = New Frm_opentool
                    mOpentool.MdiParent = Me
                    mOpentool.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuReturntool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReturntool.Click
        Dim mReturntool As Frm_returntool
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_returntool") = "Y" Then
                If CheckForm("Frm_returntool") <> True Then
                    mReturntool = New Frm_returntool
                    mReturntool.MdiParent = Me
                    mReturntool.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Frm_repopentool, with the same three checks in the same order as the handler above.
    ''' </summary>
    Private Sub mnuRepopentool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepopentool.Click
        Dim mRepopentool As Frm_repopentool
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_repopentool") = "Y" Then
                If CheckForm("Frm_repopentool") <> True Then
                    mRepopentool = New Frm_repopentool
                    mRepopentool.MdiParent = Me
                    mRepopentool.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuReprecvtool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReprecvtool.Click
        Dim mReprecvtool As Frm_reprecvtool
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_reprecvtool") = "Y" Then
                If CheckForm("Frm_reprecvtool") <> True Then
                    ' A new instance is built on each allowed click; any state from an earlier
                    ' closed window is not carried over.
                    mReprecvtool = New Frm_reprecvtool
                    mReprecvtool.MdiParent = Me
                    mReprecvtool.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepreturntool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepreturntool.Click
        Dim mRepreturntool As Frm_repreturntool
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_repreturntool") = "Y" Then
                If CheckForm("Frm_repreturntool") <> True Then
                    mRepreturntool = New Frm_repreturntool
                    mRepreturntool.MdiParent = Me
                    mRepreturntool.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Frm_reptool using the same checks as the other report items.
    ''' </summary>
    Private Sub mnuReptool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReptool.Click
        Dim mReptool As Frm_reptool
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_reptool") = "Y" Then
                If CheckForm("Frm_reptool") <> True Then
                    mReptool = New Frm_reptool
                    mReptool.MdiParent = Me
                    mReptool.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toolbar buttons share the exact logic of the menu items; the Handles clause is the only
    ''' thing that ties the button to this form.
    ''' </summary>
    Private Sub ToolsBtnCame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCame.Click
        Dim mCame As Frm_came
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_came") = "Y" Then
                If CheckForm("Frm_came") <> True Then
                    mCame = New Frm_came
                    mCame.MdiParent = Me
                    mCame.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Frm_cameback; its name string differs from Frm_came only by a suffix, so keep the two
    ''' literals distinct when copying handlers.
    ''' </summary>
    Private Sub ToolsBtnCameback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCameback.Click
        Dim mCameback As Frm_cameback
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_cameback") = "Y" Then
                If CheckForm("Frm_cameback") <> True Then
                    mCameback = New Frm_cameback
                    mCameback.MdiParent = Me
                    mCameback.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepcame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepcame.Click
        Dim mRepcame As Frm_repcame
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_repcame") = "Y" Then
                If CheckForm("Frm_repcame") <> True Then
                    mRepcame = New Frm_repcame
                    mRepcame.MdiParent = Me
                    mRepcame.Show()
                End If
            End If
        End If
    End Sub

    Private Sub mnuRepcameback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepcameback.Click
        Dim mRepcameback As Frm_repcameback
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_repcameback") = "Y" Then
                If CheckForm("Frm_repcameback") <> True Then
                    mRepcameback = New Frm_repcameback
                    mRepcameback.MdiParent = Me
                    mRepcameback.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Frm_servicecard with the same checks; the report form for it is opened separately by
    ''' the next handler under its own permission name.
    ''' </summary>
    Private Sub ToolsBtnServicecard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnServicecard.Click
        Dim mServicecard As Frm_servicecard
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_servicecard") = "Y" Then
                If CheckForm("Frm_servicecard") <> True Then
                    mServicecard = New Frm_servicecard
                    mServicecard.MdiParent = Me
                    mServicecard.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepServicecard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnRepServicecard.Click
        Dim mRepservicecard As Frm_repservicecard
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_repservicecard") = "Y" Then
                If CheckForm("Frm_repservicecard") <> True Then
                    mRepservicecard = New Frm_repservicecard
                    mRepservicecard.MdiParent = Me
                    mRepservicecard.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Frm_permission screen goes through the same OpenPermission check under its own name, so
    ''' a user needs "Y" for that name to reach it.
    ''' </summary>
    Private Sub ToolsBtnPermit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnPermit.Click
        Dim mPermission As Frm_permission
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_permission") = "Y" Then
                If CheckForm("Frm_permission") <> True Then
                    mPermission = New Frm_permission
                    mPermission.MdiParent = Me
                    mPermission.Show()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens Frm_programlog with the same checks as the other handlers.
    ''' </summary>
    Private Sub ToolsBtnProgramlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnProgramlog.Click
        Dim mProgramlog As Frm_programlog
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_programlog") = "Y" Then
                If CheckForm("Frm_programlog") <> True Then
                    mProgramlog = New Frm_programlog
                    mProgramlog.MdiParent = Me
                    mProgramlog.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler name does not reveal its target; the form opened is Frm_showanalysis, and that
    ''' string is the key for both checks.
    ''' </summary>
    Private Sub BtnQ5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ5.Click
        Dim mShowAnalysis As Frm_showanalysis
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_showanalysis") = "Y" Then
                If CheckForm("Frm_showanalysis") <> True Then
                    mShowAnalysis = New Frm_showanalysis
                    mShowAnalysis.MdiParent = Me
                    mShowAnalysis.Show()
                End If
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Unlike every handler above, this one makes no connection, OpenPermission or CheckForm test.
    ''' </summary>
    Private Sub ButtonItemUnregis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemUnregis.Click
        ' The dialog opens only when myUserCode equals the literal "NS"; for any other code the
        ' click does nothing and shows no message.
        If myUserCode = "NS" Then
            Dim mfrm As New Frm_unregister
            ' ShowDialog with Me as owner blocks this handler until the dialog closes and keeps it
            ' above the main form. It is not made an MDI child, and a new instance is created on
            ' each click.
            mfrm.ShowDialog(Me)
        End If
    End Sub

End Class
