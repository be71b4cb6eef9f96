Imports zenbevex.My.MyProject
<Collection("forms")>
Public Class MainTests
    ''' <summary>
    ''' This is the default instance, shared with the other test classes, so each test sees whatever
    ''' earlier tests left on it.
    ''' </summary>
    Private ReadOnly main As zenbevex.Fm_main = Forms.Fm_main

    Public Sub New()
        main.Show()
        main.Cmb_lot.Text = "安徽快3"
    End Sub

    Private Sub S_bets(ByVal ParamArray bets() As String)
        ' DZU holds the bets behind the grid. Calling this with no bets leaves the table empty.
        main.DZU.Rows.Clear()
        For Each b As String In bets
            main.DZU.Rows.Add(b)
        Next
    End Sub

    <Fact>
    Public Sub UpdateAddsOnlyNewDrawsThatSurviveAReload()
        S_freshDb()
        Dim st As zenbevex.Fm_start = Forms.Fm_start
        st.KahTableAdapter.Fill(st.KftDataSet.kah)
        S_serve("draws/ahk3.txt", "20261201001 135" & vbLf & "20261201002 222")
        main.Tsb_update.PerformClick()
        S_serve("draws/ahk3.txt", "20261201001 135" & vbLf & "20261201002 222" & vbLf & "20261201003 456")
        main.Tsb_update.PerformClick()
        st.KahTableAdapter.Fill(st.KftDataSet.kah)
        Assert.Equal(3, st.KftDataSet.kah.Rows.Count)
        Assert.Equal("456", st.KftDataSet.kah.Rows.Find("20261201003")("开奖号"))
        Assert.Equal("20261201003", main.Cmb_q.Text)
        ' A lottery the server has no draws of: the stored draws stay and a message says so.
        main.Cmb_lot.Text = "福建快3"
        Assert.Equal({"谨慎操作..."}, F_boxes(Sub() main.Tsb_update.PerformClick()))
        Assert.Equal(3, st.KftDataSet.kah.Rows.Count)
    End Sub

    <Fact>
    Public Sub ShapesOfTheDraws()
        ' 555 has all three the same (1); 136 is all different and not a run (2); 423 is a run in
        ' any order (3); 616 has a pair (4).
        Assert.Equal(1, zenbevex.Fm_main.F_cal_shape("555"))
        Assert.Equal(2, zenbevex.Fm_main.F_cal_shape("136"))
        Assert.Equal(3, zenbevex.Fm_main.F_cal_shape("423"))
        Assert.Equal(4, zenbevex.Fm_main.F_cal_shape("616"))
    End Sub

    <Fact>
    Public Sub FilterGivesTheBetsOfTheCheckedShape()
        main.Chk_s1.Checked = False
        main.Chk_s2.Checked = False
        main.Chk_s3.Checked = True
        main.Chk_s4.Checked = False
        main.Btn_filter.PerformClick()
        ' Among the dice draws, only 123, 234, 345 and 456 are runs of three, and the grid must
        ' show those same four.
        Assert.Equal({"123", "234", "345", "456"}, main.DZU.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        Assert.Equal(4, main.Dgw_zu.RowCount)
    End Sub

    ''' <summary>
    ''' Each call opens a new award window for one issue and bet kind, and runs the calculation
    ''' under F_boxes. It returns six labels, then the box captions joined by commas.
    ''' </summary>
    Private Function F_award(ByVal kind As String, Optional ByVal qnum As String = "20261201001") As String()
        Dim aw As New zenbevex.Fm_award
        aw.Show()
        aw.Cmb_award_qnum.Text = qnum
        aw.Cmb_k.Text = kind
        Dim boxes As List(Of String) = F_boxes(Sub() aw.s_sql_award())
        Dim r() As String = {aw.Label10.Text, aw.Label11.Text, aw.Label12.Text, aw.Label13.Text, aw.Label14.Text, aw.Label15.Text, String.Join(",", boxes)}
        aw.Close()
        Return r
    End Function

    <Fact>
    Public Sub AwardCountsWinnersPrizeCostAndProfit()
        S_freshDb()
        Forms.Fm_start.KftDataSet.kah.Clear()
        Forms.Fm_start.KftDataSet.kah.Rows.Add("20261201001", "356")
        Forms.Fm_start.KftDataSet.kah.Rows.Add("20261201002", "225")
        main.Cmb_lot.Text = "内蒙快3"
        main.Cmb_lot.Text = "安徽快3"
        ' 和值 14 pays 16: 356 and 266 win.
        S_bets("356", "266", "111")
        ' Prize is 2 × 16 = 32, cost is 3 bets × 2 = 6, and profit is 32 − 6 = 26.
        Assert.Equal({"和: 14", "2", "16", "32", "6", "26", ""}, F_award("A.和值"))
        ' 二不同号: only 135 shares exactly two numbers (3, 5) with 356.
        S_bets("135", "356", "112")
        ' Prize is 1 × 8, cost is 3 × 2 = 6, and profit is 8 − 6 = 2.
        Assert.Equal({"35 56 36", "1", "8", "8", "6", "2", ""}, F_award("G.二不同号投注二不同号"))
        ' 二同号单选 pays only the bet equal to the draw, not 223 with the same pair.
        S_bets("225", "223")
        ' Cost is 2 × 2 = 4, so profit is 80 − 4 = 76.
        Assert.Equal({"22", "1", "80", "80", "4", "76", ""}, F_award("E.二同号单选", "20261201002"))
        S_bets()
        ' With no bets, every label stays empty and one 谨慎操作... box appears.
        Assert.Equal({"", "", "", "", "", "", "谨慎操作..."}, F_award("A.和值"))
    End Sub
End Class
