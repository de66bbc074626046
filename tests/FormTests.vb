''' <summary>
''' Each test works on the program's own default instance of the form, shown as the program
''' shows it, with the keyboard hook installed through the stand-in for user32.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' The buffer goes in as a wide string along with its own capacity, so the call can fill at
    ''' most 256 characters. Key strings write Ctrl as "^", as in "^F1" or "^a".
    ''' </summary>
    Private Declare Function TypeKeys Lib "user32" (ByVal keys As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPWStr)> ByVal received As Text.StringBuilder, ByVal size As Integer) As Integer

    Private Form As BrarevelTamilFrm

    Public Sub New()
        ' This is the same default instance that Jam takes from My.Forms, so the hook's Invoke
        ' calls and mode lookups reach this window.
        Form = SelmeVan.My.MyProject.Forms.BrarevelTamilFrm
        Form.Show()
    End Sub

    ''' <summary>
    ''' Each test gets a clean start: open Registration windows are closed, the default instance is
    ''' dropped so the next access builds a new form, and the registration setting is cleared.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.OfType(Of Registration).ToList()
            open.Close()
        Next
        SelmeVan.My.MyProject.Forms.BrarevelTamilFrm = Nothing
        SelmeVan.My.MySettings.Default.BrarevelRegType = ""
    End Sub

    ''' <summary>Types keys into the stand-in keyboard and returns what the focused window got.</summary>
    Friend Shared Function Typed(ByVal keys As String) As String
        Dim received As New Text.StringBuilder(256)
        TypeKeys(keys, received, received.Capacity)
        Return received.ToString()
    End Function

    <Fact>
    Public Sub StartsOffInTheCornerAndAsksForRegistrationUntilActivated()
        Dim area As Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea
        Assert.Equal("0", Form.KeyType.Text)
        Assert.True(Form.btnOff.Checked)
        ' The form should sit 2 pixels in from the bottom-right corner of the primary screen's
        ' working area.
        Assert.Equal(New Drawing.Point(area.Right - 2 - Form.Width, area.Bottom - 2 - Form.Height), Form.Location)
        Assert.Single(Application.OpenForms.OfType(Of Registration))

        ' The setting is changed after the reset and before the new default instance is taken and
        ' shown, so the new form reads "Activated".
        Dispose()
        SelmeVan.My.MySettings.Default.BrarevelRegType = "Activated"
        Form = SelmeVan.My.MyProject.Forms.BrarevelTamilFrm
        Form.Show()
        Assert.Empty(Application.OpenForms.OfType(Of Registration))
    End Sub

    <Fact>
    Public Sub ModeButtonsSetKeyType()
        Dim modes As New Dictionary(Of RadioButton, String) From {
            {Form.BtnType1, "1"}, {Form.BtnType2, "2"}, {Form.BtnBrarevelLt, "LT"},
            {Form.BtnKA, "BRAREVEL_KA"}, {Form.BtnAnu, "BRAREVEL_ANU"}, {Form.btnOff, "0"}}
        For Each mode In modes
            mode.Key.PerformClick()
            Assert.Equal(mode.Value, Form.KeyType.Text)
        Next
    End Sub

    <Fact>
    Public Sub LayoutsShowsThePictureAndAClickOnItBringsBackTheWindow()
        Form.Button1.PerformClick()
        Assert.True(Form.Panel2.Visible)
        Assert.Equal(New Drawing.Size(1159, 438), Form.Panel2.BackgroundImage.Size)
        Assert.Equal(New Drawing.Size(1159, 438), Form.Size)

        ' Panel has no PerformClick, and OnClick is protected, so it is raised through reflection.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.Panel2, {EventArgs.Empty})
        Assert.False(Form.Panel2.Visible)
        Assert.Equal(New Drawing.Size(384, 175), Form.Size)
    End Sub

    <Fact>
    Public Sub AboutShowsRegistration()
        Form.Button2.PerformClick()
        Assert.True(SelmeVan.My.MyProject.Forms.Registration.Visible)
    End Sub

    <Fact>
    Public Sub HotkeysCheckTheirButtonsAndGoNoFurther()
        Dim hotkeys As New Dictionary(Of String, RadioButton) From {
            {"^F1", Form.BtnType1}, {"^F2", Form.BtnType2}, {"^F5", Form.BtnBrarevelLt},
            {"^F6", Form.BtnKA}, {"^F7", Form.BtnAnu}, {"^F8", Form.btnOff}}
        For Each hotkey In hotkeys
            ' Nothing arrives because the hook swallows the F-key's key-down and also its key-up,
            ' which it tracks in Swallowed.
            Assert.Equal("", Typed(hotkey.Key))
            Assert.True(hotkey.Value.Checked, hotkey.Key)
        Next
    End Sub

    <Fact>
    Public Sub KeysPassUnchangedWhileOff()
        Assert.Equal("abc", Typed("abc"))
    End Sub

    <Fact>
    Public Sub UnicodeModesTypeTamil()
        ' In Bamini, j, k, p, o and ; give த, ம, ி, ழ and ்.
        Assert.Equal("தமிழ்", Typed("^F2jkpo;"))
        Assert.Equal("அம்மா தமிழ்", Typed("^F1mk;kh jkpH;"))
    End Sub

    <Fact>
    Public Sub PrefixSignsComeAfterTheirConsonant()
        ' The b gives ெ, which is held; f gives க, so ெ is inserted after it; h then adds ா,
        ' giving the decomposed form of கொ.
        Assert.Equal("கொ".Normalize(Text.NormalizationForm.FormD), Typed("^F1bfh"))
        ' The mode is still "1", and அ is outside க to ஹ, so the held ெ goes in front of it.
        Assert.Equal("ெஅ", Typed("bm"))
    End Sub

    <Fact>
    Public Sub KeysOutsideTheTableAndCtrlCombinationsPassThrough()
        ' The 1 key is not in the Bamini table, and Ctrl+a skips Typed, so it arrives as character
        ' 1.
        Assert.Equal("1" & ChrW(1), Typed("^F21^a"))
    End Sub

    <Fact>
    Public Sub FontModesSendTheirFamilysCodes()
        Dim codes As Func(Of Integer(), String) = Function(c) String.Concat(c.Select(Function(code) ChrW(code)))
        ' In TamTable, k, h and L map to F1, A3 and B4; KA shares that table.
        Assert.Equal(codes({&HF1, &HA3, &HB4}), Typed("^F5khL"))
        Assert.Equal(codes({&HF1, &HA3, &HB4}), Typed("^F6khL"))
        Assert.Equal(codes({&H5C, &H56, &H7C}), Typed("^F7khL"))
        Assert.Equal("khL", Typed("^F8khL"))
    End Sub

End Class
