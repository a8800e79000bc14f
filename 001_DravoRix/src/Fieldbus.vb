Public Class Fieldbus
    Inherits UserControl
End Class
