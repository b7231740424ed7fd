' Stand-in for the DevExpress XtraGrid GridControl: a DataGridView that shows the DataTable given
' as DataSource through its MainView (a GridView), with the view's designer columns only. The
' user's cell edits go to the DataTable and raise the view's CellValueChanged; a column whose
' ColumnEdit is a RepositoryItemButtonEdit shows a button that raises ButtonClick (also on F12).
Imports System.Globalization
Imports System.Linq
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Public Class ControlNavigator
        Public ReadOnly Property Buttons As New NavigatorButtons
        Public Property Name As String = ""
        Public Property ToolTipIconType As ToolTipIconType
    End Class

    Public Class ViewRepositoryCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseView)
        Public Sub AddRange(ByVal views As BaseView())
            For Each v In views
                Add(v)
            Next
        End Sub
    End Class

    Public Class GridControl
        Inherits DataGridView

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Friend Const ButtonShortcut As Keys = Keys.F12
        Friend Const ButtonWidth As Integer = 18

        Private mMainView As BaseView
        Private mDataSource As Object
        Private mLayoutDirty As Boolean = True
        Private mDataDirty As Boolean = True
        Private mRefreshQueued As Boolean
        Private mSyncing As Boolean
        Private mCommitting As Boolean
        Private mInEvent As Integer
        Private mHasFocus As Boolean

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            BackgroundColor = SystemColors.Window
        End Sub

        Public ReadOnly Property Views As New ViewRepositoryCollection
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public ReadOnly Property ViewCollection As ViewRepositoryCollection
            Get
                Return Views
            End Get
        End Property

        Public Property MainView As BaseView
            Get
                Return mMainView
            End Get
            Set(ByVal value As BaseView)
                mMainView = value
                If value IsNot Nothing AndAlso value.GridControl IsNot Me Then value.GridControl = Me
                If mDataSource IsNot Nothing AndAlso TypeOf value Is ColumnView Then DirectCast(value, ColumnView).SetDataSource(mDataSource)
                RequestRefresh(True)
            End Set
        End Property

        Public Shadows Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                CommitUserEdit()
                If View IsNot Nothing Then View.SetDataSource(value)
                RequestRefresh(True)
            End Set
        End Property

        Private ReadOnly Property View As ColumnView
            Get
                Return TryCast(mMainView, ColumnView)
            End Get
        End Property

        Private Function ColumnAt(ByVal index As Integer) As GridColumn
            If index < 0 OrElse index >= Columns.Count Then Return Nothing
            Return TryCast(Columns(index).Tag, GridColumn)
        End Function

        ' ---- showing the view -------------------------------------------------------------

        Friend Sub RequestRefresh(ByVal layout As Boolean)
            If layout Then mLayoutDirty = True
            mDataDirty = True
            If mRefreshQueued OrElse Not IsHandleCreated OrElse IsDisposed Then Return
            mRefreshQueued = True
            BeginInvoke(New MethodInvoker(AddressOf QueuedRefresh))
        End Sub

        Private Sub QueuedRefresh()
            mRefreshQueued = False
            If mInEvent = 0 AndAlso Not IsDisposed Then RefreshNow()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            RefreshNow()
        End Sub

        Private Sub FlushRefresh()
            If (mLayoutDirty OrElse mDataDirty) AndAlso mInEvent = 0 Then RefreshNow()
        End Sub

        Private Sub RefreshNow()
            Dim v = View
            CommitUserEdit()
            mSyncing = True
            Try
                If mLayoutDirty Then
                    mLayoutDirty = False
                    If IsCurrentCellInEditMode Then CancelEdit() : EndEdit()
                    Rows.Clear()
                    Columns.Clear()
                    If v IsNot Nothing Then BuildColumns(v)
                End If
                mDataDirty = False
                Dim n = If(v Is Nothing OrElse Columns.Count = 0, 0, v.RowCount)
                If Rows.Count <> n AndAlso IsCurrentCellInEditMode Then CancelEdit() : EndEdit()
                While Rows.Count > n
                    Rows.RemoveAt(Rows.Count - 1)
                End While
                If Rows.Count < n Then Rows.Add(n - Rows.Count)
                For i = 0 To n - 1
                    Dim r = v.GetDataRow(i)
                    For Each col As DataGridViewColumn In Columns
                        Dim cell = Rows(i).Cells(col.Index)
                        If cell Is CurrentCell AndAlso IsCurrentCellInEditMode Then Continue For
                        Dim gc = DirectCast(col.Tag, GridColumn)
                        Dim val As Object = Nothing
                        If r.Table.Columns.Contains(gc.FieldName) Then val = r(gc.FieldName)
                        If Not Equals(cell.Value, val) Then cell.Value = val
                    Next
                Next
                Dim f = If(v Is Nothing, InvalidRowHandle, v.FocusedRowHandle)
                If f >= 0 AndAlso f < n AndAlso (CurrentCell Is Nothing OrElse CurrentCell.RowIndex <> f) Then
                    CurrentCell = Rows(f).Cells(If(CurrentCell Is Nothing, 0, CurrentCell.ColumnIndex))
                End If
            Catch ex As InvalidOperationException
                ' The grid is busy (for example inside its own event); the next refresh shows it.
                mDataDirty = True
            Finally
                mSyncing = False
            End Try
        End Sub

        Private Sub BuildColumns(ByVal v As ColumnView)
            Dim table = v.Table
            For Each gc In v.VisibleColumns
                Dim col As New DataGridViewColumn(If(TypeOf gc.ColumnEdit Is RepositoryItemComboBox, New GridComboCell(), New GridCell()))
                col.Name = gc.Name
                col.HeaderText = If(gc.Caption <> "", gc.Caption, gc.FieldName)
                col.Width = Math.Max(gc.Width, 20)
                ' Columns never sort on a header click in this stub; XtraGrid sorts a column on a
                ' header click by default.
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                col.Tag = gc
                Dim bound = table IsNot Nothing AndAlso table.Columns.Contains(gc.FieldName)
                col.ReadOnly = Not bound OrElse Not gc.OptionsColumn.AllowEdit
                If bound Then col.ValueType = table.Columns(gc.FieldName).DataType
                ' Here a DisplayFormat string that contains braces, such as "{0:n2}", is not
                ' applied to the cell, so the value shows unformatted; XtraGrid accepts such
                ' composite format strings.
                If gc.DisplayFormat.FormatType <> FormatType.None AndAlso Not gc.DisplayFormat.FormatString.Contains("{") Then
                    col.DefaultCellStyle.Format = gc.DisplayFormat.FormatString
                ElseIf TypeOf gc.ColumnEdit Is RepositoryItemDateEdit Then
                    col.DefaultCellStyle.Format = "d"
                End If
                If GridCell.HasButton(gc) Then col.DefaultCellStyle.Padding = New Padding(0, 0, ButtonWidth, 0)
                Columns.Add(col)
            Next
            Dim gv = TryCast(v, GridView)
            If gv IsNot Nothing Then
                RowHeadersVisible = gv.OptionsView.ShowIndicator
                MultiSelect = gv.OptionsSelection.MultiSelect
                SelectionMode = If(MultiSelect, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End If
        End Sub

        ' ---- what the view asks of the grid -----------------------------------------------

        Friend Sub CommitUserEdit()
            If mSyncing OrElse mCommitting OrElse Not IsCurrentCellInEditMode Then Return
            Dim editor = TryCast(EditingControl, IDataGridViewEditingControl)
            If Not IsCurrentCellDirty AndAlso (editor Is Nothing OrElse Equals(editor.GetEditingControlFormattedValue(DataGridViewDataErrorContexts.Commit), CurrentCell.FormattedValue)) Then Return
            mCommitting = True
            Try
                CommitEdit(DataGridViewDataErrorContexts.Commit)
            Finally
                mCommitting = False
            End Try
        End Sub

        Friend Sub ShowEditor()
            FlushRefresh()
            If CurrentCell Is Nothing OrElse CurrentCell.ReadOnly Then Return
            Focus()
            BeginEdit(True)
        End Sub

        Friend Function SelectedRowHandles() As List(Of Integer)
            Dim rows As New SortedSet(Of Integer)
            For Each c As DataGridViewCell In SelectedCells
                rows.Add(c.RowIndex)
            Next
            Return rows.ToList()
        End Function

        Friend Sub SelectAllRows()
            FlushRefresh()
            SelectAll()
        End Sub

        Friend Sub ClearRowSelection()
            ClearSelection()
        End Sub

        ' ---- the user's actions -----------------------------------------------------------

        ' Program code run from the grid's own events may change the data; the grid shows the
        ' change after the event.
        Private Sub BeginEvent()
            mInEvent += 1
        End Sub

        Private Sub EndEvent()
            mInEvent -= 1
            If mInEvent = 0 AndAlso (mDataDirty OrElse mLayoutDirty) Then
                mRefreshQueued = False
                RequestRefresh(False)
            End If
        End Sub

        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            Dim v = View
            Dim gc = ColumnAt(e.ColumnIndex)
            If mSyncing OrElse v Is Nothing OrElse gc Is Nothing OrElse e.RowIndex < 0 Then Return
            Dim val = Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If (val Is Nothing OrElse IsDBNull(val)) AndAlso Columns(e.ColumnIndex).ValueType Is GetType(String) Then val = ""
            ' The handlers see the edited row focused; the edit itself is posted already.
            Dim posting = mCommitting
            mCommitting = True
            BeginEvent()
            Try
                v.SetFocus(e.RowIndex, True)
                v.SetRowCellValue(e.RowIndex, gc, val)
            Catch ex As ArgumentException
                ' A value the field cannot hold: the cell shows the stored value again.
                mDataDirty = True
            Finally
                mCommitting = posting
                ' Posted on the way to another row: that row gets the focus.
                If CurrentCell IsNot Nothing AndAlso v.FocusedRowHandle = e.RowIndex AndAlso CurrentCell.RowIndex <> e.RowIndex Then v.SetFocus(CurrentCell.RowIndex, True)
                EndEvent()
            End Try
        End Sub

        Protected Overrides Sub OnDataError(ByVal displayErrorDialogIfNoHandler As Boolean, ByVal e As DataGridViewDataErrorEventArgs)
            ' A text that is not a value of the field's type stays in the cell until corrected.
            e.ThrowException = False
            MyBase.OnDataError(False, e)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim v = View
            If mSyncing OrElse v Is Nothing OrElse CurrentCell Is Nothing Then Return
            BeginEvent()
            Try
                v.SetFocus(CurrentCell.RowIndex, True)
            Finally
                EndEvent()
            End Try
        End Sub

        Private Function CurrentButtonEdit() As RepositoryItemButtonEdit
            If CurrentCell Is Nothing OrElse CurrentCell.ReadOnly Then Return Nothing
            Dim gc = ColumnAt(CurrentCell.ColumnIndex)
            If Not GridCell.HasButton(gc) Then Return Nothing
            Return DirectCast(gc.ColumnEdit, RepositoryItemButtonEdit)
        End Function

        Private Sub PressButton(ByVal item As RepositoryItemButtonEdit)
            CommitUserEdit()
            If IsCurrentCellInEditMode Then EndEdit()
            BeginEvent()
            Try
                item.RaiseButtonClick(Me)
            Finally
                EndEvent()
            End Try
        End Sub

        Protected Overrides Sub OnCellMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If e.Button <> MouseButtons.Left OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If CurrentCell Is Nothing OrElse CurrentCell.RowIndex <> e.RowIndex OrElse CurrentCell.ColumnIndex <> e.ColumnIndex Then Return
            Dim item = CurrentButtonEdit()
            If item IsNot Nothing AndAlso e.X >= Columns(e.ColumnIndex).Width - ButtonWidth - 2 Then PressButton(item)
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            Const WM_KEYDOWN As Integer = &H100, WM_SYSKEYDOWN As Integer = &H104
            Dim v = View
            If v IsNot Nothing AndAlso (msg.Msg = WM_KEYDOWN OrElse msg.Msg = WM_SYSKEYDOWN) Then
                Dim item = CurrentButtonEdit()
                If keyData = ButtonShortcut AndAlso item IsNot Nothing Then
                    PressButton(item)
                    Return True
                End If
                Dim e As New KeyEventArgs(keyData)
                BeginEvent()
                Try
                    v.OnKeyDown(e)
                Finally
                    EndEvent()
                End Try
                If e.Handled Then Return True
                If keyData = Keys.Enter Then
                    ' Enter posts the cell; it does not move to the next row.
                    If IsCurrentCellInEditMode Then EndEdit()
                    Return True
                End If
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            RaiseViewKeyPress(e)
            If Not e.Handled Then MyBase.OnKeyPress(e)
        End Sub

        Private Sub RaiseViewKeyPress(ByVal e As KeyPressEventArgs)
            If View Is Nothing Then Return
            BeginEvent()
            Try
                View.OnKeyPress(e)
            Finally
                EndEvent()
            End Try
        End Sub

        Private Sub EditorKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            RaiseViewKeyPress(e)
        End Sub

        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            RemoveHandler e.Control.KeyPress, AddressOf EditorKeyPress
            AddHandler e.Control.KeyPress, AddressOf EditorKeyPress
        End Sub

        Private Sub RaiseView(ByVal raise As Action(Of ColumnView))
            If View Is Nothing Then Return
            BeginEvent()
            Try
                raise(View)
            Finally
                EndEvent()
            End Try
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseView(Sub(v) v.OnClick(e))
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseView(Sub(v) v.OnDoubleClick(e))
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If mHasFocus Then Return
            mHasFocus = True
            RaiseView(Sub(v) v.OnGotFocus(e))
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            CommitUserEdit()
            MyBase.OnLeave(e)
            If Not mHasFocus Then Return
            mHasFocus = False
            RaiseView(Sub(v) v.OnLostFocus(e))
        End Sub
    End Class

    Friend Class GridCell
        Inherits DataGridViewTextBoxCell

        Friend Shared Function HasButton(ByVal gc As GridColumn) As Boolean
            Return gc IsNot Nothing AndAlso gc.ColumnEdit IsNot Nothing AndAlso gc.ColumnEdit.GetType() Is GetType(RepositoryItemButtonEdit)
        End Function

        Private ReadOnly Property Item As RepositoryItem
            Get
                Dim gc = If(OwningColumn Is Nothing, Nothing, TryCast(OwningColumn.Tag, GridColumn))
                Return If(gc Is Nothing, Nothing, gc.ColumnEdit)
            End Get
        End Property

        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
            Dim s = TryCast(formattedValue, String)
            Dim t = If(OwningColumn Is Nothing, ValueType, OwningColumn.ValueType)
            If s IsNot Nothing AndAlso t IsNot Nothing AndAlso t IsNot GetType(String) AndAlso t IsNot GetType(Object) Then
                Dim d As Decimal, dt As Date
                If s.Trim() = "" Then Return DBNull.Value
                If (t.IsPrimitive AndAlso t IsNot GetType(Boolean) AndAlso t IsNot GetType(Char) OrElse t Is GetType(Decimal)) AndAlso
                    Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return Convert.ChangeType(d, t)
                If t Is GetType(Date) AndAlso Date.TryParse(s, dt) Then Return dt
            End If
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function

        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            Dim combo = TryCast(DataGridView.EditingControl, GridComboEditor)
            Dim text = TryCast(Item, RepositoryItemTextEdit)
            If combo IsNot Nothing Then
                combo.Items.Clear()
                combo.Items.AddRange(DirectCast(Item, RepositoryItemComboBox).Items.ToArray())
                combo.Casing = If(text Is Nothing, CharacterCasing.Normal, text.CharacterCasing)
                combo.Font = dataGridViewCellStyle.Font
                combo.Text = If(initialFormattedValue, "").ToString()
                Return
            End If
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            Dim box = TryCast(DataGridView.EditingControl, TextBox)
            If box IsNot Nothing Then box.CharacterCasing = If(text Is Nothing, CharacterCasing.Normal, text.CharacterCasing)
        End Sub

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
            If Not HasButton(TryCast(OwningColumn.Tag, GridColumn)) Then Return
            Dim r As New Rectangle(cellBounds.Right - GridControl.ButtonWidth - 1, cellBounds.Top + 1, GridControl.ButtonWidth, cellBounds.Height - 3)
            ControlPaint.DrawButton(graphics, r, ButtonState.Normal)
            TextRenderer.DrawText(graphics, "...", cellStyle.Font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub

        ' The editor leaves the button uncovered, so it can be clicked while the cell is edited.
        Public Overrides Function PositionEditingPanel(ByVal cellBounds As Rectangle, ByVal cellClip As Rectangle, ByVal cellStyle As DataGridViewCellStyle, ByVal singleVerticalBorderAdded As Boolean, ByVal singleHorizontalBorderAdded As Boolean, ByVal isFirstDisplayedColumn As Boolean, ByVal isFirstDisplayedRow As Boolean) As Rectangle
            If HasButton(TryCast(OwningColumn.Tag, GridColumn)) Then
                cellBounds.Width -= GridControl.ButtonWidth
                cellClip.Intersect(cellBounds)
            End If
            Return MyBase.PositionEditingPanel(cellBounds, cellClip, cellStyle, singleVerticalBorderAdded, singleHorizontalBorderAdded, isFirstDisplayedColumn, isFirstDisplayedRow)
        End Function
    End Class

    Friend Class GridComboCell
        Inherits GridCell
        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(GridComboEditor)
            End Get
        End Property
    End Class

    Friend Class GridComboEditor
        Inherits ComboBox
        Implements IDataGridViewEditingControl

        Friend Casing As CharacterCasing

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDown
            TabStop = False
        End Sub

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                Text = If(value, "").ToString()
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return Cursors.Default
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = dataGridViewCellStyle.Font
        End Sub

        Public Function EditingControlWantsInputKey(ByVal keyData As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.Delete, Keys.Back
                    Return True
                Case Keys.Up, Keys.Down
                    Return DroppedDown OrElse (keyData And Keys.Alt) = Keys.Alt
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return Text
        End Function

        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
            If selectAll Then Me.SelectAll()
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Casing = CharacterCasing.Upper Then e.KeyChar = Char.ToUpper(e.KeyChar)
            If Casing = CharacterCasing.Lower Then e.KeyChar = Char.ToLower(e.KeyChar)
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            EditingControlValueChanged = True
            If EditingControlDataGridView IsNot Nothing Then EditingControlDataGridView.NotifyCurrentCellDirty(True)
        End Sub
    End Class

End Namespace
