' Stand-in for DevComponents DotNetBar (no registry serves it): the ribbon of the main window
' (RibbonControl, RibbonTabItem, RibbonPanel). Written from the program's own calls, not from the
' maker's code.
Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' A bar docked at the top: a tab strip that shows Items (the start button, the tabs and any other
    ''' buttons), and below it the panel of the selected tab. Panels are added to Controls.
    ''' </summary>
    Public Class RibbonControl
        Inherits Panel

        Private ReadOnly mTabStrip As New MenuStrip
        Private ReadOnly mItems As SubItemCollection
        Private mSelected As RibbonTabItem

        Public Sub New()
            mItems = New SubItemCollection(AddressOf ShowItems)
            mTabStrip.Dock = DockStyle.Top
            ' Its own colour, so the theme colours the panel area and the tabs stay readable.
            mTabStrip.BackColor = SystemColors.Control
            ' Items that do not fit in one row go on to the next, so none is hidden.
            mTabStrip.LayoutStyle = ToolStripLayoutStyle.Flow
            Controls.Add(mTabStrip)
            Dock = DockStyle.Top
            ' One row of tabs and, below it, room for a row of buttons.
            Height = 124
            AddHandler StyleManager.StyleChanged, AddressOf ApplyStyle
            ApplyStyle(StyleManager.CurrentStyle)
        End Sub

        Public ReadOnly Property Items As SubItemCollection
            Get
                Return mItems
            End Get
        End Property

        Private Sub ShowItems()
            mItems.Fill(mTabStrip.Items)
            For Each item As Object In mItems
                If TypeOf item Is RibbonTabItem Then CType(item, RibbonTabItem).Ribbon = Me
            Next
        End Sub

        Public Sub SelectFirstVisibleRibbonTab()
            For Each item As Object In mItems
                If TypeOf item Is RibbonTabItem AndAlso CType(item, RibbonTabItem).Available Then
                    SelectTab(CType(item, RibbonTabItem))
                    Exit Sub
                End If
            Next
        End Sub

        ''' <summary>Marks the tab as selected and shows its panel alone.</summary>
        Friend Sub SelectTab(ByVal tab As RibbonTabItem)
            mSelected = tab
            For Each item As Object In mItems
                If TypeOf item Is RibbonTabItem Then
                    Dim other As RibbonTabItem = CType(item, RibbonTabItem)
                    other.Checked = other Is tab
                    If other.Panel IsNot Nothing Then other.Panel.Visible = other Is tab
                End If
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is RibbonPanel Then
                e.Control.Dock = DockStyle.Fill
                e.Control.BringToFront()
                e.Control.Visible = mSelected IsNot Nothing AndAlso mSelected.Panel Is e.Control
            End If
        End Sub

        Private Sub ApplyStyle(ByVal style As eStyle)
            BackColor = StyleManager.BackColorOf(style)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then RemoveHandler StyleManager.StyleChanged, AddressOf ApplyStyle
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>A tab of the ribbon; a click selects it and shows its Panel.</summary>
    Public Class RibbonTabItem
        Inherits ToolStripButton

        Friend Ribbon As RibbonControl

        Public Property Panel As RibbonPanel

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            If Ribbon IsNot Nothing Then Ribbon.SelectTab(Me)
        End Sub

    End Class

    ''' <summary>The panel of a ribbon tab: its buttons flow from left to right.</summary>
    Public Class RibbonPanel
        Inherits FlowLayoutPanel

        Public Sub New()
            Padding = New Padding(3)
            WrapContents = False
            AutoScroll = True
        End Sub

    End Class

End Namespace
