' Part of the device stand-in (see Program.vb): a pseudo-terminal whose slave side is linked under a
' serial port name, so the program opens it like the device's serial port.
Imports System.Runtime.InteropServices

''' <summary>
''' Works on the master descriptor of a libc pseudo-terminal. Read polls it for input up to the
''' given timeout, and returns 0 on a timeout or a failed read. Write sends each buffer under one
''' lock, so sends from different threads don't interleave. Dispose removes the link before it
''' closes the slave and master descriptors.
''' </summary>
Public Class Pty
    Implements IDisposable

    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100
    Private Const POLLIN As Short = 1

    <StructLayout(LayoutKind.Sequential)>
    Private Structure PollFd
        Public Fd As Integer
        Public Events As Short
        Public REvents As Short
    End Structure

    <DllImport("libc", SetLastError:=True)> Private Shared Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function ptsname(fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function open(path As String, flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function close(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function read(fd As Integer, buffer As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function write(fd As Integer, buffer As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function poll(ByRef fds As PollFd, nfds As UInteger, timeout As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function tcgetattr(fd As Integer, termios As Byte()) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function tcsetattr(fd As Integer, action As Integer, termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Shared Sub cfmakeraw(termios As Byte())
    End Sub
    <DllImport("libc", SetLastError:=True)> Private Shared Function symlink(target As String, linkPath As String) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Shared Function unlink(path As String) As Integer
    End Function

    Private ReadOnly Master As Integer
    Private ReadOnly Slave As Integer
    Private ReadOnly WriteLock As New Object
    Public ReadOnly LinkPath As String

    ''' <summary>
    ''' Opens a pty, sets its slave side raw, links it as linkPath and keeps the slave open itself, so
    ''' the program can close and reopen the port at will.
    ''' </summary>
    Public Sub New(linkPath As String)
        Master = posix_openpt(O_RDWR Or O_NOCTTY)
        If Master < 0 OrElse grantpt(Master) <> 0 OrElse unlockpt(Master) <> 0 Then
            Throw New IOException("No pseudo-terminal: error " & Marshal.GetLastWin32Error())
        End If
        Dim slavePath As String = Marshal.PtrToStringAnsi(ptsname(Master))
        Slave = open(slavePath, O_RDWR Or O_NOCTTY)
        Dim termios(255) As Byte
        tcgetattr(Slave, termios)
        cfmakeraw(termios)
        tcsetattr(Slave, 0, termios)
        Me.LinkPath = linkPath
        unlink(linkPath)
        If symlink(slavePath, linkPath) <> 0 Then
            Throw New IOException("Cannot link " & linkPath & ": error " & Marshal.GetLastWin32Error())
        End If
    End Sub

    ''' <summary>Reads what the program sent; 0 when nothing came within timeoutMs.</summary>
    Public Function Read(buffer As Byte(), timeoutMs As Integer) As Integer
        Dim fds As New PollFd With {.Fd = Master, .Events = POLLIN}
        If poll(fds, 1, timeoutMs) <= 0 Then Return 0
        Return Math.Max(0, read(Master, buffer, New IntPtr(buffer.Length)).ToInt32())
    End Function

    ''' <summary>Sends bytes to the program.</summary>
    Public Sub Write(data As Byte())
        SyncLock WriteLock
            write(Master, data, New IntPtr(data.Length))
        End SyncLock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        unlink(LinkPath)
        close(Slave)
        close(Master)
    End Sub
End Class
