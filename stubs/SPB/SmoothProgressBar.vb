' Stand-in for SmoothProgressBar, a third-party progress bar control that no registry serves.
' It paints a plain bar for Value of Maximum in BarColor1, shading to BarColor2.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace SPB

    Public Class SmoothProgressBar
        Inherits Control

        Public Enum ColorStyle
            TwoColors
            Linear
        End Enum

        Private _value As Integer
        Private _maximum As Integer = 100

        Public Property BarColor1 As Color = Color.Blue
        Public Property BarColor2 As Color = Color.Blue
        Public Property BarColorStyle As ColorStyle = ColorStyle.TwoColors

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(ByVal v As Integer)
                _value = Math.Max(0, Math.Min(v, _maximum))
                Invalidate()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(ByVal v As Integer)
                _maximum = v
                If _value > v Then _value = v
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Dim width As Integer = If(_maximum > 0, CInt(ClientSize.Width * CLng(_value) / _maximum), 0)
            If width > 0 AndAlso ClientSize.Height > 0 Then
                Dim bar As New Rectangle(0, 0, width, ClientSize.Height)
                If BarColorStyle = ColorStyle.Linear Then
                    Using brush As New LinearGradientBrush(New Rectangle(0, 0, ClientSize.Width, ClientSize.Height), BarColor1, BarColor2, LinearGradientMode.Horizontal)
                        e.Graphics.FillRectangle(brush, bar)
                    End Using
                Else
                    Using brush As New LinearGradientBrush(bar, BarColor1, BarColor2, LinearGradientMode.Vertical)
                        e.Graphics.FillRectangle(brush, bar)
                    End Using
                End If
            End If
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Gray, ButtonBorderStyle.Solid)
        End Sub
    End Class

End Namespace
