''' <summary>
''' The low-level keyboard hook behind the modes of BrarevelTamilFrm. Jam installs it for the
''' form's default instance, UnJam removes it. The hook may be called on a thread other than the
''' form's, so it reaches the form's controls through Invoke.
''' </summary>
Module KeyboardJammer

    Private Const WH_KEYBOARD_LL As Integer = 13
    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_SYSKEYDOWN As Integer = &H104
    Private Const VK_SHIFT As Integer = &H10
    Private Const VK_CONTROL As Integer = &H11
    Private Const VK_F1 As Integer = &H70
    Private Const VK_LSHIFT As Integer = &HA0
    Private Const VK_RSHIFT As Integer = &HA1
    Private Const VK_LCONTROL As Integer = &HA2
    Private Const VK_RCONTROL As Integer = &HA3

    Private Structure KBDLLHOOKSTRUCT
        Public vkCode As Integer
        Public scanCode As Integer
        Public flags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    Private Delegate Function LowLevelKeyboardProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByRef lParam As KBDLLHOOKSTRUCT) As IntPtr

    Private Declare Function SetWindowsHookEx Lib "user32" Alias "SetWindowsHookExA" (ByVal idHook As Integer, ByVal lpfn As LowLevelKeyboardProc, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Private Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hhk As IntPtr) As Boolean
    Private Declare Function CallNextHookEx Lib "user32" (ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByRef lParam As KBDLLHOOKSTRUCT) As IntPtr

    ' The delegate is kept here so that it lives as long as the hook that calls it.
    Private HookProc As LowLevelKeyboardProc
    Private HookHandle As IntPtr
    Private Form As BrarevelTamilFrm
    Private ShiftDown As Boolean
    Private CtrlDown As Boolean
    ' Keys whose key-down the hook swallowed: their key-up goes no further either.
    Private ReadOnly Swallowed As New HashSet(Of Integer)

    Public Sub Jam()
        Form = My.Forms.BrarevelTamilFrm
        HookProc = AddressOf HookCallback
        HookHandle = SetWindowsHookEx(WH_KEYBOARD_LL, HookProc, IntPtr.Zero, 0)
    End Sub

    Public Sub UnJam()
        UnhookWindowsHookEx(HookHandle)
        HookHandle = IntPtr.Zero
    End Sub

    Private Function HookCallback(ByVal nCode As Integer, ByVal wParam As IntPtr, ByRef lParam As KBDLLHOOKSTRUCT) As IntPtr
        If nCode >= 0 Then
            Dim vk As Integer = lParam.vkCode
            Dim down As Boolean = (wParam.ToInt32() = WM_KEYDOWN OrElse wParam.ToInt32() = WM_SYSKEYDOWN)
            Select Case vk
                Case VK_SHIFT, VK_LSHIFT, VK_RSHIFT
                    ShiftDown = down
                Case VK_CONTROL, VK_LCONTROL, VK_RCONTROL
                    CtrlDown = down
            End Select
            If Not down Then
                If Swallowed.Remove(vk) Then Return New IntPtr(1)
            ElseIf Hotkey(vk) Then
                Swallowed.Add(vk)
                Return New IntPtr(1)
            End If
        End If
        Return CallNextHookEx(HookHandle, nCode, wParam, lParam)
    End Function

    ''' <summary>
    ''' Ctrl+F1, F2, F5, F6, F7 and F8 check the mode button beside the label that names them.
    ''' </summary>
    Private Function Hotkey(ByVal vk As Integer) As Boolean
        If Not CtrlDown OrElse vk < VK_F1 OrElse vk > VK_F1 + 7 Then Return False
        Dim buttons() As RadioButton = {Form.BtnType1, Form.BtnType2, Nothing, Nothing, Form.BtnBrarevelLt, Form.BtnKA, Form.BtnAnu, Form.btnOff}
        Dim button As RadioButton = buttons(vk - VK_F1)
        If button Is Nothing Then Return False
        Form.Invoke(New MethodInvoker(Sub() button.Checked = True))
        Return True
    End Function

End Module
