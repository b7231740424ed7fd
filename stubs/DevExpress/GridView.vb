' Stand-in for the DevExpress XtraGrid views: a view reads and writes the rows of the grid's
' DataTable by row handle (0 .. RowCount-1 in display order) and keeps the focused row. An empty
' cell of a text field reads as "" (code trims, compares and joins it), of another field as DBNull;
' a handle with no row reads as Nothing. Code writes raise CellValueChanged. The GridControl that
' shows the view raises its key, mouse and focus events.
Imports System.ComponentModel
Imports System.Linq
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal prevFocusedRowHandle As Integer, ByVal focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private mGrid As DevExpress.XtraGrid.GridControl
        Friend InInit As Boolean

        Public Property Name As String = ""

        Public Property GridControl As DevExpress.XtraGrid.GridControl
            Get
                Return mGrid
            End Get
            Set(ByVal value As DevExpress.XtraGrid.GridControl)
                mGrid = value
                LayoutChanged()
            End Set
        End Property

        Friend Sub LayoutChanged()
            If Not InInit AndAlso mGrid IsNot Nothing AndAlso mGrid.MainView Is Me Then mGrid.RequestRefresh(True)
        End Sub

        Friend Sub DataChanged()
            If mGrid IsNot Nothing AndAlso mGrid.MainView Is Me Then mGrid.RequestRefresh(False)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            InInit = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            InInit = False
            LayoutChanged()
        End Sub
    End Class

    Public MustInherit Class ColumnView
        Inherits BaseView

        Private mTable As DataTable
        Private mData As DataView
        Private mFocused As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Private mFilter As String = ""
        Private mFilterEnabled As Boolean = True

        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event GotFocus As EventHandler
        Public Event LostFocus As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection

        Public ReadOnly Property VisibleColumns As GridColumnReadOnlyCollection
            Get
                Dim list = Columns.Where(Function(c) c.Visible).ToList()
                Dim order = list.ToList()
                list.Sort(Function(a, b) If(a.VisibleIndex <> b.VisibleIndex, a.VisibleIndex.CompareTo(b.VisibleIndex), order.IndexOf(a).CompareTo(order.IndexOf(b))))
                Return New GridColumnReadOnlyCollection(list)
            End Get
        End Property

        Friend ReadOnly Property Table As DataTable
            Get
                Return mTable
            End Get
        End Property

        Friend Sub SetDataSource(ByVal source As Object)
            If mData IsNot Nothing Then
                RemoveHandler mData.ListChanged, AddressOf OnListChanged
                mData.Dispose()
            End If
            mData = Nothing
            ' Only a DataTable is taken as a source in this stub. Any other object, such as a
            ' DataView or a list, leaves the view with no rows. XtraGrid binds those sources as
            ' well.
            mTable = TryCast(source, DataTable)
            If mTable IsNot Nothing Then
                mData = New DataView(mTable)
                ApplyFilter()
                AddHandler mData.ListChanged, AddressOf OnListChanged
            End If
            Dim old = mFocused
            mFocused = If(RowCount > 0, 0, DevExpress.XtraGrid.GridControl.InvalidRowHandle)
            LayoutChanged()
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(old, mFocused))
        End Sub

        Private Sub OnListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            ' Rows added or removed from outside keep the focus on an existing row.
            Dim n = RowCount
            Dim want = mFocused
            If n = 0 Then
                want = DevExpress.XtraGrid.GridControl.InvalidRowHandle
            ElseIf want < 0 Then
                want = 0
            ElseIf want >= n Then
                want = n - 1
            End If
            DataChanged()
            If want <> mFocused Then SetFocus(want, False)
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(mData Is Nothing, 0, mData.Count)
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                Return mFocused
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < RowCount Then SetFocus(value, False)
            End Set
        End Property

        Friend Sub SetFocus(ByVal handle As Integer, ByVal fromGrid As Boolean)
            If handle = mFocused Then Return
            Dim old = mFocused
            mFocused = handle
            If Not fromGrid Then DataChanged()
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(old, handle))
        End Sub

        Public Sub MoveFirst()
            If RowCount > 0 Then SetFocus(0, False)
        End Sub

        Public Sub MoveNext()
            If mFocused >= 0 AndAlso mFocused + 1 < RowCount Then SetFocus(mFocused + 1, False)
        End Sub

        Public Sub MoveLast()
            If RowCount > 0 Then SetFocus(RowCount - 1, False)
        End Sub

        Friend Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            If mData Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= mData.Count Then Return Nothing
            Return mData(rowHandle).Row
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            If GridControl IsNot Nothing Then GridControl.CommitUserEdit()
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing OrElse Not mTable.Columns.Contains(fieldName) Then Return Nothing
            Return CellValue(r, mTable.Columns(fieldName))
        End Function

        Private Shared Function CellValue(ByVal r As DataRow, ByVal dc As DataColumn) As Object
            Dim v = r(dc)
            ' In this stub an empty cell of a string field reads as "". XtraGrid gives
            ' DBNull.Value for such a cell.
            If IsDBNull(v) AndAlso dc.DataType Is GetType(String) Then Return ""
            Return v
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return GetRowCellValue(mFocused, fieldName)
        End Function

        Public Function GetFocusedRowCellValue(ByVal column As GridColumn) As Object
            Return GetRowCellValue(mFocused, column)
        End Function

        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal column As GridColumn) As String
            If column Is Nothing Then Return ""
            Return column.DisplayFormat.GetDisplayText(GetRowCellValue(rowHandle, column))
        End Function

        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing OrElse column Is Nothing OrElse Not mTable.Columns.Contains(column.FieldName) Then Return
            Dim dc = mTable.Columns(column.FieldName)
            If value Is Nothing Then value = DBNull.Value
            If dc.DataType IsNot GetType(String) AndAlso TypeOf value Is String AndAlso CStr(value).Trim() = "" Then value = DBNull.Value
            r(dc) = value
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, CellValue(r, dc)))
        End Sub

        Public Sub SetFocusedRowCellValue(ByVal column As GridColumn, ByVal value As Object)
            SetRowCellValue(mFocused, column, value)
        End Sub

        ''' <summary>
        ''' This stub adds the DataRow to the table at once and focuses its real row handle.
        ''' XtraGrid's AddNewRow focuses the special new-item row instead, whose handle is
        ''' GridControl.NewItemRowHandle, and posts the row to the source later.
        ''' </summary>
        Public Sub AddNewRow()
            If mTable Is Nothing Then Return
            If GridControl IsNot Nothing Then GridControl.CommitUserEdit()
            Dim r = mTable.NewRow()
            mTable.Rows.Add(r)
            For i = mData.Count - 1 To 0 Step -1
                If mData(i).Row Is r Then
                    SetFocus(i, False)
                    Exit For
                End If
            Next
        End Sub

        Public Sub DeleteRow(ByVal rowHandle As Integer)
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing Then Return
            Dim wasFocused = (rowHandle = mFocused)
            Dim before = mFocused
            r.Delete()
            If wasFocused AndAlso mFocused = before Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(before, mFocused))
        End Sub

        Public Function LocateByDisplayText(ByVal startRowHandle As Integer, ByVal column As GridColumn, Optional ByVal text As String = "") As Integer
            For i = Math.Max(0, startRowHandle) To RowCount - 1
                If GetRowCellDisplayText(i, column) = text Then Return i
            Next
            Return DevExpress.XtraGrid.GridControl.InvalidRowHandle
        End Function

        Public Property ActiveFilterString As String
            Get
                Return mFilter
            End Get
            Set(ByVal value As String)
                mFilter = If(value, "")
                ApplyFilter()
            End Set
        End Property

        Public Property ActiveFilterEnabled As Boolean
            Get
                Return mFilterEnabled
            End Get
            Set(ByVal value As Boolean)
                mFilterEnabled = value
                ApplyFilter()
            End Set
        End Property

        Private Sub ApplyFilter()
            If mData Is Nothing Then Return
            ' The string goes straight to DataView.RowFilter, so it is read as a DataColumn
            ' expression and a bad expression throws there. XtraGrid parses its own criteria
            ' language instead.
            mData.RowFilter = If(mFilterEnabled, mFilter, "")
        End Sub

        Public Sub UpdateTotalSummary()
            ' Summary values are summed when they are read.
        End Sub

        Public Sub Focus()
            If GridControl IsNot Nothing Then GridControl.Focus()
        End Sub

        Public Sub ShowEditor()
            If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me Then GridControl.ShowEditor()
        End Sub

        Friend Sub OnCellValueChanged(ByVal e As CellValueChangedEventArgs)
            RaiseEvent CellValueChanged(Me, e)
        End Sub
        Friend Sub OnClick(ByVal e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub
        Friend Sub OnDoubleClick(ByVal e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub
        Friend Sub OnGotFocus(ByVal e As EventArgs)
            RaiseEvent GotFocus(Me, e)
        End Sub
        Friend Sub OnLostFocus(ByVal e As EventArgs)
            RaiseEvent LostFocus(Me, e)
        End Sub
        Friend Sub OnKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub
        Friend Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            RaiseEvent KeyPress(Me, e)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Card

    Public Class CardView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridOptionsBehavior
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class

    Public Class GridOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
    End Class

    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFilterPanelMode As DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property PaintStyleName As String = ""

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return RowCount
            End Get
        End Property

        Public Function GetSelectedRows() As Integer()
            If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me Then Return GridControl.SelectedRowHandles().ToArray()
            Return If(FocusedRowHandle >= 0, {FocusedRowHandle}, New Integer() {})
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        Public Sub SelectAll()
            If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me Then GridControl.SelectAllRows()
        End Sub

        Public Sub ClearSelection()
            If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me Then GridControl.ClearRowSelection()
        End Sub
    End Class

End Namespace
