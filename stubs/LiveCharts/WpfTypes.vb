' A small stand-in for the LiveCharts chart library (and WPF types) used by FormRadioDiagnostics/DiagDataModel.
' These are the few WPF types that code hands to the chart: colours, brushes and visibility.

Namespace System.Windows

    Public Enum Visibility
        Visible = 0
        Hidden = 1
        Collapsed = 2
    End Enum

End Namespace

Namespace System.Windows.Media

    Public Structure Color
        Private Sub New(alpha As Byte, red As Byte, green As Byte, blue As Byte)
            A = alpha
            R = red
            G = green
            B = blue
        End Sub

        Public ReadOnly Property A As Byte
        Public ReadOnly Property R As Byte
        Public ReadOnly Property G As Byte
        Public ReadOnly Property B As Byte

        Public Shared Function FromRgb(r As Byte, g As Byte, b As Byte) As Color
            Return New Color(255, r, g, b)
        End Function

        Public Shared Function FromArgb(a As Byte, r As Byte, g As Byte, b As Byte) As Color
            Return New Color(a, r, g, b)
        End Function

        Friend Function ToDrawingColor() As System.Drawing.Color
            Return System.Drawing.Color.FromArgb(A, R, G, B)
        End Function
    End Structure

    Public MustInherit Class Brush
        ''' <summary>The single colour the chart paints with this brush.</summary>
        Friend MustOverride Function ToDrawingColor() As System.Drawing.Color
    End Class

    Public Class SolidColorBrush
        Inherits Brush

        Public Sub New(color As Color)
            Me.Color = color
        End Sub

        Public Property Color As Color

        Friend Overrides Function ToDrawingColor() As System.Drawing.Color
            Return Color.ToDrawingColor()
        End Function
    End Class

End Namespace
