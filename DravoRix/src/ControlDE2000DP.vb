''' <summary>
''' A user control type derived directly from UserControl, with an empty class body.
''' </summary>
Public Class ControlDE2000DP
    Inherits UserControl
End Class
