''' <summary>
''' Values of the radio partner settings that ControlRadioSettings lists and stores.
''' </summary>
Public Class RadioFunctions

    ''' <summary>
    ''' Partner connection modes (the number in each caption) and the address discovery modes kept
    ''' in bits 1..6 of de_konfig_buf4(23); 2 is the IO card selection, as ControlRadioBluetooth lists it.
    ''' </summary>
    Public Enum ConnectionMode
        BluetoothMAC = 0
        Undefined1 = 1
        SlaveConnect = 2
        IOCardIndex = 2
    End Enum

    ''' <summary>Which side starts the connection; the index of ComboBoxConnectionOrigin.</summary>
    Public Enum ConnectionOriginVal
        Master = 0
        Slave = 1
    End Enum
End Class
