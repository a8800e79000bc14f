Option Strict On
Option Explicit On
Option Infer Off


''' <summary>
''' Edits go to BLDeviceLibrary, a private copy of de_bl_device_library. Only Save and Exit copies
''' it back and writes the file. Cancel just closes the dialog, and the copy is dropped.
''' </summary>
Public Class FormBLDeviceLibrary

    'DataTable with bluetooth device library
    Private BLDeviceLibrary As DataTable

    'Load library form -------------------------------------------------------------------------------------------
    Private Sub FormBLDeviceLibrary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Load app icon
        Me.Text = String.Format(Me.Text, My.Application.Info.ProductName, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Me.Icon = My.Resources.ProductIcon

        'Copy bluetooth low energy device table to internal table. This table will later be copied to the original
        'OBDALIX device table if the dialog is quit successfully.
        BLDeviceLibrary = de_bl_device_library.Clone
        ' Clone copies only the table schema, so the rows are imported one by one. The grid then
        ' edits these copies and not the shared table.
        For Each DataRow As DataRow In de_bl_device_library.Rows
            BLDeviceLibrary.ImportRow(DataRow)
        Next

        'Show device library table in data grid view
        Me.DataGridViewDeviceTable.AutoGenerateColumns = False
        ' AutoGenerateColumns is turned off before binding, so the grid keeps only its three
        ' designer columns. The table must have columns named DeviceSelect, MACAddress and
        ' DeviceName for the bindings below to work. They are set before the data source, as
        ' Mono binds a column set afterwards to nothing.
        Me.DataGridViewDeviceTable.Columns("DeviceSelect").DataPropertyName = "DeviceSelect"
        Me.DataGridViewDeviceTable.Columns("MACAddress").DataPropertyName = "MACAddress"
        Me.DataGridViewDeviceTable.Columns("DeviceName").DataPropertyName = "DeviceName"
        Me.DataGridViewDeviceTable.DataSource = BLDeviceLibrary
    End Sub
    'Load library form -------------------------------------------------------------------------------------------

    'Row selection changed --------------------------------------------------------------------------------------
    Private Sub DataGridViewDeviceTable_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewDeviceTable.CellContentClick
        If e.ColumnIndex = 0 Then
            'Device selected for deletion
        ElseIf e.ColumnIndex = 1 Then
        End If
    End Sub
    'Row selection changed --------------------------------------------------------------------------------------

    'Add a new bluetooth device to the library --------------------------------------------------------------------------------------
    Private Sub ButtonAddDevice_Click(sender As Object, e As EventArgs) Handles ButtonAddDevice.Click
        'Open dialog to add a new device
        Dim FormAddBLDevice As FormAddBLDevice
        FormAddBLDevice = New FormAddBLDevice

        ' Only an OK result adds a row. Any other way of closing the add dialog leaves the table
        ' unchanged.
        If FormAddBLDevice.ShowDialog = DialogResult.OK Then
            'Create a new row in internal low energy device table
            Dim NewDataRowBLDeviceGrid As DataRow
            NewDataRowBLDeviceGrid = BLDeviceLibrary.NewRow
            ' New devices start unticked, so a following delete does not pick them up.
            NewDataRowBLDeviceGrid.Item("DeviceSelect") = False
            NewDataRowBLDeviceGrid.Item("MACAddress") = FormAddBLDevice.MACAddress
            NewDataRowBLDeviceGrid.Item("DeviceName") = FormAddBLDevice.DeviceName
            BLDeviceLibrary.Rows.Add(NewDataRowBLDeviceGrid)

            'Refresh device table
            Me.DataGridViewDeviceTable.Refresh()
        End If
        FormAddBLDevice.Dispose()
    End Sub
    'Add a new bluetooth device to the library --------------------------------------------------------------------------------------

    'Save library and exit ----------------------------------------------------------------------------------------------------------
    Private Sub ButtonSaveAndExit_Click(sender As Object, e As EventArgs) Handles ButtonSaveAndExit.Click
        'Copy bluetooth low energy device grid to bluetooth low energy device table
        de_bl_device_library.Clear()
        ' The shared table is emptied and refilled from the working copy before the file is
        ' written. The file then holds exactly the rows shown in the grid, tick marks included.
        For Each DataRow As DataRow In BLDeviceLibrary.Rows
            de_bl_device_library.ImportRow(DataRow)
        Next
        ' Every imported row is marked as unchanged.
        de_bl_device_library.AcceptChanges()

        'Write file with bluetooth device library
        WriteBLDeviceLibrary()

        'Close dialog
        Me.Close()
    End Sub
    'Save library and exit ----------------------------------------------------------------------------------------------------------

    'Quit without saving library ---------------------------------------------------------------------------------------------------
    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        'Close dialog
        Me.Close()
    End Sub
    'Quit without saving library ---------------------------------------------------------------------------------------------------

    'Delete selected device ---------------------------------------------------------------------------------------------------------
    Private Sub ButtonDeleteDevices_Click(sender As Object, e As EventArgs) Handles ButtonDeleteDevices.Click
        Dim BLDeviceRows As DataRow()
        Dim DeletedDevices As Integer

        DeletedDevices = 0
        ' Only rows whose tick box is True match.
        Me.DataGridViewDeviceTable.EndEdit()
        Me.BindingContext(Me.BLDeviceLibrary).EndCurrentEdit()
        BLDeviceRows = Me.BLDeviceLibrary.Select("DeviceSelect = True")
        DeletedDevices = BLDeviceRows.Length
        If DeletedDevices = 0 Then
            'No row to delete selected --> show warning
            MessageBox.Show("No devices selected", "Delete devices", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' With nothing ticked, the table and grid are left untouched.
            Exit Sub
        End If

        'Save changes without row deleted
        Me.BLDeviceLibrary.AcceptChanges()

        'Show confirmation dialog
        If MessageBox.Show("Delete " & DeletedDevices & " selected device(s)??", "Delete devices", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            'Disconnect data source of data grid view
            Me.DataGridViewDeviceTable.DataSource = Nothing

            'Delete rows marked for deletion
            For i As Integer = 0 To BLDeviceRows.Length - 1
                'Delete row
                Me.BLDeviceLibrary.Rows.Remove(BLDeviceRows(i))

                'Accept changes
                Me.BLDeviceLibrary.AcceptChanges()
            Next

            'Reconnect data source
            Me.DataGridViewDeviceTable.DataSource = Me.BLDeviceLibrary

            'Refresh data
            Me.DataGridViewDeviceTable.Refresh()
        End If
    End Sub
    'Delete selected device ---------------------------------------------------------------------------------------------------------
End Class
