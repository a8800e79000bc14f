' Nested data holders: a Memory_Block holds an array of Memory_Bank entries, each carrying a code
' byte, an address, a byte array and an Ende byte.
Imports System.IO.Ports
Imports System.Net.WebSockets
Imports System.Reflection.Emit
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization.Formatters
Imports System.Windows.Forms

Partial Public Class FormFirmwareUpdate
    Inherits System.Windows.Forms.Form

    Public Structure Memory_Bank
        Dim code As Byte
        Dim Adress As Integer
        ''' <summary>
        ''' This array starts as Nothing in a new Memory_Bank, so it must be allocated before it is
        ''' indexed.
        ''' </summary>
        Dim Data() As Byte
        Dim Ende As Byte
    End Structure
    Public Structure Memory_Block
        Dim Data() As Memory_Bank
    End Structure
End Class
