' Stands in for the outside label control iGreen.Controls.uControls.uLabelX.uLabelX: a Label
' that draws a border of its own (colour, width, dash style, and which sides by BorderStyle). With
' no text it is out of sight, border and all, as the screens' blank overlays over a saved record's
' fields expect: the fields stay in sight (it does not keep clicks from them).
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace iGreen.Controls.uControls.uLabelX.Common

    Public Enum BorderStyles
        None = 0
        Solid = 1
        Border3D = 2
        Bottom = 3
        BottomBorder = 4
        ThickLine = 5
        Dash_Dot_Dot = 6
    End Enum

End Namespace

Namespace iGreen.Controls.uControls.uLabelX

    Public Class uLabelX
        Inherits Label

        Private _borderStyle As Common.BorderStyles = Common.BorderStyles.None
        Private _borderColor As Color = Color.Black
        Private _borderWidth As Single = 1.0!
        Private _borderDashStyle As DashStyle = DashStyle.Solid

        Private _shown As Boolean = True

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            MyBase.SetVisibleCore(False)
        End Sub

        ' Blank, it stays out of sight whatever Visible the screen sets (a window of its own covers
        ' the controls under it on Mono, whatever its region).
        Protected Overrides Sub SetVisibleCore(value As Boolean)
            _shown = value
            MyBase.SetVisibleCore(value AndAlso Text <> "")
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            MyBase.SetVisibleCore(_shown AndAlso Text <> "")
        End Sub

        <DefaultValue(GetType(Common.BorderStyles), "None")>
        Public Shadows Property BorderStyle As Common.BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As Common.BorderStyles)
                _borderStyle = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                Invalidate()
            End Set
        End Property

        Public Property BorderWidth As Single
            Get
                Return _borderWidth
            End Get
            Set(value As Single)
                _borderWidth = value
                Invalidate()
            End Set
        End Property

        Public Property BorderDashStyle As DashStyle
            Get
                Return _borderDashStyle
            End Get
            Set(value As DashStyle)
                _borderDashStyle = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _borderStyle = Common.BorderStyles.None Then Return
            Dim r = ClientRectangle
            If _borderStyle = Common.BorderStyles.Border3D Then
                ControlPaint.DrawBorder3D(e.Graphics, r, Border3DStyle.Sunken)
                Return
            End If
            Dim width = If(_borderStyle = Common.BorderStyles.ThickLine, Math.Max(3.0!, _borderWidth), Math.Max(1.0!, _borderWidth))
            Using pen As New Pen(_borderColor, width)
                pen.DashStyle = If(_borderStyle = Common.BorderStyles.Dash_Dot_Dot, DashStyle.DashDotDot, _borderDashStyle)
                Dim inset = width / 2
                If _borderStyle = Common.BorderStyles.Bottom OrElse _borderStyle = Common.BorderStyles.BottomBorder Then
                    e.Graphics.DrawLine(pen, 0, r.Height - inset, r.Width, r.Height - inset)
                Else
                    e.Graphics.DrawRectangle(pen, inset, inset, r.Width - width, r.Height - width)
                End If
            End Using
        End Sub

    End Class

End Namespace
