Imports DravoRix

''' <summary>
''' The firmware update window (FormFirmwareUpdate) against the device stand-in's loader: the whole
''' update from its start button, and the rules of ReadFile and of the device's status bytes it rests on.
''' </summary>
Public Class FirmwareUpdateTests

    Private Shared Function SampleFile(name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Firmware", name)
    End Function

    ''' <summary>Writes S-record lines (CRLF) to a temporary file and returns its path.</summary>
    Private Shared Function TempFile(ParamArray lines As String()) As String
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, String.Join(vbCrLf, lines) & vbCrLf)
        Return path
    End Function

    ''' <summary>The pages a file's S2/S3 records fill, by their 24-bit address; bytes no record sets are FF.</summary>
    Private Shared Function FilePages(path As String) As SortedDictionary(Of Integer, Byte())
        Dim pages As New SortedDictionary(Of Integer, Byte())
        For Each line In IO.File.ReadAllLines(path)
            If Not (line.StartsWith("S2") OrElse line.StartsWith("S3")) Then Continue For
            Dim digits As Integer = If(line(1) = "2"c, 6, 8)
            Dim count As Integer = Convert.ToInt32(line.Substring(2, 2), 16)
            Dim address As Long = Convert.ToInt64(line.Substring(4, digits), 16)
            For b = 0 To count - digits \ 2 - 2
                Dim at As Integer = CInt((address + b) And &HFFFFFF)
                If Not pages.ContainsKey(at And &HFFFF00) Then pages(at And &HFFFF00) = Enumerable.Repeat(CByte(&HFF), 256).ToArray()
                pages(at And &HFFFF00)(at And &HFF) = Convert.ToByte(line.Substring(4 + digits + 2 * b, 2), 16)
            Next
        Next
        Return pages
    End Function

    ''' <summary>Chooses port, controller and file in the window and presses its start button; returns the progress text.</summary>
    Private Shared Function RunUpdate(form As FormFirmwareUpdate, device As StandIn, target As String, file As String) As String
        form.Show()
        form.ComboBoxPort.Text = device.PortName
        form.ComboBoxTarget.SelectedItem = target
        form.TextboxUPDFilename.Text = file
        form.ButtonStart.PerformClick()
        Return form.RichTextBoxUpdateProgress.Text
    End Function

    ''' <summary>An S2 or S3 record (by the address's digits) with its checksum.</summary>
    Private Shared Function Record(address As String, ParamArray data As Byte()) As String
        Dim bytes As Byte() = Enumerable.Range(0, address.Length \ 2).Select(Function(b) Convert.ToByte(address.Substring(2 * b, 2), 16)).Concat(data).ToArray()
        Dim count As Integer = bytes.Length + 1
        Return "S" & If(address.Length = 6, "2", "3") & count.ToString("X2") & BitConverter.ToString(bytes).Replace("-", "") & ((Not (count + bytes.Sum(Function(b) CInt(b)))) And &HFF).ToString("X2")
    End Function

    <Theory>
    <InlineData("M32C", "m32c-sample.mot")>
    <InlineData("RX65N", "rx65n-sample.mot")>
    Public Sub UpdateProgramsTheFileIntoTheDevice(target As String, file As String)
        Using device As New StandIn("gateway7050.txt"), form As New FormFirmwareUpdate
            device.Device.Part = target
            Dim progress As String = RunUpdate(form, device, target, SampleFile(file))
            Assert.EndsWith("Firmware update successful", progress)
            Assert.Equal(FilePages(SampleFile(file)), New SortedDictionary(Of Integer, Byte())(device.Device.Flash))
        End Using
    End Sub

    <Fact>
    Public Sub RecordWithWrongChecksumStopsTheUpdateBeforeErasing()
        Dim file As String = TempFile(Record("FFF000", 1, 2, 3, 4), Record("FF0000", 5, 6, 7, 8).Replace("05060708", "05060709"))
        Using device As New StandIn("gateway7050.txt"), form As New FormFirmwareUpdate
            device.Device.Part = "M32C"
            device.Device.Flash(&HFFF000) = New Byte(255) {}
            Dim progress As String = RunUpdate(form, device, "M32C", file)
            Assert.Contains("Error Reading File", progress) ' for S2/S3 records it reads "Adress": the parse stops at the record's count digits
            Assert.EndsWith("Firmware update failed", progress)
            Assert.Equal({&HFFF000}, device.Device.Flash.Keys)
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub FileOfAnotherFamilyOrAMissingFileIsRefused()
        Using device As New StandIn("gateway7050.txt"), form As New FormFirmwareUpdate
            device.Device.Part = "M16C"
            Dim progress As String = Nothing
            Assert.Equal(1, ClosingMessageBoxes(form, Sub() progress = RunUpdate(form, device, "M16C", SampleFile("m32c-sample.mot"))))
            Assert.EndsWith("Firmware update failed", progress)
            Assert.Equal("", form.TextboxUPDFilename.Text)
            Assert.Equal(1, ClosingMessageBoxes(form, Sub() progress = RunUpdate(form, device, "M16C", SampleFile("missing.mot"))))
            Assert.DoesNotContain("Erasing", progress)
            Assert.EndsWith("Firmware update failed", progress)
            Assert.Empty(device.Device.Flash)
        End Using
    End Sub

    ''' <summary>A record running past the end of its block goes on at the start of the next block up.</summary>
    <Theory>
    <InlineData("M32C", "FFEFF8")>
    <InlineData("M32C", "FEFFF8")>
    <InlineData("RX63N", "FFFE7FF8")>
    <InlineData("RX65N", "FFFEFFF8")>
    Public Sub RecordCrossingIntoTheNextBlockIsProgrammedWhole(target As String, address As String)
        Dim file As String = TempFile(Record(address, Enumerable.Range(1, 16).Select(Function(b) CByte(b)).ToArray()))
        Using device As New StandIn("gateway7050.txt"), form As New FormFirmwareUpdate
            device.Device.Part = target
            Assert.EndsWith("Firmware update successful", RunUpdate(form, device, target, file))
            Assert.Equal(FilePages(file), New SortedDictionary(Of Integer, Byte())(device.Device.Flash))
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub UpdateStopsWhenTheDeviceRejectsAnErase()
        Using device As New StandIn("gateway7050.txt"), form As New FormFirmwareUpdate
            device.Device.Part = "M16C" ' its loader has no block at the M32C addresses and answers A0
            Dim progress As String = RunUpdate(form, device, "M32C", SampleFile("m32c-sample.mot"))
            Assert.Contains("Erase failed", progress)
            Assert.EndsWith("Firmware update failed", progress)
            Assert.Empty(device.Device.Flash)
        End Using
    End Sub
End Class
