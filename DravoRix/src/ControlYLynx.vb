''' <summary>
''' Declares a user control that inherits UserControl and has an empty class body.
''' </summary>
Public Class ControlYLynx
    Inherits UserControl
End Class
