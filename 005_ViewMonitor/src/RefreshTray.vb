Imports System.Runtime.InteropServices

''' <summary>
''' Clears the icons that ended programs leave behind in the notification area. Windows removes
''' such an icon only when the mouse passes over it, so a mouse move is sent over every point of
''' the area's toolbars (the task bar's one and the overflow one). Where there is no Windows shell
''' there is no such area, and nothing to clear.
''' </summary>
Friend NotInheritable Class RefreshTray
    Private Const WM_MOUSEMOVE As Integer = &H200

    <StructLayout(LayoutKind.Sequential)>
    Private Structure RECT
        Public Left, Top, Right, Bottom As Integer
    End Structure

    <DllImport("user32.dll", CharSet:=CharSet.Unicode)>
    Private Shared Function FindWindowEx(parent As IntPtr, after As IntPtr, className As String, title As String) As IntPtr
    End Function

    <DllImport("user32.dll")>
    Private Shared Function GetClientRect(hWnd As IntPtr, ByRef r As RECT) As Boolean
    End Function

    <DllImport("user32.dll")>
    Private Shared Function SendMessage(hWnd As IntPtr, msg As Integer, wParam As IntPtr, lParam As IntPtr) As IntPtr
    End Function

    Public Shared Sub RefreshTrayArea()
        Try
            Dim tray As IntPtr = FindWindowEx(IntPtr.Zero, IntPtr.Zero, "Shell_TrayWnd", Nothing)
            Dim notify As IntPtr = FindWindowEx(tray, IntPtr.Zero, "TrayNotifyWnd", Nothing)
            Dim pager As IntPtr = FindWindowEx(notify, IntPtr.Zero, "SysPager", Nothing)
            Sweep(FindWindowEx(pager, IntPtr.Zero, "ToolbarWindow32", Nothing))
            Dim overflow As IntPtr = FindWindowEx(IntPtr.Zero, IntPtr.Zero, "NotifyIconOverflowWindow", Nothing)
            Sweep(FindWindowEx(overflow, IntPtr.Zero, "ToolbarWindow32", Nothing))
        Catch ex As DllNotFoundException
        End Try
    End Sub

    Private Shared Sub Sweep(toolbar As IntPtr)
        If toolbar = IntPtr.Zero Then Exit Sub
        Dim r As RECT
        GetClientRect(toolbar, r)
        For x As Integer = 0 To r.Right Step 5
            For y As Integer = 0 To r.Bottom Step 5
                SendMessage(toolbar, WM_MOUSEMOVE, IntPtr.Zero, New IntPtr((y << 16) + x))
            Next
        Next
    End Sub
End Class
