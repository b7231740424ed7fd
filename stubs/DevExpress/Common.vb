' Stand-in for the DevExpress Data, Utils and LookAndFeel parts: enums and stored appearance,
' format and look-and-feel settings, as the program's designer code sets them.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace DevExpress.Data

    Public Enum SummaryItemType
        None
        Sum
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Integer]
    End Enum

End Namespace

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
    End Enum

    Public Enum ToolTipIconType
        None
    End Enum

    Public Class KeyShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property Key As Keys
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType = FormatType.None

        Public Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatString = "" OrElse FormatType = FormatType.None Then Return value.ToString()
            If FormatString.Contains("{") Then Return String.Format(FormatString, value)
            If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(FormatString, Nothing)
            Return value.ToString()
        End Function
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property GradientMode As LinearGradientMode
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    Public Class UserLookAndFeel
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseWindowsXPTheme As Boolean
    End Class

    ''' <summary>
    ''' Has no LookAndFeel settings and changes nothing, unlike the DevExpress component, which sets
    ''' the default look of the application's DevExpress controls.
    ''' </summary>
    Public Class DefaultLookAndFeel
        Inherits Component
    End Class

End Namespace
