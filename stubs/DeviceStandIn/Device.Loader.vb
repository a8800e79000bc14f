' Part of the device stand-in (see Program.vb): the device's flash loader, as FormFirmwareUpdate
' drives it once host mode (AA 55 AA 55 -> AA 55, answered by Handle) is on: block erase
' "20 page-low page-high D0 70" and page program "[48 FF] 75 41 page-low page-high <256 bytes> 70",
' each answered with the status bytes 80 0C, or with 80 plus the erase (20) or program (10) error bit
' when the flash refuses. The flash is kept as pages, for a test or a run to compare with the file.
Partial Public Class Device

    ''' <summary>The programmed pages by their 24-bit address (the address bits the loader is sent); a page not held is erased (FF).</summary>
    Public ReadOnly Flash As New Dictionary(Of Integer, Byte())

    ''' <summary>The controller whose flash blocks the loader erases and programs: M16C, M32C, R32C, RX63N or RX65N.</summary>
    Public Part As String

    ''' <summary>Each part's flash blocks as 24-bit start address and length.</summary>
    Private Shared ReadOnly PartBlocks As New Dictionary(Of String, Integer()) From {
        {"M16C", {&HFF000, &H1000, &HFE000, &H1000, &HFC000, &H2000, &HFA000, &H2000, &HF8000, &H2000, &HF0000, &H8000, &HE0000, &H10000, &HD0000, &H10000, &HC0000, &H10000, &HB0000, &H10000, &HA0000, &H10000, &H90000, &H10000, &H80000, &H10000, &HF000, &H1000}},
        {"M32C", {&HFFF000, &H1000, &HFFE000, &H1000, &HFFC000, &H2000, &HFFA000, &H2000, &HFF8000, &H2000, &HFF0000, &H8000, &HFE0000, &H10000, &HFD0000, &H10000, &HFC0000, &H10000, &HFB0000, &H10000, &HFA0000, &H10000, &HF90000, &H10000, &HF80000, &H10000, &HF000, &H1000}},
        {"R32C", {&HFF8000, &H8000, &HFF0000, &H8000, &HFE8000, &H8000, &HFE0000, &H8000, &HFD0000, &H10000, &HFC0000, &H10000, &HFB0000, &H10000, &HFA0000, &H10000, &HF90000, &H10000, &HF80000, &H10000, &H61000, &H1000, &H60000, &H1000}},
        {"RX63N", {&HFF8000, &H8000, &HFF0000, &H8000, &HFE8000, &H8000, &HFE0000, &H8000, &HFD0000, &H10000, &HFC0000, &H10000, &HFB0000, &H10000, &HFA0000, &H10000, &HF90000, &H10000, &HF80000, &H10000, &H61000, &H1000, &H60000, &H1000}},
        {"RX65N", Enumerable.Range(0, 17).SelectMany(Function(b) {&HFF0000 - b * &H10000, &H10000}).ToArray()}}

    ''' <summary>Answers the loader command at the start of f; returns how many bytes it took, 0 while incomplete, 1 for a byte that starts none.</summary>
    Private Function Loader(f As List(Of Byte)) As Integer
        Select Case f(0)
            Case &H20 ' block erase
                If f.Count < 5 Then Return 0
                If f(3) <> &HD0 OrElse f(4) <> &H70 Then Return 1
                Send(New Byte() {If(EraseBlock(CInt(f(2)) << 16 Or CInt(f(1)) << 8), &H80, &HA0), &HC})
                Return 5
            Case &H48 ' sent before a page
                If f.Count < 2 Then Return 0
                Return If(f(1) = &HFF, 2, 1)
            Case &H75 ' page program
                If f.Count < 2 Then Return 0
                If f(1) <> &H41 Then Return 1
                If f.Count < 261 Then Return 0
                If f(260) <> &H70 Then Return 1
                Send(New Byte() {If(ProgramPage(CInt(f(3)) << 16 Or CInt(f(2)) << 8, f.GetRange(4, 256).ToArray()), &H80, &H90), &HC})
                Return 261
        End Select
        Return 1
    End Function

    ''' <summary>The start and length of the part's block holding address, or Nothing.</summary>
    Private Function BlockOf(address As Integer) As Integer()
        Dim map As Integer() = Nothing
        If Part Is Nothing OrElse Not PartBlocks.TryGetValue(Part, map) Then Return Nothing
        For b = 0 To map.Length - 1 Step 2
            If address >= map(b) AndAlso address < map(b) + map(b + 1) Then Return {map(b), map(b + 1)}
        Next
        Return Nothing
    End Function

    ''' <summary>Erases the block holding address; False when no block holds it.</summary>
    Private Function EraseBlock(address As Integer) As Boolean
        Dim block As Integer() = BlockOf(address)
        If block Is Nothing Then Return False
        For Each page In Flash.Keys.Where(Function(p) p >= block(0) AndAlso p < block(0) + block(1)).ToList()
            Flash.Remove(page)
        Next
        Console.WriteLine("loader: erased {0:X6}-{1:X6}", block(0), block(0) + block(1) - 1)
        Return True
    End Function

    ''' <summary>Programs one page; False outside the part's blocks or where a bit would have to go from 0 to 1.</summary>
    Private Function ProgramPage(address As Integer, data As Byte()) As Boolean
        Dim old As Byte() = Nothing
        If BlockOf(address) Is Nothing Then Return False
        If Flash.TryGetValue(address, old) AndAlso Enumerable.Range(0, 256).Any(Function(q) (old(q) And data(q)) <> data(q)) Then Return False
        Flash(address) = data
        Console.WriteLine("loader: page {0:X6} {1}", address, BitConverter.ToString(data).Replace("-", ""))
        Return True
    End Function
End Class
