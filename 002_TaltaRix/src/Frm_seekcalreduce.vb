''' <summary>
''' A dialog that works out a reduction amount as a percentage of a cost and hands the result back
''' to its caller through the shared myFormParameterStr fields. Load applies the per-form language
''' file, then clears those fields. Leaving the percent box or pressing the calculate button fills
''' the total. OK, Add or F2 then write the result into the shared fields and close, while F9 or
''' Exit close without writing, so the caller sees empty strings.
''' </summary>
Public Class Frm_seekcalreduce

    ''' <summary>
    ''' This is the default error prefix, which SetLanguage replaces when the language file holds a
    ''' MSG line whose second field is ERR.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Private Sub Frm_seekcalreduce_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()

        ' These are cleared on every load so that stale values from an earlier dialog are never
        ' read back as this dialog's result.
        myFormParameterStrA = ""
        myFormParameterStrB = ""
        myFormParameterStrC = ""
        myFormParameterStrD = ""

        TxtTotalreduce.Value = 0

    End Sub

    Public Sub SetLanguage()
        Dim myFile As String, f As System.IO.File, myTextLine As System.IO.StreamReader, nowLine As String = ""
        Dim mySplit() As String, keyCntl As String, keyText As String, keyTemp As String, i As Integer

        ' The file is named after the form's Name and sits under the Language folder; if it is
        ' missing, the designer captions stay as they are.
        myFile = Application.StartupPath + "\Language\" + Name + ".ns"
        If f.Exists(myFile) = False Then
            Exit Sub
        End If

        myTextLine = System.IO.File.OpenText(myFile)
        Try
            nowLine = myTextLine.ReadLine
            While Not nowLine Is Nothing
                ' Each line is comma separated, and its first field picks which helper applies the
                ' remaining fields to a control, the form or the tool strip.
                mySplit = Split(nowLine, ",")
                keyCntl = Trim(mySplit(0))
                If keyCntl = "LAB" Or keyCntl = "BTN" Or keyCntl = "CHB" Or keyCntl = "TOT" Or keyCntl = "GRB" Or keyCntl = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mySplit)
                End If
                If keyCntl = "RBT" Then Call ShowLangRadio(Me, TabControl, mySplit)
                If keyCntl = "CMB" Then Call ShowLangCombo(Me, TabControl, mySplit)
                If keyCntl = "FRM" Then Call ShowLangForm(Me, mySplit)
                If keyCntl = "TST" Or keyCntl = "TSP" Then Call ShowLangToolStrip(Me, mySplit)
                If keyCntl = "MSG" Then
                    If mySplit(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mySplit(1), mySplit)
                    End If
                End If
                nowLine = myTextLine.ReadLine
                ' Reading stops at end of file or at the first blank line, so any entries after a
                ' blank line are never applied.
                If Trim(nowLine).Length = 0 Then Exit While
            End While
            myTextLine.Close()

        Finally
            If Not myTextLine Is Nothing Then
                myTextLine.Dispose()
            End If
        End Try

    End Sub

    Private Sub Frm_seekcalreduce_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")

        If e.KeyCode = Keys.F2 Then
            ' F2 returns only the total and leaves the percent field empty, unlike OK and Add.
            myFormParameterStrA = CStr(TxtTotalreduce.Value)
            Me.Close()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        End If

        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            ' Ctrl+L reuses the first shared field to pass this form's name to the language
            ' editor; it does nothing when myVersion is "SS".
            myFormParameterStrA = Name
            Dim frm_lan As New Frm_language
            frm_lan.Location = New Point(129, 101)
            frm_lan.ShowDialog()
        End If

    End Sub

    Private Sub Frm_seekcalreduce_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            ' This swallows the Enter character, because KeyDown has already turned Enter into a
            ' Tab.
            e.Handled = True
        End If
    End Sub

    Private Sub TxtReducepercent_Leave(sender As Object, e As EventArgs) Handles TxtReducepercent.Leave
        ' The total is cost times percent over 100, so a cost of 250 at 10 percent gives 25.
        TxtTotalreduce.Value = (TxtCost.Value * TxtReducepercent.Value) / 100
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' The total goes in the first field and the percent in the second; Add does exactly the
        ' same.
        myFormParameterStrA = CStr(TxtTotalreduce.Value)
        myFormParameterStrB = CStr(TxtReducepercent.Value)
        Me.Close()
    End Sub

    Private Sub BtnCal_Click(sender As Object, e As EventArgs) Handles BtnCal.Click
        TxtTotalreduce.Value = (TxtCost.Value * TxtReducepercent.Value) / 100
    End Sub

    Private Sub ToolStripAdd_Click(sender As Object, e As EventArgs) Handles ToolStripAdd.Click
        myFormParameterStrA = CStr(TxtTotalreduce.Value)
        myFormParameterStrB = CStr(TxtReducepercent.Value)
        Me.Close()
    End Sub

    Private Sub ToolStripExit_Click(sender As Object, e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub


End Class
