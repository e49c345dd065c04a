''' <summary>
''' Shows the program name and version from Fm_start and a registration line chosen from
''' Fm_main.DKRS, then opens link targets through S_openUrl, which picks a launch method by runtime.
''' </summary>
Public Class Fm_about
    Private Sub about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Together these styles make the form paint into an off-screen buffer only during
        ' WM_PAINT, reducing flicker.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Lb_softname.Text = My.Forms.Fm_start.SoftName
        ' A SoftVersion of 1.2 shows as v1.2.
        lb_vesion.Text = "v" & My.Forms.Fm_start.SoftVersion
        ' Only a DKRS of exactly 1 shows the registered text; 0 or any other value shows
        ' unregistered.
        If My.Forms.Fm_main.DKRS = 1 Then
            L_reg.Text = "授权:已注册"
        Else
            L_reg.Text = "授权:未注册"
        End If
        L_reg.Select()
    End Sub

    Private Sub Link_email_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_email.LinkClicked
        S_openUrl("mailto:contact@lotterytools.example")
    End Sub

    Private Sub Link_web_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_web.LinkClicked
        S_openUrl("http://www.lotterytools.example")
    End Sub

    Private Sub Link_taobao_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_taobao.LinkClicked
        S_openUrl("http://taobao.lotterytools.example")
    End Sub

    Private Sub Link_paipai_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        S_openUrl("http://paipai.lotterytools.example/12345678")
    End Sub

    Private Sub S_openUrl(ByVal url As String)
        ' Mono 6 on Linux no longer hands a URL given to Process.Start to the desktop's opener.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            System.Diagnostics.Process.Start("xdg-open", url)
        Else
            ' Here Process.Start gets the target itself and leaves the shell to open it.
            System.Diagnostics.Process.Start(url)
        End If
    End Sub
End Class
