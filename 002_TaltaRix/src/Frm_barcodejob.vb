' Looks up a job by the number typed or scanned into TxtJobno and hands the matching Docno back to
' the opening form through the shared myFormParameterStrA. Load applies the language captions,
' then restores the opener name and person code held in hidden labels. Leaving the text box runs
' SeekData, whose filter on Currstatus, and sometimes Personcode, depends on the opener name. A
' match closes the form with Docno set, while the close button or F9 clears the value first. Enter
' and the arrow keys move focus like Tab, which is what starts the lookup.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class Frm_barcodejob
    ''' <summary>
    ''' Prefix shown before the exception text in the lookup warning; SetLanguage replaces it when
    ''' the language file has a MSG line whose second field is ERR.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private Sub Frm_barcodejob_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language file's captions must not replace the opener's values in the hidden labels.
        Dim mOpener As String = LabelChkFrm.Text, mPerson As String = LabelChkPerson.Text
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        LabelChkFrm.Text = mOpener : LabelChkPerson.Text = mPerson
        TxtJobno.Text = ""
        TxtJobno.Focus()
    End Sub

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns beside the executable and splits each line on commas,
    ''' routing it by its first field to the matching caption helper. A missing file leaves the
    ''' default captions, and reading stops at the first blank line, so entries after one are
    ''' ignored.
    ''' </summary>
    Sub SetLanguage()
        Dim LangfileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(LangfileName) Then

            Exit Sub
        End If

        Using reader As StreamReader = File.OpenText(LangfileName)

            Dim Line As String

            ' Read lines from the file until the end 
            ' of the file is reached.
            Line = reader.ReadLine
            Do Until Line Is Nothing

                Dim LineArray() As String = Split(Line, ",")
                Dim Cmd As String = Trim(LineArray(0))

                If Cmd = "LAB" Or Cmd = "BTN" Or Cmd = "CHB" Or Cmd = "TOT" Or Cmd = "GRB" Or Cmd = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, LineArray)
                End If

                If Cmd = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, LineArray)
                End If

                If Cmd = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, LineArray)
                End If

                If Cmd = "FRM" Then
                    Call ShowLangForm(Me, LineArray)
                End If
                If Cmd = "TST" Or Cmd = "TSP" Then
                    Call ShowLangToolStrip(Me, LineArray)
                End If
                If Cmd = "MSG" Then
                    If LineArray(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(LineArray(1), LineArray)
                    End If
                End If

                Line = reader.ReadLine
                If Trim(Line).Length = 0 Then
                    Exit Do
                End If
            Loop

            ' CloseStream the file.
            reader.Close()

        End Using
    End Sub

    Private Sub TxtJobno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJobno.Leave
        Call SeekData()
    End Sub

    Private Sub SeekData()
        Dim Strsql As String = ""
        Dim StrDocstatus As String = ""
        Dim StrPersoncode As String = ""
        Dim StrPersonParam As String = "@Personcode"
        Dim StrDocnoParam As String = "@Docno"
        ' Type 0 is OleDb, type 1 SQL Server and type 2 MySQL, matching the Select Case below;
        ' OleDb takes unnamed ? markers instead of named ones.
        If myDatabasetype = 0 Then
            StrPersonParam = "?"
            StrDocnoParam = "?"
        End If
        If LabelChkFrm.Text = "Frm_calling" Then
            StrDocstatus = " (Currstatus='CL' Or Currstatus='RC' Or Currstatus='C1' Or Currstatus='C2') "
        ElseIf LabelChkFrm.Text = "Frm_jobbill" Then
            StrDocstatus = " (Currstatus='CL' Or Currstatus='RC' Or Currstatus='C1' Or Currstatus='C2') "
        ElseIf LabelChkFrm.Text = "Frm_EA" Then
            StrDocstatus = " (Currstatus='BJ') "
        ElseIf LabelChkFrm.Text = "Frm_PD" Then
            StrDocstatus = " (Currstatus='QT'  Or Currstatus='EA') "
            StrPersoncode = " (Personcode =" & StrPersonParam & ") "
        ElseIf LabelChkFrm.Text = "Frm_RC" Then
            StrDocstatus = " (Currstatus='PD'  Or Currstatus='PR') "
            StrPersoncode = " (Personcode =" & StrPersonParam & ") "
        End If

        If StrPersoncode = "" Then
            Strsql = "Select * From Jobhead Where "
        Else
            Strsql = "Select * From View_jobperson Where " & StrPersoncode & "  And "
        End If

        If StrDocstatus <> "" Then
            Strsql = Strsql & StrDocstatus & "  And  "
        End If

        Strsql = Strsql & "  Docno =" & StrDocnoParam

        Try
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDbConnection
                    myCmd = New OleDbCommand
                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myConn = New MySqlConnection
                    myCmd = New MySqlCommand
            End Select
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                ' Added before Docno because the person condition comes first in the text, and
                ' OleDb fills ? markers by position rather than by name.
                If StrPersoncode <> "" Then
                    .Parameters.AddWithValue("@Personcode", LabelChkPerson.Text)
                End If
                .Parameters.AddWithValue("@Docno", TxtJobno.Text)
            End With
            mySqldr = myCmd.ExecuteReader
            ' Only the first matching row is read; HasRows tells whether any row matched, and on a
            ' match that row's Docno becomes the result for the opener.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                myFormParameterStrA = mySqldr.Item("Docno")
                mySqldr.Close()
                myConn.Close()

                Me.Close()
            Else
                ' No match clears the result and empties the box with focus back in it, so the
                ' number can be scanned again.
                myFormParameterStrA = ""
                TxtJobno.Text = ""
                TxtJobno.Focus()
                myConn.Close()
            End If

        Catch ex As Exception
            ' Any failure while connecting or querying is shown with the prefix and leaves the
            ' form open with the result unchanged.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click

        myFormParameterStrA = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab, so leaving TxtJobno fires its Leave handler
    ''' and the lookup; F9 cancels the same way as the close button.
    ''' </summary>
    Private Sub Frm_barcodejob_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else

            If e.KeyCode = Keys.F9 Then
                myFormParameterStrA = ""
                Me.Close()
            End If

            ' Ctrl+L opens the language editor for this form, passing the form name through
            ' myFormParameterStrA, unless myVersion is SS.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion = "SS" Then
                Else
                    myFormParameterStrA = Me.Name
                    Dim frm As New Frm_language
                    frm.Location = New Point(129, 101)
                    frm.ShowDialog()
                End If
            End If
        End If
    End Sub


    Private Sub Frm_barcodejob_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character handled keeps it from reaching the focused control as a
        ' keypress, since KeyDown already turned it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
End Class
