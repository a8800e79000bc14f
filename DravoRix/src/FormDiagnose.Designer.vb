Partial Class FormDiagnose
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Label1 = New Label()
        TextBox1 = New TextBox()
        Button1 = New Button()
        TextBox2 = New TextBox()
        Label2 = New Label()
        Timer1 = New Timer(components)
        TB_Feedback_cnt = New TextBox()
        Label3 = New Label()
        TB_Protocol = New TextBox()
        Label4 = New Label()
        TB_Filtertime = New TextBox()
        Label5 = New Label()
        TB_powerup_cnt = New TextBox()
        Label6 = New Label()
        TB_ethernet_errors = New TextBox()
        Label7 = New Label()
        TB_radio_timeouts = New TextBox()
        Label8 = New Label()
        TB_PN_Inits = New TextBox()
        Label9 = New Label()
        TB_PN_answers = New TextBox()
        Label10 = New Label()
        TB_ringbuffer_level = New TextBox()
        Label11 = New Label()
        TB_DE_type = New TextBox()
        Label12 = New Label()
        TB_sw_vers = New TextBox()
        Label13 = New Label()
        TB_bridge_vers = New TextBox()
        Label14 = New Label()
        TB_radio_channel = New TextBox()
        Label15 = New Label()
        TB_max_retries = New TextBox()
        Label16 = New Label()
        TB_radio_power = New TextBox()
        Label17 = New Label()
        TB_station_address = New TextBox()
        Label18 = New Label()
        TB_partner_adr = New TextBox()
        Label19 = New Label()
        TB_master_slave = New TextBox()
        Label20 = New Label()
        TB_relais_timeout = New TextBox()
        Label21 = New Label()
        TB_P1 = New TextBox()
        Label22 = New Label()
        TB_P2 = New TextBox()
        Label23 = New Label()
        Label24 = New Label()
        Button2 = New Button()
        TB_IP8 = New TextBox()
        Label25 = New Label()
        TB_IP7 = New TextBox()
        Label26 = New Label()
        TB_IP6 = New TextBox()
        Label27 = New Label()
        TB_IP5 = New TextBox()
        Label28 = New Label()
        TB_IP4 = New TextBox()
        Label29 = New Label()
        TB_IP3 = New TextBox()
        Label30 = New Label()
        TB_IP2 = New TextBox()
        Label31 = New Label()
        TB_IP1 = New TextBox()
        Label32 = New Label()
        TB_SM8 = New TextBox()
        TB_SM7 = New TextBox()
        TB_SM6 = New TextBox()
        TB_SM5 = New TextBox()
        TB_SM4 = New TextBox()
        TB_SM3 = New TextBox()
        TB_SM2 = New TextBox()
        TB_SM1 = New TextBox()
        TB_REQ8 = New TextBox()
        TB_REQ7 = New TextBox()
        TB_REQ6 = New TextBox()
        TB_REQ5 = New TextBox()
        TB_REQ4 = New TextBox()
        TB_REQ3 = New TextBox()
        TB_REQ2 = New TextBox()
        TB_REQ1 = New TextBox()
        TB_RES8 = New TextBox()
        TB_RES7 = New TextBox()
        TB_RES6 = New TextBox()
        TB_RES5 = New TextBox()
        TB_RES4 = New TextBox()
        TB_RES3 = New TextBox()
        TB_RES2 = New TextBox()
        TB_RES1 = New TextBox()
        TB_INITS8 = New TextBox()
        TB_INITS7 = New TextBox()
        TB_INITS6 = New TextBox()
        TB_INITS5 = New TextBox()
        TB_INITS4 = New TextBox()
        TB_INITS3 = New TextBox()
        TB_INITS2 = New TextBox()
        TB_INITS1 = New TextBox()
        TB_DX8 = New TextBox()
        TB_DX7 = New TextBox()
        TB_DX6 = New TextBox()
        TB_DX5 = New TextBox()
        TB_DX4 = New TextBox()
        TB_DX3 = New TextBox()
        TB_DX2 = New TextBox()
        TB_DX1 = New TextBox()
        TB_RP8 = New TextBox()
        Label73 = New Label()
        TB_RP7 = New TextBox()
        Label74 = New Label()
        TB_RP6 = New TextBox()
        Label75 = New Label()
        TB_RP5 = New TextBox()
        Label76 = New Label()
        TB_RP4 = New TextBox()
        Label77 = New Label()
        TB_RP3 = New TextBox()
        Label78 = New Label()
        TB_RP2 = New TextBox()
        Label79 = New Label()
        TB_RP1 = New TextBox()
        Label80 = New Label()
        TB_RET8 = New TextBox()
        TB_RET7 = New TextBox()
        TB_RET6 = New TextBox()
        TB_RET5 = New TextBox()
        TB_RET4 = New TextBox()
        TB_RET3 = New TextBox()
        TB_RET2 = New TextBox()
        TB_RET1 = New TextBox()
        TB_NAME8 = New TextBox()
        TB_NAME7 = New TextBox()
        TB_NAME6 = New TextBox()
        TB_NAME5 = New TextBox()
        TB_NAME4 = New TextBox()
        TB_NAME3 = New TextBox()
        TB_NAME2 = New TextBox()
        TB_NAME1 = New TextBox()
        Button3 = New Button()
        GB_IP = New GroupBox()
        GB_Statemachine = New GroupBox()
        Label33 = New Label()
        Label34 = New Label()
        Label35 = New Label()
        Label36 = New Label()
        Label37 = New Label()
        Label38 = New Label()
        Label39 = New Label()
        Label40 = New Label()
        GB_REQ = New GroupBox()
        Label41 = New Label()
        Label42 = New Label()
        Label43 = New Label()
        Label44 = New Label()
        Label45 = New Label()
        Label46 = New Label()
        Label47 = New Label()
        Label48 = New Label()
        GB_RES = New GroupBox()
        Label49 = New Label()
        Label50 = New Label()
        Label51 = New Label()
        Label52 = New Label()
        Label53 = New Label()
        Label54 = New Label()
        Label55 = New Label()
        Label56 = New Label()
        GB_INITS = New GroupBox()
        Label57 = New Label()
        Label58 = New Label()
        Label59 = New Label()
        Label60 = New Label()
        Label61 = New Label()
        Label62 = New Label()
        Label63 = New Label()
        Label64 = New Label()
        GB_DX = New GroupBox()
        Label65 = New Label()
        Label66 = New Label()
        Label67 = New Label()
        Label68 = New Label()
        Label69 = New Label()
        Label70 = New Label()
        Label71 = New Label()
        Label72 = New Label()
        GB_RADIO = New GroupBox()
        GB_RADIO_RET = New GroupBox()
        Label81 = New Label()
        Label82 = New Label()
        Label83 = New Label()
        Label84 = New Label()
        Label85 = New Label()
        Label86 = New Label()
        Label87 = New Label()
        Label88 = New Label()
        GB_PN_NAMES = New GroupBox()
        Label89 = New Label()
        Label90 = New Label()
        Label91 = New Label()
        Label92 = New Label()
        Label93 = New Label()
        Label94 = New Label()
        Label95 = New Label()
        Label96 = New Label()
        GB_Basic = New GroupBox()
        CheckedListBox1 = New CheckedListBox()
        Label97 = New Label()
        Label98 = New Label()
        CB_Zone = New ComboBox()
        B_Send = New Button()
        GB_IP.SuspendLayout()
        GB_Statemachine.SuspendLayout()
        GB_REQ.SuspendLayout()
        GB_RES.SuspendLayout()
        GB_INITS.SuspendLayout()
        GB_DX.SuspendLayout()
        GB_RADIO.SuspendLayout()
        GB_RADIO_RET.SuspendLayout()
        GB_PN_NAMES.SuspendLayout()
        GB_Basic.SuspendLayout()
        SuspendLayout()
        ' Label1
        Label1.AutoSize = True
        Label1.Location = New Point(12, 31)
        Label1.Name = "Label1"
        Label1.Size = New Size(116, 13)
        Label1.TabIndex = 0
        Label1.Text = "IP Address Diag. Slave"
        ' TextBox1
        TextBox1.Location = New Point(147, 28)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(131, 20)
        TextBox1.TabIndex = 1
        ' Button1
        Button1.Location = New Point(15, 92)
        Button1.Name = "Button1"
        Button1.Size = New Size(75, 23)
        Button1.TabIndex = 3
        Button1.Text = "Start"
        Button1.UseVisualStyleBackColor = True
        ' TextBox2
        TextBox2.Location = New Point(147, 54)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New Size(131, 20)
        TextBox2.TabIndex = 2
        ' Label2
        Label2.AutoSize = True
        Label2.Location = New Point(12, 57)
        Label2.Name = "Label2"
        Label2.Size = New Size(84, 13)
        Label2.TabIndex = 3
        Label2.Text = "Port Diag. Slave"
        ' Timer1
        Timer1.Interval = 500
        ' TB_Feedback_cnt
        TB_Feedback_cnt.Location = New Point(131, 129)
        TB_Feedback_cnt.Name = "TB_Feedback_cnt"
        TB_Feedback_cnt.Size = New Size(88, 20)
        TB_Feedback_cnt.TabIndex = 4
        ' Label3
        Label3.AutoSize = True
        Label3.Location = New Point(31, 132)
        Label3.Name = "Label3"
        Label3.Size = New Size(95, 13)
        Label3.TabIndex = 5
        Label3.Text = "Feedback Counter"
        ' TB_Protocol
        TB_Protocol.Location = New Point(123, 18)
        TB_Protocol.Name = "TB_Protocol"
        TB_Protocol.Size = New Size(88, 20)
        TB_Protocol.TabIndex = 8
        ' Label4
        Label4.AutoSize = True
        Label4.Location = New Point(23, 21)
        Label4.Name = "Label4"
        Label4.Size = New Size(46, 13)
        Label4.TabIndex = 7
        Label4.Text = "Protocol"
        ' TB_Filtertime
        TB_Filtertime.Location = New Point(123, 44)
        TB_Filtertime.Name = "TB_Filtertime"
        TB_Filtertime.Size = New Size(88, 20)
        TB_Filtertime.TabIndex = 10
        ' Label5
        Label5.AutoSize = True
        Label5.Location = New Point(23, 47)
        Label5.Name = "Label5"
        Label5.Size = New Size(48, 13)
        Label5.TabIndex = 9
        Label5.Text = "Filtertime"
        ' TB_powerup_cnt
        TB_powerup_cnt.Location = New Point(123, 70)
        TB_powerup_cnt.Name = "TB_powerup_cnt"
        TB_powerup_cnt.Size = New Size(88, 20)
        TB_powerup_cnt.TabIndex = 12
        ' Label6
        Label6.AutoSize = True
        Label6.Location = New Point(23, 73)
        Label6.Name = "Label6"
        Label6.Size = New Size(89, 13)
        Label6.TabIndex = 11
        Label6.Text = "Powerup Counter"
        ' TB_ethernet_errors
        TB_ethernet_errors.Location = New Point(123, 96)
        TB_ethernet_errors.Name = "TB_ethernet_errors"
        TB_ethernet_errors.Size = New Size(88, 20)
        TB_ethernet_errors.TabIndex = 14
        ' Label7
        Label7.AutoSize = True
        Label7.Location = New Point(23, 99)
        Label7.Name = "Label7"
        Label7.Size = New Size(77, 13)
        Label7.TabIndex = 13
        Label7.Text = "Ethernet Errors"
        ' TB_radio_timeouts
        TB_radio_timeouts.Location = New Point(123, 122)
        TB_radio_timeouts.Name = "TB_radio_timeouts"
        TB_radio_timeouts.Size = New Size(88, 20)
        TB_radio_timeouts.TabIndex = 16
        ' Label8
        Label8.AutoSize = True
        Label8.Location = New Point(23, 125)
        Label8.Name = "Label8"
        Label8.Size = New Size(81, 13)
        Label8.TabIndex = 15
        Label8.Text = "Radio Timeouts"
        ' TB_PN_Inits
        TB_PN_Inits.Location = New Point(123, 148)
        TB_PN_Inits.Name = "TB_PN_Inits"
        TB_PN_Inits.Size = New Size(88, 20)
        TB_PN_Inits.TabIndex = 18
        ' Label9
        Label9.AutoSize = True
        Label9.Location = New Point(23, 151)
        Label9.Name = "Label9"
        Label9.Size = New Size(44, 13)
        Label9.TabIndex = 17
        Label9.Text = "PN Inits"
        ' TB_PN_answers
        TB_PN_answers.Location = New Point(123, 174)
        TB_PN_answers.Name = "TB_PN_answers"
        TB_PN_answers.Size = New Size(88, 20)
        TB_PN_answers.TabIndex = 20
        ' Label10
        Label10.AutoSize = True
        Label10.Location = New Point(23, 177)
        Label10.Name = "Label10"
        Label10.Size = New Size(64, 13)
        Label10.TabIndex = 19
        Label10.Text = "PN answers"
        ' TB_ringbuffer_level
        TB_ringbuffer_level.Location = New Point(123, 200)
        TB_ringbuffer_level.Name = "TB_ringbuffer_level"
        TB_ringbuffer_level.Size = New Size(88, 20)
        TB_ringbuffer_level.TabIndex = 22
        ' Label11
        Label11.AutoSize = True
        Label11.Location = New Point(23, 203)
        Label11.Name = "Label11"
        Label11.Size = New Size(85, 13)
        Label11.TabIndex = 21
        Label11.Text = "Ringbuffer Level"
        ' TB_DE_type
        TB_DE_type.Location = New Point(123, 226)
        TB_DE_type.Name = "TB_DE_type"
        TB_DE_type.Size = New Size(88, 20)
        TB_DE_type.TabIndex = 24
        ' Label12
        Label12.AutoSize = True
        Label12.Location = New Point(23, 229)
        Label12.Name = "Label12"
        Label12.Size = New Size(94, 13)
        Label12.TabIndex = 23
        Label12.Text = "DATAEAGLE type"
        ' TB_sw_vers
        TB_sw_vers.Location = New Point(123, 252)
        TB_sw_vers.Name = "TB_sw_vers"
        TB_sw_vers.Size = New Size(88, 20)
        TB_sw_vers.TabIndex = 26
        ' Label13
        Label13.AutoSize = True
        Label13.Location = New Point(23, 255)
        Label13.Name = "Label13"
        Label13.Size = New Size(86, 13)
        Label13.TabIndex = 25
        Label13.Text = "Software version"
        ' TB_bridge_vers
        TB_bridge_vers.Location = New Point(123, 278)
        TB_bridge_vers.Name = "TB_bridge_vers"
        TB_bridge_vers.Size = New Size(88, 20)
        TB_bridge_vers.TabIndex = 28
        ' Label14
        Label14.AutoSize = True
        Label14.Location = New Point(23, 281)
        Label14.Name = "Label14"
        Label14.Size = New Size(75, 13)
        Label14.TabIndex = 27
        Label14.Text = "Bridge Version"
        ' TB_radio_channel
        TB_radio_channel.Location = New Point(123, 304)
        TB_radio_channel.Name = "TB_radio_channel"
        TB_radio_channel.Size = New Size(88, 20)
        TB_radio_channel.TabIndex = 30
        ' Label15
        Label15.AutoSize = True
        Label15.Location = New Point(23, 307)
        Label15.Name = "Label15"
        Label15.Size = New Size(77, 13)
        Label15.TabIndex = 29
        Label15.Text = "Radio Channel"
        ' TB_max_retries
        TB_max_retries.Location = New Point(123, 330)
        TB_max_retries.Name = "TB_max_retries"
        TB_max_retries.Size = New Size(88, 20)
        TB_max_retries.TabIndex = 32
        ' Label16
        Label16.AutoSize = True
        Label16.Location = New Point(23, 333)
        Label16.Name = "Label16"
        Label16.Size = New Size(87, 13)
        Label16.TabIndex = 31
        Label16.Text = "Max. radio retries"
        ' TB_radio_power
        TB_radio_power.Location = New Point(123, 356)
        TB_radio_power.Name = "TB_radio_power"
        TB_radio_power.Size = New Size(88, 20)
        TB_radio_power.TabIndex = 34
        ' Label17
        Label17.AutoSize = True
        Label17.Location = New Point(23, 359)
        Label17.Name = "Label17"
        Label17.Size = New Size(68, 13)
        Label17.TabIndex = 33
        Label17.Text = "Radio Power"
        ' TB_station_address
        TB_station_address.Location = New Point(123, 382)
        TB_station_address.Name = "TB_station_address"
        TB_station_address.Size = New Size(88, 20)
        TB_station_address.TabIndex = 36
        ' Label18
        Label18.AutoSize = True
        Label18.Location = New Point(23, 385)
        Label18.Name = "Label18"
        Label18.Size = New Size(80, 13)
        Label18.TabIndex = 35
        Label18.Text = "Station address"
        ' TB_partner_adr
        TB_partner_adr.Location = New Point(123, 408)
        TB_partner_adr.Name = "TB_partner_adr"
        TB_partner_adr.Size = New Size(88, 20)
        TB_partner_adr.TabIndex = 38
        ' Label19
        Label19.AutoSize = True
        Label19.Location = New Point(23, 411)
        Label19.Name = "Label19"
        Label19.Size = New Size(81, 13)
        Label19.TabIndex = 37
        Label19.Text = "Partner address"
        ' TB_master_slave
        TB_master_slave.Location = New Point(123, 434)
        TB_master_slave.Name = "TB_master_slave"
        TB_master_slave.Size = New Size(88, 20)
        TB_master_slave.TabIndex = 40
        ' Label20
        Label20.AutoSize = True
        Label20.Location = New Point(23, 437)
        Label20.Name = "Label20"
        Label20.Size = New Size(77, 13)
        Label20.TabIndex = 39
        Label20.Text = "Master / Slave"
        ' TB_relais_timeout
        TB_relais_timeout.Location = New Point(123, 460)
        TB_relais_timeout.Name = "TB_relais_timeout"
        TB_relais_timeout.Size = New Size(88, 20)
        TB_relais_timeout.TabIndex = 42
        ' Label21
        Label21.AutoSize = True
        Label21.Location = New Point(23, 463)
        Label21.Name = "Label21"
        Label21.Size = New Size(73, 13)
        Label21.TabIndex = 41
        Label21.Text = "Relais timeout"
        ' TB_P1
        TB_P1.Location = New Point(123, 486)
        TB_P1.Name = "TB_P1"
        TB_P1.Size = New Size(88, 20)
        TB_P1.TabIndex = 44
        ' Label22
        Label22.AutoSize = True
        Label22.Location = New Point(23, 489)
        Label22.Name = "Label22"
        Label22.Size = New Size(20, 13)
        Label22.TabIndex = 43
        Label22.Text = "P1"
        ' TB_P2
        TB_P2.Location = New Point(123, 512)
        TB_P2.Name = "TB_P2"
        TB_P2.Size = New Size(88, 20)
        TB_P2.TabIndex = 46
        ' Label23
        Label23.AutoSize = True
        Label23.Location = New Point(23, 515)
        Label23.Name = "Label23"
        Label23.Size = New Size(20, 13)
        Label23.TabIndex = 45
        Label23.Text = "P2"
        ' Label24
        Label24.AutoSize = True
        Label24.Location = New Point(96, 97)
        Label24.Name = "Label24"
        Label24.Size = New Size(24, 13)
        Label24.TabIndex = 47
        Label24.Text = "Idle"
        ' Button2
        Button2.Enabled = False
        Button2.Location = New Point(203, 92)
        Button2.Name = "Button2"
        Button2.Size = New Size(75, 23)
        Button2.TabIndex = 48
        Button2.Text = "Stop"
        Button2.UseVisualStyleBackColor = True
        ' TB_IP8
        TB_IP8.Location = New Point(78, 211)
        TB_IP8.Name = "TB_IP8"
        TB_IP8.Size = New Size(88, 20)
        TB_IP8.TabIndex = 64
        ' Label25
        Label25.AutoSize = True
        Label25.Location = New Point(6, 214)
        Label25.Name = "Label25"
        Label25.Size = New Size(66, 13)
        Label25.TabIndex = 63
        Label25.Text = "PN device 8"
        ' TB_IP7
        TB_IP7.Location = New Point(78, 182)
        TB_IP7.Name = "TB_IP7"
        TB_IP7.Size = New Size(88, 20)
        TB_IP7.TabIndex = 62
        ' Label26
        Label26.AutoSize = True
        Label26.Location = New Point(6, 188)
        Label26.Name = "Label26"
        Label26.Size = New Size(66, 13)
        Label26.TabIndex = 61
        Label26.Text = "PN device 7"
        ' TB_IP6
        TB_IP6.Location = New Point(78, 156)
        TB_IP6.Name = "TB_IP6"
        TB_IP6.Size = New Size(88, 20)
        TB_IP6.TabIndex = 60
        ' Label27
        Label27.AutoSize = True
        Label27.Location = New Point(6, 162)
        Label27.Name = "Label27"
        Label27.Size = New Size(66, 13)
        Label27.TabIndex = 59
        Label27.Text = "PN device 6"
        ' TB_IP5
        TB_IP5.Location = New Point(78, 130)
        TB_IP5.Name = "TB_IP5"
        TB_IP5.Size = New Size(88, 20)
        TB_IP5.TabIndex = 58
        ' Label28
        Label28.AutoSize = True
        Label28.Location = New Point(6, 136)
        Label28.Name = "Label28"
        Label28.Size = New Size(66, 13)
        Label28.TabIndex = 57
        Label28.Text = "PN device 5"
        ' TB_IP4
        TB_IP4.Location = New Point(78, 104)
        TB_IP4.Name = "TB_IP4"
        TB_IP4.Size = New Size(88, 20)
        TB_IP4.TabIndex = 56
        ' Label29
        Label29.AutoSize = True
        Label29.Location = New Point(6, 110)
        Label29.Name = "Label29"
        Label29.Size = New Size(66, 13)
        Label29.TabIndex = 55
        Label29.Text = "PN device 4"
        ' TB_IP3
        TB_IP3.Location = New Point(78, 78)
        TB_IP3.Name = "TB_IP3"
        TB_IP3.Size = New Size(88, 20)
        TB_IP3.TabIndex = 54
        ' Label30
        Label30.AutoSize = True
        Label30.Location = New Point(6, 84)
        Label30.Name = "Label30"
        Label30.Size = New Size(66, 13)
        Label30.TabIndex = 53
        Label30.Text = "PN device 3"
        ' TB_IP2
        TB_IP2.Location = New Point(78, 52)
        TB_IP2.Name = "TB_IP2"
        TB_IP2.Size = New Size(88, 20)
        TB_IP2.TabIndex = 52
        ' Label31
        Label31.AutoSize = True
        Label31.Location = New Point(6, 58)
        Label31.Name = "Label31"
        Label31.Size = New Size(66, 13)
        Label31.TabIndex = 51
        Label31.Text = "PN device 2"
        ' TB_IP1
        TB_IP1.Location = New Point(78, 26)
        TB_IP1.Name = "TB_IP1"
        TB_IP1.Size = New Size(88, 20)
        TB_IP1.TabIndex = 49
        ' Label32
        Label32.AutoSize = True
        Label32.Location = New Point(6, 32)
        Label32.Name = "Label32"
        Label32.Size = New Size(66, 13)
        Label32.TabIndex = 50
        Label32.Text = "PN device 1"
        ' TB_SM8
        TB_SM8.Location = New Point(78, 214)
        TB_SM8.Name = "TB_SM8"
        TB_SM8.Size = New Size(88, 20)
        TB_SM8.TabIndex = 80
        ' TB_SM7
        TB_SM7.Location = New Point(78, 185)
        TB_SM7.Name = "TB_SM7"
        TB_SM7.Size = New Size(88, 20)
        TB_SM7.TabIndex = 78
        ' TB_SM6
        TB_SM6.Location = New Point(78, 159)
        TB_SM6.Name = "TB_SM6"
        TB_SM6.Size = New Size(88, 20)
        TB_SM6.TabIndex = 76
        ' TB_SM5
        TB_SM5.Location = New Point(78, 133)
        TB_SM5.Name = "TB_SM5"
        TB_SM5.Size = New Size(88, 20)
        TB_SM5.TabIndex = 74
        ' TB_SM4
        TB_SM4.Location = New Point(78, 107)
        TB_SM4.Name = "TB_SM4"
        TB_SM4.Size = New Size(88, 20)
        TB_SM4.TabIndex = 72
        ' TB_SM3
        TB_SM3.Location = New Point(78, 81)
        TB_SM3.Name = "TB_SM3"
        TB_SM3.Size = New Size(88, 20)
        TB_SM3.TabIndex = 70
        ' TB_SM2
        TB_SM2.Location = New Point(78, 55)
        TB_SM2.Name = "TB_SM2"
        TB_SM2.Size = New Size(88, 20)
        TB_SM2.TabIndex = 68
        ' TB_SM1
        TB_SM1.Location = New Point(78, 29)
        TB_SM1.Name = "TB_SM1"
        TB_SM1.Size = New Size(88, 20)
        TB_SM1.TabIndex = 65
        ' TB_REQ8
        TB_REQ8.Location = New Point(78, 211)
        TB_REQ8.Name = "TB_REQ8"
        TB_REQ8.Size = New Size(88, 20)
        TB_REQ8.TabIndex = 96
        ' TB_REQ7
        TB_REQ7.Location = New Point(78, 182)
        TB_REQ7.Name = "TB_REQ7"
        TB_REQ7.Size = New Size(88, 20)
        TB_REQ7.TabIndex = 94
        ' TB_REQ6
        TB_REQ6.Location = New Point(78, 156)
        TB_REQ6.Name = "TB_REQ6"
        TB_REQ6.Size = New Size(88, 20)
        TB_REQ6.TabIndex = 92
        ' TB_REQ5
        TB_REQ5.Location = New Point(78, 130)
        TB_REQ5.Name = "TB_REQ5"
        TB_REQ5.Size = New Size(88, 20)
        TB_REQ5.TabIndex = 90
        ' TB_REQ4
        TB_REQ4.Location = New Point(78, 104)
        TB_REQ4.Name = "TB_REQ4"
        TB_REQ4.Size = New Size(88, 20)
        TB_REQ4.TabIndex = 88
        ' TB_REQ3
        TB_REQ3.Location = New Point(78, 78)
        TB_REQ3.Name = "TB_REQ3"
        TB_REQ3.Size = New Size(88, 20)
        TB_REQ3.TabIndex = 86
        ' TB_REQ2
        TB_REQ2.Location = New Point(78, 52)
        TB_REQ2.Name = "TB_REQ2"
        TB_REQ2.Size = New Size(88, 20)
        TB_REQ2.TabIndex = 84
        ' TB_REQ1
        TB_REQ1.Location = New Point(78, 26)
        TB_REQ1.Name = "TB_REQ1"
        TB_REQ1.Size = New Size(88, 20)
        TB_REQ1.TabIndex = 81
        ' TB_RES8
        TB_RES8.Location = New Point(78, 213)
        TB_RES8.Name = "TB_RES8"
        TB_RES8.Size = New Size(88, 20)
        TB_RES8.TabIndex = 112
        ' TB_RES7
        TB_RES7.Location = New Point(78, 184)
        TB_RES7.Name = "TB_RES7"
        TB_RES7.Size = New Size(88, 20)
        TB_RES7.TabIndex = 110
        ' TB_RES6
        TB_RES6.Location = New Point(78, 158)
        TB_RES6.Name = "TB_RES6"
        TB_RES6.Size = New Size(88, 20)
        TB_RES6.TabIndex = 108
        ' TB_RES5
        TB_RES5.Location = New Point(78, 132)
        TB_RES5.Name = "TB_RES5"
        TB_RES5.Size = New Size(88, 20)
        TB_RES5.TabIndex = 106
        ' TB_RES4
        TB_RES4.Location = New Point(78, 106)
        TB_RES4.Name = "TB_RES4"
        TB_RES4.Size = New Size(88, 20)
        TB_RES4.TabIndex = 104
        ' TB_RES3
        TB_RES3.Location = New Point(78, 80)
        TB_RES3.Name = "TB_RES3"
        TB_RES3.Size = New Size(88, 20)
        TB_RES3.TabIndex = 102
        ' TB_RES2
        TB_RES2.Location = New Point(78, 54)
        TB_RES2.Name = "TB_RES2"
        TB_RES2.Size = New Size(88, 20)
        TB_RES2.TabIndex = 100
        ' TB_RES1
        TB_RES1.Location = New Point(78, 28)
        TB_RES1.Name = "TB_RES1"
        TB_RES1.Size = New Size(88, 20)
        TB_RES1.TabIndex = 97
        ' TB_INITS8
        TB_INITS8.Location = New Point(78, 211)
        TB_INITS8.Name = "TB_INITS8"
        TB_INITS8.Size = New Size(88, 20)
        TB_INITS8.TabIndex = 128
        ' TB_INITS7
        TB_INITS7.Location = New Point(78, 182)
        TB_INITS7.Name = "TB_INITS7"
        TB_INITS7.Size = New Size(88, 20)
        TB_INITS7.TabIndex = 126
        ' TB_INITS6
        TB_INITS6.Location = New Point(78, 156)
        TB_INITS6.Name = "TB_INITS6"
        TB_INITS6.Size = New Size(88, 20)
        TB_INITS6.TabIndex = 124
        ' TB_INITS5
        TB_INITS5.Location = New Point(78, 130)
        TB_INITS5.Name = "TB_INITS5"
        TB_INITS5.Size = New Size(88, 20)
        TB_INITS5.TabIndex = 122
        ' TB_INITS4
        TB_INITS4.Location = New Point(78, 104)
        TB_INITS4.Name = "TB_INITS4"
        TB_INITS4.Size = New Size(88, 20)
        TB_INITS4.TabIndex = 120
        ' TB_INITS3
        TB_INITS3.Location = New Point(78, 78)
        TB_INITS3.Name = "TB_INITS3"
        TB_INITS3.Size = New Size(88, 20)
        TB_INITS3.TabIndex = 118
        ' TB_INITS2
        TB_INITS2.Location = New Point(78, 52)
        TB_INITS2.Name = "TB_INITS2"
        TB_INITS2.Size = New Size(88, 20)
        TB_INITS2.TabIndex = 116
        ' TB_INITS1
        TB_INITS1.Location = New Point(78, 26)
        TB_INITS1.Name = "TB_INITS1"
        TB_INITS1.Size = New Size(88, 20)
        TB_INITS1.TabIndex = 113
        ' TB_DX8
        TB_DX8.Location = New Point(78, 214)
        TB_DX8.Name = "TB_DX8"
        TB_DX8.Size = New Size(88, 20)
        TB_DX8.TabIndex = 144
        ' TB_DX7
        TB_DX7.Location = New Point(78, 185)
        TB_DX7.Name = "TB_DX7"
        TB_DX7.Size = New Size(88, 20)
        TB_DX7.TabIndex = 142
        ' TB_DX6
        TB_DX6.Location = New Point(78, 159)
        TB_DX6.Name = "TB_DX6"
        TB_DX6.Size = New Size(88, 20)
        TB_DX6.TabIndex = 140
        ' TB_DX5
        TB_DX5.Location = New Point(78, 133)
        TB_DX5.Name = "TB_DX5"
        TB_DX5.Size = New Size(88, 20)
        TB_DX5.TabIndex = 138
        ' TB_DX4
        TB_DX4.Location = New Point(78, 107)
        TB_DX4.Name = "TB_DX4"
        TB_DX4.Size = New Size(88, 20)
        TB_DX4.TabIndex = 136
        ' TB_DX3
        TB_DX3.Location = New Point(78, 81)
        TB_DX3.Name = "TB_DX3"
        TB_DX3.Size = New Size(88, 20)
        TB_DX3.TabIndex = 134
        ' TB_DX2
        TB_DX2.Location = New Point(78, 55)
        TB_DX2.Name = "TB_DX2"
        TB_DX2.Size = New Size(88, 20)
        TB_DX2.TabIndex = 132
        ' TB_DX1
        TB_DX1.Location = New Point(78, 29)
        TB_DX1.Name = "TB_DX1"
        TB_DX1.Size = New Size(88, 20)
        TB_DX1.TabIndex = 129
        ' TB_RP8
        TB_RP8.Location = New Point(62, 208)
        TB_RP8.Name = "TB_RP8"
        TB_RP8.Size = New Size(88, 20)
        TB_RP8.TabIndex = 160
        ' Label73
        Label73.AutoSize = True
        Label73.Location = New Point(6, 211)
        Label73.Name = "Label73"
        Label73.Size = New Size(50, 13)
        Label73.TabIndex = 159
        Label73.Text = "Partner 8"
        ' TB_RP7
        TB_RP7.Location = New Point(62, 179)
        TB_RP7.Name = "TB_RP7"
        TB_RP7.Size = New Size(88, 20)
        TB_RP7.TabIndex = 158
        ' Label74
        Label74.AutoSize = True
        Label74.Location = New Point(6, 185)
        Label74.Name = "Label74"
        Label74.Size = New Size(50, 13)
        Label74.TabIndex = 157
        Label74.Text = "Partner 7"
        ' TB_RP6
        TB_RP6.Location = New Point(62, 153)
        TB_RP6.Name = "TB_RP6"
        TB_RP6.Size = New Size(88, 20)
        TB_RP6.TabIndex = 156
        ' Label75
        Label75.AutoSize = True
        Label75.Location = New Point(6, 159)
        Label75.Name = "Label75"
        Label75.Size = New Size(50, 13)
        Label75.TabIndex = 155
        Label75.Text = "Partner 6"
        ' TB_RP5
        TB_RP5.Location = New Point(62, 127)
        TB_RP5.Name = "TB_RP5"
        TB_RP5.Size = New Size(88, 20)
        TB_RP5.TabIndex = 154
        ' Label76
        Label76.AutoSize = True
        Label76.Location = New Point(6, 133)
        Label76.Name = "Label76"
        Label76.Size = New Size(50, 13)
        Label76.TabIndex = 153
        Label76.Text = "Partner 5"
        ' TB_RP4
        TB_RP4.Location = New Point(62, 101)
        TB_RP4.Name = "TB_RP4"
        TB_RP4.Size = New Size(88, 20)
        TB_RP4.TabIndex = 152
        ' Label77
        Label77.AutoSize = True
        Label77.Location = New Point(6, 107)
        Label77.Name = "Label77"
        Label77.Size = New Size(50, 13)
        Label77.TabIndex = 151
        Label77.Text = "Partner 4"
        ' TB_RP3
        TB_RP3.Location = New Point(62, 75)
        TB_RP3.Name = "TB_RP3"
        TB_RP3.Size = New Size(88, 20)
        TB_RP3.TabIndex = 150
        ' Label78
        Label78.AutoSize = True
        Label78.Location = New Point(6, 81)
        Label78.Name = "Label78"
        Label78.Size = New Size(50, 13)
        Label78.TabIndex = 149
        Label78.Text = "Partner 3"
        ' TB_RP2
        TB_RP2.Location = New Point(62, 49)
        TB_RP2.Name = "TB_RP2"
        TB_RP2.Size = New Size(88, 20)
        TB_RP2.TabIndex = 148
        ' Label79
        Label79.AutoSize = True
        Label79.Location = New Point(6, 55)
        Label79.Name = "Label79"
        Label79.Size = New Size(50, 13)
        Label79.TabIndex = 147
        Label79.Text = "Partner 2"
        ' TB_RP1
        TB_RP1.Location = New Point(62, 23)
        TB_RP1.Name = "TB_RP1"
        TB_RP1.Size = New Size(88, 20)
        TB_RP1.TabIndex = 145
        ' Label80
        Label80.AutoSize = True
        Label80.Location = New Point(6, 29)
        Label80.Name = "Label80"
        Label80.Size = New Size(50, 13)
        Label80.TabIndex = 146
        Label80.Text = "Partner 1"
        ' TB_RET8
        TB_RET8.Location = New Point(62, 213)
        TB_RET8.Name = "TB_RET8"
        TB_RET8.Size = New Size(88, 20)
        TB_RET8.TabIndex = 176
        ' TB_RET7
        TB_RET7.Location = New Point(62, 184)
        TB_RET7.Name = "TB_RET7"
        TB_RET7.Size = New Size(88, 20)
        TB_RET7.TabIndex = 174
        ' TB_RET6
        TB_RET6.Location = New Point(62, 158)
        TB_RET6.Name = "TB_RET6"
        TB_RET6.Size = New Size(88, 20)
        TB_RET6.TabIndex = 172
        ' TB_RET5
        TB_RET5.Location = New Point(62, 132)
        TB_RET5.Name = "TB_RET5"
        TB_RET5.Size = New Size(88, 20)
        TB_RET5.TabIndex = 170
        ' TB_RET4
        TB_RET4.Location = New Point(62, 106)
        TB_RET4.Name = "TB_RET4"
        TB_RET4.Size = New Size(88, 20)
        TB_RET4.TabIndex = 168
        ' TB_RET3
        TB_RET3.Location = New Point(62, 80)
        TB_RET3.Name = "TB_RET3"
        TB_RET3.Size = New Size(88, 20)
        TB_RET3.TabIndex = 166
        ' TB_RET2
        TB_RET2.Location = New Point(62, 54)
        TB_RET2.Name = "TB_RET2"
        TB_RET2.Size = New Size(88, 20)
        TB_RET2.TabIndex = 164
        ' TB_RET1
        TB_RET1.Location = New Point(62, 28)
        TB_RET1.Name = "TB_RET1"
        TB_RET1.Size = New Size(88, 20)
        TB_RET1.TabIndex = 161
        ' TB_NAME8
        TB_NAME8.Location = New Point(78, 208)
        TB_NAME8.Name = "TB_NAME8"
        TB_NAME8.Size = New Size(145, 20)
        TB_NAME8.TabIndex = 192
        ' TB_NAME7
        TB_NAME7.Location = New Point(78, 179)
        TB_NAME7.Name = "TB_NAME7"
        TB_NAME7.Size = New Size(145, 20)
        TB_NAME7.TabIndex = 190
        ' TB_NAME6
        TB_NAME6.Location = New Point(78, 153)
        TB_NAME6.Name = "TB_NAME6"
        TB_NAME6.Size = New Size(145, 20)
        TB_NAME6.TabIndex = 188
        ' TB_NAME5
        TB_NAME5.Location = New Point(78, 127)
        TB_NAME5.Name = "TB_NAME5"
        TB_NAME5.Size = New Size(145, 20)
        TB_NAME5.TabIndex = 186
        ' TB_NAME4
        TB_NAME4.Location = New Point(78, 101)
        TB_NAME4.Name = "TB_NAME4"
        TB_NAME4.Size = New Size(145, 20)
        TB_NAME4.TabIndex = 184
        ' TB_NAME3
        TB_NAME3.Location = New Point(78, 75)
        TB_NAME3.Name = "TB_NAME3"
        TB_NAME3.Size = New Size(145, 20)
        TB_NAME3.TabIndex = 182
        ' TB_NAME2
        TB_NAME2.Location = New Point(78, 49)
        TB_NAME2.Name = "TB_NAME2"
        TB_NAME2.Size = New Size(145, 20)
        TB_NAME2.TabIndex = 180
        ' TB_NAME1
        TB_NAME1.Location = New Point(78, 23)
        TB_NAME1.Name = "TB_NAME1"
        TB_NAME1.Size = New Size(145, 20)
        TB_NAME1.TabIndex = 177
        ' Button3
        Button3.Enabled = False
        Button3.Location = New Point(563, 97)
        Button3.Name = "Button3"
        Button3.Size = New Size(116, 23)
        Button3.TabIndex = 193
        Button3.Text = "Reset counters"
        Button3.UseVisualStyleBackColor = True
        ' GB_IP
        GB_IP.Controls.Add(TB_IP8)
        GB_IP.Controls.Add(Label25)
        GB_IP.Controls.Add(TB_IP7)
        GB_IP.Controls.Add(Label26)
        GB_IP.Controls.Add(TB_IP6)
        GB_IP.Controls.Add(Label27)
        GB_IP.Controls.Add(TB_IP5)
        GB_IP.Controls.Add(Label28)
        GB_IP.Controls.Add(TB_IP4)
        GB_IP.Controls.Add(Label29)
        GB_IP.Controls.Add(TB_IP3)
        GB_IP.Controls.Add(Label30)
        GB_IP.Controls.Add(TB_IP2)
        GB_IP.Controls.Add(Label31)
        GB_IP.Controls.Add(TB_IP1)
        GB_IP.Controls.Add(Label32)
        GB_IP.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GB_IP.Location = New Point(239, 158)
        GB_IP.Name = "GB_IP"
        GB_IP.Size = New Size(184, 246)
        GB_IP.TabIndex = 194
        GB_IP.TabStop = False
        GB_IP.Text = "IP adress"
        ' GB_Statemachine
        GB_Statemachine.Controls.Add(Label33)
        GB_Statemachine.Controls.Add(Label34)
        GB_Statemachine.Controls.Add(Label35)
        GB_Statemachine.Controls.Add(Label36)
        GB_Statemachine.Controls.Add(Label37)
        GB_Statemachine.Controls.Add(Label38)
        GB_Statemachine.Controls.Add(Label39)
        GB_Statemachine.Controls.Add(Label40)
        GB_Statemachine.Controls.Add(TB_SM8)
        GB_Statemachine.Controls.Add(TB_SM7)
        GB_Statemachine.Controls.Add(TB_SM6)
        GB_Statemachine.Controls.Add(TB_SM5)
        GB_Statemachine.Controls.Add(TB_SM4)
        GB_Statemachine.Controls.Add(TB_SM3)
        GB_Statemachine.Controls.Add(TB_SM2)
        GB_Statemachine.Controls.Add(TB_SM1)
        GB_Statemachine.Location = New Point(239, 445)
        GB_Statemachine.Name = "GB_Statemachine"
        GB_Statemachine.Size = New Size(184, 246)
        GB_Statemachine.TabIndex = 195
        GB_Statemachine.TabStop = False
        GB_Statemachine.Text = "State machine"
        ' Label33
        Label33.AutoSize = True
        Label33.Location = New Point(6, 217)
        Label33.Name = "Label33"
        Label33.Size = New Size(66, 13)
        Label33.TabIndex = 88
        Label33.Text = "PN device 8"
        ' Label34
        Label34.AutoSize = True
        Label34.Location = New Point(6, 191)
        Label34.Name = "Label34"
        Label34.Size = New Size(66, 13)
        Label34.TabIndex = 87
        Label34.Text = "PN device 7"
        ' Label35
        Label35.AutoSize = True
        Label35.Location = New Point(6, 165)
        Label35.Name = "Label35"
        Label35.Size = New Size(66, 13)
        Label35.TabIndex = 86
        Label35.Text = "PN device 6"
        ' Label36
        Label36.AutoSize = True
        Label36.Location = New Point(6, 139)
        Label36.Name = "Label36"
        Label36.Size = New Size(66, 13)
        Label36.TabIndex = 85
        Label36.Text = "PN device 5"
        ' Label37
        Label37.AutoSize = True
        Label37.Location = New Point(6, 113)
        Label37.Name = "Label37"
        Label37.Size = New Size(66, 13)
        Label37.TabIndex = 84
        Label37.Text = "PN device 4"
        ' Label38
        Label38.AutoSize = True
        Label38.Location = New Point(6, 87)
        Label38.Name = "Label38"
        Label38.Size = New Size(66, 13)
        Label38.TabIndex = 83
        Label38.Text = "PN device 3"
        ' Label39
        Label39.AutoSize = True
        Label39.Location = New Point(6, 61)
        Label39.Name = "Label39"
        Label39.Size = New Size(66, 13)
        Label39.TabIndex = 82
        Label39.Text = "PN device 2"
        ' Label40
        Label40.AutoSize = True
        Label40.Location = New Point(6, 35)
        Label40.Name = "Label40"
        Label40.Size = New Size(66, 13)
        Label40.TabIndex = 81
        Label40.Text = "PN device 1"
        ' GB_REQ
        GB_REQ.Controls.Add(Label41)
        GB_REQ.Controls.Add(Label42)
        GB_REQ.Controls.Add(Label43)
        GB_REQ.Controls.Add(Label44)
        GB_REQ.Controls.Add(Label45)
        GB_REQ.Controls.Add(Label46)
        GB_REQ.Controls.Add(Label47)
        GB_REQ.Controls.Add(Label48)
        GB_REQ.Controls.Add(TB_REQ8)
        GB_REQ.Controls.Add(TB_REQ7)
        GB_REQ.Controls.Add(TB_REQ6)
        GB_REQ.Controls.Add(TB_REQ5)
        GB_REQ.Controls.Add(TB_REQ4)
        GB_REQ.Controls.Add(TB_REQ3)
        GB_REQ.Controls.Add(TB_REQ2)
        GB_REQ.Controls.Add(TB_REQ1)
        GB_REQ.Location = New Point(440, 158)
        GB_REQ.Name = "GB_REQ"
        GB_REQ.Size = New Size(184, 246)
        GB_REQ.TabIndex = 196
        GB_REQ.TabStop = False
        GB_REQ.Text = "PN request counter"
        ' Label41
        Label41.AutoSize = True
        Label41.Location = New Point(6, 214)
        Label41.Name = "Label41"
        Label41.Size = New Size(66, 13)
        Label41.TabIndex = 104
        Label41.Text = "PN device 8"
        ' Label42
        Label42.AutoSize = True
        Label42.Location = New Point(6, 188)
        Label42.Name = "Label42"
        Label42.Size = New Size(66, 13)
        Label42.TabIndex = 103
        Label42.Text = "PN device 7"
        ' Label43
        Label43.AutoSize = True
        Label43.Location = New Point(6, 162)
        Label43.Name = "Label43"
        Label43.Size = New Size(66, 13)
        Label43.TabIndex = 102
        Label43.Text = "PN device 6"
        ' Label44
        Label44.AutoSize = True
        Label44.Location = New Point(6, 136)
        Label44.Name = "Label44"
        Label44.Size = New Size(66, 13)
        Label44.TabIndex = 101
        Label44.Text = "PN device 5"
        ' Label45
        Label45.AutoSize = True
        Label45.Location = New Point(6, 110)
        Label45.Name = "Label45"
        Label45.Size = New Size(66, 13)
        Label45.TabIndex = 100
        Label45.Text = "PN device 4"
        ' Label46
        Label46.AutoSize = True
        Label46.Location = New Point(6, 84)
        Label46.Name = "Label46"
        Label46.Size = New Size(66, 13)
        Label46.TabIndex = 99
        Label46.Text = "PN device 3"
        ' Label47
        Label47.AutoSize = True
        Label47.Location = New Point(6, 58)
        Label47.Name = "Label47"
        Label47.Size = New Size(66, 13)
        Label47.TabIndex = 98
        Label47.Text = "PN device 2"
        ' Label48
        Label48.AutoSize = True
        Label48.Location = New Point(6, 32)
        Label48.Name = "Label48"
        Label48.Size = New Size(66, 13)
        Label48.TabIndex = 97
        Label48.Text = "PN device 1"
        ' GB_RES
        GB_RES.Controls.Add(Label49)
        GB_RES.Controls.Add(Label50)
        GB_RES.Controls.Add(Label51)
        GB_RES.Controls.Add(Label52)
        GB_RES.Controls.Add(Label53)
        GB_RES.Controls.Add(Label54)
        GB_RES.Controls.Add(Label55)
        GB_RES.Controls.Add(Label56)
        GB_RES.Controls.Add(TB_RES8)
        GB_RES.Controls.Add(TB_RES7)
        GB_RES.Controls.Add(TB_RES6)
        GB_RES.Controls.Add(TB_RES5)
        GB_RES.Controls.Add(TB_RES4)
        GB_RES.Controls.Add(TB_RES3)
        GB_RES.Controls.Add(TB_RES2)
        GB_RES.Controls.Add(TB_RES1)
        GB_RES.Location = New Point(440, 445)
        GB_RES.Name = "GB_RES"
        GB_RES.Size = New Size(184, 246)
        GB_RES.TabIndex = 197
        GB_RES.TabStop = False
        GB_RES.Text = "PN response counter"
        ' Label49
        Label49.AutoSize = True
        Label49.Location = New Point(6, 213)
        Label49.Name = "Label49"
        Label49.Size = New Size(66, 13)
        Label49.TabIndex = 120
        Label49.Text = "PN device 8"
        ' Label50
        Label50.AutoSize = True
        Label50.Location = New Point(6, 187)
        Label50.Name = "Label50"
        Label50.Size = New Size(66, 13)
        Label50.TabIndex = 119
        Label50.Text = "PN device 7"
        ' Label51
        Label51.AutoSize = True
        Label51.Location = New Point(6, 161)
        Label51.Name = "Label51"
        Label51.Size = New Size(66, 13)
        Label51.TabIndex = 118
        Label51.Text = "PN device 6"
        ' Label52
        Label52.AutoSize = True
        Label52.Location = New Point(6, 135)
        Label52.Name = "Label52"
        Label52.Size = New Size(66, 13)
        Label52.TabIndex = 117
        Label52.Text = "PN device 5"
        ' Label53
        Label53.AutoSize = True
        Label53.Location = New Point(6, 109)
        Label53.Name = "Label53"
        Label53.Size = New Size(66, 13)
        Label53.TabIndex = 116
        Label53.Text = "PN device 4"
        ' Label54
        Label54.AutoSize = True
        Label54.Location = New Point(6, 83)
        Label54.Name = "Label54"
        Label54.Size = New Size(66, 13)
        Label54.TabIndex = 115
        Label54.Text = "PN device 3"
        ' Label55
        Label55.AutoSize = True
        Label55.Location = New Point(6, 57)
        Label55.Name = "Label55"
        Label55.Size = New Size(66, 13)
        Label55.TabIndex = 114
        Label55.Text = "PN device 2"
        ' Label56
        Label56.AutoSize = True
        Label56.Location = New Point(6, 31)
        Label56.Name = "Label56"
        Label56.Size = New Size(66, 13)
        Label56.TabIndex = 113
        Label56.Text = "PN device 1"
        ' GB_INITS
        GB_INITS.Controls.Add(Label57)
        GB_INITS.Controls.Add(Label58)
        GB_INITS.Controls.Add(Label59)
        GB_INITS.Controls.Add(Label60)
        GB_INITS.Controls.Add(Label61)
        GB_INITS.Controls.Add(Label62)
        GB_INITS.Controls.Add(Label63)
        GB_INITS.Controls.Add(Label64)
        GB_INITS.Controls.Add(TB_INITS8)
        GB_INITS.Controls.Add(TB_INITS7)
        GB_INITS.Controls.Add(TB_INITS6)
        GB_INITS.Controls.Add(TB_INITS5)
        GB_INITS.Controls.Add(TB_INITS4)
        GB_INITS.Controls.Add(TB_INITS3)
        GB_INITS.Controls.Add(TB_INITS2)
        GB_INITS.Controls.Add(TB_INITS1)
        GB_INITS.Location = New Point(640, 155)
        GB_INITS.Name = "GB_INITS"
        GB_INITS.Size = New Size(184, 246)
        GB_INITS.TabIndex = 198
        GB_INITS.TabStop = False
        GB_INITS.Text = "PN Inits"
        ' Label57
        Label57.AutoSize = True
        Label57.Location = New Point(6, 211)
        Label57.Name = "Label57"
        Label57.Size = New Size(66, 13)
        Label57.TabIndex = 136
        Label57.Text = "PN device 8"
        ' Label58
        Label58.AutoSize = True
        Label58.Location = New Point(6, 185)
        Label58.Name = "Label58"
        Label58.Size = New Size(66, 13)
        Label58.TabIndex = 135
        Label58.Text = "PN device 7"
        ' Label59
        Label59.AutoSize = True
        Label59.Location = New Point(6, 159)
        Label59.Name = "Label59"
        Label59.Size = New Size(66, 13)
        Label59.TabIndex = 134
        Label59.Text = "PN device 6"
        ' Label60
        Label60.AutoSize = True
        Label60.Location = New Point(6, 133)
        Label60.Name = "Label60"
        Label60.Size = New Size(66, 13)
        Label60.TabIndex = 133
        Label60.Text = "PN device 5"
        ' Label61
        Label61.AutoSize = True
        Label61.Location = New Point(6, 107)
        Label61.Name = "Label61"
        Label61.Size = New Size(66, 13)
        Label61.TabIndex = 132
        Label61.Text = "PN device 4"
        ' Label62
        Label62.AutoSize = True
        Label62.Location = New Point(6, 81)
        Label62.Name = "Label62"
        Label62.Size = New Size(66, 13)
        Label62.TabIndex = 131
        Label62.Text = "PN device 3"
        ' Label63
        Label63.AutoSize = True
        Label63.Location = New Point(6, 55)
        Label63.Name = "Label63"
        Label63.Size = New Size(66, 13)
        Label63.TabIndex = 130
        Label63.Text = "PN device 2"
        ' Label64
        Label64.AutoSize = True
        Label64.Location = New Point(6, 29)
        Label64.Name = "Label64"
        Label64.Size = New Size(66, 13)
        Label64.TabIndex = 129
        Label64.Text = "PN device 1"
        ' GB_DX
        GB_DX.Controls.Add(Label65)
        GB_DX.Controls.Add(Label66)
        GB_DX.Controls.Add(Label67)
        GB_DX.Controls.Add(Label68)
        GB_DX.Controls.Add(Label69)
        GB_DX.Controls.Add(Label70)
        GB_DX.Controls.Add(Label71)
        GB_DX.Controls.Add(Label72)
        GB_DX.Controls.Add(TB_DX8)
        GB_DX.Controls.Add(TB_DX7)
        GB_DX.Controls.Add(TB_DX6)
        GB_DX.Controls.Add(TB_DX5)
        GB_DX.Controls.Add(TB_DX4)
        GB_DX.Controls.Add(TB_DX3)
        GB_DX.Controls.Add(TB_DX2)
        GB_DX.Controls.Add(TB_DX1)
        GB_DX.Location = New Point(640, 445)
        GB_DX.Name = "GB_DX"
        GB_DX.Size = New Size(184, 246)
        GB_DX.TabIndex = 199
        GB_DX.TabStop = False
        GB_DX.Text = "Data exchange time"
        ' Label65
        Label65.AutoSize = True
        Label65.Location = New Point(6, 213)
        Label65.Name = "Label65"
        Label65.Size = New Size(66, 13)
        Label65.TabIndex = 152
        Label65.Text = "PN device 8"
        ' Label66
        Label66.AutoSize = True
        Label66.Location = New Point(6, 187)
        Label66.Name = "Label66"
        Label66.Size = New Size(66, 13)
        Label66.TabIndex = 151
        Label66.Text = "PN device 7"
        ' Label67
        Label67.AutoSize = True
        Label67.Location = New Point(6, 161)
        Label67.Name = "Label67"
        Label67.Size = New Size(66, 13)
        Label67.TabIndex = 150
        Label67.Text = "PN device 6"
        ' Label68
        Label68.AutoSize = True
        Label68.Location = New Point(6, 135)
        Label68.Name = "Label68"
        Label68.Size = New Size(66, 13)
        Label68.TabIndex = 149
        Label68.Text = "PN device 5"
        ' Label69
        Label69.AutoSize = True
        Label69.Location = New Point(6, 109)
        Label69.Name = "Label69"
        Label69.Size = New Size(66, 13)
        Label69.TabIndex = 148
        Label69.Text = "PN device 4"
        ' Label70
        Label70.AutoSize = True
        Label70.Location = New Point(6, 83)
        Label70.Name = "Label70"
        Label70.Size = New Size(66, 13)
        Label70.TabIndex = 147
        Label70.Text = "PN device 3"
        ' Label71
        Label71.AutoSize = True
        Label71.Location = New Point(6, 57)
        Label71.Name = "Label71"
        Label71.Size = New Size(66, 13)
        Label71.TabIndex = 146
        Label71.Text = "PN device 2"
        ' Label72
        Label72.AutoSize = True
        Label72.Location = New Point(6, 31)
        Label72.Name = "Label72"
        Label72.Size = New Size(66, 13)
        Label72.TabIndex = 145
        Label72.Text = "PN device 1"
        ' GB_RADIO
        GB_RADIO.Controls.Add(TB_RP8)
        GB_RADIO.Controls.Add(Label73)
        GB_RADIO.Controls.Add(TB_RP7)
        GB_RADIO.Controls.Add(Label74)
        GB_RADIO.Controls.Add(TB_RP6)
        GB_RADIO.Controls.Add(Label75)
        GB_RADIO.Controls.Add(TB_RP5)
        GB_RADIO.Controls.Add(Label76)
        GB_RADIO.Controls.Add(TB_RP4)
        GB_RADIO.Controls.Add(Label77)
        GB_RADIO.Controls.Add(TB_RP3)
        GB_RADIO.Controls.Add(Label78)
        GB_RADIO.Controls.Add(TB_RP2)
        GB_RADIO.Controls.Add(Label79)
        GB_RADIO.Controls.Add(TB_RP1)
        GB_RADIO.Controls.Add(Label80)
        GB_RADIO.Location = New Point(842, 155)
        GB_RADIO.Name = "GB_RADIO"
        GB_RADIO.Size = New Size(184, 246)
        GB_RADIO.TabIndex = 200
        GB_RADIO.TabStop = False
        GB_RADIO.Text = "Radio partner"
        ' GB_RADIO_RET
        GB_RADIO_RET.Controls.Add(Label81)
        GB_RADIO_RET.Controls.Add(Label82)
        GB_RADIO_RET.Controls.Add(Label83)
        GB_RADIO_RET.Controls.Add(Label84)
        GB_RADIO_RET.Controls.Add(Label85)
        GB_RADIO_RET.Controls.Add(Label86)
        GB_RADIO_RET.Controls.Add(Label87)
        GB_RADIO_RET.Controls.Add(Label88)
        GB_RADIO_RET.Controls.Add(TB_RET8)
        GB_RADIO_RET.Controls.Add(TB_RET7)
        GB_RADIO_RET.Controls.Add(TB_RET6)
        GB_RADIO_RET.Controls.Add(TB_RET5)
        GB_RADIO_RET.Controls.Add(TB_RET4)
        GB_RADIO_RET.Controls.Add(TB_RET3)
        GB_RADIO_RET.Controls.Add(TB_RET2)
        GB_RADIO_RET.Controls.Add(TB_RET1)
        GB_RADIO_RET.Location = New Point(842, 445)
        GB_RADIO_RET.Name = "GB_RADIO_RET"
        GB_RADIO_RET.Size = New Size(184, 246)
        GB_RADIO_RET.TabIndex = 201
        GB_RADIO_RET.TabStop = False
        GB_RADIO_RET.Text = "Retries radio partner"
        ' Label81
        Label81.AutoSize = True
        Label81.Location = New Point(6, 213)
        Label81.Name = "Label81"
        Label81.Size = New Size(50, 13)
        Label81.TabIndex = 184
        Label81.Text = "Partner 8"
        ' Label82
        Label82.AutoSize = True
        Label82.Location = New Point(6, 187)
        Label82.Name = "Label82"
        Label82.Size = New Size(50, 13)
        Label82.TabIndex = 183
        Label82.Text = "Partner 7"
        ' Label83
        Label83.AutoSize = True
        Label83.Location = New Point(6, 161)
        Label83.Name = "Label83"
        Label83.Size = New Size(50, 13)
        Label83.TabIndex = 182
        Label83.Text = "Partner 6"
        ' Label84
        Label84.AutoSize = True
        Label84.Location = New Point(6, 135)
        Label84.Name = "Label84"
        Label84.Size = New Size(50, 13)
        Label84.TabIndex = 181
        Label84.Text = "Partner 5"
        ' Label85
        Label85.AutoSize = True
        Label85.Location = New Point(6, 109)
        Label85.Name = "Label85"
        Label85.Size = New Size(50, 13)
        Label85.TabIndex = 180
        Label85.Text = "Partner 4"
        ' Label86
        Label86.AutoSize = True
        Label86.Location = New Point(6, 83)
        Label86.Name = "Label86"
        Label86.Size = New Size(50, 13)
        Label86.TabIndex = 179
        Label86.Text = "Partner 3"
        ' Label87
        Label87.AutoSize = True
        Label87.Location = New Point(6, 57)
        Label87.Name = "Label87"
        Label87.Size = New Size(50, 13)
        Label87.TabIndex = 178
        Label87.Text = "Partner 2"
        ' Label88
        Label88.AutoSize = True
        Label88.Location = New Point(6, 31)
        Label88.Name = "Label88"
        Label88.Size = New Size(50, 13)
        Label88.TabIndex = 177
        Label88.Text = "Partner 1"
        ' GB_PN_NAMES
        GB_PN_NAMES.Controls.Add(Label89)
        GB_PN_NAMES.Controls.Add(Label90)
        GB_PN_NAMES.Controls.Add(Label91)
        GB_PN_NAMES.Controls.Add(Label92)
        GB_PN_NAMES.Controls.Add(Label93)
        GB_PN_NAMES.Controls.Add(Label94)
        GB_PN_NAMES.Controls.Add(Label95)
        GB_PN_NAMES.Controls.Add(Label96)
        GB_PN_NAMES.Controls.Add(TB_NAME8)
        GB_PN_NAMES.Controls.Add(TB_NAME7)
        GB_PN_NAMES.Controls.Add(TB_NAME6)
        GB_PN_NAMES.Controls.Add(TB_NAME5)
        GB_PN_NAMES.Controls.Add(TB_NAME4)
        GB_PN_NAMES.Controls.Add(TB_NAME3)
        GB_PN_NAMES.Controls.Add(TB_NAME2)
        GB_PN_NAMES.Controls.Add(TB_NAME1)
        GB_PN_NAMES.Location = New Point(1046, 155)
        GB_PN_NAMES.Name = "GB_PN_NAMES"
        GB_PN_NAMES.Size = New Size(238, 246)
        GB_PN_NAMES.TabIndex = 202
        GB_PN_NAMES.TabStop = False
        GB_PN_NAMES.Text = "PROFINET Names"
        ' Label89
        Label89.AutoSize = True
        Label89.Location = New Point(6, 211)
        Label89.Name = "Label89"
        Label89.Size = New Size(66, 13)
        Label89.TabIndex = 200
        Label89.Text = "PN device 8"
        ' Label90
        Label90.AutoSize = True
        Label90.Location = New Point(6, 185)
        Label90.Name = "Label90"
        Label90.Size = New Size(66, 13)
        Label90.TabIndex = 199
        Label90.Text = "PN device 7"
        ' Label91
        Label91.AutoSize = True
        Label91.Location = New Point(6, 159)
        Label91.Name = "Label91"
        Label91.Size = New Size(66, 13)
        Label91.TabIndex = 198
        Label91.Text = "PN device 6"
        ' Label92
        Label92.AutoSize = True
        Label92.Location = New Point(6, 133)
        Label92.Name = "Label92"
        Label92.Size = New Size(66, 13)
        Label92.TabIndex = 197
        Label92.Text = "PN device 5"
        ' Label93
        Label93.AutoSize = True
        Label93.Location = New Point(6, 107)
        Label93.Name = "Label93"
        Label93.Size = New Size(66, 13)
        Label93.TabIndex = 196
        Label93.Text = "PN device 4"
        ' Label94
        Label94.AutoSize = True
        Label94.Location = New Point(6, 81)
        Label94.Name = "Label94"
        Label94.Size = New Size(66, 13)
        Label94.TabIndex = 195
        Label94.Text = "PN device 3"
        ' Label95
        Label95.AutoSize = True
        Label95.Location = New Point(6, 55)
        Label95.Name = "Label95"
        Label95.Size = New Size(66, 13)
        Label95.TabIndex = 194
        Label95.Text = "PN device 2"
        ' Label96
        Label96.AutoSize = True
        Label96.Location = New Point(6, 29)
        Label96.Name = "Label96"
        Label96.Size = New Size(66, 13)
        Label96.TabIndex = 193
        Label96.Text = "PN device 1"
        ' GB_Basic
        GB_Basic.Controls.Add(TB_P2)
        GB_Basic.Controls.Add(Label23)
        GB_Basic.Controls.Add(TB_P1)
        GB_Basic.Controls.Add(Label22)
        GB_Basic.Controls.Add(TB_relais_timeout)
        GB_Basic.Controls.Add(Label21)
        GB_Basic.Controls.Add(TB_master_slave)
        GB_Basic.Controls.Add(Label20)
        GB_Basic.Controls.Add(TB_partner_adr)
        GB_Basic.Controls.Add(Label19)
        GB_Basic.Controls.Add(TB_station_address)
        GB_Basic.Controls.Add(Label18)
        GB_Basic.Controls.Add(TB_radio_power)
        GB_Basic.Controls.Add(Label17)
        GB_Basic.Controls.Add(TB_max_retries)
        GB_Basic.Controls.Add(Label16)
        GB_Basic.Controls.Add(TB_radio_channel)
        GB_Basic.Controls.Add(Label15)
        GB_Basic.Controls.Add(TB_bridge_vers)
        GB_Basic.Controls.Add(Label14)
        GB_Basic.Controls.Add(TB_sw_vers)
        GB_Basic.Controls.Add(Label13)
        GB_Basic.Controls.Add(TB_DE_type)
        GB_Basic.Controls.Add(Label12)
        GB_Basic.Controls.Add(TB_ringbuffer_level)
        GB_Basic.Controls.Add(Label11)
        GB_Basic.Controls.Add(TB_PN_answers)
        GB_Basic.Controls.Add(Label10)
        GB_Basic.Controls.Add(TB_PN_Inits)
        GB_Basic.Controls.Add(Label9)
        GB_Basic.Controls.Add(TB_radio_timeouts)
        GB_Basic.Controls.Add(Label8)
        GB_Basic.Controls.Add(TB_ethernet_errors)
        GB_Basic.Controls.Add(Label7)
        GB_Basic.Controls.Add(TB_powerup_cnt)
        GB_Basic.Controls.Add(Label6)
        GB_Basic.Controls.Add(TB_Filtertime)
        GB_Basic.Controls.Add(Label5)
        GB_Basic.Controls.Add(TB_Protocol)
        GB_Basic.Controls.Add(Label4)
        GB_Basic.Location = New Point(8, 155)
        GB_Basic.Name = "GB_Basic"
        GB_Basic.Size = New Size(217, 536)
        GB_Basic.TabIndex = 203
        GB_Basic.TabStop = False
        GB_Basic.Text = "Basic Info"
        ' CheckedListBox1
        CheckedListBox1.FormattingEnabled = True
        CheckedListBox1.Location = New Point(307, 22)
        CheckedListBox1.Name = "CheckedListBox1"
        CheckedListBox1.Size = New Size(155, 124)
        CheckedListBox1.TabIndex = 204
        ' Label97
        Label97.AutoSize = True
        Label97.Location = New Point(304, 5)
        Label97.Name = "Label97"
        Label97.Size = New Size(158, 13)
        Label97.TabIndex = 205
        Label97.Text = "Please select Diagnostic pages:"
        ' Label98
        Label98.AutoSize = True
        Label98.Location = New Point(480, 36)
        Label98.Name = "Label98"
        Label98.Size = New Size(66, 13)
        Label98.TabIndex = 206
        Label98.Text = "Select zone:"
        Label98.Visible = False
        ' CB_Zone
        CB_Zone.Enabled = False
        CB_Zone.FormattingEnabled = True
        CB_Zone.Location = New Point(552, 33)
        CB_Zone.Name = "CB_Zone"
        CB_Zone.Size = New Size(85, 21)
        CB_Zone.TabIndex = 207
        CB_Zone.Visible = False
        ' B_Send
        B_Send.Enabled = False
        B_Send.Location = New Point(649, 31)
        B_Send.Name = "B_Send"
        B_Send.Size = New Size(76, 23)
        B_Send.TabIndex = 208
        B_Send.Text = "Send"
        B_Send.UseVisualStyleBackColor = True
        B_Send.Visible = False
        ' FormDiagnose
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        AutoScroll = True
        ClientSize = New Size(754, 732)
        Controls.Add(B_Send)
        Controls.Add(CB_Zone)
        Controls.Add(Label98)
        Controls.Add(Label97)
        Controls.Add(CheckedListBox1)
        Controls.Add(GB_Basic)
        Controls.Add(GB_PN_NAMES)
        Controls.Add(GB_RADIO_RET)
        Controls.Add(GB_RADIO)
        Controls.Add(GB_DX)
        Controls.Add(GB_INITS)
        Controls.Add(GB_RES)
        Controls.Add(GB_REQ)
        Controls.Add(GB_Statemachine)
        Controls.Add(GB_IP)
        Controls.Add(Button3)
        Controls.Add(Button2)
        Controls.Add(Label24)
        Controls.Add(TextBox2)
        Controls.Add(Label2)
        Controls.Add(Button1)
        Controls.Add(TextBox1)
        Controls.Add(Label1)
        Controls.Add(TB_Feedback_cnt)
        Controls.Add(Label3)
        Name = "Diagnose"
        Text = "Diagnose"
        GB_IP.ResumeLayout(False)
        GB_IP.PerformLayout()
        GB_Statemachine.ResumeLayout(False)
        GB_Statemachine.PerformLayout()
        GB_REQ.ResumeLayout(False)
        GB_REQ.PerformLayout()
        GB_RES.ResumeLayout(False)
        GB_RES.PerformLayout()
        GB_INITS.ResumeLayout(False)
        GB_INITS.PerformLayout()
        GB_DX.ResumeLayout(False)
        GB_DX.PerformLayout()
        GB_RADIO.ResumeLayout(False)
        GB_RADIO.PerformLayout()
        GB_RADIO_RET.ResumeLayout(False)
        GB_RADIO_RET.PerformLayout()
        GB_PN_NAMES.ResumeLayout(False)
        GB_PN_NAMES.PerformLayout()
        GB_Basic.ResumeLayout(False)
        GB_Basic.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
