' Stand-in for the commercial NationalInstruments.UI.WindowsForms controls: each draws its own
' state. Setting Value or Range repaints the control.

Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace NationalInstruments.UI.WindowsForms

    ''' <summary>The base of the three controls: double-buffered, with the designer's init calls.</summary>
    Public MustInherit Class IndicatorControl
        Inherits Control
        Implements ISupportInitialize

        Protected Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

    ''' <summary>Led and Switch: a Boolean Value, drawn anew when set.</summary>
    Public MustInherit Class BooleanIndicator
        Inherits IndicatorControl

        Private _value As Boolean

        Public Property Value As Boolean
            Get
                Return _value
            End Get
            Set(value As Boolean)
                _value = value
                Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>A round lamp, lit in OnColor while Value is True, else shown in OffColor.</summary>
    Public Class Led
        Inherits BooleanIndicator

        Public Property LedStyle As LedStyle
        Public Property OnColor As Color = Color.Lime
        Public Property OffColor As Color = Color.DarkGreen

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Dim size As Integer = Math.Min(Width, Height) - 4
            Using brush As New SolidBrush(If(Value, OnColor, OffColor))
                e.Graphics.FillEllipse(brush, 2, 2, size, size)
            End Using
            e.Graphics.DrawEllipse(Pens.DimGray, 2, 2, size, size)
        End Sub
    End Class

    ''' <summary>A push button with its Caption, lit while Value is True.</summary>
    Public Class Switch
        Inherits BooleanIndicator

        Public Property Caption As String = ""
        Public Property SwitchStyle As SwitchStyle
        ''' <summary>
        ''' InteractionMode is only stored here, and this stub has no mouse handling of its own, so
        ''' a click never toggles Value whatever the mode; the real Switch changes its Value on a
        ''' click unless set to Indicator.
        ''' </summary>
        Public Property InteractionMode As BooleanInteractionMode

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim captionHeight As Integer = Font.Height + 4
            Dim face As New Rectangle(4, 4, Width - 9, Height - captionHeight - 9)
            Using brush As New SolidBrush(If(Value, Color.Lime, Color.Silver))
                e.Graphics.FillRectangle(brush, face)
            End Using
            ControlPaint.DrawBorder3D(e.Graphics, face, If(Value, Border3DStyle.Sunken, Border3DStyle.Raised))
            TextRenderer.DrawText(e.Graphics, Caption, Font, New Rectangle(0, Height - captionHeight, Width, captionHeight),
                                  ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>A horizontal track with a pointer at Value within Range.</summary>
    Public Class Slide
        Inherits IndicatorControl

        Private _value As Double
        Private _range As New Range(0, 10)

        Public Property FillStyle As FillStyle
        Public Property InteractionMode As LinearNumericPointerInteractionModes
        Public Property ScalePosition As NumericScalePosition
        Public Property ScaleVisible As Boolean
        Public Property SlideStyle As SlideStyle

        Public Property Value As Double
            Get
                Return _value
            End Get
            Set(value As Double)
                _value = value
                Invalidate()
            End Set
        End Property

        Public Property Range As Range
            Get
                Return _range
            End Get
            Set(value As Range)
                _range = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim track As New Rectangle(6, Height \ 2 - 3, Width - 13, 6)
            ControlPaint.DrawBorder3D(e.Graphics, track, Border3DStyle.Sunken)
            Dim span As Double = _range.Maximum - _range.Minimum
            Dim share As Double = If(span > 0, (_value - _range.Minimum) / span, 0)
            share = Math.Max(0, Math.Min(1, share))
            Dim x As Integer = track.Left + CInt(share * track.Width)
            Dim pointer As New Rectangle(x - 5, 1, 10, Height - 3)
            e.Graphics.FillRectangle(Brushes.Gainsboro, pointer)
            ControlPaint.DrawBorder3D(e.Graphics, pointer, Border3DStyle.Raised)
        End Sub
    End Class

End Namespace
