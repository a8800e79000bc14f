Imports System.IO
Imports System.IO.Ports
Public Module DravoRix
#Region "Global declarations"
    ''' <summary>
    ''' Holds the Bluetooth device library as rows of DeviceSelect, MACAddress and DeviceName.
    ''' ReadBLDeviceLibrary replaces it with a new table on each call, and WriteBLDeviceLibrary
    ''' saves its rows back to disk. The reader therefore has to run before the writer. While the
    ''' table is Nothing, the writer's loop throws and only its error box appears.
    ''' </summary>
    Friend de_bl_device_library As System.Data.DataTable
    Public GlobalDeviceName As String = ""
    ''' <summary>
    ''' ShowMessageBox uses this as the title when a caller passes none.
    ''' </summary>
    Public ApplicationName As String = ""
    Public Intern As Boolean = False
    Public Gateway As Boolean = False
    ''' <summary>
    ''' Chooses the funk block layout in ReadConfiguration, SendConfiguration and
    ''' GetCommandDataLength. When True, commands 208–215 carry one 192-byte block per slot. When
    ''' False, each slot is split into two 240-byte halves. XTremeIO is tested before Gateway, so it
    ''' decides when both flags are set.
    ''' </summary>
    Public XTremeIO As Boolean = False
    Friend Dev_Types_New() As String = {"None", "General", "OBDALIX 2730 Slave", "OBDALIX X-treme IO", "Bosch CISS", "Bosch XDK Acc Sensor", "Bosch SCD", "Bosch SCD Shock counter", "TE U5600", "Kallisto", "Perma", "OBDALIX Beacon", "RehaStim"}
    Friend FB_Type() As String = {"None", "EtherCAT", "Open Modbus TCP", "EtherNet/IP", "POWERLINK", "PROFINET IO", "CANOpen", "PROFIBUS", "Sercos"}
    Friend Datamapp_Mode() As String = {"OFF", "Auto", "Command", "Mixed"}
    Friend Cloud_Mode() As String = {"OFF", "OBDALIX CI", "nexogate CI", "OBDALIX CMS"}
    Friend Radio_Type() As String = {"Off", "Bluetooth LE", "Wireless Mesh", "Bluetooth 2.1", "869 MHz", "900 MHz"}
    Friend Radio_Mode() As String = {"Presence detection", "Bosch SCD Shock counter", "Bosch SCD STE", "OBDALIX GATT Client", "OBDALIX 2730 P2P", "OBDALIX 2730 Multipoint", "OBDALIX CMS", "User defined"}
    ''' <summary>
    ''' The first 24 entries match ControlRadioXIO's Device_Status_Strings in the same order and six
    ''' more follow, so a status value of 24–29 has a text here but not there.
    ''' </summary>
    Friend Radio_Status() As String = {"None", "Error", "Inactive", "First boot", "Idle", "Test", "Init", "Scan", "Reset", "Data", "Disconnected", "Disconnecting", "Found", "Not found", "Active", "Connecting", "Init pairing", "Pair code", "Preparing", "Configuring", "Startup", "Receiving", "Sending", "Transceiving", "Device test mode", "Waiting for reply", "Timeout", "Verifying", "Discovery", "Disconnect"}
    Friend BackplaneModuleType() As String = {"Empty", "Option Radio", "Option Cloud", "Option Pi", "IO Module", "Modbus RTU Server", "Custom"}
    Friend perform_disconnect As Object = False
    Friend user(10) As Boolean

    'de_konfig_buf1   =  Parameter interface 232,   Setup RS232, Modbus ID, Baud rate, AID
    'de_konfig_buf2   =  Parameter interface USB,   Setup RS232, Modbus ID, Baud rate
    'de_konfig_buf3   =  Parameter interface FB,    Setup FB Type, IP Addr, IP Masc, IP GW
    'de_konfig_buf4   =  Parameter interface R1
    'de_konfig_buf5   =  Parameter interface R2,    Setup RADIO 1 Type, Channel, PAN
    'de_konfig_buf6   =  Parameter datamapp 1 & 2,    Setup Datamapp triggers, timer
    'de_konfig_buf7   =  Parameter MODBUS interfaces EtherNET TCP
    'de_konfig_buf8   =  Parameter RADIO interface R1
    'de_konfig_buf9   =  Parameter Security
    'de_konfig_buf10   =  Parameter User login
    'de_konfig_temp   =  temp buffer

    Public de_konfig_buf1(40, 10) As Byte
    ''' <summary>
    ''' The de_konfig buffers declared as (n, 10) use their last index for
    ''' FormMainTemplate.CurrentForm, 0–10, so each of up to eleven device windows keeps its own
    ''' copy; the first bound is the highest byte index, so (40, 10) gives bytes 0–40. Blocks read
    ''' with commands below 67 fill bytes 0–32: 32 data bytes and, at index 32, the check byte that
    ''' ReadConfiguration copies along.
    ''' </summary>
    Public de_konfig_buf2(40, 10) As Byte
    Public de_konfig_buf3(40, 10) As Byte
    Public de_konfig_buf4(40, 10) As Byte
    Public de_konfig_buf5(40, 10) As Byte
    Public de_konfig_buf6(40, 10) As Byte
    Public de_konfig_buf7(40, 10) As Byte
    ''' <summary>
    ''' Holds four 41-byte pages: command 3 fills the one at 0, and commands 64, 65 and 66 fill
    ''' those starting at 41, 82 and 123. The last page reaches index 123 + 32 = 155, inside the
    ''' bound of 163.
    ''' </summary>
    Public de_konfig_buf8(163, 10) As Byte
    ''' <summary>
    ''' Commands 67 and 68 move 128 data bytes in and out of indexes 0–127; a read also writes its
    ''' check byte to index 128.
    ''' </summary>
    Public de_konfig_buf9(163, 10) As Byte
    Public de_konfig_buf10(163, 10) As Byte
    ''' <summary>
    ''' Command 99 goes to the device as command 9, the code that fills de_konfig_buf6, but its
    ''' reply is copied here, so that block can be fetched without overwriting de_konfig_buf6.
    ''' </summary>
    Public de_konfig_temp(40, 10) As Byte

    ''' <summary>
    ''' When XTremeIO is False, each slot's 481 bytes are filled by a pair of commands: 208 fills
    ''' 0–240 and 209 fills 240–480, 210 and 211 do the same for slot 2, and so on up to 222 and 223
    ''' for slot 8. Each read copies 241 bytes, so the low half's check byte at 240 is then
    ''' overwritten by the high half's first data byte. With XTremeIO, commands 208–215 fill bytes
    ''' 0–192 of slots 1–8.
    ''' </summary>
    Friend de_konfig_funk1(480, 10) As Byte
    Friend de_konfig_funk2(480, 10) As Byte
    Friend de_konfig_funk3(480, 10) As Byte
    Friend de_konfig_funk4(480, 10) As Byte
    Friend de_konfig_funk5(480, 10) As Byte
    Friend de_konfig_funk6(480, 10) As Byte
    Friend de_konfig_funk7(480, 10) As Byte
    Friend de_konfig_funk8(480, 10) As Byte

    ''' <summary>
    ''' Indexed by key, byte and window. Command 173 fills bytes 0–255 of the key's row and command
    ''' 174 fills bytes 256–767. A key above 20 is outside the first bound, and the call ends with 0
    ''' through its exception handler.
    ''' </summary>
    Friend de_konfig_radio(20, 1024, 10) As Byte

    ''' <summary>
    ''' Commands 168–172, in order, read and write one of these five 240-byte blocks each; a read
    ''' also stores the check byte at index 240.
    ''' </summary>
    Friend de_konfig_tbus1(240, 10) As Byte
    Friend de_konfig_tbus2(240, 10) As Byte
    Friend de_konfig_tbus3(240, 10) As Byte
    Friend de_konfig_tbus4(240, 10) As Byte
    Friend de_konfig_tbus5(240, 10) As Byte

    ''' <summary>
    ''' Command 243 fills bytes 0–192 here: the 192 data bytes that GetCommandDataLength gives for
    ''' it, then the check byte.
    ''' </summary>
    Friend de_funk_status(256, 10) As Byte
    Friend de_fieldbus_data(106, 10) As Byte

    'CAN ID whitelist of the CAN Parameter page (ControlCAN), per device window; no device bytes
    'are named for it. Single IDs and ranges as FormCANWhitelistAdd fills them, and the ID width
    'as its CANIDOption (0 = 11 bit, 1 = 29 bit).
    Friend de_konfig_canid(10)() As UInt32
    Friend de_konfig_canrange(10)() As WhitelistRange
    Friend de_konfig_canidoption(10) As Integer

    Friend IsUpdateSecurity As Boolean = False
    ''' <summary>
    ''' Command 70 moves 128 bytes through indexes 0–127; a read puts its check byte at 128, the
    ''' last index.
    ''' </summary>
    Friend de_konfig_security(128, 10) As Byte
    Friend COMPorts(10, 10) As String
    Friend COMPortsCnt(10) As Integer    'Anzahl initialisierter COM-Ports
    ''' <summary>
    ''' Selects how ProcessSerial treats each byte for the window. Mode 0 counts bytes without
    ''' keeping them. Mode 1 looks for a two-byte answer that starts with 170. Mode 2 records a
    ''' telegram that starts with 170 or reports a leading 175. EnableHostMode and SendNetxDiag set
    ''' 1, and each command exchange sets 2 once EnableHostMode has succeeded.
    ''' </summary>
    Friend HostMode(10) As Integer
    ''' <summary>
    ''' Holds one port per window. The routines below reach it through FormMainTemplate.CurrentForm
    ''' and catch exceptions, so an entry that is Nothing or closed shows up as a 0 or False result
    ''' rather than an error. Send_Break is the exception: it returns nothing.
    ''' </summary>
    Friend SerialInterface(10) As SerialPort
    ''' <summary>
    ''' ProcessSerial writes received bytes here; after a mode-2 read, index 0 holds 170 and the
    ''' data starts at index 1.
    ''' </summary>
    Friend de_rec(1024, 10) As Byte
    ''' <summary>
    ''' Reset to 0 at the start of each ProcessSerial call unless telStart is passed as True, which
    ''' lets a second call append right after the bytes of the first.
    ''' </summary>
    Friend de_rec_ptr(10) As Integer 'Empfangspointer
    Friend testPort(10) As String
    Friend Seriennummer_saved(6, 10) As Byte
    Friend Version_saved(3, 10) As Byte
    Friend IsParameterSaved(10) As Boolean

    Friend superadmin(10) As Boolean

    ''' <summary>Values written to HostMode: 1 is the configuration (host) mode.</summary>
    Public Enum OperationalMode
        CONFIG_MODE = 1
    End Enum

    ''' <summary>What FormBLEViewChangePasskey does with the passkey.</summary>
    Public Enum View_Passkey_Mode_t
        MODIFY = 0
        VIEW = 1
        SET_DEFAULT = 2
    End Enum
#End Region
#Region "Send Command"
    ''' <summary>
    ''' Fetches one configuration block from the device and copies it into the buffer that belongs
    ''' to the command. Each of up to three attempts opens host mode and sends 170, the command and
    ''' an optional key. It then waits for a first reply byte, and after that for readLength data
    ''' bytes plus an XOR check byte. Returns 1 for a block that passes the check, or when the
    ''' device answers 175 to the request. Returns 0 after three failed attempts or on any
    ''' exception.
    ''' </summary>
    Public Function ReadConfiguration(ByVal command As Integer, Optional ByVal key As Integer = 0, Optional ByVal readLength As Integer = 0) As Integer
        ' The third byte is sent only when sendlength is raised to 3 for a key.
        Dim senddata() As Byte = {170, CByte(command), 0}
        Dim sendlength As Integer = 2
        Dim crc As Byte = 0
        Dim cnt As Integer
        Dim cnt_byte As Integer = 0
        Dim receivedOK As Boolean = False
        ' Each failure path below adds one to cnt_byte, so the request is tried at most three
        ' times.
        Dim maxRetry As Integer = 3
        Try

            ' Command 99 is sent as 9, but the Select below still sees 99 and copies the reply
            ' into de_konfig_temp.
            If command = 99 Then
                senddata(1) = 9
            ElseIf (command = 173) Or (command = 174) Then
                If key <> 0 Then
                    senddata(2) = CByte(key)
                    sendlength += 1
                End If
            End If

            ' Discards leftover input so that the first byte read later is the reply to this
            ' request.
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                Dim testdata As Byte = CByte(SerialInterface(FormMainTemplate.CurrentForm).ReadByte)
            End While

            While cnt_byte < maxRetry

                ' EnableHostMode leaves HostMode at 1. Switching to 2 is needed before
                ' ProcessSerial can recognise the 170 or 175 that opens the reply.
                If EnableHostMode() Then
                    receivedOK = True

                    HostMode(FormMainTemplate.CurrentForm) = 2
                    Send_Break()

                    SerialInterface(FormMainTemplate.CurrentForm).Write(senddata, 0, sendlength)
                    ' Busy-waits until the driver has sent everything, so the reply timeout starts
                    ' only after the request is out.
                    While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0 : End While
                    ' The default is taken from GetCommandDataLength on the first attempt and kept
                    ' for the retries, since readLength is no longer 0 after that.
                    If readLength = 0 Then readLength = GetCommandDataLength(command)
                    ' Polls up to 51 times at 100 ms, about 5.1 seconds, for the first reply byte.
                    For x = 0 To 50

                        If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 1 Then Exit For
                        System.Threading.Thread.Sleep(100)
                    Next

                    If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 1 Then
                        ' In HostMode 2 with length 1, ProcessSerial stores a leading 170 in
                        ' de_rec(0) and returns 1. It returns 2 for 175 and 0 for any other byte.
                        cnt = ProcessSerial(1)
                        If cnt > 0 Then
                            ' A 175 answer ends the call with 1 even though no block is copied.
                            If cnt = 2 Then Return 1
                        Else
                            receivedOK = False
                        End If
                    Else
                        receivedOK = False
                    End If

                    If receivedOK = False Then
                        cnt_byte += 1
                    Else

                        ' Waits again, up to about 5.1 seconds, for the data and its check byte,
                        ' for example 33 bytes for a 32-byte block.
                        For x = 0 To 50
                            If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= readLength + 1 Then Exit For
                            System.Threading.Thread.Sleep(100)
                        Next

                        If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= readLength + 1 Then
                            ' Passing telStart as True keeps de_rec_ptr at 1, so the block lands
                            ' in de_rec(1) to de_rec(readLength + 1), behind the 170 already
                            ' stored.
                            ProcessSerial(readLength + 1, True)
                        Else
                            cnt_byte += 1
                            Continue While
                        End If

                        ' The check byte is the XOR of the data bytes only, without the leading
                        ' 170; for data 5 and 3 it must be 6.
                        If de_rec(0, FormMainTemplate.CurrentForm) = 170 Then
                            crc = 0
                            For q = 1 To readLength
                                crc = crc Xor de_rec(q, FormMainTemplate.CurrentForm)
                            Next
                            If crc = de_rec(readLength + 1, FormMainTemplate.CurrentForm) Then
                                ' The copy loops take one byte more than the default data length,
                                ' so the check byte lands right after the data, for example at
                                ' index 32 for commands 1–11. Commands with no case here are
                                ' checked but copied nowhere.
                                Select Case command
                                    Case 1
                                        For q = 1 To 33
                                            de_konfig_buf1(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 2
                                        For q = 1 To 33
                                            de_konfig_buf2(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 3
                                        For q = 1 To 33
                                            de_konfig_buf8(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 4
                                        For q = 1 To 33
                                            de_konfig_buf3(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 7
                                        For q = 1 To 33
                                            de_konfig_buf4(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 8
                                        For q = 1 To 33
                                            de_konfig_buf5(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 9
                                        For q = 1 To 33
                                            de_konfig_buf6(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 11
                                        For q = 1 To 33
                                            de_konfig_buf7(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    ' Commands 64–66 write the pages of de_konfig_buf8 that start
                                    ' at 41, 82 and 123; command 3 writes the page at 0.
                                    Case 64
                                        For q = 1 To 33
                                            de_konfig_buf8(q + 41 - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 65
                                        For q = 1 To 33
                                            de_konfig_buf8(q + 82 - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 66
                                        For q = 1 To 33
                                            de_konfig_buf8(q + 123 - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 67
                                        For q = 1 To 129
                                            de_konfig_buf9(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 68
                                        For q = 1 To 129
                                            de_konfig_buf10(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 70
                                        For q = 1 To 129
                                            de_konfig_security(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 99
                                        For q = 1 To 33
                                            de_konfig_temp(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 168
                                        For q = 1 To 241
                                            de_konfig_tbus1(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 169
                                        For q = 1 To 241
                                            de_konfig_tbus2(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 170
                                        For q = 1 To 241
                                            de_konfig_tbus3(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 171
                                        For q = 1 To 241
                                            de_konfig_tbus4(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 172
                                        For q = 1 To 241
                                            de_konfig_tbus5(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    ' The key picks the first index of de_konfig_radio. Command
                                    ' 173 fills bytes 0–255 of that row, and 174 continues at 256
                                    ' with 512 more bytes.
                                    Case 173
                                        For q = 1 To 256
                                            de_konfig_radio(key, q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                    Case 174
                                        For q = 1 To 512
                                            de_konfig_radio(key, 255 + q, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                        Next
                                End Select

                                ' Commands 208–223 are copied into the funk slots only here, by
                                ' layout. With XTremeIO, 208–215 map to slots 1–8, and 216–223
                                ' return 1 with nothing copied. With Gateway, even codes fill a
                                ' slot's low half from index 0 and odd codes its high half from
                                ' index 240. With neither flag set, the block is checked and
                                ' nothing is copied.
                                If (command >= 208) And (command <= 223) Then
                                    If XTremeIO Then
                                        Select Case command
                                            Case 208
                                                For q = 1 To 193
                                                    de_konfig_funk1(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 209
                                                For q = 1 To 193
                                                    de_konfig_funk2(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 210
                                                For q = 1 To 193
                                                    de_konfig_funk3(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 211
                                                For q = 1 To 193
                                                    de_konfig_funk4(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 212
                                                For q = 1 To 193
                                                    de_konfig_funk5(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 213
                                                For q = 1 To 193
                                                    de_konfig_funk6(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 214
                                                For q = 1 To 193
                                                    de_konfig_funk7(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 215
                                                For q = 1 To 193
                                                    de_konfig_funk8(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case Else
                                                Return 1
                                        End Select
                                    ElseIf Gateway Then
                                        Select Case command
                                            Case 208
                                                For q = 1 To 241
                                                    de_konfig_funk1(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 209
                                                For q = 1 To 241
                                                    de_konfig_funk1(q - 1 + 240, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 210
                                                For q = 1 To 241
                                                    de_konfig_funk2(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 211
                                                For q = 1 To 241
                                                    de_konfig_funk2(q - 1 + 240, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 212
                                                For q = 1 To 241
                                                    de_konfig_funk3(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 213
                                                For q = 1 To 241
                                                    de_konfig_funk3(q - 1 + 240, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 214
                                                For q = 1 To 241
                                                    de_konfig_funk4(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 215
                                                For q = 1 To 241
                                                    de_konfig_funk4(q - 1 + 240, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 216
                                                For q = 1 To 241
                                                    de_konfig_funk5(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 217
                                                For q = 1 To 241
                                                    de_konfig_funk5(q - 1 + 240, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 218
                                                For q = 1 To 241
                                                    de_konfig_funk6(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 219
                                                For q = 1 To 241
                                                    de_konfig_funk6(q - 1 + 240, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 220
                                                For q = 1 To 241
                                                    de_konfig_funk7(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 221
                                                For q = 1 To 241
                                                    de_konfig_funk7(q - 1 + 240, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 222
                                                For q = 1 To 241
                                                    de_konfig_funk8(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 223
                                                For q = 1 To 241
                                                    de_konfig_funk8(q - 1 + 240, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                            Case 243
                                                For q = 1 To 193
                                                    de_funk_status(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                                Next
                                        End Select
                                    End If
                                End If
                                ' For command 243, the 192-byte status block plus its check byte
                                ' goes into de_funk_status.
                                If command = 243 Then
                                    For q = 1 To 193
                                        de_funk_status(q - 1, FormMainTemplate.CurrentForm) = de_rec(q, FormMainTemplate.CurrentForm)
                                    Next
                                End If
                                ' Reached for any reply that passed the checksum, whether or not a
                                ' buffer was filled.
                                Return 1
                            End If
                        End If
                        ' A checksum mismatch costs one attempt.
                        cnt_byte += 1
                    End If
                Else
                    cnt_byte += 1
                End If
            End While
            ' All three attempts have failed.
            Return 0
        Catch ex As Exception
            ' Errors such as a missing port or an index outside a buffer end the call with 0
            ' instead of propagating.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Sends one configuration block from the buffer that belongs to the command and waits for the
    ''' device to accept it. The frame is 170, command + 16, an optional key, the data, and an XOR
    ''' check byte over everything after the 170. Returns 1 when the device answers 170, 16 or 175.
    ''' Returns 0 after three failed attempts or on any exception.
    ''' </summary>
    Public Function SendConfiguration(ByVal command As Integer, Optional ByVal key As Integer = 0, Optional ByVal writeLength As Integer = 0) As Integer
        Dim cnt As Integer = 0
        ' The 516 bytes fit the largest frame: command 174 carries 170, the command, the key, 512
        ' data bytes and the check byte, which fill indexes 0–515.
        Dim senddata(515) As Byte
        Dim crc As Byte = 0
        Dim cnt_byte As Integer = 0
        Dim maxRetry As Integer = 3
        Try

            ' Lets a previous write finish before the frame is built and sent.
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0 : End While

            senddata(0) = 170
            ' The wire code is the command plus 16, so command 1 goes out as 17 and command 168 as
            ' 184. GetCommandDataLength also maps 184–188 to 240.
            senddata(1) = CByte(command + 16)

            If (command >= 173) And (command <= 174) Then
                senddata(2) = CByte(key)
            End If
            ' Command 1, for example, gets 32, so its data occupies indexes 2–33.
            If writeLength = 0 Then writeLength = GetCommandDataLength(command)
            Select Case command
                Case 1
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf1(q, FormMainTemplate.CurrentForm)
                    Next
                Case 2
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf2(q, FormMainTemplate.CurrentForm)
                    Next
                Case 3
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf8(q, FormMainTemplate.CurrentForm)
                    Next
                Case 4
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf3(q, FormMainTemplate.CurrentForm)
                    Next
                Case 7
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf4(q, FormMainTemplate.CurrentForm)
                    Next
                Case 8
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf5(q, FormMainTemplate.CurrentForm)
                    Next
                Case 9
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf6(q, FormMainTemplate.CurrentForm)
                    Next
                Case 11
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf7(q, FormMainTemplate.CurrentForm)
                    Next
                Case 64
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf8(q + 41, FormMainTemplate.CurrentForm)
                    Next
                Case 65
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf8(q + 82, FormMainTemplate.CurrentForm)
                    Next
                Case 66
                    For q = 0 To 31
                        senddata(q + 2) = de_konfig_buf8(q + 123, FormMainTemplate.CurrentForm)
                    Next
                Case 67
                    For q = 0 To 127
                        senddata(q + 2) = de_konfig_buf9(q, FormMainTemplate.CurrentForm)
                    Next
                Case 68
                    For q = 0 To 127
                        senddata(q + 2) = de_konfig_buf10(q, FormMainTemplate.CurrentForm)
                    Next
                Case 70
                    For q = 0 To 127
                        senddata(q + 2) = de_konfig_security(q, FormMainTemplate.CurrentForm)
                    Next
                Case 168
                    For q = 0 To 239
                        senddata(q + 2) = de_konfig_tbus1(q, FormMainTemplate.CurrentForm)
                    Next
                Case 169
                    For q = 0 To 239
                        senddata(q + 2) = de_konfig_tbus2(q, FormMainTemplate.CurrentForm)
                    Next
                Case 170
                    For q = 0 To 239
                        senddata(q + 2) = de_konfig_tbus3(q, FormMainTemplate.CurrentForm)
                    Next
                Case 171
                    For q = 0 To 239
                        senddata(q + 2) = de_konfig_tbus4(q, FormMainTemplate.CurrentForm)
                    Next
                Case 172
                    For q = 0 To 239
                        senddata(q + 2) = de_konfig_tbus5(q, FormMainTemplate.CurrentForm)
                    Next
                ' For 173 and 174 the data starts at index 3, because index 2 holds the key.
                Case 173
                    For q = 0 To 255
                        senddata(q + 3) = de_konfig_radio(key, q, FormMainTemplate.CurrentForm)
                    Next
                Case 174
                    For q = 0 To 511
                        senddata(q + 3) = de_konfig_radio(key, q + 256, FormMainTemplate.CurrentForm)
                    Next
                ' Commands 5, 6, 10 and 69 copy no data. The frame still carries writeLength zero
                ' bytes from the new array: 32 zeros for 5, 6 and 10, and 128 for 69.
                Case 5    'Login Aktionstasten
                Case 6
                Case 10
                Case 69
            End Select
            ' Unlike ReadConfiguration, any device without XTremeIO uses the two-half layout here,
            ' whether Gateway is set or not. With XTremeIO, 208–215 send 192 bytes of slots 1–8,
            ' and 216–223 return 1 without sending anything.
            If (command >= 208) And (command <= 223) Then
                If XTremeIO Then
                    Select Case command
                        Case 208
                            For q = 0 To 191
                                senddata(q + 2) = de_konfig_funk1(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 209
                            For q = 0 To 191
                                senddata(q + 2) = de_konfig_funk2(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 210
                            For q = 0 To 191
                                senddata(q + 2) = de_konfig_funk3(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 211
                            For q = 0 To 191
                                senddata(q + 2) = de_konfig_funk4(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 212
                            For q = 0 To 191
                                senddata(q + 2) = de_konfig_funk5(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 213
                            For q = 0 To 191
                                senddata(q + 2) = de_konfig_funk6(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 214
                            For q = 0 To 191
                                senddata(q + 2) = de_konfig_funk7(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 215
                            For q = 0 To 191
                                senddata(q + 2) = de_konfig_funk8(q, FormMainTemplate.CurrentForm)
                            Next
                        Case Else
                            Return 1
                    End Select
                Else
                    Select Case command
                        Case 208
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk1(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 209
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk1(q + 240, FormMainTemplate.CurrentForm)
                            Next
                        Case 210
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk2(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 211
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk2(q + 240, FormMainTemplate.CurrentForm)
                            Next
                        Case 212
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk3(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 213
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk3(q + 240, FormMainTemplate.CurrentForm)
                            Next
                        Case 214
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk4(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 215
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk4(q + 240, FormMainTemplate.CurrentForm)
                            Next
                        Case 216
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk5(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 217
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk5(q + 240, FormMainTemplate.CurrentForm)
                            Next
                        Case 218
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk6(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 219
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk6(q + 240, FormMainTemplate.CurrentForm)
                            Next
                        Case 220
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk7(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 221
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk7(q + 240, FormMainTemplate.CurrentForm)
                            Next
                        Case 222
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk8(q, FormMainTemplate.CurrentForm)
                            Next
                        Case 223
                            For q = 0 To 239
                                senddata(q + 2) = de_konfig_funk8(q + 240, FormMainTemplate.CurrentForm)
                            Next
                    End Select
                End If
            End If

            ' For 173 and 174 the check byte also covers the key. With writeLength 256 for command
            ' 173 it sits at index 259, and raising writeLength to 257 makes the write below send
            ' 260 bytes.
            If (command >= 173) And (command <= 174) Then
                For q = 1 To writeLength + 2 : crc = crc Xor senddata(q) : Next
                senddata(writeLength + 3) = crc
                writeLength += 1
            Else
                ' Covers the command byte and the data. For command 1 this XORs indexes 1–33, puts
                ' the result at 34, and the write below sends 35 bytes.
                For q = 1 To writeLength + 1 : crc = crc Xor senddata(q) : Next
                senddata(writeLength + 2) = crc
            End If

            ' Each attempt first runs EnableDeviceWrite, which in turn opens host mode.
            While cnt_byte < maxRetry

                If EnableDeviceWrite() Then
                    HostMode(FormMainTemplate.CurrentForm) = 2
                    ' A break byte goes out ahead of the frame, as before each write in this
                    ' module.
                    Send_Break()
                    SerialInterface(FormMainTemplate.CurrentForm).Write(senddata, 0, writeLength + 3)

                    While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0 : End While

                    ' Polls up to 11 times at 300 ms, about 3.3 seconds.
                    For x = 0 To 10
                        If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 1 Then Exit For
                        System.Threading.Thread.Sleep(300)
                    Next

                    If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 1 Then
                        ' A leading 170 lets the exchange continue, 175 counts as accepted at
                        ' once, and any other byte costs an attempt.
                        cnt = ProcessSerial(1)
                        If cnt > 0 Then
                            If cnt = 2 Then Return 1
                        Else
                            cnt_byte += 1
                            Continue While
                        End If
                    Else
                        cnt_byte += 1
                        Continue While
                    End If
                    ' The second reply byte, which ProcessSerial(1, True) appends at de_rec(1),
                    ' decides success.
                    For x = 0 To 10
                        If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 1 Then Exit For
                        System.Threading.Thread.Sleep(300)
                    Next

                    If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 1 Then
                        ProcessSerial(1, True)
                    Else
                        cnt_byte += 1
                        Continue While
                    End If

                    ' Accepted when the device answers 170, 16, the same pair that
                    ' EnableDeviceWrite sends.
                    If (de_rec(0, FormMainTemplate.CurrentForm) = 170) And (de_rec(1, FormMainTemplate.CurrentForm) = 16) Then
                        Return 1
                    End If
                    cnt_byte += 1
                Else
                    cnt_byte += 1
                End If
            End While
            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Gives the data length of a command's block, checked in this order. Command 239 gives 100.
    ''' Codes below 67, and 99, give 32. Codes 168–172 and their wire codes 184–188 give 240. Other
    ''' codes below 208, such as 67, 70 or 173, give 128. Codes 208–223 give 192 with XTremeIO and
    ''' 240 otherwise, and 243 gives 192. Any other code leaves the Integer result at its default of
    ''' 0.
    ''' </summary>
    Public Function GetCommandDataLength(ByVal cmd As Integer) As Integer
        If cmd = 239 Then
            Return 100
        ElseIf (cmd < 67) Or (cmd = 99) Then
            Return 32
        ElseIf ((cmd >= 168) And (cmd <= 172)) Or ((cmd >= 184) And (cmd <= 188)) Then
            Return 240
        ElseIf cmd < 208 Then
            Return 128
        ElseIf cmd < 224 Then
            If XTremeIO Then
                Return 192
            Else
                Return 240
            End If
        ElseIf cmd = 243 Then
            Return 192
        End If
    End Function
    ''' <summary>
    ''' Sends 170, 85, 170, 119 in HostMode 1 and returns True only when ProcessSerial reads back
    ''' 170 followed by 119. On success, any leftover input is drained.
    ''' </summary>
    Public Function SendNetxDiag() As Boolean
        Dim senddata() As Byte = {170, 85, 170, 119}
        Try
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                Dim tempdata As Byte = CByte(SerialInterface(FormMainTemplate.CurrentForm).ReadByte)
            End While

            ' HostMode 1 makes ProcessSerial accept 119 as the second byte of the answer.
            HostMode(FormMainTemplate.CurrentForm) = 1
            Send_Break()

            SerialInterface(FormMainTemplate.CurrentForm).Write(senddata, 0, senddata.Length)
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0 : End While

            ' Polls up to 6 times at 100 ms for the two reply bytes.
            For x = 0 To 5
                If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then Exit For
                System.Threading.Thread.Sleep(100)
            Next

            If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                ProcessSerial(2)
            Else
                Return False
            End If

            If (de_rec(0, FormMainTemplate.CurrentForm) = 170) And (de_rec(1, FormMainTemplate.CurrentForm) = 119) Then
                While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                    Dim testdata As Byte = CByte(SerialInterface(FormMainTemplate.CurrentForm).ReadByte)
                End While
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Opens host mode, switches to HostMode 2 and sends 170, 16. Returns True when the two-byte
    ''' reply is 170, 16. SendConfiguration calls it before each attempt.
    ''' </summary>
    Public Function EnableDeviceWrite() As Boolean
        Dim senddata() As Byte = {170, 16}
        Try
            ' Drains input so the reply is not mixed with older bytes.
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                Dim testdata As Byte = CByte(SerialInterface(FormMainTemplate.CurrentForm).ReadByte)
            End While
            If EnableHostMode() = True Then
                HostMode(FormMainTemplate.CurrentForm) = 2
                Send_Break()

                SerialInterface(FormMainTemplate.CurrentForm).Write(senddata, 0, senddata.Length)
                While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0 : End While

                ' Up to 11 polls of 100 ms, about 1.1 seconds, for two bytes.
                For x = 0 To 10
                    If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then Exit For
                    System.Threading.Thread.Sleep(100)
                Next

                If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                    ' In HostMode 2 a leading 170 is stored at de_rec(0) and the next byte at
                    ' de_rec(1).
                    ProcessSerial(2)
                Else
                    Return False
                End If

                If (de_rec(0, FormMainTemplate.CurrentForm) = 170) And (de_rec(1, FormMainTemplate.CurrentForm) = 16) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sends a single zero byte at 57600 baud and then restores the port's previous rate, which is
    ''' kept as a string and converted back. Exceptions are swallowed, so callers go on to their own
    ''' write either way.
    ''' </summary>
    Public Sub Send_Break()
        Dim fbreak() As Byte = New Byte() {0}
        Dim baud_backup As String

        Try
            baud_backup = CStr(SerialInterface(FormMainTemplate.CurrentForm).BaudRate)
            SerialInterface(FormMainTemplate.CurrentForm).BaudRate = CInt("57600")
            SerialInterface(FormMainTemplate.CurrentForm).Write(fbreak, 0, 1)
            ' The rate must not change back until the zero byte has left the output buffer.
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0 : End While

            SerialInterface(FormMainTemplate.CurrentForm).BaudRate = CInt(baud_backup)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads up to length bytes from the window's port into de_rec and interprets them by HostMode.
    ''' Returns 2 when HostMode 2 starts with 175. Returns 0 when HostMode 2 starts with any other
    ''' byte except 170. Returns 1 otherwise, including after a timeout or an exception.
    ''' </summary>
    Public Function ProcessSerial(ByVal length As Integer, Optional ByVal telStart As Boolean = False) As Integer
        Dim cwert As Byte
        Dim i As Long = 0
        Try
            If telStart = False Then de_rec_ptr(FormMainTemplate.CurrentForm) = 0
            ' The loop runs while the current second is at most ten past this value; a read
            ' started at second 20 stops once the clock shows 31.
            Dim timeout As Integer = TimeOfDay.Second
            While (i < length) And ((TimeOfDay.Second - 10) <= timeout)
                Try
                    ' A read that throws counts as a 0 byte.
                    If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 1 Then cwert = CByte(SerialInterface(FormMainTemplate.CurrentForm).ReadByte)
                Catch ex As Exception
                    cwert = 0
                End Try

                Select Case HostMode(FormMainTemplate.CurrentForm)
                    ' HostMode 0 only counts bytes toward length and keeps none of them.
                    Case 0
                        i += 1
                    Case 1
                        ' In HostMode 1 a 170 opens the answer and uses up one of the length
                        ' bytes. For length 2 and input 5, 170, 85: the 5 zeroes de_rec(0) and
                        ' counts as one, the 170 sets the count back to 1, and the 85 completes
                        ' the read with de_rec holding 170, 85.
                        If (cwert = 170) And (telStart = False) Then
                            telStart = True
                            de_rec(0, FormMainTemplate.CurrentForm) = cwert
                            i = 1
                        Else
                            ' Any of 85, 119, 136, 137 or 138 after the 170 is taken as the second
                            ' byte and sets the count to 2, which ends a two-byte read.
                            If (cwert = 85) And (telStart = True) And (de_rec(0, FormMainTemplate.CurrentForm) = 170) Then
                                de_rec(1, FormMainTemplate.CurrentForm) = cwert
                                i = 2
                            ElseIf (cwert = 119) And (telStart = True) And (de_rec(0, FormMainTemplate.CurrentForm) = 170) Then
                                de_rec(1, FormMainTemplate.CurrentForm) = cwert
                                i = 2
                            ElseIf (cwert = 136) And (telStart = True) And (de_rec(0, FormMainTemplate.CurrentForm) = 170) Then
                                de_rec(1, FormMainTemplate.CurrentForm) = cwert
                                i = 2
                            ElseIf (cwert = 137 Or cwert = 138) And (telStart = True) And (de_rec(0, FormMainTemplate.CurrentForm) = 170) Then
                                de_rec(1, FormMainTemplate.CurrentForm) = cwert
                                i = 2
                            Else
                                ' Any other byte, or a second 170, clears telStart so that the
                                ' next 170 can start over.
                                de_rec(CInt(i), FormMainTemplate.CurrentForm) = 0
                                de_rec_ptr(FormMainTemplate.CurrentForm) = 0
                                i += 1
                                telStart = False
                            End If
                        End If
                    Case 2
                        ' In HostMode 2 the first byte decides: 170 starts recording at de_rec(0),
                        ' 175 returns 2, and anything else returns 0, with the pointer reset in
                        ' each case.
                        If telStart = False Then
                            If cwert = 170 Then
                                de_rec_ptr(FormMainTemplate.CurrentForm) = 0
                                i = 0
                                telStart = True
                            Else
                                If cwert = 175 Then
                                    de_rec_ptr(FormMainTemplate.CurrentForm) = 0
                                    i = 0
                                    Return 2
                                Else
                                    de_rec_ptr(FormMainTemplate.CurrentForm) = 0
                                    i = 0
                                    Return 0
                                End If
                            End If
                        End If

                        If telStart = True Then
                            ' Once started, each byte is stored at de_rec_ptr, and both the
                            ' pointer and the count advance.
                            de_rec(de_rec_ptr(FormMainTemplate.CurrentForm), FormMainTemplate.CurrentForm) = cwert
                            de_rec_ptr(FormMainTemplate.CurrentForm) = de_rec_ptr(FormMainTemplate.CurrentForm) + 1
                            i += 1
                        Else
                            de_rec_ptr(FormMainTemplate.CurrentForm) = 0
                            i = 0
                        End If
                End Select
            End While
        Catch ex As Exception
        End Try
        ' Also reached after the timeout or an exception, so 1 does not mean that length bytes
        ' arrived.
        Return 1
    End Function
    ''' <summary>
    ''' Sends 170, 85, 170, 85 in HostMode 1 and returns True when the reply reads back as 170, 85.
    ''' The rest of the input is then drained, so later requests see only their own reply. HostMode
    ''' stays at 1 on return, and callers set 2 themselves.
    ''' </summary>
    Public Function EnableHostMode() As Boolean
        Dim senddata() As Byte = {170, 85, 170, 85}
        Try
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                Dim testdata As Byte = CByte(SerialInterface(FormMainTemplate.CurrentForm).ReadByte)
            End While

            HostMode(FormMainTemplate.CurrentForm) = 1
            Send_Break()

            SerialInterface(FormMainTemplate.CurrentForm).Write(senddata, 0, senddata.Length)
            While SerialInterface(FormMainTemplate.CurrentForm).BytesToWrite > 0 : End While

            ' Up to 6 polls of 100 ms for the two reply bytes.
            For x = 0 To 5
                If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then Exit For
                System.Threading.Thread.Sleep(100)
            Next

            If SerialInterface(FormMainTemplate.CurrentForm).BytesToRead >= 2 Then
                ProcessSerial(2)
            Else
                Return False
            End If

            If (de_rec(0, FormMainTemplate.CurrentForm) = 170) And (de_rec(1, FormMainTemplate.CurrentForm) = 85) Then
                While SerialInterface(FormMainTemplate.CurrentForm).BytesToRead > 0
                    Dim testdata As Byte = CByte(SerialInterface(FormMainTemplate.CurrentForm).ReadByte)
                End While
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function SerialSendString(ByVal command As String) As Boolean
        Try
        Catch ex As Exception
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Shows a MsgBox and returns its answer as a DialogResult. The two enumerations share the
    ''' numbers for OK, Cancel, Abort, Retry, Ignore, Yes and No, so the cast keeps the meaning.
    ''' Empty text shows nothing and returns Cancel, and an empty title falls back to
    ''' ApplicationName.
    ''' </summary>
    Public Function ShowMessageBox(Optional ByVal text As String = "", Optional ByVal style As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As String = "") As DialogResult
        If text = "" Then Return DialogResult.Cancel
        If title = "" Then title = ApplicationName
        Return CType(MsgBox(text, style, title), DialogResult)
    End Function
    Public Sub ReadBLEDeviceLibrary()
    End Sub
    ''' <summary>
    ''' Loads BLDeviceLibrary.txt from the user's local application data folder into a new
    ''' de_bl_device_library table, first creating an empty file if none exists. Each line is split
    ''' on ':' and kept only when it has exactly two fields, MAC address and device name. Each row
    ''' starts unselected.
    ''' </summary>
    Public Sub ReadBLDeviceLibrary()
        Try
            Dim filecontent As String
            Dim libraryFile As FileStream
            If Not IO.File.Exists(Application.LocalUserAppDataPath & "/BLDeviceLibrary.txt") Then
                libraryFile = IO.File.Create(Application.LocalUserAppDataPath & "/BLDeviceLibrary.txt")
            Else
                libraryFile = IO.File.OpenRead(Application.LocalUserAppDataPath & "/BLDeviceLibrary.txt")
            End If
            Using reader As New StreamReader(libraryFile)
                filecontent = reader.ReadToEnd
            End Using

            Dim DeviceList As New IO.StringReader(filecontent)

            Dim line As String = DeviceList.ReadLine

            ' A new table is built on every call, so rows and selections from an earlier load are
            ' dropped.
            de_bl_device_library = New Data.DataTable
            de_bl_device_library.Clear()
            de_bl_device_library.Columns.Add("DeviceSelect", GetType(Boolean))
            de_bl_device_library.Columns.Add("MACAddress", GetType(String))
            de_bl_device_library.Columns.Add("DeviceName", GetType(String))

            ' Reading ends at the first blank line as well as at the end of the text, because VB
            ' treats a Nothing string as equal to String.Empty in this comparison.
            While line <> String.Empty
                Dim fields() As String = line.Split(":"c)
                ' A line such as 001122334455:Sensor is kept. A line with a colon-separated MAC
                ' address, or a ':' in the name, has more than two fields and is skipped.
                If fields.Length = 2 Then
                    Dim newrow As Data.DataRow = de_bl_device_library.NewRow
                    newrow("DeviceSelect") = False
                    newrow("MACAddress") = fields(0)
                    newrow("DeviceName") = fields(1)
                    de_bl_device_library.Rows.Add(newrow)
                End If
                line = DeviceList.ReadLine
            End While

            libraryFile.Close()
        Catch ex As Exception
            MessageBox.Show("Error Reading Bluetooth device Library", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Writes each row of de_bl_device_library to BLDeviceLibrary.txt as MAC:Name, one per line, in
    ''' the format that ReadBLDeviceLibrary parses. Any error, including a table that was never
    ''' loaded, ends in an error box instead of an exception.
    ''' </summary>
    Public Sub WriteBLDeviceLibrary()
        Try
            Dim libraryFile As FileStream

            If Not IO.File.Exists(Application.LocalUserAppDataPath & "/BLDeviceLibrary.txt") Then
                libraryFile = IO.File.Create(Application.LocalUserAppDataPath & "/BLDeviceLibrary.txt")
            Else
                libraryFile = IO.File.OpenWrite(Application.LocalUserAppDataPath & "/BLDeviceLibrary.txt")
            End If
            ' OpenWrite does not shorten an existing file, so the length is set to 0 first;
            ' without this, a shorter list would leave old lines at the end.
            libraryFile.SetLength(0)

            Using filewrite As New StreamWriter(libraryFile)
                For Each row As Data.DataRow In de_bl_device_library.Rows
                    filewrite.WriteLine(row("MACAddress") & ":" & row("DeviceName"))
                Next
            End Using
            libraryFile.Close()
        Catch ex As Exception
            MessageBox.Show("Error when saving Bluetooth device library", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Module
