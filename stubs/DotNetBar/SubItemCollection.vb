' Stand-in for DevComponents DotNetBar (no registry serves it): the item collections that hold the
' ribbon's, menus' and quick bar's items. Written from the program's own calls, not from the maker's code.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace DevComponents.DotNetBar

    ''' <summary>
    ''' The items of a tab strip, menu, container or group: ButtonItems and the other tool strip items,
    ''' and ItemContainers, which group items. Each change tells the holder, which then shows the items
    ''' again (see Fill).
    ''' </summary>
    Public Class SubItemCollection
        Inherits Collection(Of Component)

        Private ReadOnly mChanged As Action

        Friend Sub New(ByVal changed As Action)
            mChanged = changed
        End Sub

        Public Sub AddRange(ByVal items() As Component)
            For Each item As Component In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Component)
            MyBase.InsertItem(index, item)
            Hold(item)
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As Component)
            MyBase.SetItem(index, item)
            Hold(item)
        End Sub

        ''' <summary>A container or group held here tells this collection's holder of its own changes.</summary>
        Private Sub Hold(ByVal item As Component)
            If TypeOf item Is ItemContainer Then CType(item, ItemContainer).HolderChanged = mChanged
            If TypeOf item Is ExplorerBarGroupItem Then CType(item, ExplorerBarGroupItem).HolderChanged = mChanged
            mChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            mChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            mChanged()
        End Sub

        ''' <summary>
        ''' Shows the items in a tool strip: each item in order; an ItemContainer as a separator (when
        ''' something stands before it) followed by its own items; an ExplorerBarGroupItem as its header
        ''' followed by its items.
        ''' </summary>
        Friend Sub Fill(ByVal target As ToolStripItemCollection)
            target.Clear()
            AddTo(target, Me)
        End Sub

        Private Shared Sub AddTo(ByVal target As ToolStripItemCollection, ByVal items As SubItemCollection)
            For Each item As Component In items
                If TypeOf item Is ItemContainer Then
                    Dim container As ItemContainer = CType(item, ItemContainer)
                    If target.Count > 0 Then target.Add(container.Separator)
                    AddTo(target, container.SubItems)
                ElseIf TypeOf item Is ExplorerBarGroupItem Then
                    target.Add(CType(item, ToolStripItem))
                    AddTo(target, CType(item, ExplorerBarGroupItem).SubItems)
                ElseIf TypeOf item Is ToolStripItem Then
                    target.Add(CType(item, ToolStripItem))
                End If
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Groups items inside a menu (the start menu's rows). It is shown as a separator before its items.
    ''' </summary>
    Public Class ItemContainer
        Inherits Component

        Friend ReadOnly Separator As New ToolStripSeparator
        Friend HolderChanged As Action
        Private ReadOnly mSubItems As SubItemCollection

        Public Sub New()
            mSubItems = New SubItemCollection(Sub() If HolderChanged IsNot Nothing Then HolderChanged())
        End Sub

        Public Property Name As String

        Public ReadOnly Property SubItems As SubItemCollection
            Get
                Return mSubItems
            End Get
        End Property

    End Class

End Namespace
