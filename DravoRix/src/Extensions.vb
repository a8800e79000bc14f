' Stops and restarts painting of a WinForms control by sending the Win32 WM_SETREDRAW message
' through user32 SendMessage, so several changes can be made without flicker; each SuspendDrawing
' call pairs with a ResumeDrawing call.
Imports System.Runtime.InteropServices

Public Module Extensions
    Private Const WM_SETREDRAW As Integer = 11

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Private Function SendMessage(hWnd As IntPtr, Msg As Integer, wParam As Boolean, lParam As IntPtr) As Integer
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub ResumeDrawing(Target As Control, Redraw As Boolean)
        SendMessage(Target.Handle, WM_SETREDRAW, True, IntPtr.Zero)
        ' Changes made while redraw was off were not painted, so Refresh forces a repaint; passing
        ' False skips it.
        If Redraw Then
            Target.Refresh()
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub SuspendDrawing(Target As Control)
        SendMessage(Target.Handle, WM_SETREDRAW, False, IntPtr.Zero)
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub ResumeDrawing(Target As Control)
        ResumeDrawing(Target, True)
    End Sub
End Module
