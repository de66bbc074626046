Public Class BrarevelTamilFrm



    Private toolTT As ToolTip
    Private Function CpuId() As String
        Dim computer As String = "."
        Dim wmi As Object = GetObject("winmgmts:" _
        & "{impersonationLevel=impersonate}!\\" _
        & computer & "\root\cimv2")
        Dim processors As Object = wmi.ExecQuery( _
        "Select * from Win32_Processor")

        Dim cpuInfo As String = ""

        For Each cpu As Object In processors
            cpuInfo = cpuInfo & ", " & cpu.ProcessorId
        Next

        If cpuInfo.Length > 0 Then
            cpuInfo = cpuInfo.Substring(2)
        End If

        Return cpuInfo
    End Function
    ''' <summary>
    ''' Jam is paired with the window handle's lifetime, so UnJam runs when the handle is destroyed.
    ''' A recreated handle triggers Jam again.
    ''' </summary>
    Private Sub BrarevelTamilFrm_HandleCreated(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) _
                                             Handles Me.HandleCreated
        KeyboardJammer.Jam()
    End Sub

    Private Sub BrarevelTamilFrm_HandleDestroyed(ByVal sender As Object, _
                                               ByVal e As System.EventArgs) _
                                               Handles Me.HandleDestroyed
        KeyboardJammer.UnJam()
    End Sub
    Private Sub BrarevelTamilFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' IsInRole(Administrator) is true only for an elevated token. Without it, End stops the
        ' process at once, so nothing below runs.
        Dim identity As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
        Dim principal As New System.Security.Principal.WindowsPrincipal(identity)
        Dim isElevated As Boolean = principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)

        If isElevated Then

        Else

            MessageBox.Show("Is Not Admin" & vbNewLine & "Run this program as Administrator ")
            End
        End If

        ' The designer leaves BtnType1 checked. Checking btnOff here unchecks it, so every start
        ' begins with Tamil input off and KeyType at "0".
        Me.KeyType.Text = "0"
        SetFormPosition()
        Me.btnOff.Checked = True

        ' Any setting value other than "Activated", including empty, opens a new Registration
        ' window on every start.
        If My.Settings.BrarevelRegType = "Activated" Then
        Else
            Dim Reg As New Registration
            Reg.Show()
            Reg.Activate()
            Reg.tbInput.Select()
        End If
    End Sub

    ''' <summary>
    ''' Each mode handler writes KeyType only when its own button becomes checked. The
    ''' CheckedChanged raised by the button being unchecked is ignored, so KeyType always holds the
    ''' last checked mode.
    ''' </summary>
    Private Sub BtnOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOff.CheckedChanged
        If btnOff.Checked = True Then
            Me.KeyType.Text = "0"
        End If
    End Sub

    Private Sub BtnType2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnType2.CheckedChanged

        If BtnType2.Checked = True Then
            Me.KeyType.Text = "2"
        End If
    End Sub
    Private Sub BtnType1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnType1.CheckedChanged

        If BtnType1.Checked = True Then
            Me.KeyType.Text = "1"
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        End
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Image.FromFile throws if the picture is missing and keeps the file locked while the
        ' image is alive.
        Dim img As Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Pics", "Final__Keyboard.jpg"))
        If Me.Panel2.BackgroundImage IsNot Nothing Then Me.Panel2.BackgroundImage.Dispose()
        Me.Panel2.BackgroundImage = img

        ' Resize before SetFormPosition, because the position is computed from the current Width
        ' and Height.
        Me.Width = 1159
        Me.Height = 438
        Me.Panel1.Visible = False
        Me.Panel2.Visible = True
        SetFormPosition()

    End Sub
    Public Sub New()
        MyBase.New()

        toolTT = New ToolTip
        Me.InitializeComponent()
        Me.Panel2.Visible = False
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This uses the default Registration instance, so repeated clicks reuse one form while it
        ' stays open. The form opened at load is a separate instance.
        Registration.Show()
    End Sub

    Private Sub Panel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel2.Click
        Me.Panel2.Visible = False
        Me.Panel1.Visible = True
        ' Restores the compact size, then re-anchors it to the corner.
        Me.Width = 384
        Me.Height = 175
        SetFormPosition()
    End Sub

    ''' <summary>
    ''' Pins the form to the bottom-right of the primary screen's working area with a 2 pixel
    ''' margin. For example, with a working area ending at 1920 by 1040 and a 384 by 175 form, the
    ''' location is (1534, 863).
    ''' </summary>
    Private Sub SetFormPosition()


        ' Set form position
        Dim left As Integer = My.Computer.Screen.WorkingArea.Right - 2 - Me.Width
        Dim top As Integer = My.Computer.Screen.WorkingArea.Bottom - 2 - Me.Height
        Me.Location = New Point(left, top)
    End Sub

    Private Sub Panel2_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub


    Private Sub NotifyIcon1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        ' The form has no control box, so these tray and panel clicks are how it is hidden and
        ' shown again.
        Me.Visible = Not Me.Visible
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Visible = Not Me.Visible
    End Sub

    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Me.Visible = Not Me.Visible
    End Sub

    Private Sub Panel1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.DoubleClick
        Me.Visible = Not Me.Visible

    End Sub

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub BtnBrarevelLt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles BtnBrarevelLt.CheckedChanged
        If BtnBrarevelLt.Checked = True Then
            Me.KeyType.Text = "LT"
        End If
    End Sub

    Private Sub TextBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles TextBox1.DoubleClick
        TextBox1.Text = CpuId()
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub KeyType_TextChanged(sender As System.Object, e As System.EventArgs) Handles KeyType.TextChanged


    End Sub

    Private Sub BtnAnu_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles BtnAnu.CheckedChanged
        If BtnAnu.Checked = True Then
            Me.KeyType.Text = "BRAREVEL_ANU"
        End If
    End Sub

    Private Sub BtnKA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles BtnKA.CheckedChanged
        If BtnKA.Checked = True Then
            Me.KeyType.Text = "BRAREVEL_KA"
        End If
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The Region clips both painting and mouse hits to the path, so clicks outside the rounded
    ''' outline miss the button.
    ''' </summary>
    Private Sub RoundButton(ByVal btn As Button)
        btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btn.FlatAppearance.BorderSize = 0
        btn.BackColor = System.Drawing.Color.Red
        btn.ForeColor = System.Drawing.Color.White
        btn.Cursor = System.Windows.Forms.Cursors.Hand
        btn.Font = New System.Drawing.Font("Century Gothic", 14.0!)

        Dim GP As New System.Drawing.Drawing2D.GraphicsPath
        GP.StartFigure()
        GP.AddArc(New Rectangle(0, 0, 20, 20), 180, 90)
        GP.AddLine(10, 0, btn.Width - 20, 0)
        GP.AddArc(New Rectangle(btn.Width - 20, 0, 20, 20), -90, 90)
        GP.AddLine(btn.Width, 20, btn.Width, btn.Height - 10)
        GP.AddArc(New Rectangle(btn.Width - 25, btn.Height - 25, 25, 25), 0, 90)
        GP.AddLine(btn.Width - 10, btn.Height, 20, btn.Height)
        GP.AddArc(New Rectangle(0, btn.Height - 20, 20, 20), 90, 90)
        GP.CloseFigure()

        ' The round button 
        btn.Region = New Region(GP)

    End Sub

    Private Sub Button5_MouseHover(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs)
        ' Clearing this setting makes the next start show Registration again.
        My.Settings.BrarevelRegType = ""
        My.Settings.Save()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Me.LinkLabel1.LinkVisited = True

        ' The PDF opens with the shell's default handler, and this throws if the file or a handler
        ' is missing.
        System.Diagnostics.Process.Start(Application.StartupPath & "\Pics\Help.pdf")


    End Sub


End Class
