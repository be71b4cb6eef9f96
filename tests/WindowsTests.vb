Imports zenbevex.My.MyProject
<Collection("forms")>
Public Class WindowsTests
    <Fact>
    Public Sub SetsSavesTheFolderAndTheLotteryTheMainWindowStartsOn()
        Dim sets As New zenbevex.Fm_sets
        sets.Show()
        sets.Tbx_rset.Text = "/tmp"
        sets.Cmb_DefaultLot.Text = "江苏快3"
        sets.Button1.PerformClick()
        ' Reload rereads the stored settings, so the assert checks what Button1 saved rather than
        ' the value held in memory.
        zenbevex.My.MySettings.Default.Reload()
        Assert.Equal("/tmp", zenbevex.My.MySettings.Default.FilePath)
        ' A new main window must open on the saved default lottery.
        Dim main As New zenbevex.Fm_main
        main.Show()
        Assert.Equal("江苏快3", main.Cmb_lot.Text)
        main.Hide()
        ' Clearing and saving both settings lets later tests and runs start from empty values.
        zenbevex.My.MySettings.Default.FilePath = ""
        zenbevex.My.MySettings.Default.DefaultLot = ""
        zenbevex.My.MySettings.Default.Save()
    End Sub

    <Fact>
    Public Sub RegsEnablesRegisteringOnlyWithFourFullFieldsAndAlwaysRefuses()
        Dim regs As New zenbevex.Fm_regs
        regs.Show()
        regs.T_rg2.Text = "ABCD"
        regs.T_rg3.Text = "EFGH"
        regs.T_rg4.Text = "IJKL"
        ' Three characters in the last field keep the button disabled; four enable it.
        regs.T_rg5.Text = "MNO"
        Assert.False(regs.Btn_rg1.Enabled)
        regs.T_rg5.Text = "MNOP"
        Assert.True(regs.Btn_rg1.Enabled)
        ' Even with four full fields, registering ends in one 抱歉... box.
        Assert.Equal({"抱歉..."}, F_boxes(Sub() regs.Btn_rg1.PerformClick()))
        regs.Btn_rg2.PerformClick()
        Assert.False(regs.Visible)
    End Sub

    <Fact>
    Public Sub AboutReadsNameVersionAndStateFromTheMainWindow()
        Forms.Fm_main.Text = "大亨快三高级算号器 v8.41"
        Dim about As New zenbevex.Fm_about
        about.Show()
        ' The title is split just before "v", so the name keeps its trailing space.
        Assert.Equal("大亨快三高级算号器 ", about.Lb_softname.Text)
        Assert.Equal("v8.41", about.lb_vesion.Text)
        Assert.Equal("授权状态:未注册.", about.L_reg.Text)
        about.Close()
    End Sub

    <Fact>
    Public Sub RegSoftLocksTheMainWindowOnlyForAStoredCode()
        Dim main As zenbevex.Fm_main = Forms.Fm_main
        Dim key As String = "software\microsoft\windows\CurrentVersion\kft\version"
        S_serve("softupdate/regblack.htm", "123456789012345678l12</br>")
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(key).SetValue("novison", "D-OTHER")
        ' A stored code other than T_rg1's shows no box and leaves the main window enabled.
        Assert.Empty(F_boxes(Sub() Forms.Fm_start.S_regSoft()))
        Assert.True(main.Panel1.Enabled)
        ' Storing the code from T_rg1 must bring up 谨慎操作... and disable the panel, filter button,
        ' tab control and toolbar.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(key).SetValue("novison", Forms.Fm_regs.T_rg1.Text)
        Assert.Equal({"谨慎操作..."}, F_boxes(Sub() Forms.Fm_start.S_regSoft()))
        Assert.False(main.Panel1.Enabled Or main.Btn_filter.Enabled Or main.Tabfit.Enabled Or main.ToolStrip1.Enabled)
        ' Fm_main is the shared default instance, so the key is removed and its controls are
        ' re-enabled for later tests.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKey(key)
        main.Panel1.Enabled = True
        main.Btn_filter.Enabled = True
        main.Tabfit.Enabled = True
        main.ToolStrip1.Enabled = True
    End Sub
End Class
