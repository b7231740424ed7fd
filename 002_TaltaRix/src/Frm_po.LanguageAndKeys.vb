' Handles the purchase form's startup and keyboard. On load it builds the language file from the
' form's controls, then applies translated captions and message strings from a per-form ".ns"
' file, before checking permissions and clearing the inputs. Key handling turns Enter and the
' arrow keys into focus moves and maps function keys to save, delete, clear, print, close and mode
' switching. Ctrl-L opens the language editor for this form.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

  Private Sub Frm_po_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    CreateLanguageFileWithGrid(Me, TabControl, GridControl)
    SetLanguage()
    ' Captured after SetLanguage, so it holds the translated caption rather than the designer one.
    mFormtext = Me.Text

    Call CleckPermission()
    Call ClearText()
  End Sub

  Private Sub SetLanguage()
    Dim mLine As String
    Dim mTok() As String
    Dim mTok0 As String

    Dim filename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

    ' Without the file, the designer captions, default messages and combo items stay as they are.
    If Not System.IO.File.Exists(filename) Then
      Exit Sub
    End If

    Using SR As StreamReader = File.OpenText(filename)

      ' The combo lists are emptied only when the file exists, so their contents afterwards depend
      ' on what the CMB lines supply.
      ComboBuytype.Items.Clear()
      ComboTaxtype.Items.Clear()

      mLine = SR.ReadLine()

      Do Until mLine Is Nothing

        ' Each line is comma-separated, with a type tag first. An MSG line needs at least a second
        ' token, or reading mTok(1) throws.
        mTok = Split(mLine, ",")
        mTok0 = Trim(mTok(0))

        If mTok0 = "LAB" Or mTok0 = "BTN" Or mTok0 = "CHB" Or mTok0 = "TOT" Or mTok0 = "GRB" Or mTok0 = "TAB" Then
          Call ShowLangText(Me, TabControl, ToolTip, mTok)
        End If

        If mTok0 = "RBT" Then
          Call ShowLangRadio(Me, TabControl, mTok)
        End If

        If mTok0 = "CMB" Then
          Call ShowLangCombo(Me, TabControl, mTok)
        End If

        If mTok0 = "FRM" Then
          Call ShowLangForm(Me, mTok)
        End If

        If mTok0 = "TST" Or mTok0 = "TSP" Then
          Call ShowLangToolStrip(Me, mTok)
        End If

        If mTok0 = "GRD" Then
          Call ShowLangGrid(Me, GridView, mTok)
        End If

        If mTok0 = "MSG" Then
          If mTok(1) = "ADD" Then
            mAddMsg = ShowLangMSG(mTok(1), mTok)
          End If

          If mTok(1) = "EDT" Then
            mEditMsg = ShowLangMSG(mTok(1), mTok)
          End If

          If mTok(1) = "DEL" Then
            mDeleteMsg = ShowLangMSG(mTok(1), mTok)
          End If

          If mTok(1) = "WAN" Then
            mWarningMsg = ShowLangMSG(mTok(1), mTok)
          End If

          If mTok(1) = "DUP" Then
            mDupMsg = ShowLangMSG(mTok(1), mTok)
          End If

          If mTok(1) = "NFD" Then
            mNotFoundMsg = ShowLangMSG(mTok(1), mTok)
          End If

          If mTok(1) = "ERR" Then
            mErrorMsg = ShowLangMSG(mTok(1), mTok)
          End If
        End If

        mLine = SR.ReadLine()

        ' VB's Trim turns Nothing into an empty string, so both end of file and the first blank
        ' line stop the loop here.
        If Trim(mLine).Length = 0 Then
          Exit Do
        End If

      Loop
      SR.Close()
    End Using
  End Sub


  Private Sub Frm_po_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Return Then ' Enter
      SendKeys.SendWait("{Tab}")
      Exit Sub
    End If

    ' Down moves focus forward like Enter, and Up sends Shift+Tab to move it back.
    If e.KeyCode = Keys.Down Then ' Down arrow
      SendKeys.SendWait("{Tab}")
      Exit Sub
    End If

    If e.KeyCode = Keys.Up Then ' Up arrow
      SendKeys.SendWait("+{Tab}")
      Exit Sub
    End If

    If e.KeyCode = Keys.F2 Then ' F2
      SaveData()
    End If

    If e.KeyCode = Keys.F3 Then ' F3
      DeleteData()
    End If

    If e.KeyCode = Keys.F4 Then ' F4
      ClearText()
    End If

    If e.KeyCode = Keys.F5 Then ' F5
      PrintData("P")
    End If

    If e.KeyCode = Keys.F6 Then ' F6
      PrintData("D")
    End If

    If e.KeyCode = Keys.F9 Then ' F9
      Me.Close()
    End If

    If e.KeyCode = Keys.F12 Then ' F12
      Me.Text = SwitchMode(Me.Text)
    End If

    ' The comparison binds tighter than And, so this tests both conditions together.
    If e.Control And e.KeyCode = Keys.L Then ' Ctrl-L
      ' The form name reaches the language dialog through a shared variable. Under version "SS"
      ' the shortcut does nothing.
      If myVersion <> "SS" Then
        myFormParameterStrA = Me.Name
        Using f As New Frm_language
          f.Location = New Point(129, 101)
          f.ShowDialog()
        End Using
      End If
      Exit Sub
    End If

  End Sub

  Private Sub Frm_po_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    ' KeyDown has already turned Enter into a Tab, so the carriage-return character is swallowed
    ' before any control receives it.
    If e.KeyChar = ChrW(13) Then
      e.Handled = True
    End If
  End Sub
End Class
