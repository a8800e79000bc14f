''' <summary>
''' Declares a user control that inherits UserControl and has an empty class body.
''' </summary>
Public Class ControlSerial
    Inherits UserControl
End Class
