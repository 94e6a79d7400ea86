' Stand-in for the DevComponents DotNetBar controls, which no registry serves: only the members
' that the program calls, each handing its work on to Windows Forms.

Public Class Office2007Form
    Inherits Form
End Class

Public Class ButtonX
    Inherits Button

    Public Property ColorTable As eButtonColor
    Public Property FocusCuesEnabled As Boolean
    Public Property Style As eDotNetBarStyle

    ''' <summary>
    ''' Raises Click even while the form is hidden, where Button.PerformClick does nothing.
    ''' </summary>
    Public Shadows Sub PerformClick()
        OnClick(EventArgs.Empty)
    End Sub
End Class

''' <summary>
''' Shows each control's header, body and footer when the mouse rests on it.
''' </summary>
Public Class SuperTooltip
    Inherits ToolTip

    Public Sub SetSuperTooltip(ByVal control As Control, ByVal info As SuperTooltipInfo)
        SetToolTip(control, info.Text)
    End Sub
End Class

Public Class SuperTooltipInfo
    Friend ReadOnly Text As String

    Public Sub New(ByVal headerText As String, ByVal footerText As String, ByVal bodyText As String, ByVal bodyImage As Image, ByVal footerImage As Image, ByVal color As eTooltipColor)
        Text = headerText & vbCrLf & vbCrLf & bodyText & vbCrLf & vbCrLf & footerText
    End Sub
End Class

Public Enum eButtonColor
    OrangeWithBackground
End Enum

Public Enum eDotNetBarStyle
    StyleManagerControlled
End Enum

Public Enum eTooltipColor
    Gray
    Green
    Orange
    Red
    Teal
End Enum

Public Enum eCornerType
    Square
End Enum

Namespace Controls

    ''' <summary>
    ''' A slide switch: a click flips Value. Off paints OffBackColor with the knob on the left, on
    ''' paints green with the knob on the right.
    ''' </summary>
    Public Class SwitchButton
        Inherits Control

        Private switchValue As Boolean

        Public Property OffBackColor As Color = Color.Red
        Public Property FocusCuesEnabled As Boolean
        Public Property Style As eDotNetBarStyle
        Public ReadOnly Property BackgroundStyle As New BackgroundStyle

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Value As Boolean
            Get
                Return switchValue
            End Get
            Set(ByVal value As Boolean)
                switchValue = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Value = Not Value
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim half = ClientSize.Width \ 2
            e.Graphics.Clear(If(Value, Color.Green, OffBackColor))
            TextRenderer.DrawText(e.Graphics, If(Value, "ON", "OFF"), Font, New Rectangle(If(Value, 0, half), 0, half, ClientSize.Height), Color.White)
            e.Graphics.FillRectangle(SystemBrushes.Control, If(Value, half, 0), 0, half, ClientSize.Height)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.DimGray, ButtonBorderStyle.Solid)
        End Sub
    End Class

    Public Class BackgroundStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
    End Class
End Namespace
