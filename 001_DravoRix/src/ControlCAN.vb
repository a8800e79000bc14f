Public Class ControlCAN
    Inherits UserControl
End Class
