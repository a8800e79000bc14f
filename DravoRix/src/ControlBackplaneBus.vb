''' <summary>
''' User control for backplane module configuration 
''' </summary>
Public Class ControlBackplaneBus


    ''' <summary>
    ''' Loads backplane modules
    ''' </summary>
    Private Sub ControlBackplaneBus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            TreeViewBPBModules.Nodes.Clear()
            ButtonRemove.Enabled = False
            ButtonAdd.Enabled = False
            ComboBoxModuleType.Enabled = False
            ComboBoxModuleType.Items.Clear()
            ComboBoxModuleType.Items.AddRange(BackplaneModuleType)
            ' The root node is labelled "Dataeagle". AfterSelect and ButtonConfigure_Click find it
            ' by this text, so renaming it here would require changing those checks too.
            TreeViewBPBModules.Nodes.Add("Dataeagle")
            ' Five slot nodes are added, each first labelled with entry 0 of BackplaneModuleType.
            ' The lines below relabel only the slots whose stored type byte is nonzero. A node's
            ' position (0 to 4) is the slot index used by every other handler in the class.
            TreeViewBPBModules.Nodes(0).Nodes.Add(BackplaneModuleType(0))
            TreeViewBPBModules.Nodes(0).Nodes.Add(BackplaneModuleType(0))
            TreeViewBPBModules.Nodes(0).Nodes.Add(BackplaneModuleType(0))
            TreeViewBPBModules.Nodes(0).Nodes.Add(BackplaneModuleType(0))
            TreeViewBPBModules.Nodes(0).Nodes.Add(BackplaneModuleType(0))

            ' Slots 0 to 3 read bytes 10 to 13 of de_konfig_buf1, and slot 4 reads byte 21 of
            ' de_konfig_buf4, all for the current form. For example, a stored 2 in byte 10 labels
            ' the first slot BackplaneModuleType(2). Any exception, such as an out-of-range byte,
            ' is swallowed, so the tree can be left partly built.
            If (de_konfig_buf1(10, FormMainTemplate.CurrentForm) <> 0) Then TreeViewBPBModules.Nodes(0).Nodes(0).Text = BackplaneModuleType(de_konfig_buf1(10, FormMainTemplate.CurrentForm))
            If (de_konfig_buf1(11, FormMainTemplate.CurrentForm) <> 0) Then TreeViewBPBModules.Nodes(0).Nodes(1).Text = BackplaneModuleType(de_konfig_buf1(11, FormMainTemplate.CurrentForm))
            If (de_konfig_buf1(12, FormMainTemplate.CurrentForm) <> 0) Then TreeViewBPBModules.Nodes(0).Nodes(2).Text = BackplaneModuleType(de_konfig_buf1(12, FormMainTemplate.CurrentForm))
            If (de_konfig_buf1(13, FormMainTemplate.CurrentForm) <> 0) Then TreeViewBPBModules.Nodes(0).Nodes(3).Text = BackplaneModuleType(de_konfig_buf1(13, FormMainTemplate.CurrentForm))
            If (de_konfig_buf4(21, FormMainTemplate.CurrentForm) <> 0) Then TreeViewBPBModules.Nodes(0).Nodes(4).Text = BackplaneModuleType(de_konfig_buf4(21, FormMainTemplate.CurrentForm))

            ' Selecting the root raises AfterSelect, which leaves all three buttons and the combo
            ' box disabled until a slot is chosen.
            TreeViewBPBModules.SelectedNode = TreeViewBPBModules.Nodes(0)
            TreeViewBPBModules.Nodes(0).Expand()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds backplane module
    ''' </summary>
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        Try
            ' Add is only enabled on an empty slot, so idx is the slot position. The Select Case
            ' writes to the same type byte that Load reads for that slot.
            Dim idx As Integer = TreeViewBPBModules.SelectedNode.Index
            ' The combo items were filled from BackplaneModuleType in the same order, so
            ' SelectedIndex is both the label's array position and the byte stored.
            TreeViewBPBModules.SelectedNode.Text = BackplaneModuleType(ComboBoxModuleType.SelectedIndex)
            Select Case idx
                Case 0
                    de_konfig_buf1(10, FormMainTemplate.CurrentForm) = CByte(ComboBoxModuleType.SelectedIndex)
                Case 1
                    de_konfig_buf1(11, FormMainTemplate.CurrentForm) = CByte(ComboBoxModuleType.SelectedIndex)
                Case 2
                    de_konfig_buf1(12, FormMainTemplate.CurrentForm) = CByte(ComboBoxModuleType.SelectedIndex)
                Case 3
                    de_konfig_buf1(13, FormMainTemplate.CurrentForm) = CByte(ComboBoxModuleType.SelectedIndex)
                Case 4
                    de_konfig_buf4(21, FormMainTemplate.CurrentForm) = CByte(ComboBoxModuleType.SelectedIndex)
            End Select
            ' The slot's tbus array is reset to defaults before the UI refresh.
            SetupDefaultValues(idx)
            ' Changing the node text does not raise AfterSelect, so it is called directly to
            ' switch the buttons to the occupied-slot state. Its event argument is not used, so
            ' Nothing is passed.
            TreeViewBPBModules_AfterSelect(Me, Nothing)
            TreeViewBPBModules.Select()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes backplane module
    ''' </summary>
    Private Sub ButtonRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRemove.Click
        Try
            ' Removing a slot resets its label, zeroes its type byte, and clears entries 0 through
            ' 240 of that slot's tbus array for the current form.
            Dim idx As Integer = TreeViewBPBModules.SelectedNode.Index
            TreeViewBPBModules.SelectedNode.Text = BackplaneModuleType(0)
            Select Case idx
                Case 0
                    de_konfig_buf1(10, FormMainTemplate.CurrentForm) = 0
                    For i As Integer = 0 To 240
                        de_konfig_tbus1(i, FormMainTemplate.CurrentForm) = 0
                    Next
                Case 1
                    de_konfig_buf1(11, FormMainTemplate.CurrentForm) = 0
                    For i As Integer = 0 To 240
                        de_konfig_tbus2(i, FormMainTemplate.CurrentForm) = 0
                    Next
                Case 2
                    de_konfig_buf1(12, FormMainTemplate.CurrentForm) = 0
                    For i As Integer = 0 To 240
                        de_konfig_tbus3(i, FormMainTemplate.CurrentForm) = 0
                    Next
                Case 3
                    de_konfig_buf1(13, FormMainTemplate.CurrentForm) = 0
                    For i As Integer = 0 To 240
                        de_konfig_tbus4(i, FormMainTemplate.CurrentForm) = 0
                    Next
                Case 4
                    de_konfig_buf4(21, FormMainTemplate.CurrentForm) = 0
                    For i As Integer = 0 To 240
                        de_konfig_tbus5(i, FormMainTemplate.CurrentForm) = 0
                    Next
            End Select
            TreeViewBPBModules_AfterSelect(Me, Nothing)
            TreeViewBPBModules.Select()
        Catch ex As Exception
            ' Unlike the other handlers, this one reports failures to the user instead of ignoring
            ' them.
            ShowMessageBox(ex.Message, MsgBoxStyle.OkOnly, "")
        End Try
    End Sub

    ''' <summary>
    ''' If is selected backplane module
    ''' </summary>
    Private Sub TreeViewBPBModules_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewBPBModules.AfterSelect
        Try
            ' The checks use Contains on the node text, and their order matters. An empty-slot
            ' label is tested first, then the root label, and anything else is treated as an
            ' occupied slot.
            If Me.TreeViewBPBModules.SelectedNode.Text.Contains(BackplaneModuleType(0)) Then
                ButtonAdd.Enabled = False
                ButtonRemove.Enabled = False
                ButtonConfigure.Enabled = False
                ComboBoxModuleType.Enabled = True
                ' Clearing the selection to -1 leaves Add disabled until a type is picked in the
                ' combo box.
                ComboBoxModuleType.SelectedIndex = -1
            ElseIf Me.TreeViewBPBModules.SelectedNode.Text.Contains("Dataeagle") Then
                ButtonAdd.Enabled = False
                ButtonRemove.Enabled = False
                ButtonConfigure.Enabled = False
                ComboBoxModuleType.Enabled = False
                ComboBoxModuleType.SelectedIndex = -1
            Else
                ButtonAdd.Enabled = False
                ButtonConfigure.Enabled = True
                ButtonRemove.Enabled = True
                ComboBoxModuleType.Enabled = True
                ' Selection is made by matching the node text against the combo items. This works
                ' because both come from the same BackplaneModuleType strings.
                ComboBoxModuleType.SelectedItem = TreeViewBPBModules.SelectedNode.Text
            End If
            ' Called explicitly so the Add and Configure states are recomputed even when the combo
            ' index did not change.
            ComboBoxModuleType_SelectedIndexChanged(Me, Nothing)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' If is selected backplane module type
    ''' </summary>
    Private Sub ComboBoxModuleType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxModuleType.SelectedIndexChanged
        ' On an empty slot, Add is enabled only for an index above 0. Otherwise Configure follows
        ' the same rule. For the root, the index is -1, so Configure stays disabled.
        If TreeViewBPBModules.SelectedNode.Text.Contains(BackplaneModuleType(0)) Then
            If ComboBoxModuleType.SelectedIndex <= 0 Then
                ButtonAdd.Enabled = False
            Else
                ButtonAdd.Enabled = True
            End If
        Else
            If ComboBoxModuleType.SelectedIndex <= 0 Then
                ButtonConfigure.Enabled = False
            Else
                ButtonConfigure.Enabled = True
            End If
        End If
        TreeViewBPBModules.Select()
    End Sub

    ''' <summary>
    ''' Configures backplane module
    ''' </summary>
    Private Sub ButtonConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConfigure.Click
        ' These guards repeat the AfterSelect checks, so Configure cannot open a dialog for an
        ' empty slot or the root.
        If TreeViewBPBModules.SelectedNode.Text.Contains(BackplaneModuleType(0)) Then Return
        If TreeViewBPBModules.SelectedNode.Text.Contains("Dataeagle") Then Return
        Dim form As FormBackplaneConfigurevb = New FormBackplaneConfigurevb
        ' The dialog receives the type from the combo, which AfterSelect synced to the node text,
        ' and the slot position 0 to 4.
        form.ModuleType = CByte(ComboBoxModuleType.SelectedIndex)
        form.ModuleIdx = CByte(TreeViewBPBModules.SelectedNode.Index)
        ' The dialog is modal, and a form shown with ShowDialog is not disposed on close, so it is
        ' disposed explicitly afterwards.
        form.ShowDialog()
        form.Dispose()
        TreeViewBPBModules.Select()
    End Sub

    ''' <summary>
    ''' Setups default values when new backplane module is added
    ''' </summary>
    Private Sub SetupDefaultValues(ByVal idx As Integer)
        ' konfig refers to the shared slot array itself, not a copy, so the writes below change
        ' the global configuration. An idx outside 0 to 4 leaves konfig as Nothing, and the
        ' resulting exception is swallowed.
        Dim konfig As Byte(,) = Nothing
        Select Case idx
            Case 0
                konfig = de_konfig_tbus1
            Case 1
                konfig = de_konfig_tbus2
            Case 2
                konfig = de_konfig_tbus3
            Case 3
                konfig = de_konfig_tbus4
            Case 4
                konfig = de_konfig_tbus5
        End Select
        Try
            ' Only bytes 0 to 16 are set. The rest keep whatever they held, which is zero after a
            ' Remove.
            konfig(0, FormMainTemplate.CurrentForm) = 0
            konfig(1, FormMainTemplate.CurrentForm) = 0
            konfig(2, FormMainTemplate.CurrentForm) = 0
            konfig(3, FormMainTemplate.CurrentForm) = 0
            konfig(4, FormMainTemplate.CurrentForm) = 0
            ' Byte 5 holds the one-based slot number, so slot 0 stores 1 and slot 4 stores 5.
            konfig(5, FormMainTemplate.CurrentForm) = CByte(idx + 1)
            konfig(6, FormMainTemplate.CurrentForm) = 0
            konfig(7, FormMainTemplate.CurrentForm) = &H1
            konfig(8, FormMainTemplate.CurrentForm) = &HC2
            konfig(9, FormMainTemplate.CurrentForm) = 0
            'velkost paketu
            konfig(10, FormMainTemplate.CurrentForm) = 55 \ 5
            konfig(11, FormMainTemplate.CurrentForm) = &HB8
            konfig(12, FormMainTemplate.CurrentForm) = 0
            konfig(13, FormMainTemplate.CurrentForm) = 0
            konfig(14, FormMainTemplate.CurrentForm) = 0
            konfig(15, FormMainTemplate.CurrentForm) = 0
            konfig(16, FormMainTemplate.CurrentForm) = 0
        Catch ex As Exception

        End Try
    End Sub


End Class
