' Builds the radio settings page each time the control loads, reading its values from the per-form
' configuration buffers indexed by CurrentForm. The Load handler finds the radio type and role
' from configuration bytes, fills the address, role, network ID and relay controls, and then picks
' the type-specific panel. For types 2 and 3 it calls LoadAmberSettingsDisplay, which fills the HF
' combo boxes and the partner table. SetTooltips runs after radioRole is set, because its address
' range depends on that role. The whole load is wrapped in SuspendDrawing/ResumeDrawing with
' isLoading raised, and the Finally block always clears the flag and resumes drawing.
Imports System.ComponentModel

Partial Public Class ControlRadioSettings
    Inherits System.Windows.Forms.UserControl




    Private Sub ControlRadioSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.SuspendDrawing()

        Me.isLoading = True


        Me.PictureBoxShowHelpConnectionInitiator.Image = New Icon(SystemIcons.Question, New Size(16, 16)).ToBitmap()

        ' This only ever turns the max-partners feature on. It never clears a value that was
        ' already set.
        If Intern Or superadmin(CurrentForm) = True Then

            FeatureBLEMaxPartners = True

        End If


        ' The pair of bytes 7 and 8 selects the radio type. Type 1 allows 8 partners, types 2 and
        ' 3 allow 32. An unknown pair gives type -1 and leaves radioMaxPartners unchanged.
        If de_konfig_buf1((7), CurrentForm) = 55 And de_konfig_buf1((8), CurrentForm) = 51 Then

            Me.radioType = 1

            Me.radioMaxPartners = 8

        ElseIf de_konfig_buf1((7), CurrentForm) = 51 And de_konfig_buf1((8), CurrentForm) = 51 Then

            Me.radioType = 2

            Me.radioMaxPartners = 32

        ElseIf de_konfig_buf1((7), CurrentForm) = 51 And de_konfig_buf1((8), CurrentForm) = 52 Then

            Me.radioType = 3

            Me.radioMaxPartners = 32

        Else

            Me.radioType = -1

        End If

        Me.radioRole = de_konfig_buf1((5), CurrentForm)


        ' The handler is detached while the value is set from the buffer, so loading does not run
        ' NumericUpDownStationAddress_ValueChanged.
        RemoveHandler Me.NumericUpDownStationAddress.ValueChanged, AddressOf Me.NumericUpDownStationAddress_ValueChanged

        Try

            ' Role 0 allows station address 1, and every other role starts at 2. Minimum is set
            ' before Value so the stored byte is checked against the right range.
            If Me.radioRole = 0 Then

                Me.NumericUpDownStationAddress.Minimum = 1

            Else

                Me.NumericUpDownStationAddress.Minimum = 2

            End If

            Me.NumericUpDownStationAddress.Value = de_konfig_buf1((1), CurrentForm)

        Catch ex As Exception

            Me.NumericUpDownStationAddress.Value = Me.NumericUpDownStationAddress.Minimum

            de_konfig_buf1((1), CurrentForm) = Me.NumericUpDownStationAddress.Value

        End Try

        AddHandler Me.NumericUpDownStationAddress.ValueChanged, AddressOf Me.NumericUpDownStationAddress_ValueChanged


        ' Both role handlers are detached, so checking the radio button here does not trigger
        ' role-change logic. A role other than 0 or 1 leaves both buttons as they were.
        RemoveHandler Me.RadioButtonRoleMaster.CheckedChanged, AddressOf Me.RadioButtonRoleMaster_CheckedChanged

        RemoveHandler Me.RadioButtonRoleSlave.CheckedChanged, AddressOf Me.RadioButtonRoleSlave_CheckedChanged

        If Me.radioRole = 0 Then

            Me.RadioButtonRoleMaster.Checked = True

        ElseIf Me.radioRole = 1 Then

            Me.RadioButtonRoleSlave.Checked = True

        End If

        AddHandler Me.RadioButtonRoleMaster.CheckedChanged, AddressOf Me.RadioButtonRoleMaster_CheckedChanged

        AddHandler Me.RadioButtonRoleSlave.CheckedChanged, AddressOf Me.RadioButtonRoleSlave_CheckedChanged

        'Set Radio Networkid
        RemoveHandler Me.NumericUpDownRadioNetworkID.ValueChanged, AddressOf Me.NumericUpDownRadioNetworkID_ValueChanged


        Me.NumericUpDownRadioNetworkID.Value = de_konfig_buf4(27, CurrentForm)

        ' The network ID can only be edited when the role is not 0.
        If Me.radioRole = 0 Then 'Master

            Me.NumericUpDownRadioNetworkID.Enabled = False

        Else


            Me.NumericUpDownRadioNetworkID.Enabled = True

        End If

        AddHandler Me.NumericUpDownRadioNetworkID.ValueChanged, AddressOf Me.NumericUpDownRadioNetworkID_ValueChanged


        ' Each load builds a new list whose first entry, "OFF", has the value 255. Stored partner
        ' addresses above 99 are mapped to that value later.
        ListPartnerAddress = New BindingList(Of DisplayValue)

        ListPartnerAddress.Add(New DisplayValue("OFF", 255))

        Dim i As Integer = 1

        If Me.radioRole = 0 Then

            i = 2

        End If


        ' The loop starts at 1, or at 2 for role 0. Role 0 therefore gets OFF plus 2..99 (99
        ' entries), and other roles get OFF plus 1..99 (100 entries).
        For i = i To 99

            ListPartnerAddress.Add(New DisplayValue(i.ToString(), i))

        Next


        If FeatureBLEConnectByName Then

            ListConnectionMode.Add(New DisplayValue("Address Discovery", 4))

        End If

        ' Item index n means n*50 ms. For example, index 3 shows "150 ms" and index 0 is "Off".
        ' The stored byte is used directly as the index.
        Me.ComboBoxRelais.Items.Clear()

        Me.ComboBoxRelais.Items.Add("Off")

        For i = 1 To 99

            Me.ComboBoxRelais.Items.Add((i * 50).ToString() + " ms")

        Next

        Try

            ' A stored byte above 99 makes this assignment throw. Finally still resets isLoading
            ' and resumes drawing, but the exception leaves the Load handler.
            Me.ComboBoxRelais.SelectedIndex = de_konfig_buf1((27), CurrentForm)

            Me.isLoading = False

            Dim version As String = ""

            ' The module version is the seven characters taken from bytes 25..31 of
            ' de_konfig_buf6.
            For i = 25 To 31

                version = version + Chr(de_konfig_buf6((i), CurrentForm))

            Next

            Me.LabelRadioModuleVersionValue.Text = version

            SetTooltips()

            ' Type 1 shows the BLE panel. Types 2 and 3 share the frequency panel and differ only
            ' in the group title. Types -1 and 0 hide the application settings group entirely.
            Select Case Me.radioType

                Case -1

                    Me.GroupBoxRadioAppSettings.Visible = False


                Case 0

                    Me.GroupBoxRadioAppSettings.Visible = False

                Case 1

                    Me.GroupBoxRadioAppSettings.Text = "Bluetooth LE"

                    Me.FlowLayoutPanelAmber.Visible = False

                    Me.TableLayoutPanelBLEHFSettings.Visible = True

                    LoadBLESettingsDisplay()

                Case 2

                    Me.GroupBoxRadioAppSettings.Text = "869 MHz"

                    Me.FlowLayoutPanelAmber.Visible = True

                    Me.TableLayoutPanelBLEHFSettings.Visible = False

                    LoadAmberSettingsDisplay()

                Case 3

                    Me.GroupBoxRadioAppSettings.Text = "900 MHz"

                    Me.FlowLayoutPanelAmber.Visible = True

                    Me.TableLayoutPanelBLEHFSettings.Visible = False

                    LoadAmberSettingsDisplay()


            End Select

        Finally

            Me.isLoading = False

            Me.ResumeDrawing()

        End Try


    End Sub


    Private Sub SetTooltips()


        ' The lower bound mirrors the station address Minimum set in the Load handler: 1 for role
        ' 0, 2 otherwise.
        Dim minAddress = 2

        If Me.radioRole = 0 Then

            minAddress = 1

        End If


        Me.ToolTipRadioSettings.SetToolTip(Me.NumericUpDownStationAddress, "Partner address should be between " + minAddress.ToString() + " and 99")


        Me.ToolTipRadioSettings.SetToolTip(Me.CheckBoxAllowExternalInterface, "Option to allow changes to radio settings from configured external interfaces." & vbCrLf & vbCrLf & "Examples:" & vbCrLf & "Profibus (Set address for diagnostic slave)" & vbCrLf & "CAN (Set Service ID for diagnostic slave)" & vbCrLf & "UDP (Set IP and Port for diagnostic slave)")

        Me.ToolTipRadioSettings.SetToolTip(Me.ComboBoxConnectionOrigin, "Initiator of the BLE Connection." & vbCrLf & "Note: This setting must be identical in Master and Slave" & vbCrLf & vbCrLf & "Option Master: Connection initiated at DATAEAGLE master. Configure and save the slave BLE addresses in the DATAEAGLE Master" & vbCrLf & "Option Slave: Connection request is initiated at DATAEAGLE slave. Configure and save the master BLE address in the DATAEAGLE slave")

        Me.ToolTipRadioSettings.SetToolTip(Me.PictureBoxShowHelpConnectionInitiator, "Initiator of the BLE Connection." & vbCrLf & "Note: This setting must be identical in Master and Slave." & vbCrLf & vbCrLf & "Option Master: Connection initiated at DATAEAGLE master. Configure and save the slave BLE addresses in the DATAEAGLE Master." & vbCrLf & "Option Slave: Connection request is initiated at DATAEAGLE slave. Configure and save the master BLE address in the DATAEAGLE slave.")

        ' A 10-second pop delay keeps the long multi-line tooltips readable.
        Me.ToolTipRadioSettings.AutoPopDelay = 10000

    End Sub


    Private Sub LoadAmberSettingsDisplay()

        Dim i As Integer = -1


        'In the case of amber one have to reset the range and the channel numbers in the combobox channelnumbers because there is an offset of 1 between amber 869 and amber 915
        If Not (Intern Or superadmin(CurrentForm) = True) Then

            Me.ComboBoxHFRate.Enabled = True

            Me.ComboBoxHFPowerLevel.Enabled = True

            Me.NumericUpDownHFRetries.Enabled = True

            Me.ComboBoxRadioChannel.Enabled = True

        Else

            Me.ComboBoxHFRate.Enabled = True

            Me.ComboBoxHFPowerLevel.Enabled = True

            Me.NumericUpDownHFRetries.Enabled = True

            Me.ComboBoxRadioChannel.Enabled = True

        End If

        ' The items and the text are cleared so the lists never mix channel or rate entries from
        ' another frequency.
        Me.ComboBoxHFPowerLevel.Items.Clear()

        Me.ComboBoxHFRate.Items.Clear()

        Me.ComboBoxRadioChannel.Items.Clear()

        Me.ComboBoxHFPowerLevel.ResetText()

        Me.ComboBoxHFRate.ResetText()

        Me.ComboBoxRadioChannel.ResetText()


        Me.ComboBoxHFPowerLevel.Items.AddRange(Me.hfPowerAmber)

        ' This repeats the byte 7/8 check from the Load handler. Any other pair leaves the channel
        ' and rate lists empty and CurrentFrequency unchanged.
        If de_konfig_buf1((7), CurrentForm) = 51 And de_konfig_buf1((8), CurrentForm) = 51 Then

            Me.CurrentFrequency = 869

            ' Channel 0 is invalid and even channels are reserved. An odd channel i shows
            ' 869.(40+5i) MHz, so channel 1 is "869.45 MHz" and channel 3 is "869.55 MHz".
            For i = 0 To 4

                If i = 0 Then

                    Me.ComboBoxRadioChannel.Items.Add("Channel " + i.ToString() + " - " + "Invalid Channel")

                ElseIf i Mod 2 <> 0 Then

                    Me.ComboBoxRadioChannel.Items.Add("Channel " + i.ToString() + " - " + "869." & (40 + i * 5).ToString() + " MHz")

                Else

                    Me.ComboBoxRadioChannel.Items.Add("Channel " + i.ToString() + " - " + "Reserved")

                End If

            Next


            Me.ComboBoxHFRate.Items.AddRange(Me.hfRateAmber869)

        ElseIf de_konfig_buf1((7), CurrentForm) = 51 And de_konfig_buf1((8), CurrentForm) = 52 Then

            Me.CurrentFrequency = 900

            ' Channels 1..51 are 902 + 0.5*i MHz, so channel 1 is 902.5 and channel 51 is 927.5.
            ' Whole values such as channel 2 print as "903". Channels 0 and 52 are marked invalid.
            For i = 0 To 52

                If i = 0 Or i = 52 Then

                    Me.ComboBoxRadioChannel.Items.Add("Channel " + i.ToString() + " - " + "Invalid Channel")

                Else

                    Me.ComboBoxRadioChannel.Items.Add("Channel " + i.ToString() + " - " + (902 + i * 0.5).ToString() + " MHz")

                End If


            Next

            Me.ComboBoxHFRate.Items.AddRange(Me.hfRateAmber915)

        End If


        Me.TableLayoutPanelHFRetries.Visible = True


        ' These selections index directly into the lists built above, so each stored byte must lie
        ' within its list's item count.
        Me.NumericUpDownHFRetries.Value = de_konfig_buf1((4), CurrentForm)


        Me.ComboBoxHFRate.SelectedIndex = de_konfig_buf4((8), CurrentForm)


        Me.ComboBoxHFPowerLevel.SelectedIndex = de_konfig_buf4((7), CurrentForm)


        Me.ComboBoxRadioChannel.SelectedIndex = de_konfig_buf1((0), CurrentForm)


        Me.GroupBoxPartnerList.Visible = True

        Me.ColumnAdd.Visible = False

        Me.ColumnBluetoothMAC.Visible = False

        Me.ColumnConnectionMode.Visible = False

        Me.ColumnIOCardSlotIndex.Visible = False

        Me.ColumnPartnerIDX.Visible = False


        Me.ColumnActive.Visible = True

        Me.ColumnActive.ReadOnly = False


        ' Clearing DataSource first makes the column rebind to the newly created
        ' ListPartnerAddress instead of keeping the previous list.
        Me.ColumnPartnerAddress.DataSource = Nothing

        Me.ColumnPartnerAddress.DataSource = ListPartnerAddress

        Me.ColumnPartnerAddress.DisplayMember = "Display"

        Me.ColumnPartnerAddress.ValueMember = "Value"


        Me.TableLayoutPanelConnectionSettings.Visible = False


        ' The count is zeroed before SetupRadioPartnerCount runs, so the row loop below uses only
        ' the value that call leaves in radioPartnerCount.
        Me.radioPartnerCount = 0

        i = Me.SetupRadioPartnerCount()


        Me.DataGridViewRadioPartners.Rows.Clear()

        ' The grid height starts at the header height and grows by one row height per partner.
        Me.DataGridViewRadioPartners.Height = partnerTableColumnHeaderHeight

        'Populate partner table
        Dim row As Integer
        Dim address As Integer

        For row = 0 To Me.radioPartnerCount - 1


            'Get partner address
            address = de_konfig_buf5((row), CurrentForm)

            ' Anything above 99 is not in the address list. It is shown as "OFF" (255) so the
            ' combo cell always holds a value the list contains.
            If address > 99 Then

                address = 255

            End If

            Dim cbPopulationResult As Boolean = True


            'Add table row
            Me.DataGridViewRadioPartners.Rows.Add(row,
                                                  My.Resources.add_partner_icon,
                                                  My.Resources.remove_partner_icon,
                                                  My.Resources.edit_partner_icon,
                                                    True,
                                                  "",
                                                  address,
                                                  "",
                                                  Nothing)

            Me.DataGridViewRadioPartners.Height += partnerTableRowHeight

        Next

        ' The extra pixel is added before the cap is applied. A table taller than
        ' partnerTableMaxHeight is clipped to that height and gets a vertical scrollbar; otherwise
        ' scrollbars are turned off.
        Me.DataGridViewRadioPartners.Height += 1

        If Me.DataGridViewRadioPartners.Height > Me.partnerTableMaxHeight Then

            Me.DataGridViewRadioPartners.Height = Me.partnerTableMaxHeight

            Me.DataGridViewRadioPartners.ScrollBars = ScrollBars.Vertical


        Else

            Me.DataGridViewRadioPartners.ScrollBars = ScrollBars.None

        End If

        ' Focus moves to the partner table once it is filled.
        Me.ActiveControl = Me.DataGridViewRadioPartners



    End Sub

End Class
