' Stand-in for DevComponents DotNetBar (no registry serves it): ExplorerBar and ExplorerBarGroupItem,
' the quick-launch pane of the main window. Written from the program's own calls, not from the maker's
' code.
Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' A bar docked at the left that shows its Groups one below the other, each as a header followed by
    ''' the group's buttons.
    ''' </summary>
    Public Class ExplorerBar
        Inherits ToolStrip

        Private ReadOnly mGroups As SubItemCollection

        Public Sub New()
            MyBase.New()
            mGroups = New SubItemCollection(Sub() mGroups.Fill(Items))
            Dock = DockStyle.Left
            LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            GripStyle = ToolStripGripStyle.Hidden
            AutoSize = False
            Width = 170
        End Sub

        Public ReadOnly Property Groups As SubItemCollection
            Get
                Return mGroups
            End Get
        End Property

    End Class

    ''' <summary>A group of the explorer bar: its Text is the header above its SubItems.</summary>
    Public Class ExplorerBarGroupItem
        Inherits ToolStripLabel

        Friend HolderChanged As Action
        Private ReadOnly mSubItems As SubItemCollection

        Public Sub New()
            mSubItems = New SubItemCollection(Sub() If HolderChanged IsNot Nothing Then HolderChanged())
            Font = New Font(SystemFonts.MenuFont, FontStyle.Bold)
        End Sub

        Public ReadOnly Property SubItems As SubItemCollection
            Get
                Return mSubItems
            End Get
        End Property

    End Class

End Namespace
