''' <summary>
''' Mirrors CANopen settings between this control and two per-form configuration byte arrays indexed
''' by FormMainTemplate.CurrentForm. Load rebuilds the node ID and baud-rate list index from bytes
''' 0–7 of de_konfig_buf8, and the input and output sizes from bytes 0–3 of de_konfig_buf2, high
''' byte first. Each edit handler writes its value back to the same slots in the same order, so load
''' and save offsets must stay matched. Load errors are swallowed, leaving unset controls at their
''' designer values.
''' </summary>
Public Class ControlCANOpen

    Private Sub CANOpen_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim number As String = ""
        Dim index As UInteger
        Try
            Try
                ' A value outside the control's Minimum..Maximum throws, which jumps to the Catch
                ' and skips the baud-rate read.
                NumericUpDownCANOpenNodeID.Value() = CInt((Convert.ToInt16(de_konfig_buf8(0, FormMainTemplate.CurrentForm)) << 24) +
                                          (Convert.ToInt16(de_konfig_buf8(1, FormMainTemplate.CurrentForm)) << 16) +
                                          (Convert.ToInt16(de_konfig_buf8(2, FormMainTemplate.CurrentForm)) << 8) +
                                          de_konfig_buf8(3, FormMainTemplate.CurrentForm))

                ComboBoxCANOpenBaudrate.SelectedIndex = CInt((Convert.ToInt16(de_konfig_buf8(4, FormMainTemplate.CurrentForm)) << 24) +
                                          (Convert.ToInt16(de_konfig_buf8(5, FormMainTemplate.CurrentForm)) << 16) +
                                          (Convert.ToInt16(de_konfig_buf8(6, FormMainTemplate.CurrentForm)) << 8) +
                                          de_konfig_buf8(7, FormMainTemplate.CurrentForm))
            Catch ex As Exception
                ' Setting the index to -1 raises SelectedIndexChanged, which briefly stores -1
                ' until the block below replaces it.
                ComboBoxCANOpenBaudrate.SelectedIndex = -1
                NumericUpDownCANOpenNodeID.Value() = 2
            End Try

            ' With no valid baud rate, the first entry is selected and its change event stores 0
            ' in bytes 4–7. The current node ID is then pushed to bytes 0–3 so the buffer matches
            ' the screen.
            If ComboBoxCANOpenBaudrate.SelectedIndex = -1 Then
                ComboBoxCANOpenBaudrate.SelectedIndex = 0
                NumericUpDownCANOpenNodeID_Leave(Nothing, System.EventArgs.Empty)
            End If

            ' Two bytes, high first: bytes 1 and 44 give 1 << 8 Or 44 = 300.
            NumericUpDownCANOpenInputSize.Value() = CInt(Convert.ToInt16(de_konfig_buf2(0, FormMainTemplate.CurrentForm)) << 8 Or
                                          de_konfig_buf2(1, FormMainTemplate.CurrentForm))

            NumericUpDownCANOpenOutputSize.Value() = CInt(Convert.ToInt16(de_konfig_buf2(2, FormMainTemplate.CurrentForm)) << 8 Or
                                          de_konfig_buf2(3, FormMainTemplate.CurrentForm))

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Splits the node ID into four bytes, most significant at index 0, the reverse of the load
    ''' code.
    ''' </summary>
    Private Sub NumericUpDownCANOpenNodeID_Leave(sender As Object, e As EventArgs) Handles NumericUpDownCANOpenNodeID.Leave
        Try
            de_konfig_buf8(0, FormMainTemplate.CurrentForm) = (NumericUpDownCANOpenNodeID.Value >> 24) And 255
            de_konfig_buf8(1, FormMainTemplate.CurrentForm) = (NumericUpDownCANOpenNodeID.Value >> 16) And 255
            de_konfig_buf8(2, FormMainTemplate.CurrentForm) = (NumericUpDownCANOpenNodeID.Value >> 8) And 255
            de_konfig_buf8(3, FormMainTemplate.CurrentForm) = (NumericUpDownCANOpenNodeID.Value) And 255
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This also runs when Load assigns a different SelectedIndex, so loading rewrites bytes 4–7.
    ''' </summary>
    Private Sub ComboBoxCANOpenBaudrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCANOpenBaudrate.SelectedIndexChanged
        Try
            de_konfig_buf8(4, FormMainTemplate.CurrentForm) = (ComboBoxCANOpenBaudrate.SelectedIndex >> 24) And 255
            de_konfig_buf8(5, FormMainTemplate.CurrentForm) = (ComboBoxCANOpenBaudrate.SelectedIndex >> 16) And 255
            de_konfig_buf8(6, FormMainTemplate.CurrentForm) = (ComboBoxCANOpenBaudrate.SelectedIndex >> 8) And 255
            de_konfig_buf8(7, FormMainTemplate.CurrentForm) = (ComboBoxCANOpenBaudrate.SelectedIndex) And 255
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the low 16 bits are kept, so 300 stores 1 and 44.
    ''' </summary>
    Private Sub NumericUpDownCANOpenInputSize_Leave(sender As Object, e As EventArgs) Handles NumericUpDownCANOpenInputSize.Leave
        de_konfig_buf2(0, FormMainTemplate.CurrentForm) = (NumericUpDownCANOpenInputSize.Value >> 8) And 255
        de_konfig_buf2(1, FormMainTemplate.CurrentForm) = (NumericUpDownCANOpenInputSize.Value) And 255
    End Sub

    ''' <summary>
    ''' Uses the same two-byte layout as the input size, at offsets 2 and 3.
    ''' </summary>
    Private Sub NumericUpDownCANOpenOutputSize_Leave(sender As Object, e As EventArgs) Handles NumericUpDownCANOpenOutputSize.Leave
        de_konfig_buf2(2, FormMainTemplate.CurrentForm) = (NumericUpDownCANOpenOutputSize.Value >> 8) And 255
        de_konfig_buf2(3, FormMainTemplate.CurrentForm) = (NumericUpDownCANOpenOutputSize.Value) And 255
    End Sub
End Class
