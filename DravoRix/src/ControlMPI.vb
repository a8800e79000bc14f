''' <summary>
''' Inherits UserControl; this declaration adds no members, events or behaviour of its own.
''' </summary>
Public Class ControlMPI
    Inherits UserControl
End Class
