''' <summary>
''' Edits the BLE application settings kept in slots 32 and 33 of the current form's configuration
''' buffer, and shows two status values read over the serial link. On load, the stored type and base
''' mode are copied into the two combo boxes. Setting those indices raises the change handlers,
''' which write the values back to the buffer and rebuild the panel. A type change writes slot 32
''' and, except for the last item, forces and locks the base mode. A base-mode change writes slot 33
''' and swaps in a scan or connect sub-control that gets the current type.
''' </summary>
Public Class ControlRadioBLEApp

    Private Sub ControlRadioBLEApp_Load(sender As Object, e As EventArgs) Handles Me.Load

        If de_konfig_buf9(32, FormMainTemplate.CurrentForm) = 255 Then
            ' A stored value of 255 selects the last item, the only type that leaves the base mode
            ' editable.
            ComboBoxBLEApplicationType.SelectedIndex = ComboBoxBLEApplicationType.Items.Count - 1
        Else
            ComboBoxBLEApplicationType.SelectedIndex = de_konfig_buf9(32, FormMainTemplate.CurrentForm)
        End If

        ComboBoxBLEApplicationBaseMode.SelectedIndex = de_konfig_buf9(33, FormMainTemplate.CurrentForm)

        Try
            SerialInterface(FormMainTemplate.CurrentForm).Open()
            ' The two status labels are filled only when the read returns 1; the port is closed on
            ' every path.
            If (ReadConfiguration(&HF3, 0, 0) = 1) Then
                SerialInterface(FormMainTemplate.CurrentForm).Close()

                LabelInterfaceStateValue.Text = Radio_Status(de_funk_status(0, FormMainTemplate.CurrentForm))

                LabelApplicationStateValue.Text = Radio_Status(de_funk_status(1, FormMainTemplate.CurrentForm))

            Else
                SerialInterface(FormMainTemplate.CurrentForm).Close()
            End If

        Catch ex As Exception

            SerialInterface(FormMainTemplate.CurrentForm).Close()

        End Try

    End Sub

    Private Sub ComboBoxBLEApplicationType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBLEApplicationType.SelectedIndexChanged

        If ComboBoxBLEApplicationType.SelectedIndex = ComboBoxBLEApplicationType.Items.Count - 1 Then
            ' This mirrors the load mapping: the last item is stored as &HFF rather than as its
            ' index.
            de_konfig_buf9(32, FormMainTemplate.CurrentForm) = &HFF
        Else
            de_konfig_buf9(32, FormMainTemplate.CurrentForm) = ComboBoxBLEApplicationType.SelectedIndex
        End If

        If ComboBoxBLEApplicationType.SelectedIndex = ComboBoxBLEApplicationType.Items.Count - 1 Then
            ComboBoxBLEApplicationBaseMode.Enabled = True
        Else

            Select Case ComboBoxBLEApplicationType.SelectedIndex
                ' Types 0–2 force base mode 0 (scan) and types 3–7 force mode 1 (connect). Any
                ' other index leaves the mode as it is, but it is still disabled.
                Case 0, 1, 2

                    ComboBoxBLEApplicationBaseMode.SelectedIndex = 0

                Case 3, 4, 5, 6, 7

                    ComboBoxBLEApplicationBaseMode.SelectedIndex = 1

            End Select

            ComboBoxBLEApplicationBaseMode.Enabled = False

        End If
    End Sub

    Private Sub ComboBoxBLEApplicationBaseMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBLEApplicationBaseMode.SelectedIndexChanged

        de_konfig_buf9(33, FormMainTemplate.CurrentForm) = ComboBoxBLEApplicationBaseMode.SelectedIndex

        ' Disposing a child removes it from Controls, so the loop walks backwards to keep the
        ' remaining indices valid.
        For i As Integer = PanelBLEApplication.Controls.Count - 1 To 0 Step -1
            PanelBLEApplication.Controls(i).Dispose()
        Next
        PanelBLEApplication.Controls.Clear()

        Select Case ComboBoxBLEApplicationBaseMode.SelectedIndex
            Case 0
                Dim ApplicationScanMode As New ControlRadioBLEScan
                ' Slot 32 already holds the type here, because the type handler writes it before
                ' it sets the base mode.
                ApplicationScanMode.ApplicationType = de_konfig_buf9(32, FormMainTemplate.CurrentForm)
                PanelBLEApplication.Controls.Add(ApplicationScanMode)

            Case 1
                Dim ApplicationConnectMode As New ControlRadioBLEConnect
                ApplicationConnectMode.ApplicationType = de_konfig_buf9(32, FormMainTemplate.CurrentForm)
                PanelBLEApplication.Controls.Add(ApplicationConnectMode)

        End Select

    End Sub

    Private Sub ButtonSettingsDiagnostics_Click(sender As Object, e As EventArgs) Handles ButtonSettingsDiagnostics.Click

        SerialInterface(FormMainTemplate.CurrentForm).Close()

        Dim FormBLEDiagnostics As FormBLEDiagnosisvb = New FormBLEDiagnosisvb()
        FormBLEDiagnostics.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly.
        FormBLEDiagnostics.Dispose()

    End Sub

End Class
