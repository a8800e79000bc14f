Public Class ControlEtherCAT
    Inherits UserControl
End Class
