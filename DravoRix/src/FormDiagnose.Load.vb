' Prepares a diagnostics window. On load it sets the title, a checklist of ten pages, a zone
' picker, and one shared TextChanged handler on the text boxes. The leave handlers of the two
' input boxes check what was typed and then rerun the load routine to rebuild the window. The
' second box's number is stored as two bytes in a shared configuration buffer, in the row for the
' current main form. The button click locks both inputs and starts a timer to begin connecting.
Imports System.Text.RegularExpressions

Partial Public Class FormDiagnose
    Inherits System.Windows.Forms.Form

    Private Sub Diagnose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The existing title is used as a format string: {0} gets the product name, {1} the
            ' major version and {2} the minor version, so "{0} {1}.{2}" becomes e.g. "Name 2.3".
            Me.Text = String.Format(Me.Text, My.Application.Info.ProductName, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
            'Form icon
            Me.Icon = My.Resources.ProductIcon
            ' Clearing first matters because the leave handlers call this routine again; without
            ' it the ten entries would be added once more on each call.
            CheckedListBox1.Items.Clear()
            CheckedListBox1.Items.Add("Basic Infos")
            CheckedListBox1.Items.Add("IP adress")
            CheckedListBox1.Items.Add("State machine")
            CheckedListBox1.Items.Add("PN request counter")
            CheckedListBox1.Items.Add("PN response counter")
            CheckedListBox1.Items.Add("PN Inits")
            CheckedListBox1.Items.Add("Data exchange time")
            CheckedListBox1.Items.Add("Radio partner")
            CheckedListBox1.Items.Add("Retries radio partner")
            CheckedListBox1.Items.Add("PROFINET Names")
            ' The first call checks all ten pages; later calls restore the saved states from
            ' checked_pages. The 0 to 9 loops match the ten entries above, so adding an entry
            ' means widening both loops.
            If first_load = False Then
                For i = 0 To 9
                    checked_pages(i) = True
                Next
                first_load = True
            End If
            For i = 0 To 9
                CheckedListBox1.SetItemChecked(i, checked_pages(i))
            Next
            CheckedListBox1.CheckOnClick = True

            CB_Zone.Items.Clear()
            ' Zones 1 to 8 are stored as Integers, followed by "Disconnect", giving nine entries.
            For i = 1 To 8
                CB_Zone.Items.Add(i)
            Next
            CB_Zone.Items.Add("Disconnect")
            ' The items are boxed Integers, so selecting the Integer 1 picks the first zone entry.
            CB_Zone.SelectedItem = 1

            ' The handler is removed before it is added so that repeated runs of this routine
            ' leave exactly one subscription per box; removing a handler that is not attached does
            ' nothing. Only direct children of the form and of the listed group boxes are covered.
            For Each tb As Control In Me.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_Basic.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_DX.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_INITS.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_IP.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_PN_NAMES.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_RADIO.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_RADIO_RET.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_REQ.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_RES.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            For Each tb As Control In GB_Statemachine.Controls
                If TypeOf tb Is TextBox Then
                    RemoveHandler tb.TextChanged, AddressOf tb_TextChanged
                    AddHandler tb.TextChanged, AddressOf tb_TextChanged
                End If
            Next
            ' This only shows the zone controls and never hides them, so once shown they stay
            ' visible until the form is recreated.
            If intern = True Then
                Label98.Visible = True
                CB_Zone.Visible = True
                B_Send.Visible = True
            End If

        Catch ex As Exception
            ' Any setup error is shown in a message box instead of being thrown.
            ShowMessageBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave

        Try
            ' An address that fails the pattern only produces a message; the form is reloaded in
            ' either case.
            If isIP(TextBox1.Text) Then
                Dim ip_n As Integer = 0
                Dim split() As String = TextBox1.Text.Split(".")
                For Each ip As String In split
                    ip_n += 1
                Next
            Else
                ShowMessageBox("Wrong format", MsgBoxStyle.OkOnly, "")
            End If
            ' Reloading relies on the clear, restore and remove-then-add steps above so that it
            ' can run any number of times.
            Diagnose_Load(Me, EventArgs.Empty)
        Catch ex As Exception
            ShowMessageBox(ex.Message, MsgBoxStyle.OkOnly, "")
            Diagnose_Load(Me, EventArgs.Empty)
        End Try
    End Sub
    Function isIP(ByVal ip As String)
        Dim ipRegex As Regex = New Regex("^([1]?\d{1,2}|2[0-4]{1}\d{1}|25[0-5]{1})(\.([1]?\d{1,2}|2[0-4]{1}\d{1}|25[0-5]{1})){3}$")
        Return ipRegex.IsMatch(ip)
    End Function
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            ' Text that is not a number, or that falls outside 0 to 65535, fails this conversion
            ' and goes to the Catch block as "Wrong format".
            Dim val2 As UInt16 = CInt(TextBox2.Text)
            If val2 >= 0 And val2 <= 65535 Then
                ' The value is stored high byte first at index 6 and low byte at index 7: for 502
                ' that is 1 and 246, since 502 = 1 × 256 + 246.
                de_konfig_buf8(6, FormMainTemplate.CurrentForm) = CByte(val2 >> 8)
                de_konfig_buf8(7, FormMainTemplate.CurrentForm) = CByte(val2 And 255)
            Else
                ShowMessageBox("Wrong format", MsgBoxStyle.OkOnly, "")
            End If
            Diagnose_Load(Me, EventArgs.Empty)
        Catch ex As Exception
            ShowMessageBox("Wrong format", MsgBoxStyle.OkOnly, "")
            Diagnose_Load(Me, EventArgs.Empty)
        End Try
    End Sub

    ''' <summary>
    ''' Starting a connection makes both inputs read-only, so the address and the stored value
    ''' cannot change while Timer1 runs.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Button1.Enabled = False
        Button2.Enabled = True
        Button3.Enabled = True
        B_Send.Enabled = True
        CB_Zone.Enabled = True
        TextBox1.ReadOnly = True
        TextBox2.ReadOnly = True
        Timer1.Start()
        Label24.Text = "Trying to connect"
    End Sub


End Class
