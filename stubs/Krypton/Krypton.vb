' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which no registry here serves.
' Only the members that the forms use, each a plain Windows Forms control: no palette, theme or window chrome.

Public Class KryptonForm
    Inherits Form
End Class

Public Class KryptonPanel
    Inherits Panel
    Implements ISupportInitialize

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class KryptonManager
    Inherits Component

    Public Sub New(ByVal container As IContainer)
        container.Add(Me)
    End Sub
End Class

Public Enum LabelStyle
    NormalControl
    BoldControl
End Enum

''' <summary>The Values of a label or button: its Text under another name.</summary>
Public Class TextValues
    Private ReadOnly owner As Control

    Friend Sub New(ByVal owner As Control)
        Me.owner = owner
    End Sub

    Public Property Text() As String
        Get
            Return owner.Text
        End Get
        Set(ByVal value As String)
            owner.Text = value
        End Set
    End Property
End Class

Public Class KryptonLabel
    Inherits Label

    Public ReadOnly Property Values() As TextValues
    Private style As LabelStyle

    Public Sub New()
        Values = New TextValues(Me)
        AutoSize = True
    End Sub

    Public Property LabelStyle() As LabelStyle
        Get
            Return style
        End Get
        Set(ByVal value As LabelStyle)
            style = value
            Font = New Font(Font, If(value = LabelStyle.BoldControl, FontStyle.Bold, FontStyle.Regular))
        End Set
    End Property
End Class

Public Class KryptonTextBox
    Inherits TextBox
End Class

Public Class KryptonButton
    Inherits Button

    Public ReadOnly Property Values() As TextValues

    Public Sub New()
        Values = New TextValues(Me)
    End Sub
End Class

Public Class HeaderValues
    Public Property Heading() As String
    Public Property Description() As String
    Public Property Image() As Image
End Class

''' <summary>A header strip: its image, then its heading in bold, then its description.</summary>
Public Class KryptonHeader
    Inherits Control

    Public ReadOnly Property Values() As New HeaderValues()

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim x As Integer = 2
        If Values.Image IsNot Nothing Then
            e.Graphics.DrawImage(Values.Image, x, 2, Height - 4, Height - 4)
            x += Height
        End If
        Using bold As New Font(Font, FontStyle.Bold)
            TextRenderer.DrawText(e.Graphics, Values.Heading, bold, New Point(x, 6), ForeColor)
            x += TextRenderer.MeasureText(Values.Heading, bold).Width
        End Using
        TextRenderer.DrawText(e.Graphics, Values.Description, Font, New Point(x, 6), ForeColor)
    End Sub
End Class
