''' <summary>
''' Derives from UserControl and declares nothing in its body, so adds no state.
''' </summary>
Public Class ControlDefault
    Inherits UserControl
End Class
