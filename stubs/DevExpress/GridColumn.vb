' Stand-in for the DevExpress XtraGrid columns and summaries: a column shows the DataTable field
' FieldName and is visible when VisibleIndex >= 0; a Sum summary's SummaryValue is the Decimal
' total of its field over the view's rows.
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    Public Enum ColumnFilterMode
        Value
        DisplayText
    End Enum

    Public MustInherit Class GridSummaryItem
        Public Property SummaryType As SummaryItemType
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
        Friend Column As GridColumn

        Public ReadOnly Property SummaryValue As Object
            Get
                If SummaryType <> SummaryItemType.Sum Then Return Nothing
                Dim total As Decimal = 0D
                If Column Is Nothing OrElse Column.View Is Nothing Then Return total
                Dim field = If(FieldName <> "", FieldName, Column.FieldName)
                Dim view = Column.View
                For i = 0 To view.RowCount - 1
                    Dim v = view.GetRowCellValue(i, field)
                    If v Is Nothing OrElse IsDBNull(v) Then Continue For
                    If IsNumeric(v) Then total += CDec(v)
                Next
                Return total
            End Get
        End Property
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Public Sub New()
        End Sub
        Public Sub New(ByVal summaryType As SummaryItemType)
            Me.SummaryType = summaryType
        End Sub
        Public Sub New(ByVal summaryType As SummaryItemType, ByVal fieldName As String, ByVal displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub
    End Class

    Public Class GridColumnSummaryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridSummaryItem)
        Private ReadOnly mColumn As GridColumn
        Friend Sub New(ByVal column As GridColumn)
            mColumn = column
        End Sub
        Public Sub AddRange(ByVal items As GridSummaryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridSummaryItem)
            item.Column = mColumn
            MyBase.InsertItem(index, item)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class ColumnFilterInfo
    End Class

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property FixedWidth As Boolean
        Public Property ShowInCustomizationForm As Boolean = True
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridColumn
        Friend View As ColumnView
        Private mCaption As String = ""
        Private mVisibleIndex As Integer = -1
        Private mWidth As Integer = 75
        Private mColumnEdit As RepositoryItem
        Private mSummaryItem As GridColumnSummaryItem

        Public Sub New()
            Summary = New DevExpress.XtraGrid.GridColumnSummaryItemCollection(Me)
        End Sub

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property Tag As Object
        Public Property UnboundType As UnboundColumnType
        Public Property FilterMode As DevExpress.XtraGrid.ColumnFilterMode
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property Summary As DevExpress.XtraGrid.GridColumnSummaryItemCollection

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(ByVal value As String)
                mCaption = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                Changed()
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return mColumnEdit
            End Get
            Set(ByVal value As RepositoryItem)
                mColumnEdit = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property ColumnEditName As String
            Get
                Return If(mColumnEdit Is Nothing, "", mColumnEdit.Name)
            End Get
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return mVisibleIndex
            End Get
            Set(ByVal value As Integer)
                mVisibleIndex = If(value < 0, -1, value)
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisibleIndex >= 0
            End Get
            Set(ByVal value As Boolean)
                If value = Visible Then Return
                If Not value Then
                    VisibleIndex = -1
                Else
                    Dim last = -1
                    If View IsNot Nothing Then
                        For Each c In View.Columns
                            last = Math.Max(last, c.VisibleIndex)
                        Next
                    End If
                    VisibleIndex = last + 1
                End If
            End Set
        End Property

        Public ReadOnly Property SummaryItem As DevExpress.XtraGrid.GridColumnSummaryItem
            Get
                If Summary.Count > 0 AndAlso TypeOf Summary(0) Is DevExpress.XtraGrid.GridColumnSummaryItem Then Return DirectCast(Summary(0), DevExpress.XtraGrid.GridColumnSummaryItem)
                If mSummaryItem Is Nothing Then
                    mSummaryItem = New DevExpress.XtraGrid.GridColumnSummaryItem()
                    mSummaryItem.Column = Me
                End If
                Return mSummaryItem
            End Get
        End Property

        Public WriteOnly Property FilterInfo As ColumnFilterInfo
            Set(ByVal value As ColumnFilterInfo)
                ' The assigned filter is ignored and the whole view's filter string is cleared, so
                ' other columns lose their filters too, whereas in DevExpress assigning a column's
                ' FilterInfo changes only that column's filter.
                If View IsNot Nothing Then View.ActiveFilterString = ""
            End Set
        End Property

        Private Sub Changed()
            If View IsNot Nothing Then View.LayoutChanged()
        End Sub
    End Class

    Public Class GridColumnCollection
        Implements IEnumerable(Of GridColumn)
        Private ReadOnly mView As ColumnView
        Private ReadOnly mList As New List(Of GridColumn)

        Friend Sub New(ByVal view As ColumnView)
            mView = view
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridColumn
            Get
                Return mList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Dim c = ColumnByFieldName(fieldName)
                If c IsNot Nothing Then Return c
                For Each c In mList
                    If String.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Public Function ColumnByFieldName(ByVal fieldName As String) As GridColumn
            For Each c In mList
                If c.FieldName = fieldName Then Return c
            Next
            For Each c In mList
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Public Sub Add(ByVal column As GridColumn)
            column.View = mView
            mList.Add(column)
            mView.LayoutChanged()
        End Sub

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of GridColumn) Implements IEnumerable(Of GridColumn).GetEnumerator
            Return mList.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class GridColumnReadOnlyCollection
        Implements IEnumerable(Of GridColumn)
        Private ReadOnly mList As List(Of GridColumn)
        Friend Sub New(ByVal columns As List(Of GridColumn))
            mList = columns
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As GridColumn
            Get
                Return mList(index)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator(Of GridColumn) Implements IEnumerable(Of GridColumn).GetEnumerator
            Return mList.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

End Namespace
