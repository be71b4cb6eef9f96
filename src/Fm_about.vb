''' <summary>
''' Fills the about box when it loads by splitting the main form's title at its first lowercase "v"
''' into product name and version, and by picking a registration line from a label's text on the
''' main form. The link handlers pass mailto or web addresses to the shell.
''' </summary>
Public Class Fm_about
    '资料显示
    Private Sub about_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These three styles together make the form paint double-buffered in WM_PAINT only,
        ' reducing flicker.
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Dim ls As String = Fm_main.Text
        Dim j, i As Integer
        For i = 1 To ls.Length
            j = InStr(ls, "v")
        Next
        ' For a title "Lotto v2.1", j is 7, giving name "Lotto " and version "v2.1". Without any
        ' "v", j is 0 and Mid gets length -1, which throws.
        Lb_softname.Text = Mid(ls, 1, j - 1)
        lb_vesion.Text = Mid(ls, j, ls.Length)
        ' Registration is inferred only from whether this main-form label currently reads exactly
        ' "近期开奖".
        If Fm_main.Lb_r.Text = "近期开奖" Then
            L_reg.Text = "授权状态:已注册."
        Else
            L_reg.Text = "授权状态:未注册."
        End If

        Pbox_about.Select()
    End Sub

    Private Sub Link_email_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_email.LinkClicked
        System.Diagnostics.Process.Start("mailto:contact@vendor.example")
    End Sub

    Private Sub Link_web_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_web.LinkClicked
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub Link_taobao_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_taobao.LinkClicked
        System.Diagnostics.Process.Start("http://shop.vendor.example/")
    End Sub

    Private Sub Link_paipai_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("http://paipai.vendor.example/10000000")
    End Sub
End Class
