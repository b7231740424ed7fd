' Stand-in for DevComponents DotNetBar (no registry serves it): StyleManager, the colour theme of the
' main window. Written from the program's own calls, not from the maker's code.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Enum eStyle
        Office2007Blue
        Office2007Silver
        Office2007Black
    End Enum

    ''' <summary>
    ''' Keeps the theme. Setting ManagerStyle applies it in the plainest way: the ribbon takes the
    ''' theme's back colour.
    ''' </summary>
    Public Class StyleManager
        Inherits Component

        Private mStyle As eStyle

        ''' <summary>Raised for every ribbon when a StyleManager sets a theme.</summary>
        Friend Shared Event StyleChanged(ByVal style As eStyle)

        Public Property ManagerStyle As eStyle
            Get
                Return mStyle
            End Get
            Set(ByVal value As eStyle)
                mStyle = value
                CurrentStyle = value
                RaiseEvent StyleChanged(value)
            End Set
        End Property

        Friend Shared CurrentStyle As eStyle = eStyle.Office2007Blue

        Friend Shared Function BackColorOf(ByVal style As eStyle) As Color
            Select Case style
                Case eStyle.Office2007Silver
                    Return Color.FromArgb(208, 212, 221)
                Case eStyle.Office2007Black
                    Return Color.FromArgb(83, 83, 83)
                Case Else
                    Return Color.FromArgb(191, 219, 255)
            End Select
        End Function

    End Class

End Namespace
