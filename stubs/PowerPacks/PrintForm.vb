' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.PrintForm: no printer here, so Print renders the form to a PNG file.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Private mSettings As New PrinterSettings

        Public Property Form As Form
        Public Property PrintAction As PrintAction
        Public Property DocumentName As String = "document"
        ''' <summary>File the image goes to; empty means DocumentName.png in the temp folder.</summary>
        Public Property PrintFileName As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property PrinterSettings As PrinterSettings
            Get
                Return mSettings
            End Get
            Set(ByVal value As PrinterSettings)
                mSettings = If(value, New PrinterSettings)
            End Set
        End Property

        ''' <summary>Draws the form's client area with its visible controls into a bitmap and saves it as PNG.</summary>
        Public Sub Print()
            Dim target As String = PrintFileName
            If String.IsNullOrEmpty(target) Then target = Path.Combine(Path.GetTempPath(), DocumentName & ".png")
            Using bmp As New Bitmap(Math.Max(1, Form.ClientSize.Width), Math.Max(1, Form.ClientSize.Height)), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Form.BackColor)
                DrawChildren(Form, g, Point.Empty)
                bmp.Save(target, ImageFormat.Png)
            End Using
        End Sub

        ''' <summary>Each control is drawn on its own and placed at its offset, back to front.</summary>
        Private Shared Sub DrawChildren(ByVal parent As Control, ByVal g As Graphics, ByVal origin As Point)
            For i As Integer = parent.Controls.Count - 1 To 0 Step -1
                Dim c As Control = parent.Controls(i)
                If Not c.Visible OrElse c.Width <= 0 OrElse c.Height <= 0 Then Continue For
                Dim at As New Point(origin.X + c.Left, origin.Y + c.Top)
                Using b As New Bitmap(c.Width, c.Height)
                    c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
                    g.DrawImage(b, at)
                End Using
                DrawChildren(c, g, at)
            Next
        End Sub
    End Class

End Namespace
