''' <summary>
''' The low-level keyboard hook behind the modes of BrarevelTamilFrm. Jam installs it for the
''' form's default instance, UnJam removes it. The hook may be called on a thread other than the
''' form's, so it reaches the form's controls through Invoke.
''' </summary>
Module KeyboardJammer

    Private Const WH_KEYBOARD_LL As Integer = 13
    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_SYSKEYDOWN As Integer = &H104
    Private Const LLKHF_INJECTED As Integer = &H10
    Private Const LLKHF_ALTDOWN As Integer = &H20
    Private Const INPUT_KEYBOARD As Integer = 1
    Private Const KEYEVENTF_KEYUP As Integer = 2
    Private Const KEYEVENTF_UNICODE As Integer = 4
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

    Private Structure KEYBDINPUT
        Public wVk As UShort
        Public wScan As UShort
        Public dwFlags As Integer
        Public time As Integer
        Public dwExtraInfo As IntPtr
    End Structure

    Private Structure INPUT
        Public type As Integer
        Public ki As KEYBDINPUT
        ' MOUSEINPUT, the largest member of the union, is 8 bytes longer than KEYBDINPUT.
        Public padding1 As Integer
        Public padding2 As Integer
    End Structure

    Private Delegate Function LowLevelKeyboardProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByRef lParam As KBDLLHOOKSTRUCT) As IntPtr

    Private Declare Function SetWindowsHookEx Lib "user32" Alias "SetWindowsHookExA" (ByVal idHook As Integer, ByVal lpfn As LowLevelKeyboardProc, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Private Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hhk As IntPtr) As Boolean
    Private Declare Function CallNextHookEx Lib "user32" (ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByRef lParam As KBDLLHOOKSTRUCT) As IntPtr
    Private Declare Function SendInput Lib "user32" (ByVal nInputs As Integer, ByVal pInputs() As INPUT, ByVal cbSize As Integer) As Integer

    ' The typewriter layout's keys, written as the US keyboard's characters for them.
    Private Const TypewriterKeys As String = "q w e r t y u i o p [ ] \ a s d f g h j k l ; ' z x c v b n m , . / - ` " &
        "Q W E R T Y U I O P { } | A S D F G H J K L : "" Z X C V B N M < > ! @ # $ % ^ & _ ~"

    ' The TAM encoding's codes for the typewriter layout's glyphs, in the order of TypewriterKeys.
    Private Const TamCodes As String = "B5 F8 EF EA F5 F4 F3 AC AE A4 A7 E5+F7 FE F2 F7 F9 E8 F0 A3 EE F1 EC A2 E9 ED E5 E0 E2 AA AB DC DE 2C 2E 2F 26 " &
        "B3 C1 B8 B2 C3 BD BC E4 AF A6 A8 A8 21 F8+A3 C0 C2 B0 BF F6 B6 BA B4 -- EB FD E6 E1 E3 E7 C5 DD DF 2D FA 22 25 FC A7 A8 FB FF 3B"

    ' The LT_TM fonts' table, which the KA fonts share.
    Private ReadOnly TamTable As Dictionary(Of String, String) = Table(TypewriterKeys, Codes(TamCodes))

    ''' <summary>
    ''' The text each mode gives a key, the key written as the US keyboard's character for it.
    ''' "1" is the Tamil typewriter layout, "2" the Bamini layout; keys they leave as in English
    ''' are not here. The font modes give the typewriter layout's glyphs as the codes of their
    ''' family (LT_TM fonts the TAM encoding, ANU/RGB/STMZ fonts the STMZH chart); no chart of the
    ''' KA fonts is known here, so they have the TAM codes.
    ''' </summary>
    Private ReadOnly Tables As New Dictionary(Of String, Dictionary(Of String, String)) From {
        {"1", Table(TypewriterKeys,
                    "ணு ற ந ச வ ல ர ை டி ி ு ஔ க்ஷ ய ள ன க ப ா த ம ட ் ங ண ஒ உ எ ெ ே அ இ , . / & " &
                    "ஞு று நு சு கூ லு ரு ஐ டீ ீ ூ ூ ! றா ளு னு கு ழு ழ து மு டு ° ஞ ஹ ஓ ஊ ஏ ஃ சூ ஆ ஈ - ஸ "" % ஜ ு ூ ஷ ஸ்ரீ ;")},
        {"2", Table("a b c d e f g h i j k l m n o p q r s t u v w x y z ` [ ] \ ; , / = < > @ $ # % ^ & * { _ " &
                    "A B C D E F G H I J K L M N O P Q R S T U V W X Y Z",
                    "ய டி உ ன ந க ப ா ை த ம ட அ ெ ழ ி ங ச ள வ ர எ ற ஒ ல ண ஹ ஜ ஸ ஷ ் இ ஃ ஸ்ரீ ஈ , ; கூ சூ மூ டூ ரூ ழூ ு ூ " &
                    "யு டீ ஊ னு நு கு பு ர் ஐ து மு டு ஆ ே ழு ீ ஞ சு ளு வு ரு ஏ று ஓ லு ணு")},
        {"LT", TamTable},
        {"BRAREVEL_KA", TamTable},
        {"BRAREVEL_ANU", Table(TypewriterKeys, Codes(
            "62 C5 E5 C4 6B E9 AB E7 BD -- -- CE+65 B3 42 65 AA EF C3 56 3E 5C A6 -- F4 F0 CE 63 A8 D8 BC B6 D6 2C 2E 2F 26 " &
            "-- AE 4F B7 ED 4B F2 6E CF -- -- -- 21 C5+56 D3 D0 7A BF 77 6D 78 7C -- 51 C7 7B BB B0 E0 F3 67 7E 2D 76 22 25 DB -- -- AD 70 3B"))}}

    ' Signs typed before their consonant but stored after it.
    Private Const PrefixSigns As String = "ெேை"
    Private ReadOnly OemKeys() As Integer = {&HBA, &HBB, &HBC, &HBD, &HBE, &HBF, &HC0, &HDB, &HDC, &HDD, &HDE}

    ' The delegate is kept here so that it lives as long as the hook that calls it.
    Private HookProc As LowLevelKeyboardProc
    Private HookHandle As IntPtr
    Private Form As BrarevelTamilFrm
    Private ShiftDown As Boolean
    Private CtrlDown As Boolean
    ' Keys whose key-down the hook swallowed: their key-up goes no further either.
    Private ReadOnly Swallowed As New HashSet(Of Integer)
    ' A sign from PrefixSigns waiting for the next key.
    Private Held As String = ""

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
            ElseIf Hotkey(vk) OrElse Typed(vk, lParam.flags) Then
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

    ''' <summary>
    ''' Sends the text that the checked mode's table gives the key. A sign from PrefixSigns is held
    ''' and sent after the consonant that the next key begins with, or before that key's text.
    ''' </summary>
    Private Function Typed(ByVal vk As Integer, ByVal flags As Integer) As Boolean
        If CtrlDown OrElse (flags And (LLKHF_INJECTED Or LLKHF_ALTDOWN)) <> 0 Then Return False
        Dim table As Dictionary(Of String, String) = Nothing
        Dim text As String = Nothing
        Dim key As String = UsKey(vk, ShiftDown)
        If key Is Nothing OrElse Not Tables.TryGetValue(CStr(Form.Invoke(New Func(Of String)(Function() Form.KeyType.Text))), table) OrElse
            Not table.TryGetValue(key, text) Then Return False
        If text.Length = 1 AndAlso PrefixSigns.Contains(text) Then
            Send(Held)
            Held = text
        Else
            Send(text.Insert(If(text(0) >= "க"c AndAlso text(0) <= "ஹ"c, 1, 0), Held))
            Held = ""
        End If
        Return True
    End Function

    ''' <summary>The US keyboard's character for a virtual-key code, or Nothing.</summary>
    Private Function UsKey(ByVal vk As Integer, ByVal shift As Boolean) As String
        Select Case vk
            Case &H41 To &H5A
                Return If(shift, ChrW(vk), Char.ToLower(ChrW(vk))).ToString()
            Case &H30 To &H39
                Return If(shift, ")!@#$%^&*("(vk - &H30), ChrW(vk)).ToString()
        End Select
        Dim i As Integer = Array.IndexOf(OemKeys, vk)
        If i < 0 Then Return Nothing
        Return If(shift, ":+<_>?~{|}""", ";=,-./`[\]'")(i).ToString()
    End Function

    ''' <summary>Sends each character as a Unicode key-down and key-up.</summary>
    Private Sub Send(ByVal text As String)
        Dim inputs As New List(Of INPUT)
        For Each c As Char In text
            For Each flags As Integer In {KEYEVENTF_UNICODE, KEYEVENTF_UNICODE Or KEYEVENTF_KEYUP}
                Dim input As New INPUT With {.type = INPUT_KEYBOARD}
                input.ki.wScan = CUShort(AscW(c))
                input.ki.dwFlags = flags
                inputs.Add(input)
            Next
        Next
        If inputs.Count > 0 Then SendInput(inputs.Count, inputs.ToArray(), Runtime.InteropServices.Marshal.SizeOf(GetType(INPUT)))
    End Sub

    Private Function Table(ByVal keys As String, ByVal texts As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        Dim text() As String = texts.Split(" "c)
        Dim key() As String = keys.Split(" "c)
        For i As Integer = 0 To key.Length - 1
            If text(i) <> "" Then result.Add(key(i), text(i))
        Next
        Return result
    End Function

    ''' <summary>The characters with the given hex codes: "E5+F7" is two, "--" none.</summary>
    Private Function Codes(ByVal hex As String) As String
        Return String.Join(" ", hex.Split(" "c).Select(Function(glyph) String.Concat(
            glyph.Split("+"c).Where(Function(code) code <> "--").Select(Function(code) ChrW(Convert.ToInt32(code, 16))))))
    End Function

End Module
