''' <summary>
''' Dialog form that shows the product icon and closes with OK from Apply or Cancel from Cancel,
''' which the ShowDialog caller gets back as its result.
''' </summary>
Public Class BluetoothGATTTable

    Private Sub BluetoothGATTTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.ProductIcon

    End Sub

    Private Sub ButtonApply_Click(sender As Object, e As EventArgs) Handles ButtonApply.Click

        ' Set before Close so that ShowDialog returns OK to the caller.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()

    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click

        ' Mirrors the Apply handler, so the caller gets Cancel rather than OK.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

End Class
