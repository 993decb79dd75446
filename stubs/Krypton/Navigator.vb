' Stands in for the Krypton navigator (ComponentFactory.Krypton.Navigator; not served by any registry):
' only the types and members the built forms use; the navigator is a TabControl, a page a TabPage.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit

Namespace ComponentFactory.Krypton.Navigator

    Public Enum NavigatorMode
        HeaderGroup
        OutlookFull
    End Enum

    Public Enum ButtonDisplayLogic
        None
    End Enum

    Public Enum CloseButtonAction
        None
    End Enum

    Public Enum ButtonDisplay
        Hide
    End Enum

    Public Class NavigatorButton
        Public Property ButtonDisplayLogic As ButtonDisplayLogic
        Public Property CloseButtonAction As CloseButtonAction
        Public Property CloseButtonDisplay As ButtonDisplay
    End Class

    Public Class NavigatorGroup
        Public Property GroupBorderStyle As PaletteBorderStyle
    End Class

    Public Class NavigatorHeader
        Public Property HeaderStylePrimary As HeaderStyle
        Public Property HeaderVisibleSecondary As Boolean
    End Class

    Public Class KryptonNavigator
        Inherits TabControl
        Implements ISupportInitialize
        Public ReadOnly Property Button As New NavigatorButton
        Public ReadOnly Property Group As New NavigatorGroup
        Public ReadOnly Property Header As New NavigatorHeader
        ''' <summary>
        ''' The mode is only stored here; the real Krypton navigator changes its whole layout by it,
        ''' while this one always draws plain tabs.
        ''' </summary>
        Public Property NavigatorMode As NavigatorMode
        Public ReadOnly Property Pages As TabPageCollection
            Get
                Return TabPages
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonPage
        Inherits TabPage
        Implements ISupportInitialize
        Private title As String = ""
        Public Property AutoHiddenSlideSize As Size
        Public Property Flags As Integer
        Public Property LastVisibleSet As Boolean
        Public Property UniqueName As String
        Public Property ToolTipTitle As String

        ''' <summary>The heading the navigator's modes here (HeaderGroup, OutlookFull) show: the tab shows it.</summary>
        Public Property TextTitle As String
            Get
                Return title
            End Get
            Set(value As String)
                title = value
                ' Unlike Krypton, where a page's Text and TextTitle are separate values, setting
                ' the title here also overwrites Text.
                Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
