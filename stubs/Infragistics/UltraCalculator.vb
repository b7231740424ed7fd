' Stand-in for the Infragistics UltraCalculator control: a small working calculator (digits, + - x /, =, clear) with its display.
Imports System.ComponentModel
Imports System.Globalization

Namespace Infragistics.Win.UltraWinEditors.UltraWinCalc

    Public Class UltraCalculator
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly mDisplay As New TextBox With {.Name = "Display", .Font = New Font(FontFamily.GenericSansSerif, 14), .ReadOnly = True, .TextAlign = HorizontalAlignment.Right, .Dock = DockStyle.Top}
        Private mAccumulator As Decimal
        Private mOperator As String = ""
        Private mNewEntry As Boolean = True

        Public Sub New()
            Dim keys As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 4, .RowCount = 5}
            For i As Integer = 0 To 3
                keys.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25))
            Next
            For i As Integer = 0 To 4
                keys.RowStyles.Add(New RowStyle(SizeType.Percent, 20))
            Next
            For Each k As String In {"7", "8", "9", "/", "4", "5", "6", "x", "1", "2", "3", "-", "0", ".", "=", "+", "C"}
                Dim b As New Button With {.Text = k, .Name = "Key" & k, .Dock = DockStyle.Fill}
                AddHandler b.Click, Sub() Press(k)
                keys.Controls.Add(b)
            Next
            Controls.Add(keys)
            Controls.Add(mDisplay)
            mDisplay.Text = "0."
        End Sub

        ''' <summary>The display.</summary>
        <Browsable(True), EditorBrowsable(EditorBrowsableState.Always)>
        Public Overrides Property Text As String
            Get
                Return mDisplay.Text
            End Get
            Set(ByVal value As String)
                mDisplay.Text = value
            End Set
        End Property

        ''' <summary>One key: a digit or ".", an operator, "=" or "C".</summary>
        Public Sub Press(ByVal key As String)
            Select Case key
                Case "0" To "9", "."
                    If mNewEntry Then mDisplay.Text = "0" : mNewEntry = False
                    If key = "." AndAlso mDisplay.Text.Contains(".") Then Exit Sub
                    mDisplay.Text = If(mDisplay.Text = "0" AndAlso key <> ".", "", mDisplay.Text) & key
                Case "C"
                    mAccumulator = 0 : mOperator = "" : mNewEntry = True
                    mDisplay.Text = "0."
                Case Else ' + - x / =
                    If Not mNewEntry OrElse mOperator = "" Then Calculate()
                    mOperator = If(key = "=", "", key)
                    mNewEntry = True
            End Select
        End Sub

        ''' <summary>Applies the pending operator to the accumulator and the display's value.</summary>
        Private Sub Calculate()
            Dim entry As Decimal
            If Not Decimal.TryParse(mDisplay.Text.TrimEnd("."c), NumberStyles.Number, CultureInfo.InvariantCulture, entry) Then entry = 0
            Try
                Select Case mOperator
                    Case "+" : mAccumulator += entry
                    Case "-" : mAccumulator -= entry
                    Case "x" : mAccumulator *= entry
                    Case "/" : mAccumulator /= entry
                    Case Else : mAccumulator = entry
                End Select
                mDisplay.Text = mAccumulator.ToString("0.##########", CultureInfo.InvariantCulture)
            Catch ex As ArithmeticException
                mAccumulator = 0
                mDisplay.Text = "Error"
            End Try
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
