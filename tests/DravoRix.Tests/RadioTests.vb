Imports System.Reflection
Imports DravoRix

''' <summary>
''' The radio and Bluetooth pages and dialogs: each edit through the page's own handlers, as the
''' program joins them to their events, landing in the configuration bytes; the device library file;
''' the partner, passkey and BLE device dialogs; the BLE status read and the diagnostics window against
''' the device stand-in.
''' </summary>
Public Class RadioTests

    ''' <summary>
    ''' Answers the modal windows (message boxes and dialogs) a step opens: a timer that runs inside
    ''' their message loop hands each new one to answer and records its title and type.
    ''' </summary>
    Private NotInheritable Class ModalAnswer
        Implements IDisposable

        ''' <summary>
        ''' Filled in the order windows are answered, so a test can compare the whole sequence of
        ''' boxes a step opened, e.g. {"Address error", "Address error", "Device name error",
        ''' "Device name error"} for four rejected inputs.
        ''' </summary>
        Public ReadOnly Titles As New List(Of String)
        ''' <summary>
        ''' Class names of the answered forms, kept alongside Titles, so a test can tell which
        ''' dialog type a grid click opened when two types could share a title.
        ''' </summary>
        Public ReadOnly Types As New List(Of String)
        Private ReadOnly Answer As Action(Of Form)
        ''' <summary>
        ''' Every form already answered stays in this set. The same modal window is not answered
        ''' again while it is still closing over the next ticks.
        ''' </summary>
        Private ReadOnly Done As New HashSet(Of Form)
        ''' <summary>
        ''' A form timer ticks through the message loop, so it keeps firing inside the nested loop a
        ''' modal ShowDialog runs, while the test's own call is blocked until that window closes.
        ''' </summary>
        Private WithEvents Ticker As New Timer With {.Interval = 100}

        Public Sub New(answer As Action(Of Form))
            Me.Answer = answer
            ' Starts ticking at once, so a dialog opened by the very next call in the test is
            ' found within about 100 ms.
            Ticker.Start()
        End Sub

        Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
            ' ToList takes a snapshot first, because answering a form can close it and change
            ' Application.OpenForms during the loop.
            For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                ' Done.Add returns False for a form seen before, so each visible modal form is
                ' recorded and answered once. Non-modal windows such as a hosted page are never
                ' touched.
                If open.Modal AndAlso open.Visible AndAlso Done.Add(open) Then
                    Titles.Add(open.Text)
                    Types.Add(open.GetType().Name)
                    ' The answer usually sets DialogResult or clicks a button. On a modal form
                    ' either one ends its ShowDialog loop and returns control to the step that
                    ' opened it.
                    Answer(open)
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stops the ticks, so windows opened after the Using block ends are no longer
            ' answered.
            Ticker.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Setting DialogResult on a modal form closes it with that result, which is what pressing OK
    ''' does in a message box or dialog.
    ''' </summary>
    Private Shared ReadOnly Close As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK
    ''' <summary>
    ''' For steps whose box asks a yes/no question. Every box opened under this answer gets Yes.
    ''' </summary>
    Private Shared ReadOnly SayYes As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes

    ''' <summary>Raises a protected event method (OnLeave, OnCellContentClick ...) as the control does.</summary>
    Private Shared Sub Raise(target As Object, method As String, e As EventArgs)
        ' The search starts at the runtime type of the control, so a handler a derived control
        ' declares is found before the one on its base.
        Dim t As Type = target.GetType()
        Dim m As MethodInfo = Nothing
        While m Is Nothing
            ' DeclaredOnly limits each lookup to one level of the hierarchy. Giving the exact
            ' argument type, e.g. KeyPressEventArgs, picks the overload that takes it, such as
            ' OnKeyPress.
            m = t.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly, Nothing, {e.GetType()}, Nothing)
            ' Climbs one base type per round until some level declares the method;
            ' TextBox.OnLeave, for example, is found on Control.
            t = t.BaseType
        End While
        ' Calling the protected On... method raises the event exactly as the control itself would,
        ' so the page's own handlers run in the order the program wired them.
        m.Invoke(target, {e})
    End Sub

    Private Shared Sub Pump(milliseconds As Integer)
        ' A wall-clock deadline rather than a loop count, so the wait lasts about the given time
        ' whatever each DoEvents costs.
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            ' Handles queued window messages, so timers and text updates posted to the UI thread
            ' by serial reads reach the controls while the test waits.
            Application.DoEvents()
            ' The short sleep keeps the loop from spinning a core between message checks. It also
            ' bounds the overshoot past the deadline to about 20 ms.
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Shows a page in a form, so its Load runs as when the device window adds it.</summary>
    Private Shared Function Host(page As Control) As Form
        Dim window As New Form With {.Width = 1100, .Height = 900}
        ' A child control only reports Visible as True once its parent form is shown, so the panel
        ' visibility assertions rely on this form being on screen.
        window.Controls.Add(page)
        window.Show()
        ' Lets the Load event and the first layout run before the test reads the page's controls.
        Application.DoEvents()
        Return window
    End Function

    Private Shared Sub ClearSlot()
        ' The tests work in slot 1 of every configuration buffer, so the current form index is set
        ' to match before any page or dialog reads its bytes.
        FormMainTemplate.CurrentForm = 1
        ' Intern and superadmin are shared flags that change which buttons and pages appear. They
        ' are reset so a test that set them cannot leak into the next one.
        Intern = False
        superadmin(1) = False
        For Each buffer In {de_konfig_buf1, de_konfig_buf4, de_konfig_buf5, de_konfig_buf6, de_konfig_buf7, de_konfig_buf8, de_konfig_buf9}
            ' Only column 1, the slot in use, is zeroed, over the full first dimension of each
            ' byte buffer.
            For i = 0 To buffer.GetUpperBound(0) : buffer(i, 1) = 0 : Next
        Next
        ' Zeroes security bytes 0 to 128 of slot 1. The passkey test later reads bytes 2 and 3
        ' from this range.
        For i = 0 To 128 : de_konfig_security(i, 1) = 0 : Next
        For Each funk In {de_konfig_funk1, de_konfig_funk2}
            ' Bytes 0 to 480 of slot 1 in both BLE device buffers; the dialog tests read active
            ' flag, name, MAC and pairing code from this range.
            For i = 0 To 480 : funk(i, 1) = 0 : Next
        Next
        For slot = 0 To 20
            ' The radio buffer has a device index as its first dimension: indexes 0 to 20, bytes 0
            ' to 1024 each, are cleared for slot 1.
            For i = 0 To 1024 : de_konfig_radio(slot, i, 1) = 0 : Next
        Next
    End Sub

    Private Shared Sub SetText(buffer As Byte(,), at As Integer, text As String)
        ' Writes one byte per character from position at upward, e.g. "2700" at 6 fills bytes 6 to
        ' 9. Nothing is cleared after the text, so no terminator is added.
        For i = 0 To text.Length - 1 : buffer(at + i, 1) = CByte(AscW(text(i))) : Next
    End Sub

    Private Shared Function Text(buffer As Byte(,), from As Integer, count As Integer) As String
        ' Reads count bytes from position from as characters, so zero bytes come back as NUL
        ' characters instead of ending the string.
        Return New String(Enumerable.Range(from, count).Select(Function(i) ChrW(buffer(i, 1))).ToArray())
    End Function

    ''' <summary>Partner n's MAC as ControlRadioSettings keeps it in de_konfig_buf8 (3 and 6 split).</summary>
    Private Shared Function PartnerMAC(n As Integer) As String
        Select Case n
            ' Partner 3 is split: 8 characters at bytes 24 to 31 and the last 4 at bytes 41 to 44,
            ' joined into one 12-digit address.
            Case 3 : Return Text(de_konfig_buf8, 24, 8) & Text(de_konfig_buf8, 41, 4)
            ' Partner 4 follows the tail of partner 3, at bytes 45 to 56.
            Case 4 : Return Text(de_konfig_buf8, 45, 12)
            ' Partners 1 and 2 are contiguous: for n = 2 the offset is 12 * (2 - 1) = 12, giving
            ' bytes 12 to 23.
            Case Else : Return Text(de_konfig_buf8, 12 * (n - 1), 12)
        End Select
    End Function

    Private Shared Function Library(ParamArray devices As String()) As System.Data.DataTable
        Dim table As New System.Data.DataTable
        table.Columns.Add("DeviceSelect", GetType(Boolean))
        table.Columns.Add("MACAddress", GetType(String))
        table.Columns.Add("DeviceName", GetType(String))
        For Each device In devices
            ' Each entry is "MAC:name", split at the colon. Every new row starts with DeviceSelect
            ' False.
            table.Rows.Add(False, device.Split(":"c)(0), device.Split(":"c)(1))
        Next
        Return table
    End Function

    ' ---- ControlRadioBluetooth ----

    <Fact>
    Public Sub BluetoothPageShowsTheStoredValuesAndStoresAnIOCardAddressAsThatPartnersMAC()
        ' The configuration buffers are shared globals, so every test starts by clearing them.
        ClearSlot()
        de_bl_device_library = Library()
        ' 128 Or 2 = 130: the low bits select address discovery 2, and the final assertion checks
        ' that the MAC edit leaves bit 7 untouched.
        de_konfig_buf4(23, 1) = 128 Or 2
        de_konfig_buf4(7, 1) = 5
        de_konfig_buf4(18, 1) = 30
        ' Partner 1's MAC in the buffer, and the local address in de_konfig_buf6 from byte 13, as
        ' the page displays them.
        SetText(de_konfig_buf8, 0, "001A7DDA7113")
        SetText(de_konfig_buf6, 13, "001A7DDA7100")
        Dim page As New ControlRadioBluetooth
        Using window = Host(page)
            Assert.Equal("2 - IO Card selection", page.ComboBoxAddressDiscovery.Text)
            Assert.True(page.TableLayoutPanelIOCard.Visible)
            Assert.False(page.TableLayoutPanelBluetoothAddress.Visible)
            Assert.Equal("001A7DDA7113", page.TextBoxBluetoothAddress1.Text)
            Assert.Equal("", page.TextBoxBluetoothAddress2.Text)
            Assert.Equal("001A7DDA7100", page.TextBoxLocalAddress.Text)
            Assert.Equal("5", page.ComboBoxHFPower.Text)
            Assert.Equal(30D, page.NumericUpDownConnectionInterval.Value)

            ' Typed with colons and in lower case. On leaving, the page strips the colons,
            ' upper-cases the digits and stores them in partner 3's split bytes.
            page.TextBoxBluetoothAddress3.Text = "00:1a:7d:da:71:99"
            Raise(page.TextBoxBluetoothAddress3, "OnLeave", EventArgs.Empty)
            Assert.Equal("001A7DDA7199", PartnerMAC(3))
            Assert.Equal("001A7DDA7199", page.TextBoxBluetoothAddress3.Text)
            Assert.Equal(128 Or 2, de_konfig_buf4(23, 1))
        End Using
    End Sub

    ''' <summary>
    ''' Worked values: starting from 130, index 2 gives 128 Or 8 = 136 and index 0 gives 128, so bit
    ''' 7 survives each change of mode.
    ''' </summary>
    <Fact>
    Public Sub BluetoothAddressModeReplacesBitsOneToSixOfByte23AndShowsItsAddresses()
        ClearSlot()
        de_bl_device_library = Library()
        de_konfig_buf4(23, 1) = 128 Or 2
        Dim page As New ControlRadioBluetooth
        Using window = Host(page)
            ' The SelectedIndexChanged handler writes the byte at once; no Leave event is needed
            ' for a combo box.
            page.ComboBoxAddressDiscovery.SelectedIndex = 2
            Assert.Equal(128 Or 8, de_konfig_buf4(23, 1))
            Assert.False(page.TableLayoutPanelIOCard.Visible)
            Assert.False(page.TableLayoutPanelBluetoothAddress.Visible)
            page.ComboBoxAddressDiscovery.SelectedIndex = 0
            Assert.Equal(128, de_konfig_buf4(23, 1))
            Assert.True(page.TableLayoutPanelBluetoothAddress.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Starts with bit 7 clear and value 2, so the IO card panel with its library combo boxes is
    ''' the one in use.
    ''' </summary>
    <Fact>
    Public Sub BluetoothAddressesAreCheckedPickedFromTheLibraryAndAdvancedSettingsStored()
        ClearSlot()
        de_bl_device_library = Library("001A7DDA7155:Sensor card", "001A7DDA7166:Valve island")
        de_konfig_buf4(23, 1) = 2
        SetText(de_konfig_buf8, 12, "001A7DDA7114")
        Dim page As New ControlRadioBluetooth
        Using window = Host(page), answer As New ModalAnswer(Close)
            ' Items list the library's device names in table order. Picking index 1 stores the MAC
            ' of that row, not its name, as partner 4.
            Assert.Equal({"Sensor card", "Valve island"}, page.ComboBoxBluetoothMAC4.Items.Cast(Of String)())
            page.ComboBoxBluetoothMAC4.SelectedIndex = 1
            Assert.Equal("001A7DDA7166", PartnerMAC(4))
            Assert.Equal("001A7DDA7166", page.TextBoxBluetoothAddress4.Text)

            ' Ten digits are too short. The error box is answered OK, and both the buffer and the
            ' text box go back to the stored partner 2 address.
            page.TextBoxBluetoothAddress2.Text = "001A7DDA71"
            Raise(page.TextBoxBluetoothAddress2, "OnLeave", EventArgs.Empty)
            Assert.Equal({"MAC address error."}, answer.Titles)
            Assert.Equal("001A7DDA7114", PartnerMAC(2))
            Assert.Equal("001A7DDA7114", page.TextBoxBluetoothAddress2.Text)

            ' The advanced panel starts hidden, so it is opened before its controls are edited.
            page.ButtonAdvanced.PerformClick()
            Assert.True(page.TableLayoutPanelAdvanced.Visible)
            page.ComboBoxHFPower.SelectedIndex = 8
            ' HF power is stored as the list index itself: index 8 gives byte 8.
            Assert.Equal(8, de_konfig_buf4(7, 1))
            page.NumericUpDownConnectionInterval.Value = 40
            ' The connection interval is stored on Leave, not on each change of Value.
            Raise(page.NumericUpDownConnectionInterval, "OnLeave", EventArgs.Empty)
            Assert.Equal(40, de_konfig_buf4(18, 1))
        End Using
    End Sub

    ' ---- Bluetooth device library ----

    <Fact>
    Public Sub DeviceLibraryFileIsWrittenAndReadBackSkippingMalformedLines()
        ' The real per-user library file is used. Its current text is kept here and put back in
        ' Finally, so the test leaves the user's file as it found it.
        Dim file As String = Application.LocalUserAppDataPath & "/BLDeviceLibrary.txt"
        Dim kept As String = If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
        Try
            de_bl_device_library = Library("001A7DDA7155:Sensor card", "001A7DDA7166:Valve island")
            WriteBLDeviceLibrary()
            Assert.Equal({"001A7DDA7155:Sensor card", "001A7DDA7166:Valve island"}, IO.File.ReadAllLines(file))

            ' Adds a line with no colon, one with two colons, and one well-formed line. Reading
            ' back keeps the two earlier rows, adds Pump as row 2, and drops both malformed lines.
            IO.File.AppendAllText(file, "no separator" & vbCrLf & "A:B:C" & vbCrLf & "001A7DDA7177:Pump" & vbCrLf)
            ReadBLDeviceLibrary()
            Assert.Equal({"001A7DDA7155", "001A7DDA7166", "001A7DDA7177"}, de_bl_device_library.Rows.Cast(Of System.Data.DataRow)().Select(Function(r) CStr(r("MACAddress"))))
            Assert.Equal("Pump", de_bl_device_library.Rows(2)("DeviceName"))
        Finally
            ' Deletes the file if it did not exist before; otherwise restores the kept text.
            If kept Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, kept)
        End Try
    End Sub

    <Fact>
    Public Sub DeviceLibraryDialogShowsAddsAndSavesTheLibrary()
        Dim file As String = Application.LocalUserAppDataPath & "/BLDeviceLibrary.txt"
        Dim kept As String = If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
        Try
            de_bl_device_library = Library("001A7DDA7155:Sensor card")
            Dim dialog As New FormBLDeviceLibrary
            ' Shown non-modally so the test keeps control; DoEvents lets the grid bind to the
            ' library table.
            dialog.Show()
            Application.DoEvents()
            Assert.Equal("001A7DDA7155", dialog.DataGridViewDeviceTable.Rows(0).Cells("MACAddress").Value)
            ' Runs inside the modal loop of the add dialog: it fills in a valid address and name
            ' and clicks Add, which closes the dialog with its result.
            Using answer As New ModalAnswer(Sub(f)
                                                Dim add = CType(f, FormAddBLDevice)
                                                add.TextBoxBluetoothAddress.Text = "001A7DDA7166"
                                                add.TextBoxDeviceName.Text = "Valve island"
                                                add.ButtonAdd.PerformClick()
                                            End Sub)
                ' PerformClick returns only after the modal add dialog has closed, so the new row
                ' can be checked right after.
                dialog.ButtonAddDevice.PerformClick()
            End Using
            Assert.Equal("Valve island", dialog.DataGridViewDeviceTable.Rows(1).Cells("DeviceName").Value)
            ' Saving writes the file from the grid and leaves two rows in the global table.
            dialog.ButtonSaveAndExit.PerformClick()
            Assert.Equal({"001A7DDA7155:Sensor card", "001A7DDA7166:Valve island"}, IO.File.ReadAllLines(file))
            Assert.Equal(2, de_bl_device_library.Rows.Count)
        Finally
            If kept Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, kept)
        End Try
    End Sub

    <Fact>
    Public Sub AddDeviceAcceptsTwelveHexDigitsAndANameOfUpTo25Characters()
        ' OK answers each error box, so the button handler returns and the loop can check the next
        ' input.
        Using answer As New ModalAnswer(Close)
            ' Four rejected pairs: 10 digits, non-hex ZZ, an empty name, and a 26-character name.
            ' The first two give address errors, the last two name errors.
            For Each wrong In {({"001A7DDA71", "Sensor"}), ({"001A7DDA71ZZ", "Sensor"}), ({"001A7DDA7155", ""}), ({"001A7DDA7155", New String("n"c, 26)})}
                Using add As New FormAddBLDevice
                    add.Show()
                    add.TextBoxBluetoothAddress.Text = wrong(0)
                    add.TextBoxDeviceName.Text = wrong(1)
                    add.ButtonAdd.PerformClick()
                    ' A rejected input leaves DialogResult not OK, so a modal caller would not
                    ' take the entry.
                    Assert.NotEqual(DialogResult.OK, add.DialogResult)
                End Using
            Next
            Assert.Equal({"Address error", "Address error", "Device name error", "Device name error"}, answer.Titles)
        End Using
        Using add As New FormAddBLDevice
            add.Show()
            ' Surrounding spaces are trimmed from both fields while the mixed case of the digits
            ' is kept, as the two property assertions show.
            add.TextBoxBluetoothAddress.Text = " 001a7dDA7155 "
            add.TextBoxDeviceName.Text = "Sensor card "
            add.ButtonAdd.PerformClick()
            Assert.Equal(DialogResult.OK, add.DialogResult)
            Assert.Equal("001a7dDA7155", add.MACAddress)
            Assert.Equal("Sensor card", add.DeviceName)
        End Using
    End Sub

    ' ---- radio partners (ControlRadioSettings, FormAddEditRadioPartner) ----

    <Fact>
    Public Sub PartnerDialogTakesAnAddressAndAMACAndResetsThePartner()
        ' radioType 1 with isNew set. SayYes answers every box the steps open with Yes.
        Using answer As New ModalAnswer(SayYes), partner As New FormAddEditRadioPartner With {.radioType = 1, .isNew = True}
            partner.Show()
            ' For a new partner, focusing the address box fills in 2 and marks the partner active.
            Raise(partner.NumericUpDownPartnerAddress, "OnGotFocus", EventArgs.Empty)
            Assert.Equal(2D, partner.NumericUpDownPartnerAddress.Value)
            Assert.True(partner.active)
            ' With the MAC filter off, the MAC box shows the page's filter-off text instead of an
            ' address.
            Assert.Equal(ControlRadioSettings.StrMACFilterOff, partner.TextBoxPartnerMAC.Text)

            partner.CheckBoxMACFilter.Checked = True
            partner.TextBoxPartnerMAC.Text = "aa:bb:cc:dd:ee:ff"
            ' Colons are removed and digits upper-cased. A later invalid text keeps the last good
            ' MAC and shows the error box.
            Raise(partner.TextBoxPartnerMAC, "OnLeave", EventArgs.Empty)
            Assert.Equal("AABBCCDDEEFF", partner.partnerMAC)
            partner.TextBoxPartnerMAC.Text = "not a MAC"
            Raise(partner.TextBoxPartnerMAC, "OnLeave", EventArgs.Empty)
            Assert.Equal("AABBCCDDEEFF", partner.partnerMAC)
            Assert.Equal({"MAC address error."}, answer.Titles)

            ' Reset brings the partner back to the empty-slot values: inactive, address 255,
            ' twelve zeros.
            partner.ButtonReset.PerformClick()
            Assert.False(partner.active)
            Assert.Equal(255US, partner.partnerAddress)
            Assert.Equal("000000000000", partner.partnerMAC)
        End Using
    End Sub

    <Fact>
    Public Sub PartnerGridPaintsItsIconsAndEditsAndRemovesPartnersThroughThem()
        ClearSlot()
        ' Set so the grid shows the partner count the assertion below expects, four rows.
        ControlRadioSettings.FeatureBLEMaxPartners = False
        de_konfig_buf1(1, 1) = 1
        de_konfig_buf1(7, 1) = 55 : de_konfig_buf1(8, 1) = 51 : de_konfig_buf1(9, 1) = 48
        ' Tuples of (index, address byte, de_konfig_buf7 byte, MAC). The first two are partners 1
        ' and 2 at addresses 2 and 3. The last two carry 255, 255 and zeros, the values an empty
        ' slot has after Reset.
        For Each row In {(0, 2, 0, "001A7DDA7201"), (1, 3, 0, "001A7DDA7202"), (2, 255, 255, "000000000000"), (3, 255, 255, "000000000000")}
            de_konfig_buf5(row.Item1, 1) = CByte(row.Item2)
            de_konfig_buf7(row.Item1, 1) = CByte(row.Item3)
            ' SavePartnerMAC numbers partners from 1, hence index plus one. Partner 3 lands in the
            ' split bytes PartnerMAC reads.
            ControlRadioSettings.SavePartnerMAC(row.Item1 + 1, row.Item4)
        Next
        Dim page As New ControlRadioSettings
        Using window = Host(page)
            Dim grid = page.DataGridViewRadioPartners
            Assert.Equal(4, grid.Rows.Count)
            ' Drawing into a bitmap makes the grid paint every cell, so the icon painting code
            ' runs. The picture is discarded.
            Using picture As New System.Drawing.Bitmap(grid.Width, grid.Height)
                grid.DrawToBitmap(picture, New System.Drawing.Rectangle(0, 0, grid.Width, grid.Height))
            End Using

            ' Fills the add dialog with address 4 and a filtered MAC, committing the MAC through
            ' Leave before saving.
            Using answer As New ModalAnswer(Sub(f)
                                                Dim partner = CType(f, FormAddEditRadioPartner)
                                                partner.NumericUpDownPartnerAddress.Value = 4
                                                partner.CheckBoxMACFilter.Checked = True
                                                partner.TextBoxPartnerMAC.Text = "001A7DDA7203"
                                                Raise(partner.TextBoxPartnerMAC, "OnLeave", EventArgs.Empty)
                                                partner.ButtonAddSave.PerformClick()
                                            End Sub)
                ' Column 3 on row 2, an empty slot, opens the add dialog. Saving writes address 4
                ' into de_konfig_buf5 byte 2, 0 into de_konfig_buf7 byte 2, and the MAC as partner
                ' 3.
                Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(3, 2))
                Assert.Equal({"Add new partner"}, answer.Titles)
            End Using
            Assert.Equal(4, de_konfig_buf5(2, 1))
            Assert.Equal(0, de_konfig_buf7(2, 1))
            Assert.Equal("001A7DDA7203", PartnerMAC(3))

            ' Column 3 on a used row opens the same dialog as an editor. Saving it unchanged keeps
            ' address 2.
            Using answer As New ModalAnswer(Sub(f) CType(f, FormAddEditRadioPartner).ButtonAddSave.PerformClick())
                Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(3, 0))
                Assert.Equal({"Edit partner settings"}, answer.Titles)
            End Using
            Assert.Equal(2, de_konfig_buf5(0, 1))

            ' Column 2 removes partner 2 without a dialog, putting back 255, 255 and zeros.
            Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(2, 1))
            Assert.Equal(255, de_konfig_buf5(1, 1))
            Assert.Equal(255, de_konfig_buf7(1, 1))
            Assert.Equal("000000000000", PartnerMAC(2))

            ' Leaving the grid with an active row that has no address asks to correct it.
            grid.Rows(1).Cells(4).Value = True
            ' The plausibility box is answered OK so Validating can finish.
            Using answer As New ModalAnswer(Close)
                Raise(grid, "OnValidating", New System.ComponentModel.CancelEventArgs())
                Assert.Equal({"Radio partners: Plausibility check"}, answer.Titles)
            End Using

            ' The station address changes through the spin buttons only (Mono has no HideCaret).
            Raise(page.NumericUpDownStationAddress, "OnGotFocus", EventArgs.Empty)
            ' The key press is marked handled, so a typed digit never reaches the box.
            Dim typed As New KeyPressEventArgs("5"c)
            Raise(page.NumericUpDownStationAddress, "OnKeyPress", typed)
            Assert.True(typed.Handled)
        End Using
    End Sub

    ' ---- passkey (ControlRadioSecurity, FormBLEViewChangePasskey) ----

    <Fact>
    Public Sub PasskeyDialogSavesOnlyTwoMatchingPasskeysFrom1To65534()
        ' MODIFY mode shows the editable fields with the Save button.
        Using dialog As New FormBLEViewChangePasskey With {.Mode = View_Passkey_Mode_t.MODIFY}
            dialog.Show()
            Application.DoEvents()
            ' The confirm box must lie inside the passkey panel (Mono stretched its percent rows).
            Assert.True(New System.Drawing.Rectangle(System.Drawing.Point.Empty, dialog.FlowLayoutPanelBLEPasskey.ClientSize).Contains(dialog.TableLayoutPanelConfirmPasskey.Bounds))
            ' 4711 against 4712 is a mismatch, which keeps Save disabled.
            dialog.TextBoxNewPasskey.Text = "4711"
            dialog.TextBoxConfirmPasskey.Text = "4712"
            Assert.False(dialog.ButtonSave.Enabled)
            Assert.Equal("Passkeys do not match", dialog.LabelConfirmPasskeyError.Text)
            ' 0 and 65535 both fall outside 1 to 65534 and give a range error. A non-digit such as
            ' "47a1" gives a format error.
            dialog.TextBoxNewPasskey.Text = "0"
            Assert.Equal("Range error", dialog.LabelPasskeyError.Text)
            dialog.TextBoxNewPasskey.Text = "65535"
            Assert.Equal("Range error", dialog.LabelPasskeyError.Text)
            dialog.TextBoxNewPasskey.Text = "47a1"
            Assert.Equal("Format error", dialog.LabelPasskeyError.Text)
            Assert.False(dialog.ButtonSave.Enabled)
            ' Once both boxes hold 4712, Save is enabled and NewPasskey returns the value as an
            ' unsigned 16-bit number.
            dialog.TextBoxNewPasskey.Text = "4712"
            Assert.True(dialog.ButtonSave.Enabled)
            dialog.ButtonSave.PerformClick()
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.Equal(4712US, dialog.NewPasskey)
        End Using
        ' VIEW mode only shows the passkey given through NewPasskey, with Save hidden.
        Using dialog As New FormBLEViewChangePasskey With {.Mode = View_Passkey_Mode_t.VIEW, .NewPasskey = 4660}
            dialog.Show()
            Assert.Equal("4660", dialog.TextBoxNewPasskey.Text)
            Assert.False(dialog.ButtonSave.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Intern makes the reset button visible. Both shared flags are put back in Finally, so the
    ''' other tests do not see them.
    ''' </summary>
    <Fact>
    Public Sub SecurityPageChangesAndResetsThePasskeyWhichBlock70Carries()
        ClearSlot()
        Intern = True
        Try
            Dim page As New ControlRadioSecurity
            Using window = Host(page)
                Assert.True(page.ButtonResetPasskey.Visible)
                Using answer As New ModalAnswer(Sub(f)
                                                    Dim dialog = CType(f, FormBLEViewChangePasskey)
                                                    dialog.TextBoxNewPasskey.Text = "4711"
                                                    dialog.TextBoxConfirmPasskey.Text = "4711"
                                                    dialog.ButtonSave.PerformClick()
                                                End Sub)
                    page.ButtonChangePasskey.PerformClick()
                End Using
                ' 4711 is 0x1267, stored high byte first in security bytes 2 and 3, and the page
                ' marks the security block as changed.
                Assert.Equal(New Byte() {&H12, &H67}, {de_konfig_security(2, 1), de_konfig_security(3, 1)})
                Assert.True(IsUpdateSecurity)

                ' Reset opens the passkey dialog again; saving it without typing writes the reset
                ' passkey bytes.
                Using answer As New ModalAnswer(Sub(f) CType(f, FormBLEViewChangePasskey).ButtonSave.PerformClick())
                    page.ButtonResetPasskey.PerformClick()
                End Using
                Assert.Equal(New Byte() {&H70, &HB3}, {de_konfig_security(2, 1), de_konfig_security(3, 1)})
            End Using
            Using device As New StandIn("radio869_1330.txt"), serial = device.Connect()
                Assert.Equal(1, SendConfiguration(70))
                Assert.Equal(New Byte() {&H70, &HB3}, device.Device.Blocks(70).Skip(2).Take(2))
            End Using
        Finally
            Intern = False
            IsUpdateSecurity = False
        End Try
    End Sub

    ' ---- Radio Select (internal users only) ----

    <Fact>
    Public Sub RadioSelectNodeOpensThePageForInternalUsersAndSetsTheModuleCodes()
        ClearSlot()
        Intern = True
        Try
            ' Text in de_konfig_buf1 from byte 6 and in de_konfig_buf6 from byte 0 is set before
            ' the tree is built from these buffers.
            SetText(de_konfig_buf1, 6, "2700")
            SetText(de_konfig_buf6, 0, "19.6")
            Using device As New DATAEAGLE_Wizard.FormDevice
                device.TreeView_Create()
                ' The node is looked up by its text under the Radio node, and Single requires
                ' exactly one match.
                Dim node = device.TreeViewDevice.Nodes(0).Nodes("Radio").Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "Radio Select")
                ' A raised left click on the node places the page as the first control of the main
                ' panel, which the cast below relies on.
                Raise(device.TreeViewDevice, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
                Dim page = CType(device.PanelDeviceMain.Controls(0), ControlRadioSelect)
                ' Index 4 stores 4 in byte 23 and 51, 51 in de_konfig_buf1 bytes 7 and 8.
                page.ComboBoxRadioSelect.SelectedIndex = 4
                Assert.Equal(4, de_konfig_buf4(23, 1))
                Assert.Equal(New Byte() {51, 51}, {de_konfig_buf1(7, 1), de_konfig_buf1(8, 1)})
            End Using
        Finally
            Intern = False
        End Try
    End Sub

    ' ---- BLE device tables and their dialogs ----

    <Fact>
    Public Sub BLEStatusReadFillsTheStatusColumnFromBlock243()
        ClearSlot()
        Using device As New StandIn("blegateway2730.txt"), serial = device.Connect()
            serial.Close()
            Dim page As New ControlRadioBLEConnect
            Using window = Host(page)
                page.ButtonGetStatus.PerformClick()
                ' The status column is the grid's last one. Rows 0 to 2 give Active, Connecting
                ' and None.
                Dim status = page.DataGridViewBLEDeviceTable.Columns.Count - 1
                Assert.Equal("Active", page.DataGridViewBLEDeviceTable.Rows(0).Cells(status).Value)
                Assert.Equal("Connecting", page.DataGridViewBLEDeviceTable.Rows(1).Cells(status).Value)
                Assert.Equal("None", page.DataGridViewBLEDeviceTable.Rows(2).Cells(status).Value)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BLEDeviceTableOpensTheDialogOfTheDevicesTypeAndKeepsItsRowsOnLoad()
        ClearSlot()
        ' Slot 1 is marked active with type 1 in byte 48. Slot 2 is marked active with byte 48
        ' left at 0.
        de_konfig_radio(1, 0, 1) = 1 : de_konfig_radio(1, 48, 1) = 1
        de_konfig_radio(2, 0, 1) = 1
        Using answer As New ModalAnswer(Close)
            Dim page As New ControlRadioBLEConnect
            Using window = Host(page)
                Dim grid = page.DataGridViewBLEDeviceTable
                ' Loading the table opens no box.
                Assert.Empty(answer.Titles)
                ' Moving the current cell leaves slot 1 active, and row 0 shows it ticked.
                grid.CurrentCell = grid.Rows(0).Cells(2)
                Assert.Equal(1, de_konfig_radio(1, 0, 1))
                Assert.True(CBool(grid.Rows(0).Cells(0).Value))

                ' Picking the X-treme IO type from the column's list stores its number in byte 48.
                grid.Rows(1).Cells(5).Value = CType(grid.Columns(5), DataGridViewComboBoxColumn).Items(3)
                Assert.Equal(3, de_konfig_radio(2, 48, 1))
                ' The second-to-last column opens the dialog for each row's type: type 1 in row 0
                ' and type 3 in row 1 give the two form types asserted below.
                Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(grid.Columns.Count - 2, 0))
                Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(grid.Columns.Count - 2, 1))
                Assert.Equal({"FormRadioBLEDeviceConfiguration", "FormBLEDEXtreme"}, answer.Types)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BLEDeviceDialogsStoreActiveMACNameAndPairingCodeInTheSlot()
        ClearSlot()
        ' DeviceIdx 1 writes to de_konfig_funk1: byte 0 is the active flag and bytes 16 to 27 hold
        ' the MAC without colons.
        Using dialog As New FormRadioBLEDeviceConfiguration With {.DeviceIdx = 1}
            dialog.Show()
            dialog.CheckBoxActive.Checked = True
            dialog.TextBoxMac.Text = "AA:BB:CC:DD:EE:FF"
            Raise(dialog.TextBoxMac, "OnLeave", EventArgs.Empty)
            dialog.TextBoxPCode.Text = "123456"
            ' The pairing code goes to bytes 28 to 31 high byte first: 123456 is 0x0001E240, hence
            ' 0, 1, E2, 40.
            Raise(dialog.TextBoxPCode, "OnLeave", EventArgs.Empty)
            Assert.Equal(1, de_konfig_funk1(0, 1))
            Assert.Equal("AABBCCDDEEFF", Text(de_konfig_funk1, 16, 12))
            Assert.Equal({0, 1, &HE2, &H40}, Enumerable.Range(28, 4).Select(Function(i) CInt(de_konfig_funk1(i, 1))))
        End Using
        ' DeviceIdx 2 writes to de_konfig_funk2. The MAC box starts disabled and is checked before
        ' the device is made active.
        Using answer As New ModalAnswer(Close), dialog As New FormBLEDEXtreme With {.DeviceIdx = 2}
            dialog.Show()
            Assert.False(dialog.TextBoxMac.Enabled)
            dialog.CheckBoxActive.Checked = True
            dialog.TextBoxName.Text = "IO unit B"
            ' The name fills bytes 2 to 15: 9 characters followed by 5 zero bytes.
            Raise(dialog.TextBoxName, "OnLeave", EventArgs.Empty)
            dialog.TextBoxMac.Text = "001A7DDA7302"
            Raise(dialog.TextBoxMac, "OnLeave", EventArgs.Empty)
            dialog.TextBoxPCode.Text = "99"
            Raise(dialog.TextBoxPCode, "OnLeave", EventArgs.Empty)
            ' "-1" is refused with the pairing code box, and byte 31 keeps the 99 stored just
            ' before.
            dialog.TextBoxPCode.Text = "-1"
            Raise(dialog.TextBoxPCode, "OnLeave", EventArgs.Empty)
            Assert.Equal({"Invalid Pairing Code"}, answer.Titles)
            Assert.Equal(1, de_konfig_funk2(0, 1))
            Assert.Equal("IO unit B" & New String(ChrW(0), 5), Text(de_konfig_funk2, 2, 14))
            Assert.Equal("001A7DDA7302", Text(de_konfig_funk2, 16, 12))
            Assert.Equal(99, de_konfig_funk2(31, 1))
        End Using
    End Sub

    ' ---- BLE diagnostics window ----

    <Fact>
    Public Sub DiagnosticsWindowShowsTheDevicesDebugTextAndSwitchesDiagnosticMode()
        ClearSlot()
        Using device As New StandIn("gateway7050.txt"), serial = device.Connect()
            serial.Close()
            Using window As New FormBLEDiagnosisvb
                window.Show()
                Application.DoEvents()
                ' The window reads the radio mode from the device when it is shown.
                Assert.Equal("Gateway", window.ComboBoxRadioMode.Text)
                window.ButtonShowTerminal.PerformClick()
                window.ButtonToggleSniffer.PerformClick()
                Assert.Equal("Debug mode ON", window.ButtonToggleSniffer.Text)
                ' The radio sends a line each second; right after the second one has been shown, the
                ' port is quiet long enough for the off command's echo to be read alone.
                Dim terminal As Control = window.ShellControlTerminal.Controls(0)
                ' Waits at most 5 seconds for the second debug line, so a silent radio cannot hang
                ' the test.
                Dim until As Date = Now.AddSeconds(5)
                While Not terminal.Text.Contains("BLE debug 2") AndAlso Now < until
                    Pump(50)
                End While
                ' The extra 200 ms lets the second line's text settle before the off command is
                ' sent.
                Pump(200)
                Assert.Contains("BLE debug 1: radio mode 0, 2 devices found", terminal.Text)
                ' DeactivateSniffer returns True once the off command has been answered.
                Assert.True(window.DeactivateSniffer())

                ' Each click toggles the label, and the radio mode read back switches between
                ' Diagnostic and Gateway.
                window.ButtonDiagnosticMode.PerformClick()
                Assert.Equal("Diagnostic mode ON", window.ButtonDiagnosticMode.Text)
                Assert.Equal("Diagnostic", window.ComboBoxRadioMode.Text)
                window.ButtonDiagnosticMode.PerformClick()
                Assert.Equal("Diagnostic mode OFF", window.ButtonDiagnosticMode.Text)
                Assert.Equal("Gateway", window.ComboBoxRadioMode.Text)
                window.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BLEApplicationPageOpensTheDiagnosticsWindowThatReadsTheRadioMode()
        ClearSlot()
        Using device As New StandIn("blegateway2730.txt"), serial = device.Connect()
            serial.Close()
            Dim page As New ControlRadioBLEApp
            ' Here the answer closes the window itself rather than setting a result, since the
            ' diagnostics window is not a yes/no dialog. Types records which form opened.
            Using window = Host(page), answer As New ModalAnswer(Sub(f) f.Close())
                page.ButtonSettingsDiagnostics.PerformClick()
                Assert.Equal({"FormBLEDiagnosisvb"}, answer.Types)
            End Using
        End Using
    End Sub

    ''' <summary>The scan page loads every setting and all 20 slots when stored bytes fall outside its lists (FF on an unset device).</summary>
    <Fact>
    Public Sub BLEScanPageLoadsPastStoredIndexesItsListsDoNotHold()
        ClearSlot()
        ' 255 is the byte an unset device holds. These bytes would index past the lists on the
        ' page.
        de_konfig_buf9(34, 1) = 255 : de_konfig_buf9(65, 1) = 255 : de_konfig_buf9(78, 1) = 255
        de_konfig_radio(1, 48, 1) = 255
        ' A zero device count gives the status text checked below.
        de_funk_status(2, 1) = 0
        Dim page As New ControlRadioBLEScan
        Using window = Host(page)
            ' An out-of-range stored index falls back to the first entry, and all 20 filter rows
            ' still load.
            Assert.Equal(0, page.ComboBoxConnectionMode.SelectedIndex)
            Assert.Equal(20, page.DataGridViewBLEDeviceFilterTable.Rows.Count)
            Assert.Equal("0 devices found", page.LabelScanStatus.Text)
        End Using
    End Sub

    ' ---- ControlAmberWireless ----

    ''' <summary>An 869 MHz page whose stored channel is the invalid channel 0 warns and stores channel 1.</summary>
    <Fact>
    Public Sub AmberPageReplacesAStoredInvalidChannel()
        ClearSlot()
        ' These two identification bytes select the 869 MHz page. ClearSlot has left channel byte
        ' 0 at 0, the invalid channel.
        de_konfig_buf1(7, 1) = &H33 : de_konfig_buf1(8, 1) = &H33
        ' Load shows the warning, and OK answers it. The window is disposed before the answer
        ' timer, in reverse order of the Using list.
        Using answers As New ModalAnswer(Close), window = Host(New ControlAmberWireless)
            Assert.Equal({"Channel Invalid"}, answers.Titles)
        End Using
        ' After the warning, channel 1 is stored in byte 0.
        Assert.Equal(1, CInt(de_konfig_buf1(0, 1)))
    End Sub
End Class
