' Stands in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit; not served by any registry):
' only the types and members the built forms use, each on the matching WinForms control.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteBackStyle
        PanelClient
        PanelAlternate
        ControlClient
    End Enum

    Public Enum PaletteBorderStyle
        HeaderForm
        GroupBoxNormal
    End Enum

    Public Enum LabelStyle
        NormalPanel
        TitleControl
    End Enum

    Public Enum HeaderStyle
        Secondary
    End Enum

    ''' <summary>The .Values of a button, label or radio button: its Text is the control's Text.</summary>
    Public Class ContentValues
        Private ReadOnly owner As Control
        Friend Sub New(c As Control)
            owner = c
        End Sub
        Public Property Text As String
            Get
                Return owner.Text
            End Get
            Set(value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    Public Class KryptonForm
        Inherits Form
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Property PanelBackStyle As PaletteBackStyle
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ' Mono stacks the child windows out of the designer's order (a full-size picture then
            ' hides the labels over it); bringing each to the front once, last first, restores it.
            For i As Integer = 1 To Controls.Count
                Controls(Controls.Count - 1).BringToFront()
            Next
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button
        Public ReadOnly Property Values As New ContentValues(Me)
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton
        Public ReadOnly Property Values As New ContentValues(Me)
    End Class

    Public Class KryptonLabel
        Inherits Label
        Public ReadOnly Property Values As New ContentValues(Me)
        Public Property LabelStyle As LabelStyle
        Public Sub New()
            ' A Krypton label sizes itself to its text.
            AutoSize = True
        End Sub
    End Class

    ''' <summary>A header strip (image and heading) above a client Panel.</summary>
    Public Class KryptonHeaderGroup
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Panel As New KryptonPanel With {.Dock = DockStyle.Fill}
        Public ReadOnly Property ValuesPrimary As HeaderValues
        Public Property HeaderStylePrimary As HeaderStyle
        Public Property HeaderVisibleSecondary As Boolean

        Public Sub New()
            Dim header As New Panel With {.Dock = DockStyle.Top, .Height = 22, .BackColor = SystemColors.ActiveCaption}
            Dim heading As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft,
                .ForeColor = SystemColors.ActiveCaptionText, .Font = New Font(Font, FontStyle.Bold)}
            Dim icon As New PictureBox With {.Dock = DockStyle.Left, .Width = 22, .SizeMode = PictureBoxSizeMode.CenterImage}
            header.Controls.Add(heading)
            header.Controls.Add(icon)
            ' Docking runs from the last added: header first, the panel fills the rest.
            Controls.Add(Panel)
            Controls.Add(header)
            ValuesPrimary = New HeaderValues(heading, icon)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class HeaderValues
        Private ReadOnly lbl As Label
        Private ReadOnly pic As PictureBox
        Friend Sub New(h As Label, i As PictureBox)
            lbl = h
            pic = i
        End Sub
        Public Property Heading As String
            Get
                Return lbl.Text
            End Get
            Set(value As String)
                lbl.Text = value
            End Set
        End Property
        Public Property Image As Image
            Get
                Return pic.Image
            End Get
            Set(value As Image)
                pic.Image = value
            End Set
        End Property
    End Class

End Namespace
