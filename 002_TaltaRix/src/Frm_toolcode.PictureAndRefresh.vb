' Handles the tool-code form's keyboard shortcuts, tool picture loading and clearing, combo
' refreshes and location propagation. Function keys on the serial-number grid call the form's
' save, delete, clear, print, close and mode-switch routines. The picture box owns one image at a
' time, and each replaced image is disposed. Changing the main location combo copies its value
' into the first row of the location grid, and sometimes into the first row of the serial grid.
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    Private Sub GridViewSN_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GridViewSN.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so that it moves to the next cell.
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            ' Marking the key handled stops the grid's own row move, so Down and Up step through
            ' cells as Tab and Shift+Tab do.
            e.Handled = True
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then    'บันทักข้อมูล
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then  '<ctrl L > ตั้งค่าภาษา
            If myVersion = "SS" Then
            Else
                myFormParameterStrA = Name
                Dim ChildForm As New Frm_language()
                ChildForm.Location = New Point(129, 101)
                ChildForm.ShowDialog()
            End If

        End If
    End Sub

    Private Sub BtnAddImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddImg.Click
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Png files (*.png)|*.png|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        OpenFileDialog.ShowDialog()
        mPathfile = OpenFileDialog.FileName
        ' A cancelled dialog leaves FileName empty, because it is reset after every use, so no
        ' image is loaded.
        If mPathfile.Length > 0 Then
            Dim oldImage As Image = ToolPicture.Image
            ' Image.FromFile keeps the file locked while the image is alive, so the previous image
            ' is disposed only after it has been replaced.
            ToolPicture.Image = Image.FromFile(mPathfile)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
        OpenFileDialog.FileName = ""
    End Sub

    Private Sub BtnClearImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearImg.Click
        ' With no picture there is nothing to clear, so no prompt is shown.
        If ToolPicture.Image Is Nothing Then Exit Sub
        If MessageBox.Show(mDeletePicture, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Dim oldImage As Image = ToolPicture.Image
            ToolPicture.Image = Nothing
            oldImage.Dispose()
            mPathfile = ""
        End If
    End Sub

    ''' <summary>
    ''' Expects a byte array, such as an image column read from the database. Any other object,
    ''' including DBNull, makes the cast throw. The MemoryStream is left open because the returned
    ''' image reads from it.
    ''' </summary>
    Private Shared Function ConvertToImage(ByVal imageObj As Object) As Image
        Dim outputImage As Image
        Dim imageData As Byte() = CType(imageObj, Byte())
        outputImage = Image.FromStream(New MemoryStream(imageData))
        Return outputImage
    End Function

    Private Sub BtnRefreshLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshLocation.Click
        ShowComboLocationmain()
    End Sub

    Private Sub BtnRefreshBrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshBrand.Click
        ShowComboBrandcode()
    End Sub

    Private Sub ComboLocationmain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboLocationmain.SelectedIndexChanged
        ' Only applies when ChkMode reports mode "A" for the form caption.
        If ChkMode(Me.Text) = "A" Then
            GridViewLocation.MoveFirst()
            ' Writes the selected main location into the first location grid row.
            GridViewLocation.SetFocusedRowCellValue(GridViewLocation.Columns("Locationcode"), GetLocationmain)

            If Mid(Me.ComboToolsntype.Text, 1, 1) = "Y" Then    'ถ้า ToolSntype = Y ให้โอนย้ายลง Grid SN ด้วย
                GridViewSN.MoveFirst()
                GridViewSN.SetFocusedRowCellValue(GridViewSN.Columns("Locationcode"), GetLocationmain)
            End If
        End If
    End Sub
End Class
