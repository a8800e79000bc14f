''' <summary>
''' A user control type whose body is empty beyond its UserControl inheritance.
''' </summary>
Public Class ControlOther
    Inherits UserControl
End Class
