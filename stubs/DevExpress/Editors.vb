' Stand-in for the DevExpress XtraEditors stand-alone editors: DateEdit (on DateTimePicker),
' CalcEdit (on TextBox) and the grid navigator's custom buttons.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Class DateEdit
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private mValue As Object
        Private mShowing As Boolean

        Public Sub New()
            ShowValue()
        End Sub

        Public ReadOnly Property Properties As New RepositoryItemDateEdit

        Public Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then mValue = Nothing Else mValue = CDate(value)
                ShowValue()
            End Set
        End Property

        Public Property DateTime As Date
            Get
                If mValue Is Nothing Then Return Date.MinValue
                Return CDate(mValue)
            End Get
            Set(ByVal value As Date)
                EditValue = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If mValue Is Nothing Then Return ""
                Return CDate(mValue).ToShortDateString()
            End Get
            Set(ByVal value As String)
                If value Is Nothing OrElse value.Trim() = "" Then EditValue = Nothing Else EditValue = Date.Parse(value)
            End Set
        End Property

        Private Sub ShowValue()
            mShowing = True
            Try
                If mValue Is Nothing Then
                    Format = DateTimePickerFormat.Custom
                    ' A single-space custom format blanks the picker, which cannot hold no value
                    ' itself; the DevExpress DateEdit shows a null EditValue as empty text.
                    CustomFormat = " "
                Else
                    Format = DateTimePickerFormat.Short
                    Dim d = CDate(mValue)
                    If d < MinDate Then d = MinDate
                    If d > MaxDate Then d = MaxDate
                    Value = d
                End If
            Finally
                mShowing = False
            End Try
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            ' A date the user picks becomes the editor's value.
            If Not mShowing Then
                mValue = Value
                If Format <> DateTimePickerFormat.Short Then ShowValue()
            End If
            MyBase.OnValueChanged(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A plain text box with no calculator drop-down, unlike the DevExpress CalcEdit; text that
    ''' fails to parse leaves Value unchanged and is replaced by the formatted Value when focus
    ''' leaves.
    ''' </summary>
    Public Class CalcEdit
        Inherits TextBox

        Private mValue As Decimal
        Private mShowing As Boolean

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
            ShowValue()
        End Sub

        Public ReadOnly Property Properties As New RepositoryItemCalcEdit

        Public Property Value As Decimal
            Get
                Return mValue
            End Get
            Set(ByVal value As Decimal)
                mValue = value
                ShowValue()
            End Set
        End Property

        Private Sub ShowValue()
            mShowing = True
            Try
                Dim fmt = If(Properties Is Nothing, Nothing, Properties.DisplayFormat)
                Text = If(fmt Is Nothing OrElse fmt.FormatString = "", mValue.ToString(), fmt.GetDisplayText(mValue))
            Finally
                mShowing = False
            End Try
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Not mShowing Then
                Dim d As Decimal
                If Decimal.TryParse(Text, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then
                    mValue = d
                ElseIf Text.Trim() = "" Then
                    mValue = 0D
                End If
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            ShowValue()
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            ShowValue()
            MyBase.OnLeave(e)
        End Sub
    End Class

    Public Class NavigatorCustomButton
        Public Sub New(ByVal imageIndex As Integer, ByVal index As Integer, ByVal enabled As Boolean, ByVal visible As Boolean, ByVal hint As String, ByVal tag As Object)
            Me.ImageIndex = imageIndex
            Me.Index = index
            Me.Enabled = enabled
            Me.Visible = visible
            Me.Hint = hint
            Me.Tag = tag
        End Sub
        Public Property ImageIndex As Integer
        Public Property Index As Integer
        Public Property Enabled As Boolean
        Public Property Visible As Boolean
        Public Property Hint As String
        Public Property Tag As Object
    End Class

    Public Class NavigatorCustomButtons
        Inherits System.Collections.ObjectModel.Collection(Of NavigatorCustomButton)
        Public Sub AddRange(ByVal buttons As NavigatorCustomButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub
    End Class

    Public Class NavigatorButtons
        Public ReadOnly Property CustomButtons As New NavigatorCustomButtons
    End Class

End Namespace
