' Stand-in for the DevExpress XtraEditors repository items: the in-cell editor settings that grid
' columns and editors carry (button lookups, combo choices, casing), with their buttons and masks.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Ellipsis
        Combo
        Down
    End Enum

    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)
        Public Sub AddRange(ByVal buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    Public Class ComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of Object)
        Public Sub AddRange(ByVal items As Object())
            For Each o In items
                Add(o)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Simple
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public MustInherit Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property AccessibleRole As AccessibleRole
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public Property NullText As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public Property CharacterCasing As CharacterCasing = CharacterCasing.Normal
        Public Property MaxLength As Integer
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property Mask As New DevExpress.XtraEditors.Mask.MaskProperties
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public Event ButtonClick As DevExpress.XtraEditors.Controls.ButtonPressedEventHandler
        Public ReadOnly Property Buttons As New DevExpress.XtraEditors.Controls.EditorButtonCollection
        Public Property CloseUpKey As KeyShortcut
        Public Property ValidateOnEnterKey As Boolean

        ''' <summary>
        ''' Whichever button is pressed, the event args carry the first button in Buttons, or a new
        ''' Ellipsis button when Buttons is empty, so a handler that checks e.Button.Kind always
        ''' sees that button's kind; in DevExpress the args carry the button the user actually
        ''' pressed.
        ''' </summary>
        Friend Sub RaiseButtonClick(ByVal sender As Object)
            Dim b = If(Buttons.Count > 0, Buttons(0), New DevExpress.XtraEditors.Controls.EditorButton())
            RaiseEvent ButtonClick(sender, New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(b))
        End Sub
    End Class

    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As New DevExpress.XtraEditors.Controls.ComboBoxItemCollection
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject
        Public Property VistaDisplayMode As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
    End Class

    Public Class RepositoryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RepositoryItem)
        Public Sub AddRange(ByVal items As RepositoryItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

End Namespace
