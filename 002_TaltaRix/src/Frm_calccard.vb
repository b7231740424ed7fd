''' <summary>
''' Dialog that collects a calculation condition and a begin/end month and year, passing values in
''' and out through shared myFormParameterStr variables. On load, ClearText reads A–D as the
''' starting month indexes and years and then empties them. BtnOK writes the chosen condition and
''' its detail into A and B, the begin month and year into C and D, and the end month and year into
''' E and F. Closing by Exit or F9 skips this, so E and F stay empty from Load.
''' </summary>
Public Class Frm_calccard

    Private Sub Frm_calccard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: ClearText must run after SetLanguage and must read A–D before it clears
        ' them.
        CreateLanguageFileNoGrid(Me, TabControl)
        myFormParameterStrE = ""
        myFormParameterStrF = ""

        SetLanguage()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim Filename As String, FileLine As String
        Dim Condition As String
        Dim TempArray() As String

        ' The file is looked up by form name under the startup folder; if it is missing, captions
        ' and combo items stay as designed.
        Filename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(Filename) = False Then
            Exit Sub
        End If

        ComboCondition.Items.Clear()
        ComboBeginmonth.Items.Clear()
        ComboEndmonth.Items.Clear()
        ComboWeek.Items.Clear()

        Using myFile As IO.StreamReader = IO.File.OpenText(Filename)
            FileLine = myFile.ReadLine()
            Do While Not FileLine Is Nothing
                ' Each line is comma-separated and its first field is a tag that picks the
                ' handler; the whole split array is passed on.
                TempArray = Split(FileLine, ",")
                Condition = Trim(TempArray(0))

                If Condition = "LAB" Or _
                   Condition = "BTN" Or _
                   Condition = "CKB" Or _
                   Condition = "TOT" Or _
                   Condition = "GRB" Or _
                   Condition = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, TempArray)
                End If

                'Radio
                If Condition = "RBT" Then
                    ShowLangRadio(Me, TabControl, TempArray)
                End If

                'Combo
                If Condition = "CMB" Then
                    ShowLangCombo(Me, TabControl, TempArray)
                End If

                'Form
                If Condition = "FRM" Then
                    ShowLangForm(Me, TempArray)
                End If

                If Condition = "TST" Or Condition = "TSP" Then
                    ShowLangToolStrip(Me, TempArray)
                End If

                FileLine = myFile.ReadLine
                ' Reading stops at the first blank line; at end of file Trim turns Nothing into an
                ' empty string, so this also ends the loop.
                If Trim(FileLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            myFile.Close()
        End Using
    End Sub

    Private Sub ClearText()
        ComboCondition.SelectedIndex = 0
        ' A and C are used here as zero-based month indexes, while BtnOK returns months one-based.
        ComboBeginmonth.SelectedIndex = myFormParameterStrA
        ComboEndmonth.SelectedIndex = myFormParameterStrC

        ' Years above 2500 are kept as given and smaller ones get 543 added, e.g. 2023 becomes
        ' 2566 while 2566 stays 2566.
        If myFormParameterStrB > 2500 Then
            TxtBeginyear.Text = myFormParameterStrB
        Else
            TxtBeginyear.Text = myFormParameterStrB + 543
        End If

        If myFormParameterStrD > 2500 Then
            TxtEndyear.Text = myFormParameterStrD
        Else
            TxtEndyear.Text = myFormParameterStrD + 543
        End If

        LbDay.Visible = False
        TxtDay.Visible = False
        TxtDay.Value = 1

        LbWeek.Visible = True
        ComboWeek.Visible = True
        ' Weekday counted from Monday gives 1 to 7, so Wednesday gives 3 and selects index 2.
        ComboWeek.SelectedIndex = Weekday(Now.Date, vbMonday) - 1

        ' Inputs are cleared so the same variables can carry results back from BtnOK.
        myFormParameterStrA = ""
        myFormParameterStrB = ""
        myFormParameterStrC = ""
        myFormParameterStrD = ""
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Index 0 gives A=1 with B the weekday 1–7, index 1 gives A=2 with B the day (at least 1),
        ' and index 2 gives A=3 with B left empty.
        If ComboCondition.SelectedIndex = 0 Then
            myFormParameterStrA = 1
            myFormParameterStrB = ComboWeek.SelectedIndex + 1

        ElseIf ComboCondition.SelectedIndex = 1 Then
            myFormParameterStrA = 2

            If TxtDay.Value > 0 Then
                myFormParameterStrB = TxtDay.Value
            Else
                myFormParameterStrB = 1
            End If

        ElseIf ComboCondition.SelectedIndex = 2 Then ' custom
            myFormParameterStrA = 3
        End If

        ' Months go back one-based, and years are copied as the typed text.
        myFormParameterStrC = ComboBeginmonth.SelectedIndex + 1
        myFormParameterStrD = TxtBeginyear.Text

        myFormParameterStrE = ComboEndmonth.SelectedIndex + 1
        myFormParameterStrF = TxtEndyear.Text

        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_calccard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim f As Frm_language

        ' Enter and Down move focus forward with a simulated Tab, and Up moves it back with
        ' Shift+Tab.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Windows.Forms.Keys.F2 Then

        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            Me.Close()

        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.L Then
            ' A is overwritten with this form's name for the language dialog, which is skipped
            ' when myVersion is "SS".
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                f = New Frm_language
                f.Location = New System.Drawing.Point(129, 101)
                f.ShowDialog()
                f.Dispose()
            End If
        End If

    End Sub

    Private Sub Frm_calccard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter was already turned into Tab in KeyDown, so its key press is marked handled here.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the first two conditions switch between the day and week inputs; the custom choice
    ''' leaves visibility as it was.
    ''' </summary>
    Private Sub ComboCondition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCondition.SelectedIndexChanged
        If ComboCondition.SelectedIndex = 0 Then
            LbDay.Visible = False
            TxtDay.Visible = False
            LbWeek.Visible = True
            ComboWeek.Visible = True

        ElseIf ComboCondition.SelectedIndex = 1 Then
            LbDay.Visible = True
            TxtDay.Visible = True
            LbWeek.Visible = False
            ComboWeek.Visible = False

        End If
    End Sub

End Class
