' Builds the device tree for the connected device from configuration buffers indexed by the
' current form. TreeView_Create shows the connected status, clears the tree, and adds the label,
' hardware class, serial number, version, radio, interface, other and function nodes in that fixed
' order before handing off to the base template. The label step reads a four-character type code
' and sets the shared Gateway or XTremeIO flags that decide how the device line is worded.
Imports DravoRix

Public Class FormDevice

    Inherits DravoRix.FormDeviceTemplate

    Public Overrides Sub TreeView_Create()
        ToolStripStatusLabelConnection_Set("Connected")

        TreeViewClear()
        TreeViewAddDeviceLabel()
        TreeViewAddDeviceHardwareClass()
        TreeViewAddSerialNumber()
        TreeViewAddVersionInfo()
        TreeViewAddRadio()
        TreeViewAddInterface()
        TreeViewAddOther()
        TreeViewAddDeviceFunction()
        ' The base implementation runs last, after every node group above has been added.
        MyBase.TreeView_Create()
    End Sub

    Sub TreeViewAddDeviceLabel()
        Dim type As String = String.Empty

        ' Bytes 6 to 9 are each turned into one character, giving a four-character type code such
        ' as "7050".
        type = Chr(de_konfig_buf1(6, FormMainTemplate.CurrentForm))
        type = type & Chr(de_konfig_buf1(7, FormMainTemplate.CurrentForm))
        type = type & Chr(de_konfig_buf1(8, FormMainTemplate.CurrentForm))
        type = type & Chr(de_konfig_buf1(9, FormMainTemplate.CurrentForm))

        ' Any type code other than "7050" or "2730" sets neither flag here.
        If type = "7050" Then
            Gateway = True
        ElseIf type = "2730" Then
            ' Type "2730" is split further by byte 30: only the value 5 marks an X-treme IO
            ' device, and any other value is treated as a gateway.
            If (de_konfig_buf1(30, FormMainTemplate.CurrentForm) = 5) Then
                XTremeIO = True
            Else
                Gateway = True
            End If

        Else
        End If


        ' The gateway label is the device name, the type code, an optional suffix chosen from byte
        ' 9 of buffer 4, then " Gateway".
        If Gateway = True Then
            Dim temp As String = String.Empty
            temp = temp & DravoRix.GlobalDeviceName & " " & Chr(DravoRix.de_konfig_buf1(6, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(7, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(8, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(9, FormMainTemplate.CurrentForm))

            ' Only the values 67 and 68 add a suffix; any other value leaves the label without
            ' one.
            If DravoRix.DravoRix.de_konfig_buf4(9, FormMainTemplate.CurrentForm) = 67 Then
                temp = temp & " CO"
            ElseIf DravoRix.DravoRix.de_konfig_buf4(9, FormMainTemplate.CurrentForm) = 68 Then
                temp = temp & " DP"
            End If
            temp = temp & " Gateway"
            TreeViewAdd(temp, "", -1, "")

        ElseIf XTremeIO = True Then
            Dim temp As String = String.Empty
            temp = temp & DravoRix.GlobalDeviceName & " X-treme IO"
            temp = temp & " " & Chr(DravoRix.de_konfig_buf1(6, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(7, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(8, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(9, FormMainTemplate.CurrentForm))
            ' Byte 5 equal to 0 gives Master and any other value gives Slave, so type 2730 with
            ' byte 30 = 5 and byte 5 = 0 yields "<name> X-treme IO 2730 Master".
            If DravoRix.de_konfig_buf1(5, FormMainTemplate.CurrentForm) = 0 Then
                temp = temp & " Master"
            Else
                temp = temp & " Slave"
            End If
            TreeViewAdd(temp, "", -1, "")
        Else
            ' For all other devices, the character from byte 9 of buffer 4 follows the type code
            ' with no space, then the same Master or Slave choice by byte 5.
            If DravoRix.de_konfig_buf1(5, FormMainTemplate.CurrentForm) = 0 Then
                TreeViewAdd(DravoRix.GlobalDeviceName & " " & Chr(DravoRix.de_konfig_buf1(6, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(7, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(8, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(9, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf4(9, FormMainTemplate.CurrentForm)) & " Master", "", -1, "")
            Else
                TreeViewAdd(DravoRix.GlobalDeviceName & " " & Chr(DravoRix.de_konfig_buf1(6, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(7, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(8, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf1(9, FormMainTemplate.CurrentForm)) & Chr(DravoRix.de_konfig_buf4(9, FormMainTemplate.CurrentForm)) & " Slave", "", -1, "")
            End If
        End If


    End Sub


    Sub TreeViewAddOther()
        ' Adds one fixed "Other" node without reading any buffer data.
        TreeViewAdd("Other", "", 0, "")
    End Sub


End Class
