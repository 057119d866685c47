' Stand-in for the commercial NationalInstruments.UI library: the range and the style settings
' that the designer code in src/ sets. The styles are accepted and not drawn differently.

Namespace NationalInstruments.UI

    ''' <summary>The span of values a Slide shows, from Minimum to Maximum.</summary>
    Public Class Range
        Public ReadOnly Property Minimum As Double
        Public ReadOnly Property Maximum As Double

        Public Sub New(minimum As Double, maximum As Double)
            Me.Minimum = minimum
            Me.Maximum = maximum
        End Sub
    End Class

    Public Enum LedStyle
        Round3D
    End Enum

    Public Enum SwitchStyle
        PushButton
    End Enum

    Public Enum SlideStyle
        SunkenWithGrip
    End Enum

    Public Enum FillStyle
        None
    End Enum

    Public Enum BooleanInteractionMode
        Indicator
    End Enum

    Public Enum LinearNumericPointerInteractionModes
        Indicator
    End Enum

    Public Enum NumericScalePosition
        Bottom
    End Enum

End Namespace
