' Stand-in for DevComponents DotNetBar (no registry serves it): ButtonItem, the menu command of the
' ribbon, the start menu and the quick bar, and Office2007StartButton. Written from the program's own
' calls, not from the maker's code.
Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' A menu command: a tool strip menu item, so Text, Visible, Enabled and Image show and a click
    ''' raises Click. Its SubItems open as its drop-down.
    ''' </summary>
    Public Class ButtonItem
        Inherits ToolStripMenuItem

        Private ReadOnly mSubItems As SubItemCollection

        Public Sub New()
            mSubItems = New SubItemCollection(Sub() mSubItems.Fill(DropDownItems))
        End Sub

        Public ReadOnly Property SubItems As SubItemCollection
            Get
                Return mSubItems
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The button at the start of the ribbon's tab strip; its SubItems are the start menu.
    ''' </summary>
    Public Class Office2007StartButton
        Inherits ButtonItem
    End Class

End Namespace
