''' <summary>
''' A UserControl subclass whose class body declares no fields, methods or handlers.
''' </summary>
Public Class ControlEthernet
    Inherits UserControl
End Class
