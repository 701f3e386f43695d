''' <summary>
''' A system-wide hotkey: Register and Unregister go to user32 with a window handle of this
''' class's own, and WM_HOTKEY on that window raises HotKeyPressed with the slot's id.
''' </summary>
Public Class clsHotKey
    Inherits NativeWindow

    Private Declare Function RegisterHotKey Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Boolean
    Private Declare Function UnregisterHotKey Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean
    Private Const WM_HOTKEY As Integer = &H312

    Public Event HotKeyPressed(ByVal id As Integer)

    Public Sub New()
        CreateHandle(New CreateParams With {.Caption = "clsHotKey"})
    End Sub

    ''' <summary>
    ''' Modifiers are summed as Alt 1, Ctrl 2 and Shift 4; key is a Keys value.
    ''' </summary>
    Public Function Register(ByVal id As Integer, ByVal modifiers As Integer, ByVal key As Integer) As Boolean
        Return RegisterHotKey(Handle, id, modifiers, key)
    End Function

    Public Function Unregister(ByVal id As Integer) As Boolean
        Return UnregisterHotKey(Handle, id)
    End Function

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_HOTKEY Then RaiseEvent HotKeyPressed(m.WParam.ToInt32)
        MyBase.WndProc(m)
    End Sub
End Class
