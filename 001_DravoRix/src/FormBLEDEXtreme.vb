Public Class FormBLEDEXtreme
    Inherits Form

    Public DeviceIdx As Integer
End Class
