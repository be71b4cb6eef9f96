Imports zenbevex.My.MyProject
''' <summary>
''' Every test class here is in the "forms" collection, so xUnit runs none of them in parallel. The
''' FormsCleanup fixture disposes the open forms once, after the last test.
''' </summary>
<Collection("forms")>
Public Class AnalysisTests
    Private ReadOnly fd As zenbevex.Fm_data

    ' Opens the analysis window from the main toolbar on 安徽快3 holding the given draws.
    Public Sub New()
        ' xUnit builds a new instance for each test, so each test starts on these twelve draws.
        ' They get 期号 20261201010 to 20261201021: the 6th draw, 123, gets 20261201015, and the
        ' last, 145, gets 20261201021.
        Me.New("123", "456", "111", "135", "246", "123", "225", "346", "566", "124", "333", "145")
    End Sub

    Private Sub New(ByVal ParamArray draws() As String)
        Dim tb As DataTable = Forms.Fm_start.KftDataSet.kah
        tb.Clear()
        For i = 0 To draws.Length - 1
            ' The Long literal is needed because 20261201010 is larger than Integer's maximum,
            ' 2147483647.
            tb.Rows.Add((20261201010L + i).ToString, draws(i))
        Next
        ' Closing the default data window means the Forms.Fm_data read after the toolbar click is
        ' the window that click opened, not one left by an earlier test.
        Forms.Fm_data.Close()
        Forms.Fm_main.Show()
        ' Picking another lottery first makes the box's text really change to 安徽快3, even when it
        ' already shows it.
        Forms.Fm_main.Cmb_lot.Text = "内蒙快3"
        Forms.Fm_main.Cmb_lot.Text = "安徽快3"
        Forms.Fm_main.Tsb_data.PerformClick()
        fd = Forms.Fm_data
        fd.Cmb_d_q.Text = "全部"
    End Sub

    ' Runs the view of the named menu entry and returns Dgw_v's rows as text.
    Private Function F_view(ByVal name As String) As List(Of String())
        For Each top As ToolStripMenuItem In fd.Ms_data.Items
            If top.DropDownItems.ContainsKey(name) Then top.DropDownItems(name).PerformClick()
        Next
        ' Empty cells become "", so rows can be compared as plain string arrays. Rows 0 to 11 are
        ' the draws, oldest first, and the view's own rows follow them.
        Return fd.Dgw_v.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) If(c.Value Is Nothing, "", c.Value.ToString)).ToArray()).ToList()
    End Function

    <Fact>
    Public Sub TrendMarksBigAndSmallAndCountsThePatterns()
        Dim v As List(Of String()) = F_view("S_zshi_dx")
        Assert.Equal({"20261201021", "145", "", "●", "●", "", "●", "", "", "", "●", ""}, v(11))
        Assert.Equal("小小小" & vbCrLf & vbCrLf & "...." & vbCrLf & "4", v(13)(8))
        Assert.Equal("大大大" & vbCrLf & vbCrLf & "...." & vbCrLf & "2", v(13)(11))
    End Sub

    <Fact>
    Public Sub SumTailTrendHeadsEachColumnWithItsTail()
        Dim v As List(Of String()) = F_view("S_zshi_hew")
        ' 145 sums to 10, tail 0, the first tail column.
        Assert.Equal("0", fd.Dgw_v.Columns(3).HeaderText)
        Assert.Equal("●", v(11)(3))
    End Sub

    <Fact>
    Public Sub ShapeStatisticCountsGapsAndStreaks()
        Dim v As List(Of String()) = F_view("S_TJ_makind")
        ' 三同 came at the 3rd and 11th draws: 2 times, longest gap 7, current gap 1.
        Assert.Equal({"三同", "2", "7", "1"}, {v(0)(0), v(0)(1), v(0)(5), v(0)(6)})
        ' 123, 456 and the second 123 are runs of three, which makes 3 of the 12 draws.
        Assert.Equal({"三连", "3"}, {v(2)(0), v(2)(1)})
        Assert.Equal("最近:12期", v(5)(1))
    End Sub

    <Fact>
    Public Sub HistoryFindsTheRepeatedDraw()
        Dim v As List(Of String()) = F_view("S_TJ_hiscwei")
        ' The 6th draw, 20261201015, repeats 123, so its count is 1 and its history names the
        ' earlier 123, 20261201010.
        Assert.Equal({"20261201015", "123", "1"}, v(5).Take(3))
        Assert.Contains("20261201010", v(5)(3))
        Assert.Equal("0", v(0)(2))
    End Sub

    <Fact>
    Public Sub OneKeyCheckCountsItsBetsAndJudgesEachDraw()
        Dim v As List(Of String()) = F_view("S_JH_Onekey")
        ' A draw among the five before it is never kept: the second 123 misses.
        Assert.Equal("×", v(5)(3))
        Dim hits As Integer = v.Take(12).Count(Function(r) r(3) = "√")
        Assert.Equal("12", v(13)(2))
        ' The expected value is the bet counts of the 12 draw rows summed, divided by 12 and
        ' truncated; a sum of 150 gives 12.
        Assert.Equal(CInt(Int(v.Take(12).Sum(Function(r) CInt(r(2))) / 12)).ToString, v(14)(2))
        ' The hit count is right-aligned in three places, so 5 gives "正确期数:  5".
        Assert.Equal("正确期数:" & hits.ToString.PadLeft(3), v(15)(3))
    End Sub

    <Fact>
    Public Sub ForecastStaysTrialLimited()
        Dim v As List(Of String()) = F_view("S_YC_RC")
        Assert.NotEqual("", v(0)(2))
        Assert.All(v.Skip(1).Take(11), Sub(r) Assert.Equal("", r(2)))
        ' Row 12 is the next issue, 20261201021 + 1, and its draw is still unknown.
        Assert.Equal({"20261201022", "?"}, v(12).Take(2))
        Assert.Equal("[未注册]", v(13)(1))
    End Sub

    <Fact>
    Public Sub DrawCountRuleOfTheViews()
        ' This second instance refills the shared table with 60 draws of 123, numbered 20261201010
        ' to 20261201069. It also replaces this instance's data window with a new one.
        Dim fd60 As New AnalysisTests(Enumerable.Range(0, 60).Select(Function(i) "123").ToArray())
        For Each q In {New With {.text = "-----", .rows = 50}, New With {.text = "全部", .rows = 60}, New With {.text = "30", .rows = 30}}
            fd60.fd.Cmb_d_q.Text = q.text
            Dim v As List(Of String()) = fd60.F_view("S_zshi_dx")
            ' Each view adds two rows below the draws it shows.
            Assert.Equal(q.rows + 2, v.Count)
            ' The last draw row is always the newest draw, 20261201069, so a limited count keeps
            ' the latest draws; with "30" that is row 29.
            Assert.Equal("20261201069", v(q.rows - 1)(0))
        Next
    End Sub
End Class
