''' <summary>
''' Acts as an MDI parent window that tracks up to eleven child windows by slot number and loads and
''' saves each slot's device configuration as a .cfg file protected by an MD5 hash. Load resets the
''' slot table, builds the file filters, sets two menu items' visibility, calls ReadBLDeviceLibrary
''' and ReadBLEDeviceLibrary, and ends by calling the overridable ShowNewForm; derived classes must
''' supply AddNewForm to claim a slot. Opening a file reads fixed-size sections and recomputes the
''' hash over them plus a fixed nine-letter ASCII tail. Only when the hash matches are the sections
''' copied into the shared two-dimensional de_konfig arrays, in the new slot's column. Save and Save
''' As read the same arrays at column CurrentForm, write the sections in the same order and append
''' the hash, using either a short 459-byte or an extended 5838-byte layout. The remaining handlers
''' arrange the MDI windows, toggle the bars, open tool forms and export a Bluetooth text file from
''' the funk sections.
''' </summary>
Public Class FormMainTemplate

    ' ChildFormText used by all form using a text description followed by a ' format item (to enumerate the windows).
    ' It's the patten for the caption Text of all openned window.
    ' Empty element should be left to append the form describtion at the end.
    ' i.e. Me.Text = String.Format(FormMainTemplate.ChildFormText, Me.DeviceName, FormMainTemplate.CurrentForm) & "Terminal"

    Public Const ChildFormText As String = "{0} {1}.{2:00} - "

    'Zum Enummerieren der Forms
    Public Shared ChildFormNumber(10) As Boolean

    Public DeviceName As String

    ''' <summary>
    ''' Column index into the shared de_konfig arrays and into _filename that Save, Save As,
    ''' IsExtendedLayout and the Bluetooth export all work on; nothing in this class assigns it, so
    ''' it must point at the active child's slot before those handlers run.
    ''' </summary>
    Public Shared CurrentForm As Integer

    ''' <summary>
    ''' File name remembered per slot (0 to 10, matching ChildFormNumber); Save writes straight to
    ''' it when set and falls back to the Save As dialog when it is empty.
    ''' </summary>
    Private _filename(10) As String

    ''' <summary>
    ''' When True, Save As skips its dialog and rewrites _filename(CurrentForm); only
    ''' SaveToolStripButton_Click sets it, and resets it in a Finally block.
    ''' </summary>
    Private _quickSave As Boolean = False

    ''' <summary>
    ''' Dialog filter strings in the "description|pattern" pair format; the open filter adds an
    ''' all-files entry, the save filter offers only *.cfg.
    ''' </summary>
    Public OpenFileFilter As String
    Public SaveFileFilter As String

    ''' <summary>
    ''' Startup sequence: the slot table must be cleared before ShowNewForm runs at the end, because
    ''' a derived AddNewForm looks for the first free slot in it.
    ''' </summary>
    Public Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cl_parameters As String() = GetCommandLineArgs()
        Dim i As Integer
        ' The length check is required because an empty command line splits into a single empty
        ' element, so index 1 would not exist.
        If cl_parameters.Length > 1 Then
            If cl_parameters(1) = "ID" Then ' DE.net wurde mit Identifikation und Parameter.ini aufgerufen
            End If
        End If
        'Child Forms auf False = Frei setzen
        For i = 0 To 10
            ' Marks each of the eleven slots (0 to 10) as free.
            ChildFormNumber(i) = False
        Next

        OpenFileFilter = DravoRix.GlobalDeviceName + " Config Files (*.cfg)|*.cfg|Alle Dateien (*.*)|*.*"
        SaveFileFilter = DravoRix.GlobalDeviceName + " Config Files (*.cfg)|*.cfg"

        ' Both items are shown or hidden together here; SetAdvancedVersionSettings can turn them
        ' on later regardless of Intern.
        If Intern Then
            ChangeSerialnrToolStripMenuItem.Visible = True
            FUNKUpdateToolStripMenuItem.Visible = True
        Else
            ChangeSerialnrToolStripMenuItem.Visible = False
            FUNKUpdateToolStripMenuItem.Visible = False
        End If

        ReadBLDeviceLibrary()
        ReadBLEDeviceLibrary()

        ' Opens the first child window at startup through whatever override the derived form
        ' supplies; the base version does nothing.
        ShowNewForm(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Empty in the base class; derived forms override it to build a child and claim a slot through
    ''' AddNewForm.
    ''' </summary>
    Overridable Sub ShowNewForm(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click, NewWindowToolStripMenuItem.Click
        ' This event handler is being used to create new child forms and manage them properly. In your events dealing with child window creation use 
        ' Dim childform As New FormChild()
        ' Dim newFormNr As Integer = AddNewForm(childform)
        ' newFormNr is the first free place in the array ChildFormNumber, where FALSE (= free) is stored
        'The function "AddNewForm(childform)"
        'checks for the first free element in ChildFormNumber() and sets it to TRUE

    End Sub

    ''' <summary>
    ''' OpenFile uses the returned value directly as the column index into the shared de_konfig
    ''' arrays and into ChildFormNumber, so an override must return a slot from 0 to 10; the base
    ''' value of -1 is not a valid index.
    ''' </summary>
    Overridable Function AddNewForm(ByRef childform As FormDeviceTemplate) As Integer
        'You HAVE to create an overwritten version of this function in all derived child form classes!
        Return (-1)
    End Function

    Public Sub SetStatusToolStripText(ByVal text As String)
        ToolStripStatusLabel.Text = text
    End Sub
    Public Sub SetToolsMenuVisibility(ByVal visible As Boolean)
        ToolsMenu.Visible = visible
    End Sub
    ''' <summary>
    ''' Shows the same two menu items that Load shows only when Intern is set.
    ''' </summary>
    Public Sub SetAdvancedVersionSettings()
        ChangeSerialnrToolStripMenuItem.Visible = True
        FUNKUpdateToolStripMenuItem.Visible = True
    End Sub

    ''' <summary>
    ''' Loads a .cfg file into a new child slot. A file longer than 460 bytes is treated as the
    ''' extended layout. The stored hash must equal MD5 over the section bytes laid out in b_buffer
    ''' plus the ASCII tail, otherwise the slot is released and the child closed.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        Dim OpenFileDialog As New OpenFileDialog
        ' Each array is declared by upper bound, so it has one element more than the bytes read
        ' into it: 41 for a 40-byte section, 164 for 163, 481 and 241 for the full-size blocks.
        Dim b_konfig_buf1(40) As Byte
        Dim b_konfig_buf2(40) As Byte
        Dim b_konfig_buf3(40) As Byte
        Dim b_konfig_buf4(40) As Byte
        Dim b_konfig_buf5(40) As Byte
        Dim b_konfig_buf6(40) As Byte
        Dim b_konfig_buf7(40) As Byte
        Dim b_konfig_buf8(163) As Byte
        Dim b_konfig_buf9(163) As Byte
        Dim b_konfig_buf10(163) As Byte
        Dim b_konfig_funk1(480) As Byte
        Dim b_konfig_funk2(480) As Byte
        Dim b_konfig_funk3(480) As Byte
        Dim b_konfig_funk4(480) As Byte
        Dim b_konfig_funk5(480) As Byte
        Dim b_konfig_funk6(480) As Byte
        Dim b_konfig_funk7(480) As Byte
        Dim b_konfig_funk8(480) As Byte
        Dim b_konfig_tbus1(240) As Byte
        Dim b_konfig_tbus2(240) As Byte
        Dim b_konfig_tbus3(240) As Byte
        Dim b_konfig_tbus4(240) As Byte
        Dim b_konfig_tbus5(240) As Byte
        ' Hash buffer of 6001 elements; at most the first 5841 are hashed (5832 data bytes plus
        ' the 9-byte tail).
        Dim b_buffer(6000) As Byte
        Dim md5Hasher As System.Security.Cryptography.MD5CryptoServiceProvider
        md5Hasher = New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim b_hash(15) As Byte
        Dim b_hash_orig(15) As Byte
        Dim b_error As Boolean = False
        Dim r_filename As String
        Dim i_childform As Integer

        OpenFileDialog.Filter = OpenFileFilter
        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            r_filename = OpenFileDialog.FileName
            Dim r_stream As System.IO.FileStream
            Dim ChildForm As New FormDeviceTemplate
            ' The slot is claimed before the file is checked; the corrupt-file branch frees it
            ' again.
            i_childform = AddNewForm(ChildForm)
            r_stream = System.IO.File.Open(r_filename, System.IO.FileMode.Open)
            ' Sections are read back to back in the order Save writes them: seven of 40 bytes,
            ' then one of 163, 443 bytes in all.
            r_stream.Read(b_konfig_buf1, 0, 40)
            r_stream.Read(b_konfig_buf2, 0, 40)
            r_stream.Read(b_konfig_buf3, 0, 40)
            r_stream.Read(b_konfig_buf4, 0, 40)
            r_stream.Read(b_konfig_buf5, 0, 40)
            r_stream.Read(b_konfig_buf6, 0, 40)
            r_stream.Read(b_konfig_buf7, 0, 40)
            r_stream.Read(b_konfig_buf8, 0, 163)

            ' Places each 41-element section array at a stride of 41 (0, 41 … 246), then buf8 as
            ' four 41-byte chunks at 287 to 450, so the hashed data is 451 bytes. Each array's
            ' last element was never read and stays at its default zero.
            For i As Integer = 0 To 40
                b_buffer(i) = b_konfig_buf1(i)
                b_buffer(i + 41) = b_konfig_buf2(i)
                b_buffer(i + 82) = b_konfig_buf3(i)
                b_buffer(i + 123) = b_konfig_buf4(i)
                b_buffer(i + 164) = b_konfig_buf5(i)
                b_buffer(i + 205) = b_konfig_buf6(i)
                b_buffer(i + 246) = b_konfig_buf7(i)
                b_buffer(i + 287) = b_konfig_buf8(i)
                b_buffer(i + 328) = b_konfig_buf8(i + 41)
                b_buffer(i + 369) = b_konfig_buf8(i + 82)
                b_buffer(i + 410) = b_konfig_buf8(i + 123)
            Next

            ' A short file is 443 section bytes plus a 16-byte hash, 459 bytes, so it fails this
            ' test; an extended file is 5838 bytes.
            If r_stream.Length > 460 Then
                Dim i As Integer
                r_stream.Read(b_konfig_buf9, 0, 163)
                r_stream.Read(b_konfig_buf10, 0, 163)
                r_stream.Read(b_konfig_funk1, 0, 481)
                r_stream.Read(b_konfig_funk2, 0, 481)
                r_stream.Read(b_konfig_funk3, 0, 481)
                r_stream.Read(b_konfig_funk4, 0, 481)
                r_stream.Read(b_konfig_funk5, 0, 481)
                r_stream.Read(b_konfig_funk6, 0, 481)
                r_stream.Read(b_konfig_funk7, 0, 481)
                r_stream.Read(b_konfig_funk8, 0, 481)
                r_stream.Read(b_konfig_tbus1, 0, 241)
                r_stream.Read(b_konfig_tbus2, 0, 241)
                r_stream.Read(b_konfig_tbus3, 0, 241)
                r_stream.Read(b_konfig_tbus4, 0, 241)
                r_stream.Read(b_konfig_tbus5, 0, 241)

                ' buf9 fills 451 to 614 and buf10 fills 615 to 778, 164 bytes each.
                For i = 0 To 163
                    b_buffer(i + 451) = b_konfig_buf9(i)
                    b_buffer(i + 451 + 164) = b_konfig_buf10(i)
                Next

                ' Eight funk blocks of 481 bytes start at 779 and step by 481 (779, 1260 … 4146),
                ' ending at 4626.
                For i = 0 To 480
                    b_buffer(i + 779) = b_konfig_funk1(i)
                    b_buffer(i + 481 + 779) = b_konfig_funk2(i)
                    b_buffer(i + 962 + 779) = b_konfig_funk3(i)
                    b_buffer(i + 1443 + 779) = b_konfig_funk4(i)
                    b_buffer(i + 1924 + 779) = b_konfig_funk5(i)
                    b_buffer(i + 2405 + 779) = b_konfig_funk6(i)
                    b_buffer(i + 2886 + 779) = b_konfig_funk7(i)
                    b_buffer(i + 3367 + 779) = b_konfig_funk8(i)
                Next

                ' Five tbus blocks of 241 bytes start at 4627 and step by 241, ending at 5831.
                For i = 0 To 240
                    b_buffer(i + 4627) = b_konfig_tbus1(i)
                    b_buffer(i + 241 + 4627) = b_konfig_tbus2(i)
                    b_buffer(i + 482 + 4627) = b_konfig_tbus3(i)
                    b_buffer(i + 723 + 4627) = b_konfig_tbus4(i)
                    b_buffer(i + 964 + 4627) = b_konfig_tbus5(i)
                Next
                ' The tail goes directly after the data, at 5832 to 5840, so the hash covers 5841
                ' bytes; Save As must build exactly the same buffer or files will not verify.
                b_buffer(5832) = Asc("S")
                b_buffer(5833) = Asc("A")
                b_buffer(5834) = Asc("L")
                b_buffer(5835) = Asc("T")
                b_buffer(5836) = Asc("V")
                b_buffer(5837) = Asc("A")
                b_buffer(5838) = Asc("L")
                b_buffer(5839) = Asc("U")
                b_buffer(5840) = Asc("E")
                md5Hasher.ComputeHash(b_buffer, 0, 5841)
            Else
                ' Short layout: the tail sits at 451 to 459 and the hash covers 460 bytes.
                b_buffer(451) = Asc("S")
                b_buffer(452) = Asc("A")
                b_buffer(453) = Asc("L")
                b_buffer(454) = Asc("T")
                b_buffer(455) = Asc("V")
                b_buffer(456) = Asc("A")
                b_buffer(457) = Asc("L")
                b_buffer(458) = Asc("U")
                b_buffer(459) = Asc("E")
                md5Hasher.ComputeHash(b_buffer, 0, 460)
            End If

            ' The 16 bytes right after the sections are the stored hash. Every byte is compared,
            ' and any difference flags the file as corrupt.
            For i As Integer = 0 To 15
                b_hash_orig(i) = r_stream.ReadByte
                b_hash(i) = md5Hasher.Hash(i)
                If b_hash_orig(i) = b_hash(i) Then
                Else
                    b_error = True
                End If
            Next
            ' The shared arrays are written only after verification, so a rejected file leaves
            ' that slot's column as it was.
            If Not b_error Then
                For i As Integer = 0 To 40
                    de_konfig_buf1(i, i_childform) = b_konfig_buf1(i)
                    de_konfig_buf2(i, i_childform) = b_konfig_buf2(i)
                    de_konfig_buf3(i, i_childform) = b_konfig_buf3(i)
                    de_konfig_buf4(i, i_childform) = b_konfig_buf4(i)
                    de_konfig_buf5(i, i_childform) = b_konfig_buf5(i)
                    de_konfig_buf6(i, i_childform) = b_konfig_buf6(i)
                    de_konfig_buf7(i, i_childform) = b_konfig_buf7(i)
                    de_konfig_buf8(i, i_childform) = b_konfig_buf8(i)
                    de_konfig_buf8(i + 41, i_childform) = b_konfig_buf8(i + 41)
                    de_konfig_buf8(i + 82, i_childform) = b_konfig_buf8(i + 82)
                    de_konfig_buf8(i + 123, i_childform) = b_konfig_buf8(i + 123)
                Next

                ' Extended sections are copied only when the file contains them; for a short file,
                ' these columns keep whatever the slot held before.
                If r_stream.Length > 460 Then
                    For i As Integer = 0 To 163
                        de_konfig_buf9(i, i_childform) = b_konfig_buf9(i)
                        de_konfig_buf10(i, i_childform) = b_konfig_buf10(i)
                    Next

                    For i As Integer = 0 To 480
                        de_konfig_funk1(i, i_childform) = b_konfig_funk1(i)
                        de_konfig_funk2(i, i_childform) = b_konfig_funk2(i)
                        de_konfig_funk3(i, i_childform) = b_konfig_funk3(i)
                        de_konfig_funk4(i, i_childform) = b_konfig_funk4(i)
                        de_konfig_funk5(i, i_childform) = b_konfig_funk5(i)
                        de_konfig_funk6(i, i_childform) = b_konfig_funk6(i)
                        de_konfig_funk7(i, i_childform) = b_konfig_funk7(i)
                        de_konfig_funk8(i, i_childform) = b_konfig_funk8(i)
                    Next

                    For i As Integer = 0 To 240
                        de_konfig_tbus1(i, i_childform) = b_konfig_tbus1(i)
                        de_konfig_tbus2(i, i_childform) = b_konfig_tbus2(i)
                        de_konfig_tbus3(i, i_childform) = b_konfig_tbus3(i)
                        de_konfig_tbus4(i, i_childform) = b_konfig_tbus4(i)
                        de_konfig_tbus5(i, i_childform) = b_konfig_tbus5(i)
                    Next
                End If

                ' Example title: "plant.cfg - " followed by GlobalDeviceName, a space and the slot
                ' number.
                ChildForm.Text = System.IO.Path.GetFileName(r_filename) + " - " + DravoRix.GlobalDeviceName + " " + CStr(i_childform)
                ChildForm.Show()
                ChildForm.TreeView_Create()
                ChildForm.InitialiseSerialInterface()
                ChildForm.ButtonConnect.Enabled = False
                ChildForm.CheckBoxAutoCOMPort.Checked = False
                ChildForm.CheckBoxAutoCOMPort.Enabled = False
                ChildForm.ComboBoxSerialPorts.Enabled = True
                ToolStripStatusLabel.Text = Chr(34) & r_filename & Chr(34) & " - " & "Opened"
            Else
                ' Releases the slot claimed by AddNewForm so the next new window can reuse it.
                ShowMessageBox("File is corrupt", vbOKOnly, "")
                ChildFormNumber(i_childform) = False
                ChildForm.Close()
            End If
            r_stream.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes the current slot's sections to a file chosen in the dialog, or to the remembered name
    ''' when _quickSave is set. The layout and hash length depend on IsExtendedLayout, not on how
    ''' the data was loaded.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Dim SaveFileDialog As New SaveFileDialog
        Dim b_konfig_buf1(40) As Byte
        Dim b_konfig_buf2(40) As Byte
        Dim b_konfig_buf3(40) As Byte
        Dim b_konfig_buf4(40) As Byte
        Dim b_konfig_buf5(40) As Byte
        Dim b_konfig_buf6(40) As Byte
        Dim b_konfig_buf7(40) As Byte
        Dim b_konfig_buf8(163) As Byte
        Dim b_konfig_buf9(163) As Byte
        Dim b_konfig_buf10(163) As Byte
        Dim b_konfig_funk1(480) As Byte
        Dim b_konfig_funk2(480) As Byte
        Dim b_konfig_funk3(480) As Byte
        Dim b_konfig_funk4(480) As Byte
        Dim b_konfig_funk5(480) As Byte
        Dim b_konfig_funk6(480) As Byte
        Dim b_konfig_funk7(480) As Byte
        Dim b_konfig_funk8(480) As Byte
        Dim b_konfig_tbus1(240) As Byte
        Dim b_konfig_tbus2(240) As Byte
        Dim b_konfig_tbus3(240) As Byte
        Dim b_konfig_tbus4(240) As Byte
        Dim b_konfig_tbus5(240) As Byte
        Dim b_buffer(6000) As Byte
        Dim md5Hasher As System.Security.Cryptography.MD5CryptoServiceProvider
        md5Hasher = New System.Security.Cryptography.MD5CryptoServiceProvider

        SaveFileDialog.Filter = SaveFileFilter
        ' OrElse means the dialog is never shown during a quick save.
        If _quickSave OrElse SaveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim offset As Integer
            Dim offset1 As Integer
            ToolStripStatusLabel.Text = "Saving ..."
            ' Remembers the chosen name for this slot so a later Save can write without asking.
            If Not _quickSave Then _filename(CurrentForm) = SaveFileDialog.FileName
            ' Fills the write arrays and the hash buffer in one pass, using the same offsets
            ' OpenFile uses when it verifies.
            For i As Integer = 0 To 40
                b_konfig_buf1(i) = de_konfig_buf1(i, CurrentForm)
                b_buffer(i) = de_konfig_buf1(i, CurrentForm)
                b_konfig_buf2(i) = de_konfig_buf2(i, CurrentForm)
                b_buffer(i + 41) = de_konfig_buf2(i, CurrentForm)
                b_konfig_buf3(i) = de_konfig_buf3(i, CurrentForm)
                b_buffer(i + 82) = de_konfig_buf3(i, CurrentForm)
                b_konfig_buf4(i) = de_konfig_buf4(i, CurrentForm)
                b_buffer(i + 123) = de_konfig_buf4(i, CurrentForm)
                b_konfig_buf5(i) = de_konfig_buf5(i, CurrentForm)
                b_buffer(i + 164) = de_konfig_buf5(i, CurrentForm)
                b_konfig_buf6(i) = de_konfig_buf6(i, CurrentForm)
                b_buffer(i + 205) = de_konfig_buf6(i, CurrentForm)
                b_konfig_buf7(i) = de_konfig_buf7(i, CurrentForm)
                b_buffer(i + 246) = de_konfig_buf7(i, CurrentForm)
                b_konfig_buf8(i) = de_konfig_buf8(i, CurrentForm)
                b_buffer(i + 287) = de_konfig_buf8(i, CurrentForm)
                b_konfig_buf8(i + 41) = de_konfig_buf8(i + 41, CurrentForm)
                b_buffer(i + 328) = de_konfig_buf8(i + 41, CurrentForm)
                b_konfig_buf8(i + 82) = de_konfig_buf8(i + 82, CurrentForm)
                b_buffer(i + 369) = de_konfig_buf8(i + 82, CurrentForm)
                b_konfig_buf8(i + 123) = de_konfig_buf8(i + 123, CurrentForm)
                b_buffer(i + 410) = de_konfig_buf8(i + 123, CurrentForm)
            Next
            ' offset1 becomes 779 and then 4627, the same start positions as the literal funk and
            ' tbus offsets below; both must change together if a section size changes.
            offset = 451


            For i As Integer = 0 To 163
                b_konfig_buf9(i) = de_konfig_buf9(i, CurrentForm)
                b_buffer(offset + i) = de_konfig_buf9(i, CurrentForm)
                b_konfig_buf10(i) = de_konfig_buf10(i, CurrentForm)
                b_buffer(offset + 164 + i) = de_konfig_buf10(i, CurrentForm)
            Next

            offset1 = offset + 328

            ' Literal start offsets here step by 481 from 779, matching the funk placement in
            ' OpenFile.
            For i As Integer = 0 To 480
                b_konfig_funk1(i) = de_konfig_funk1(i, CurrentForm)
                b_buffer(779 + i) = de_konfig_funk1(i, CurrentForm)
                b_konfig_funk2(i) = de_konfig_funk2(i, CurrentForm)
                b_buffer(1260 + i) = de_konfig_funk2(i, CurrentForm)
                b_konfig_funk3(i) = de_konfig_funk3(i, CurrentForm)
                b_buffer(1741 + i) = de_konfig_funk3(i, CurrentForm)
                b_konfig_funk4(i) = de_konfig_funk4(i, CurrentForm)
                b_buffer(2222 + i) = de_konfig_funk4(i, CurrentForm)
                b_konfig_funk5(i) = de_konfig_funk5(i, CurrentForm)
                b_buffer(2703 + i) = de_konfig_funk5(i, CurrentForm)
                b_konfig_funk6(i) = de_konfig_funk6(i, CurrentForm)
                b_buffer(3184 + i) = de_konfig_funk6(i, CurrentForm)
                b_konfig_funk7(i) = de_konfig_funk7(i, CurrentForm)
                b_buffer(3665 + i) = de_konfig_funk7(i, CurrentForm)
                b_konfig_funk8(i) = de_konfig_funk8(i, CurrentForm)
                b_buffer(4146 + i) = de_konfig_funk8(i, CurrentForm)
            Next

            offset1 = offset1 + 3848

            For i As Integer = 0 To 240
                b_konfig_tbus1(i) = de_konfig_tbus1(i, CurrentForm)
                b_buffer(4627 + i) = de_konfig_tbus1(i, CurrentForm)
                b_konfig_tbus2(i) = de_konfig_tbus2(i, CurrentForm)
                b_buffer(4868 + i) = de_konfig_tbus2(i, CurrentForm)
                b_konfig_tbus3(i) = de_konfig_tbus3(i, CurrentForm)
                b_buffer(5109 + i) = de_konfig_tbus3(i, CurrentForm)
                b_konfig_tbus4(i) = de_konfig_tbus4(i, CurrentForm)
                b_buffer(5350 + i) = de_konfig_tbus4(i, CurrentForm)
                b_konfig_tbus5(i) = de_konfig_tbus5(i, CurrentForm)
                b_buffer(5591 + i) = de_konfig_tbus5(i, CurrentForm)
            Next

            Dim w_stream As System.IO.FileStream
            ' FileMode.Create truncates an existing file, so a shorter layout fully replaces a
            ' longer one.
            w_stream = System.IO.File.Open(_filename(CurrentForm), System.IO.FileMode.Create)
            w_stream.Write(b_konfig_buf1, 0, 40)
            w_stream.Write(b_konfig_buf2, 0, 40)
            w_stream.Write(b_konfig_buf3, 0, 40)
            w_stream.Write(b_konfig_buf4, 0, 40)
            w_stream.Write(b_konfig_buf5, 0, 40)
            w_stream.Write(b_konfig_buf6, 0, 40)
            w_stream.Write(b_konfig_buf7, 0, 40)
            w_stream.Write(b_konfig_buf8, 0, 163)

            ' The extended sections were already copied into b_buffer above. In the short branch
            ' the tail overwrites 451 to 459, and only the first 460 bytes are hashed, so that
            ' data does not affect the short hash.
            If IsExtendedLayout() Then
                w_stream.Write(b_konfig_buf9, 0, 163)
                w_stream.Write(b_konfig_buf10, 0, 163)
                w_stream.Write(b_konfig_funk1, 0, 481)
                w_stream.Write(b_konfig_funk2, 0, 481)
                w_stream.Write(b_konfig_funk3, 0, 481)
                w_stream.Write(b_konfig_funk4, 0, 481)
                w_stream.Write(b_konfig_funk5, 0, 481)
                w_stream.Write(b_konfig_funk6, 0, 481)
                w_stream.Write(b_konfig_funk7, 0, 481)
                w_stream.Write(b_konfig_funk8, 0, 481)
                w_stream.Write(b_konfig_tbus1, 0, 241)
                w_stream.Write(b_konfig_tbus2, 0, 241)
                w_stream.Write(b_konfig_tbus3, 0, 241)
                w_stream.Write(b_konfig_tbus4, 0, 241)
                w_stream.Write(b_konfig_tbus5, 0, 241)
                b_buffer(5832) = Asc("S")
                b_buffer(5833) = Asc("A")
                b_buffer(5834) = Asc("L")
                b_buffer(5835) = Asc("T")
                b_buffer(5836) = Asc("V")
                b_buffer(5837) = Asc("A")
                b_buffer(5838) = Asc("L")
                b_buffer(5839) = Asc("U")
                b_buffer(5840) = Asc("E")
                md5Hasher.ComputeHash(b_buffer, 0, 5841)
            Else
                b_buffer(451) = Asc("S")
                b_buffer(452) = Asc("A")
                b_buffer(453) = Asc("L")
                b_buffer(454) = Asc("T")
                b_buffer(455) = Asc("V")
                b_buffer(456) = Asc("A")
                b_buffer(457) = Asc("L")
                b_buffer(458) = Asc("U")
                b_buffer(459) = Asc("E")
                md5Hasher.ComputeHash(b_buffer, 0, 460)
            End If
            ' The hash is written after all sections, at the position where OpenFile expects it.
            w_stream.Write(md5Hasher.Hash, 0, md5Hasher.Hash.Length)
            w_stream.Flush()
            w_stream.Close()
            ToolStripStatusLabel.Text = "Saved"
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' Visibility simply follows the menu item's Checked state at click time.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' Closes every MDI child, then marks all eleven slots free regardless of which were in use.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
        Dim i As Integer
        For i = 0 To 10
            ChildFormNumber(i) = False
        Next
    End Sub

    ''' <summary>
    ''' Decides whether the current slot is saved in the extended layout, from bytes in buf1 and
    ''' buf4 at column CurrentForm.
    ''' </summary>
    Private Function IsExtendedLayout() As Boolean
        ' Four bytes (6 to 9) of buf1 are turned into characters and joined into one string.
        Dim os_name As String = Chr(de_konfig_buf1(6, CurrentForm)) & Chr(de_konfig_buf1(7, CurrentForm)) & Chr(de_konfig_buf1(8, CurrentForm)) & Chr(de_konfig_buf1(9, CurrentForm))
        ' VB And/Or evaluate both sides. The byte test checks each byte separately: 49 and 55
        ' passes, 50 and 48 fails because the second byte is below 55; either listed os_name alone
        ' also passes.
        Return (de_konfig_buf4(28, CurrentForm) >= 49 And de_konfig_buf4(29, CurrentForm) >= 55) Or (os_name = "7050") Or (os_name = "2730")
    End Function

    ''' <summary>
    ''' Saves to the remembered file name. Extended data is delegated to Save As in quick mode;
    ''' short data is written here in the 459-byte layout; with no name, it falls back to the Save
    ''' As dialog.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click, SaveToolStripMenuItem.Click
        Dim b_konfig_buf1(40) As Byte
        Dim b_konfig_buf2(40) As Byte
        Dim b_konfig_buf3(40) As Byte
        Dim b_konfig_buf4(40) As Byte
        Dim b_konfig_buf5(40) As Byte
        Dim b_konfig_buf6(40) As Byte
        Dim b_konfig_buf7(40) As Byte
        Dim b_konfig_buf8(163) As Byte
        ' Exactly 460 elements, so hashing the whole array at the end covers the same 460 bytes as
        ' the short branch of Save As.
        Dim b_buffer(459) As Byte
        Dim md5Hasher As System.Security.Cryptography.MD5CryptoServiceProvider
        md5Hasher = New System.Security.Cryptography.MD5CryptoServiceProvider

        ' Comparing a String with Nothing via = also treats an empty string as no file name.
        If Not _filename(CurrentForm) = Nothing AndAlso IsExtendedLayout() Then
            _quickSave = True
            ' The Finally guarantees _quickSave is cleared even if Save As throws, so the next
            ' Save As still shows its dialog.
            Try
                Call SaveAsToolStripMenuItem_Click(Me, EventArgs.Empty)
            Finally
                _quickSave = False
            End Try
        ElseIf Not _filename(CurrentForm) = Nothing Then
            ToolStripStatusLabel.Text = "Saving ..."
            ' Same section offsets as in OpenFile and Save As, limited to the 451 short-layout
            ' data bytes.
            For i As Integer = 0 To 40
                b_konfig_buf1(i) = de_konfig_buf1(i, CurrentForm)
                b_buffer(i) = de_konfig_buf1(i, CurrentForm)
                b_konfig_buf2(i) = de_konfig_buf2(i, CurrentForm)
                b_buffer(i + 41) = de_konfig_buf2(i, CurrentForm)
                b_konfig_buf3(i) = de_konfig_buf3(i, CurrentForm)
                b_buffer(i + 82) = de_konfig_buf3(i, CurrentForm)
                b_konfig_buf4(i) = de_konfig_buf4(i, CurrentForm)
                b_buffer(i + 123) = de_konfig_buf4(i, CurrentForm)
                b_konfig_buf5(i) = de_konfig_buf5(i, CurrentForm)
                b_buffer(i + 164) = de_konfig_buf5(i, CurrentForm)
                b_konfig_buf6(i) = de_konfig_buf6(i, CurrentForm)
                b_buffer(i + 205) = de_konfig_buf6(i, CurrentForm)
                b_konfig_buf7(i) = de_konfig_buf7(i, CurrentForm)
                b_buffer(i + 246) = de_konfig_buf7(i, CurrentForm)
                b_konfig_buf8(i) = de_konfig_buf8(i, CurrentForm)
                b_buffer(i + 287) = de_konfig_buf8(i, CurrentForm)
                b_konfig_buf8(i + 41) = de_konfig_buf8(i + 41, CurrentForm)
                b_buffer(i + 328) = de_konfig_buf8(i + 41, CurrentForm)
                b_konfig_buf8(i + 82) = de_konfig_buf8(i + 82, CurrentForm)
                b_buffer(i + 369) = de_konfig_buf8(i + 82, CurrentForm)
                b_konfig_buf8(i + 123) = de_konfig_buf8(i + 123, CurrentForm)
                b_buffer(i + 410) = de_konfig_buf8(i + 123, CurrentForm)
            Next
            Dim w_stream As System.IO.FileStream
            w_stream = System.IO.File.Open(_filename(CurrentForm), System.IO.FileMode.Create)
            w_stream.Write(b_konfig_buf1, 0, 40)
            w_stream.Write(b_konfig_buf2, 0, 40)
            w_stream.Write(b_konfig_buf3, 0, 40)
            w_stream.Write(b_konfig_buf4, 0, 40)
            w_stream.Write(b_konfig_buf5, 0, 40)
            w_stream.Write(b_konfig_buf6, 0, 40)
            w_stream.Write(b_konfig_buf7, 0, 40)
            w_stream.Write(b_konfig_buf8, 0, 163)
            ' Appends the nine-letter tail at 451 to 459, completing the 460-byte input that
            ' OpenFile recomputes for short files.
            b_buffer(451) = Asc("S")
            b_buffer(452) = Asc("A")
            b_buffer(453) = Asc("L")
            b_buffer(454) = Asc("T")
            b_buffer(455) = Asc("V")
            b_buffer(456) = Asc("A")
            b_buffer(457) = Asc("L")
            b_buffer(458) = Asc("U")
            b_buffer(459) = Asc("E")
            ToolStripStatusLabel.Text = "Saved"
            md5Hasher.ComputeHash(b_buffer)
            w_stream.Write(md5Hasher.Hash, 0, md5Hasher.Hash.Length)
            w_stream.Close()
        Else
            ' No remembered name: Save As runs with _quickSave False, so the dialog is shown.
            Call SaveAsToolStripMenuItem_Click(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub FirmwareupdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirmwareupdateToolStripMenuItem.Click
        ' Each click creates a new, modeless instance.
        Dim frmFirmwareUpdate As New FormFirmwareUpdate
        frmFirmwareUpdate.Show()
    End Sub

    Private Sub TerminalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalToolStripMenuItem.Click
        Dim frmTerminal As New FormTerminal
        frmTerminal.Show()
    End Sub

    ''' <summary>
    ''' Empty in the base class; a derived form overrides it to show its About box.
    ''' </summary>
    Overridable Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' About Box shows library information 
    End Sub
    ' Routine um die Kommandozeilenparameter zu erhalten
    ' separator symbol to split the command line options
    ' returns string array

    Public Function GetCommandLineArgs() As String()
        ' The command line is split on "-". For example, "-ID" gives "" and "ID", so index 1 holds
        ' the first option; "-ID -x" gives "", "ID " (with a trailing space) and "x".
        Dim separator As String = "-"
        Dim CommandLine As String = ""

        ' get command line
        CommandLine = Command()

        ' split command line parameter
        Return CommandLine.Split(separator.ToCharArray())
    End Function

    ' Seriennummer ändern
    Private Sub ChangeSerialnrToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSerialnrToolStripMenuItem.Click
        FormSeriennummer.Show()
    End Sub

    Private Sub ToolsMenu_Click(sender As Object, e As EventArgs) Handles ToolsMenu.Click

    End Sub

    Private Sub UDPDiagToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UDPDiagToolStripMenuItem.Click
        FormDiagnose.Show()
    End Sub

    ''' <summary>
    ''' Writes a text file from the funk sections only when byte 23 of buf4 for the current slot is
    ''' 1; otherwise nothing happens and no dialog is shown.
    ''' </summary>
    Private Sub BluetoothConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim SaveFileDialog As New SaveFileDialog()
        Dim labs_active As Byte

        If de_konfig_buf4(23, CurrentForm) = 1 Then
            labs_active = 1

            SaveFileDialog.Filter = "DAT File (*.dat)|*.dat"
            SaveFileDialog.FileName = "bluetooth_config.dat"

            If SaveFileDialog.ShowDialog(Me) = DialogResult.OK Then
                ' False overwrites an existing file instead of appending.
                Dim sr As New System.IO.StreamWriter(SaveFileDialog.FileName, False)
                Dim i As Integer

                ' The first line is always "1", since this branch is only reached when that flag
                ' byte is 1.
                sr.WriteLine(labs_active.ToString())

                ' Each server whose block has byte 0 equal to 1 and a nonzero byte 36 writes its
                ' number, an entry count, and then up to three 30-byte entries at 36, 66 and 96.
                For i = 1 To 8 'Server 1 - 8

                    Dim bt_config(,) As Byte
                    Dim bt_length As Integer
                    Dim j As Integer

                    bt_config = GetKonfigBuffer(i)

                    If bt_config(0, CurrentForm) = 1 Then
                        bt_length = 0

                        ' Byte values are tested as Booleans here, so any nonzero value counts as
                        ' set. The count stops at the first zero among bytes 36, 66 and 96.
                        If bt_config(36, CurrentForm) Then
                            bt_length = 1

                            If bt_config(66, CurrentForm) Then
                                bt_length = 2

                                If bt_config(96, CurrentForm) Then
                                    bt_length = 3
                                End If
                            End If
                        Else
                            ' A server whose first entry byte is zero is skipped entirely,
                            ' including its number.
                            Continue For
                        End If

                        If bt_length > 0 Then
                            sr.WriteLine(i)
                            sr.WriteLine(bt_length)

                            If bt_config(36, CurrentForm) Then
                                sr.WriteLine(bt_config(36, CurrentForm))
                                ' Bytes 37 and 38 form one 16-bit value, high byte first; for
                                ' example, 1 and 44 give (1 << 8) Or 44 = 300.
                                sr.WriteLine((CInt(bt_config(37, CurrentForm)) << 8) Or bt_config(38, CurrentForm))

                                ' Up to 27 name bytes (39 to 65) are written as characters,
                                ' stopping at the first zero byte.
                                For j = 39 To 65
                                    If bt_config(j, CurrentForm) = 0 Then Exit For

                                    sr.Write(Chr(bt_config(j, CurrentForm)))
                                Next

                                sr.WriteLine()

                                bt_length = 1
                            End If

                            ' The second and third entries are written based on their own first
                            ' byte, each with the same three-line form as the first.
                            If bt_config(66, CurrentForm) Then
                                sr.WriteLine(bt_config(66, CurrentForm))
                                sr.WriteLine((CInt(bt_config(67, CurrentForm)) << 8) Or bt_config(68, CurrentForm))

                                For j = 69 To 95
                                    If bt_config(j, CurrentForm) = 0 Then Exit For

                                    sr.Write(Chr(bt_config(j, CurrentForm)))
                                Next

                                sr.WriteLine()
                            End If

                            If bt_config(96, CurrentForm) Then
                                sr.WriteLine(bt_config(96, CurrentForm))
                                sr.WriteLine((CInt(bt_config(97, CurrentForm)) << 8) Or bt_config(98, CurrentForm))

                                For j = 99 To 125
                                    If bt_config(j, CurrentForm) = 0 Then Exit For

                                    sr.Write(Chr(bt_config(j, CurrentForm)))
                                Next

                                sr.WriteLine()
                            End If
                        End If
                    End If
                Next

                sr.Flush()
                sr.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps server numbers 1 to 8 to the matching shared funk array, which is returned by
    ''' reference, so the caller reads the live data for all slots.
    ''' </summary>
    Private Function GetKonfigBuffer(server As Integer) As Byte(,)
        Select Case server
            Case 1
                Return de_konfig_funk1

            Case 2
                Return de_konfig_funk2

            Case 3
                Return de_konfig_funk3

            Case 4
                Return de_konfig_funk4

            Case 5
                Return de_konfig_funk5

            Case 6
                Return de_konfig_funk6

            Case 7
                Return de_konfig_funk7

            Case 8
                Return de_konfig_funk8

            ' Any other number falls back to the first server's array.
            Case Else
                Return de_konfig_funk1
        End Select
    End Function


    Private Sub RadioDiagnosticsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RadioDiagnosticsToolStripMenuItem.Click

        Dim Form As New FormRadioDiagnostics

        ' Shown modally, so the main window is blocked until the dialog closes.
        Form.ShowDialog()

    End Sub
End Class
