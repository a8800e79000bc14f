''' <summary>
''' Edits which IO card type sits at each of five addresses, plus a timeout value, in the
''' configuration buffers of the current form. The load handler reads slot 21 of de_konfig_buf4 for
''' address 1 and slots 10 to 13 of de_konfig_buf1 for addresses 2 to 5. It lists each address in
''' the tree and offers the empty ones (code 0) in ComboBox1. Button1 writes a type code into the
''' chosen address and Button2 sets the selected node's address back to 0, and both then re-run the
''' load handler so the tree and the free list match the buffers again. NumericUpDown1 writes the
''' timeout into slot 5 of de_konfig_buf4.
''' </summary>
Public Class ControlINTIO
    Private adress(4) As Integer

    ''' <summary>
    ''' Also called after each edit, so it first clears the tree and both lists and disables the
    ''' buttons and lists. Each empty address then turns the add controls back on; with no empty
    ''' address they stay off. Codes 1 to 4 map to card names, and any other code shows as
    ''' undefined.
    ''' </summary>
    Private Sub DE3000_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            TreeView1.Nodes.Clear()
            Button2.Enabled = False
            Button1.Enabled = False
            ComboBox1.Enabled = False
            ComboBox2.Enabled = False
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()

            ' Address 1 is stored apart from the others, in de_konfig_buf4 at index 21; the four
            ' blocks below read addresses 2 to 5 from de_konfig_buf1 indexes 10 to 13.
            Select Case de_konfig_buf4(21, FormMainTemplate.CurrentForm)
                Case 0
                    TreeView1.Nodes.Add("Adress 1: -")
                    ComboBox1.Items.Add("1")
                    Button1.Enabled = True    'eine IO-Karte ist noch frei
                    ComboBox1.Enabled = True    'eine IO-Karte ist noch frei
                    ComboBox2.Enabled = True    'eine IO-Karte ist noch frei
                Case 1
                    TreeView1.Nodes.Add("Adress 1: 6IO/2AI/2AO (0-10V)")
                Case 2
                    TreeView1.Nodes.Add("Adress 1: 4PI,6IO,2AI,2AO")
                Case 3
                    TreeView1.Nodes.Add("Adress 1: 8IO Relais")
                Case 4
                    TreeView1.Nodes.Add("Adress 1: 6IO,2AI,2AO (4-20mA)")
                Case Else
                    TreeView1.Nodes.Add("Adress 1: undefined")
            End Select

            Select Case de_konfig_buf1(10, FormMainTemplate.CurrentForm)
                Case 0
                    TreeView1.Nodes.Add("Adress 2: -")
                    ComboBox1.Items.Add("2")
                    Button1.Enabled = True
                    ComboBox1.Enabled = True    'eine IO-Karte ist noch frei
                    ComboBox2.Enabled = True    'eine IO-Karte ist noch frei
                Case 1
                    TreeView1.Nodes.Add("Adress 2: 6IO/2AI/2AO (0-10V)")
                Case 2
                    TreeView1.Nodes.Add("Adress 2: 4PI,6IO,2AI,2AO")
                Case 3
                    TreeView1.Nodes.Add("Adress 2: 8IO Relais")
                Case 4
                    TreeView1.Nodes.Add("Adress 2: 6IO,2AI,2AO (4-20mA)")
                Case Else
                    TreeView1.Nodes.Add("Adress 2: undefined")
            End Select

            Select Case de_konfig_buf1(11, FormMainTemplate.CurrentForm)
                Case 0
                    TreeView1.Nodes.Add("Adress 3: -")
                    ComboBox1.Items.Add("3")
                    Button1.Enabled = True
                    ComboBox1.Enabled = True    'eine IO-Karte ist noch frei
                    ComboBox2.Enabled = True    'eine IO-Karte ist noch frei
                Case 1
                    TreeView1.Nodes.Add("Adress 3: 6IO/2AI/2AO (0-10V)")
                Case 2
                    TreeView1.Nodes.Add("Adress 3: 4PI,6IO,2AI,2AO")
                Case 3
                    TreeView1.Nodes.Add("Adress 3: 8IO Relais")
                Case 4
                    TreeView1.Nodes.Add("Adress 3: 6IO,2AI,2AO (4-20mA)")
                Case Else
                    TreeView1.Nodes.Add("Adress 3: undefined")
            End Select

            Select Case de_konfig_buf1(12, FormMainTemplate.CurrentForm)
                Case 0
                    TreeView1.Nodes.Add("Adress 4: -")
                    ComboBox1.Items.Add("4")
                    Button1.Enabled = True
                    ComboBox1.Enabled = True    'eine IO-Karte ist noch frei
                    ComboBox2.Enabled = True    'eine IO-Karte ist noch frei
                Case 1
                    TreeView1.Nodes.Add("Adress 4: 6IO/2AI/2AO (0-10V)")
                Case 2
                    TreeView1.Nodes.Add("Adress 4: 4PI,6IO,2AI,2AO")
                Case 3
                    TreeView1.Nodes.Add("Adress 4: 8IO Relais")
                Case 4
                    TreeView1.Nodes.Add("Adress 4: 6IO,2AI,2AO (4-20mA)")
                Case Else
                    TreeView1.Nodes.Add("Adress 4: undefined")
            End Select

            Select Case de_konfig_buf1(13, FormMainTemplate.CurrentForm)
                Case 0
                    TreeView1.Nodes.Add("Adress 5: -")
                    ComboBox1.Items.Add("5")
                    Button1.Enabled = True
                    ComboBox1.Enabled = True    'eine IO-Karte ist noch frei
                    ComboBox2.Enabled = True    'eine IO-Karte ist noch frei
                Case 1
                    TreeView1.Nodes.Add("Adress 5: 6IO/2AI/2AO (0-10V)")
                Case 2
                    TreeView1.Nodes.Add("Adress 5: 4PI,6IO,2AI,2AO")
                Case 3
                    TreeView1.Nodes.Add("Adress 5: 8IO Relais")
                Case 4
                    TreeView1.Nodes.Add("Adress 5: 6IO,2AI,2AO (4-20mA)")
                Case Else
                    TreeView1.Nodes.Add("Adress 5: undefined")
            End Select

            ' Preselects the lowest empty address. When every address is taken the list is empty
            ' and nothing is selected.
            If ComboBox1.Items.Count > 0 Then
                ComboBox1.SelectedIndex = 0
            Else
                ComboBox1.SelectedIndex = -1
            End If

            ' The order of these items sets the type codes: index 0 is saved as code 1 and index 3
            ' as code 4, matching the Case values in the load handler. Reordering them would
            ' change what is stored.
            ComboBox2.Items.Add("6IO/2AI/2AO (0-10V)")
            ComboBox2.Items.Add("4PI,6IO,2AI,2AO")
            ComboBox2.Items.Add("8IO Relais")
            ComboBox2.Items.Add("6IO,2AI,2AO (4-20mA)")
            ComboBox2.SelectedIndex = 0

            'Radiotimeout einfügen
            NumericUpDown1.Value = de_konfig_buf4(5, FormMainTemplate.CurrentForm)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' ComboBox1 holds address texts such as "3", and each is matched against the numeric cases.
    ''' For example, address "3" with "8IO Relais" (index 2) selected stores 3 in de_konfig_buf1 at
    ''' index 11. With no address selected, no case matches and nothing is written.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Select Case ComboBox1.SelectedItem
                Case 1
                    de_konfig_buf4(21, FormMainTemplate.CurrentForm) = ComboBox2.SelectedIndex + 1
                Case 2
                    de_konfig_buf1(10, FormMainTemplate.CurrentForm) = ComboBox2.SelectedIndex + 1
                Case 3
                    de_konfig_buf1(11, FormMainTemplate.CurrentForm) = ComboBox2.SelectedIndex + 1
                Case 4
                    de_konfig_buf1(12, FormMainTemplate.CurrentForm) = ComboBox2.SelectedIndex + 1
                Case 5
                    de_konfig_buf1(13, FormMainTemplate.CurrentForm) = ComboBox2.SelectedIndex + 1
            End Select
            ' The reload moves the newly filled address out of ComboBox1 and shows its card in the
            ' tree.
            Call DE3000_Load(Me, EventArgs.Empty) 'Aktualisieren

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The address digit is cut from the node text. "Adress 4: 8IO Relais" loses its first seven
    ''' characters ("Adress ") and becomes "4: 8IO Relais". Keeping the first character gives "4",
    ''' which clears de_konfig_buf1 at index 12. This parsing relies on the label format and the
    ''' single-digit addresses built by the load handler.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            If TreeView1.SelectedNode.Text.Contains("Adress") = True Then
                Dim adressa As Integer
                Dim str As String
                str = TreeView1.SelectedNode.Text
                str = str.Remove(0, 7)
                adressa = CInt(str.Remove(1))
                adressa = CByte(adressa)

                ' Writing 0 marks the address as empty, so the next load lists it in ComboBox1
                ' again.
                Select Case adressa
                    Case 1
                        de_konfig_buf4(21, FormMainTemplate.CurrentForm) = 0
                    Case 2
                        de_konfig_buf1(10, FormMainTemplate.CurrentForm) = 0
                    Case 3
                        de_konfig_buf1(11, FormMainTemplate.CurrentForm) = 0
                    Case 4
                        de_konfig_buf1(12, FormMainTemplate.CurrentForm) = 0
                    Case 5
                        de_konfig_buf1(13, FormMainTemplate.CurrentForm) = 0
                End Select
            End If
            Call DE3000_Load(Me, EventArgs.Empty) 'Aktualisieren
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every card name contains "IO", but the "-" and "undefined" labels do not. So Button2 can
    ''' only be used on an address that holds a known card.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            If (TreeView1.SelectedNode.Text.Contains("Adress")) And (TreeView1.SelectedNode.Text.Contains("IO")) Then
                Button2.Enabled = True 'Selektion ist möglich
            Else
                Button2.Enabled = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Try
            If IsNumeric(NumericUpDown1.Value) = True Then
                ' Values outside 0 to 200 are ignored and leave the buffer unchanged. The check
                ' also keeps the value within the range of Convert.ToByte. For example, 200 stands
                ' for 10 seconds at 50 ms per step.
                If (NumericUpDown1.Value >= 0) And (NumericUpDown1.Value <= 200) Then

                    de_konfig_buf4(5, FormMainTemplate.CurrentForm) = Convert.ToByte(NumericUpDown1.Value) '0-200 x 50ms

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
