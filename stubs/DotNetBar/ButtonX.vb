' Stand-in for DevComponents DotNetBar (no registry serves it): ButtonX and LabelX, the ribbon's
' buttons and the labels of Rep_frontlineon, with the enums and style object their designer code sets.
' Written from the program's own calls, not from the maker's code.
Namespace DevComponents.DotNetBar

    Public Enum eButtonColor
        BlueWithBackground
    End Enum

    Public Enum eButtonImageAlignment
        ImageLeft
    End Enum

    Public Enum eBorderType
        None
        Etched
    End Enum

    ''' <summary>
    ''' A button. A click raises Click; when the button has SubItems, the click also opens them as a
    ''' drop-down menu below the button.
    ''' </summary>
    Public Class ButtonX
        Inherits Button

        Private ReadOnly mSubItems As SubItemCollection
        Private mMenu As ContextMenuStrip
        Private mImageAlign As eButtonImageAlignment

        Public Sub New()
            mSubItems = New SubItemCollection(AddressOf ShowSubItems)
            ' Its own colour, so a dark ribbon theme leaves the button readable.
            BackColor = SystemColors.Control
            UseVisualStyleBackColor = True
        End Sub

        Public ReadOnly Property SubItems As SubItemCollection
            Get
                Return mSubItems
            End Get
        End Property

        ''' <summary>Look of the button; kept, not drawn.</summary>
        Public Property ColorTable As eButtonColor

        Public Shadows Property ImageAlign As eButtonImageAlignment
            Get
                Return mImageAlign
            End Get
            Set(ByVal value As eButtonImageAlignment)
                mImageAlign = value
                MyBase.ImageAlign = ContentAlignment.MiddleLeft
                TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property

        Private Sub ShowSubItems()
            If mMenu Is Nothing Then mMenu = New ContextMenuStrip
            mSubItems.Fill(mMenu.Items)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If mMenu IsNot Nothing AndAlso mMenu.Items.Count > 0 Then mMenu.Show(Me, New Point(0, Height))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mMenu IsNot Nothing Then mMenu.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>Background settings of a LabelX; kept, not drawn.</summary>
    Public Class ElementStyle
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property [Class] As String
    End Class

    Public Class LabelX
        Inherits Label

        Private ReadOnly mBackgroundStyle As New ElementStyle
        Private mBorderType As eBorderType

        Public ReadOnly Property BackgroundStyle As ElementStyle
            Get
                Return mBackgroundStyle
            End Get
        End Property

        Public Property BorderType As eBorderType
            Get
                Return mBorderType
            End Get
            Set(ByVal value As eBorderType)
                mBorderType = value
                BorderStyle = If(value = eBorderType.None, BorderStyle.None, BorderStyle.Fixed3D)
            End Set
        End Property

        Public Property PaddingTop As Integer
            Get
                Return Padding.Top
            End Get
            Set(ByVal value As Integer)
                Padding = New Padding(Padding.Left, value, Padding.Right, Padding.Bottom)
            End Set
        End Property

        ''' <summary>Colour of the label's underline; kept, not drawn.</summary>
        Public Property SingleLineColor As Color

    End Class

End Namespace
