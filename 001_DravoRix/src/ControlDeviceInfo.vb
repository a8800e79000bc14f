''' <summary>
''' Controls and layout come from the designer partial's InitializeComponent.
''' </summary>
Public Class ControlDeviceInfo


End Class
