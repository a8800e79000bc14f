''' <summary>
''' Declares a user control that inherits UserControl and has an empty class body.
''' </summary>
Public Class ControlSDS
    Inherits UserControl
End Class
