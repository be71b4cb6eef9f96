''' <summary>
''' Runs a registration dialog with four code boxes, T_rg2 to T_rg5. Each edit passes its box to
''' Fm_main.S_Ime, re-checks whether Btn_rg1 may be enabled, and moves focus on to the next box once
''' the current one reaches its MaxLength. The boxes are cleared on load, Btn_rg2 only hides the
''' form, and btn_help2 shows a popup listing ways to register. Btn_rg1 shows an error message box
''' without reading the boxes.
''' </summary>
Public Class Fm_regs
    Private Sub R_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These three styles together make the form paint through a back buffer, which reduces
        ' flicker on repaint.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Passing 1 clears the four boxes but leaves the form visible, because only 0 hides it.
        S_Rfails(1)
        Btn_rg2.Select()

    End Sub

    Private Sub help2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_help2.Click
        Dim st_temp As String
        st_temp = "以下途径均可完成注册:" + vbCrLf + "   1.工、农行(含网银)" + vbCrLf + "   2.官方淘宝店、支付宝" + vbCrLf + "   3.QQ、微信红包、财富通" + vbCrLf + vbCrLf + "账号及注册流程可查阅:" + vbCrLf + "   a.官网 www.lotterytools.example" + vbCrLf + "   b.程序帮助文档" + vbCrLf
        ' The popup is placed in screen coordinates, 330 pixels left of the form's right edge and
        ' 30 pixels below its top.
        Help.ShowPopup(Me, st_temp, New Point(Me.Right - 330, Me.Top + 30))
    End Sub


    Private Sub Btn_rg2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_rg2.Click
        Me.Hide()
    End Sub

    Private Sub S_Tcheck(ByVal s As Integer) '文本框检测
        ' Slot 0 is left empty so that indexes 1 to 4 match the box number passed in s.
        Dim t(4) As TextBox

        t(1) = T_rg2
        t(2) = T_rg3
        t(3) = T_rg4
        t(4) = T_rg5
        ' The last box has no next box, so s = 4 never advances focus and t(s + 1) is never read
        ' out of range.
        If s <> 4 Then
            If t(s).TextLength = t(s).MaxLength Then
                If t(s + 1).Text = "" Then
                Else
                    ' If the next box already holds text, it is selected so that new typing
                    ' replaces it.
                    t(s + 1).SelectAll()
                End If
                t(s + 1).Focus()
            End If
        End If
    End Sub
    Private Sub S_BtnEnb()
        ' The button is enabled only when every box holds exactly 4 characters. For example,
        ' lengths 4, 4, 4, 3 disable it.
        If T_rg2.TextLength = 4 And T_rg3.TextLength = 4 And T_rg4.TextLength = 4 And T_rg5.TextLength = 4 Then
            Btn_rg1.Enabled = True
            ' The handlers call this before S_Tcheck, so when a box other than the last is full,
            ' S_Tcheck can then move focus on from the button.
            Btn_rg1.Focus()
        Else
            Btn_rg1.Enabled = False
        End If
    End Sub
    Private Sub S_Rfails(ByVal s As Integer)
        T_rg2.Text = ""
        T_rg3.Text = ""
        T_rg4.Text = ""
        T_rg5.Text = ""
        If s = 0 Then
            Me.Visible = False
        End If
    End Sub
    Private Sub T_rg2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_rg2.TextChanged
        Fm_main.S_Ime(T_rg2)
        S_BtnEnb()
        S_Tcheck(1)
    End Sub

    Private Sub T_rg3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_rg3.TextChanged
        Fm_main.S_Ime(T_rg3)
        S_BtnEnb()
        S_Tcheck(2)
    End Sub

    Private Sub T_rg4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_rg4.TextChanged
        Fm_main.S_Ime(T_rg4)
        S_BtnEnb()
        S_Tcheck(3)
    End Sub

    Private Sub T_rg5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_rg5.TextChanged
        Fm_main.S_Ime(T_rg5)
        S_BtnEnb()
        S_Tcheck(4)
    End Sub

    Private Sub Btn_rg1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_rg1.Click
        ' The message appears whatever the boxes contain.
        MsgBox("操作有误:" + vbCrLf + vbCrLf + "● 可能没有注意区分大小写;" + vbCrLf + "● 也可能录入了错误的注册序列号!" + vbCrLf + "● 如有必要,请与作者联系获得技术支持!" + vbCrLf + "   欢迎您继续试用本程序!" + vbCrLf + vbCrLf + "★ 特别提醒:" + vbCrLf + "   如果您是注册用户," + vbCrLf + "   请从您注册时登记的邮箱(一般是QQ邮箱)中收取正式版! ", MsgBoxStyle.Critical, "抱歉...")
    End Sub

End Class
