' Computes hit statistics over the draw strings in column 1 of Dgw_c and writes one summary table
' per call into Dgw_v. Each method maps a draw to one category and counts hits per category. The
' category is the third digit, the result of Fm_main.F_cal_shape, the result of KFun.F_Kuadu, a
' pairwise digit difference or sum, or the total of all digits. It also tracks the current and
' longest gap and the current and longest run of consecutive hits. Results are compared with a
' fixed table of expected percentages, and a negative deviation cell is painted green. Each method
' calls S_addcolu_tj(8) first and assumes its data rows start at row 0 of Dgw_v.
Option Strict Off
Option Explicit On
Partial Public Class Fm_data

    ''' <summary>
    ''' Source grid for every method here, which reads only column 1 of each row as a string of
    ''' digit characters; that cell's Value must not be Nothing, since ToString is called on it
    ''' before the empty test.
    ''' </summary>
    Friend WithEvents Dgw_c As System.Windows.Forms.DataGridView

    '公用对象处理类定义
    '定后指标统计
    Private Sub S_TJ_Genum()
        ' Tallies the third character of each draw, read as a digit 1 to 6, with one output row
        ' per digit. Arrays are indexed by the digit itself, so slot 0 is never scanned or shown.
        Dim j, i As Integer
        Dim ZQS As Integer = 0
        Dim Memky_hm() As String = {"个位号码", "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        Dim ky_hm() As Integer, ky_cfcs() As Integer, ky_zdyl() As Integer, ky_dqyl() As Integer, ky_dqlc() As Integer
        Dim dqky_ma() As String
        Dim llgl_value() As Double
        j = 0
        ' The header loop below sets columns 0 to 8, so this call must leave Dgw_v with at least
        ' nine columns.
        S_addcolu_tj(8)
        For i = 0 To Memky_hm.Length - 1
            Dgw_v.Columns(i).HeaderText = Memky_hm(i)
            Dgw_v.Columns(i).DividerWidth = 1
        Next
        ' Per-category state: ky_hm counts hits, ky_dqyl is the current gap, ky_zdyl the longest
        ' gap recorded when a gap ended, ky_dqlc the current run of hits, ky_cfcs the longest run
        ' recorded when a run ended.
        ReDim ky_hm(6), ky_cfcs(6), ky_zdyl(6), ky_dqyl(6), ky_dqlc(6)
        For i = 0 To Dgw_c.RowCount - 1
            Dim tempS As String = ""
            ' VB string comparison treats an empty string as equal to vbNullString, so blank draws
            ' are skipped and do not count toward ZQS.
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> vbNullString Then
                ZQS += 1
                tempS = Dgw_c.Rows(i).Cells(1).Value
                ' Re-created with zeros on every pass, so exactly one category is marked per draw.
                Dim tempky_hm(6) As Integer
                Dim tempkyhm As Integer
                ' Val of a non-digit gives 0, which is counted in slot 0 but never scanned or
                ' shown; a digit above 6 throws on the array index.
                tempkyhm = Val(Mid(tempS, 3, 1))
                ky_hm(tempkyhm) += 1
                tempky_hm(tempkyhm) = 1
                ' Every category either extends its run or its gap on each draw. Example: digit 2
                ' hit on draws 1 and 4 has gap 2 at draw 4, which is copied into ky_zdyl before
                ' the reset. A gap still open after the last draw is not folded into ky_zdyl.
                For j = 1 To 6
                    If tempky_hm(j) = 1 Then
                        ' The comparison must come before the reset below, or the gap that just
                        ' ended is lost.
                        If ky_dqyl(j) >= ky_zdyl(j) Then ky_zdyl(j) = ky_dqyl(j)
                        ky_dqyl(j) = 0
                        ky_dqlc(j) += 1
                    ElseIf tempky_hm(j) = 0 Then
                        ' Same pattern for runs: the finished run is kept as the maximum before
                        ' ky_dqlc is cleared.
                        If ky_dqlc(j) >= ky_cfcs(j) Then ky_cfcs(j) = ky_dqlc(j)
                        ky_dqlc(j) = 0
                        ky_dqyl(j) += 1
                    End If
                Next
            End If
        Next
        ReDim dqky_ma(7)
        dqky_ma(0) = ""
        dqky_ma(1) = ""
        dqky_ma(2) = ""
        dqky_ma(3) = ""
        dqky_ma(4) = ""
        dqky_ma(5) = ""
        dqky_ma(6) = ""
        dqky_ma(7) = ""
        ReDim llgl_value(5)
        ' Expected percentages for digits 1 to 6, stored at digit minus 1; the output loop reads
        ' them with i - 1.
        llgl_value(0) = 1.786
        llgl_value(1) = 5.357
        llgl_value(2) = 10.714
        llgl_value(3) = 17.857
        llgl_value(4) = 26.786
        llgl_value(5) = 37.5
        ' Guards the divisions below when no non-empty draw was counted; all counts are then 0 and
        ' every rate prints as 00.000.
        If ZQS = 0 Then ZQS = 1
        If ZQS = 0 Then ZQS = 1
        For i = 1 To 6
            dqky_ma(0) = ky_hm(i).ToString
            ' Share of draws in percent, padded to two integer digits: 12 hits in 40 draws gives
            ' 30.000.
            dqky_ma(1) = Format((ky_hm(i) / ZQS) * 100, "00.000")
            dqky_ma(2) = Format(llgl_value(i - 1), "00.000")
            ' Deviation is actual minus expected; the example above against 37.5 gives -07.500,
            ' which the colouring loop marks green.
            dqky_ma(3) = Format(((ky_hm(i) / ZQS) * 100 - llgl_value(i - 1)), "00.000")
            dqky_ma(4) = ky_zdyl(i).ToString
            dqky_ma(5) = ky_dqyl(i).ToString
            ' Both run values are shown one lower than counted, so a category hit in each of the
            ' last three draws shows 2 as its current run; zero stays zero.
            If ky_cfcs(i) > 0 Then ky_cfcs(i) -= 1
            dqky_ma(6) = ky_cfcs(i).ToString
            If ky_dqlc(i) > 0 Then ky_dqlc(i) -= 1
            dqky_ma(7) = ky_dqlc(i).ToString
            ' Cells in order: label, count, current %, expected %, deviation, longest gap, current
            ' gap, longest run, current run.
            Dgw_v.Rows.Add(i, dqky_ma(0), dqky_ma(1) + "%", dqky_ma(2) + "%", dqky_ma(3), dqky_ma(4), dqky_ma(5), dqky_ma(6), dqky_ma(7))
        Next
        For i = 0 To 5
            ' Only the first character of the deviation text is tested; the loop expects the six
            ' data rows to be rows 0 to 5.
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next
        Dgw_v.Rows.Add()
        ' Summary row with the number of counted draws; after the zero guard it shows 1 when none
        ' were counted.
        Dgw_v.Rows.Add("统计期数", "最近:" & ZQS & "期", "", "", "-为次数偏少")
    End Sub
    Private Sub S_TJ_makind()
        ' Categorizes each draw by Fm_main.F_cal_shape, whose result is used as a 1-based category
        ' number and so must be 1 to 4. FM_NAME labels, expected percentages and counters share
        ' the same 0-based order.
        Dim i, j As Integer
        Dim ZQS As Integer = 0
        Dim Memky_hm() As String = {"开奖码型", "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        Dim FM_NAME() As String = {"三同", "三异", "三连", "二同"}
        Dim ky_hm() As Integer, ky_cfcs() As Integer, ky_zdyl() As Integer, ky_dqyl() As Integer, ky_dqlc() As Integer
        Dim dqky_ma() As String
        Dim llgl_value() As Double
        S_addcolu_tj(8)
        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = Memky_hm(i)
            Dgw_v.Columns(i).DividerWidth = 1
        Next
        ReDim ky_hm(3), ky_cfcs(3), ky_zdyl(3), ky_dqyl(3), ky_dqlc(3)
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> vbNullString Then
                ZQS += 1
                Dim tempS As String = Dgw_c.Rows(i).Cells(1).Value
                Dim tempfm_name As Integer = Fm_main.F_cal_shape(tempS)
                Dim tempky_hm(3) As Integer
                ' Subtracting 1 gives the 0-based slot; a result of 0 or above 4 throws on the
                ' index.
                ky_hm(tempfm_name - 1) += 1
                tempky_hm(tempfm_name - 1) = 1
                For j = 0 To tempky_hm.Length - 1
                    If tempky_hm(j) = 1 Then
                        If ky_dqyl(j) >= ky_zdyl(j) Then ky_zdyl(j) = ky_dqyl(j)
                        ky_dqyl(j) = 0
                        ky_dqlc(j) += 1
                    ElseIf tempky_hm(j) = 0 Then
                        If ky_dqlc(j) >= ky_cfcs(j) Then ky_cfcs(j) = ky_dqlc(j)
                        ky_dqlc(j) = 0
                        ky_dqyl(j) += 1
                    End If
                Next
            End If
        Next
        ReDim dqky_ma(7)
        dqky_ma(0) = ""
        dqky_ma(1) = ""
        dqky_ma(2) = ""
        dqky_ma(3) = ""
        dqky_ma(4) = ""
        dqky_ma(5) = ""
        dqky_ma(6) = ""
        dqky_ma(7) = ""
        ReDim llgl_value(3)
        llgl_value(0) = 10.714
        llgl_value(1) = 28.571
        llgl_value(2) = 7.142
        llgl_value(3) = 53.571
        If ZQS = 0 Then ZQS = 1
        For i = 0 To 3
            dqky_ma(0) = ky_hm(i).ToString
            dqky_ma(1) = Format((ky_hm(i) / ZQS) * 100, "00.000")
            ' Unlike the other percentage cells, this value is not passed through Format. With
            ' Option Strict Off the Double converts with default text, so 7.142 shows as 7.142%
            ' rather than 07.142%.
            dqky_ma(2) = llgl_value(i)
            dqky_ma(3) = Format(((ky_hm(i) / ZQS) * 100 - llgl_value(i)), "00.000")
            dqky_ma(4) = ky_zdyl(i).ToString
            dqky_ma(5) = ky_dqyl(i).ToString
            If ky_cfcs(i) > 0 Then ky_cfcs(i) -= 1
            dqky_ma(6) = ky_cfcs(i).ToString
            If ky_dqlc(i) > 0 Then ky_dqlc(i) -= 1
            dqky_ma(7) = ky_dqlc(i).ToString
            Dgw_v.Rows.Add(FM_NAME(i), dqky_ma(0), dqky_ma(1) + "%", dqky_ma(2) + "%", dqky_ma(3), dqky_ma(4), dqky_ma(5), dqky_ma(6), dqky_ma(7))
        Next
        For i = 0 To 3
            ' Four data rows, expected to be rows 0 to 3 of Dgw_v.
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" & ZQS & "期", "", "", "-为次数偏少")
    End Sub
    Private Sub S_TJ_Kuadu()
        ' Categorizes each draw by KFun.F_Kuadu(tempS, 2), used directly as a 0-based index, so
        ' the result must be 0 to 5. The gap and run arrays hold ten slots, but only 0 to 5 are
        ' touched because the scan runs over the six-element tempky_hm.
        Dim i, j As Integer
        Dim ZQS As Integer = 0
        Dim Memky_hm() As String = {"开奖跨度", "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        Dim ky_hm() As Integer, ky_cfcs() As Integer, ky_zdyl() As Integer, ky_dqyl() As Integer, ky_dqlc() As Integer
        Dim dqky_ma() As String
        Dim llgl_value() As Double
        S_addcolu_tj(8)
        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = Memky_hm(i)
            Dgw_v.Columns(i).DividerWidth = 1
        Next
        ReDim ky_hm(5), ky_cfcs(9), ky_zdyl(9), ky_dqyl(9), ky_dqlc(9)
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> vbNullString Then
                ZQS += 1
                Dim kd_value As Int32
                Dim tempS As String = Dgw_c.Rows(i).Cells(1).Value
                Dim tempkuadu As String = ""
                kd_value = KFun.F_Kuadu(tempS, 2)
                Dim tempky_hm(5) As Integer
                ' ky_hm has only six slots, so a value above 5 throws here.
                ky_hm(kd_value) += 1
                tempky_hm(kd_value) = 1
                For j = 0 To tempky_hm.Length - 1
                    If tempky_hm(j) = 1 Then
                        If ky_dqyl(j) >= ky_zdyl(j) Then ky_zdyl(j) = ky_dqyl(j)
                        ky_dqyl(j) = 0
                        ky_dqlc(j) += 1
                    ElseIf tempky_hm(j) = 0 Then
                        If ky_dqlc(j) >= ky_cfcs(j) Then ky_cfcs(j) = ky_dqlc(j)
                        ky_dqlc(j) = 0
                        ky_dqyl(j) += 1
                    End If
                Next
            End If
        Next
        ReDim dqky_ma(7)
        dqky_ma(0) = ""
        dqky_ma(1) = ""
        dqky_ma(2) = ""
        dqky_ma(3) = ""
        dqky_ma(4) = ""
        dqky_ma(5) = ""
        dqky_ma(6) = ""
        dqky_ma(7) = ""
        ' Only entries 0 to 5 are filled and read; the rest stay 0.
        ReDim llgl_value(9)
        llgl_value(0) = 10.714
        llgl_value(1) = 17.857
        llgl_value(2) = 21.429
        llgl_value(3) = 21.429
        llgl_value(4) = 17.857
        llgl_value(5) = 10.714
        If ZQS = 0 Then ZQS = 1
        For i = 0 To 5
            dqky_ma(0) = ky_hm(i).ToString
            dqky_ma(1) = Format((ky_hm(i) / ZQS) * 100, "00.000")
            dqky_ma(2) = Format(llgl_value(i), "00.000")
            dqky_ma(3) = Format((ky_hm(i) / ZQS) * 100 - llgl_value(i), "00.000")
            dqky_ma(4) = ky_zdyl(i).ToString
            dqky_ma(5) = ky_dqyl(i).ToString
            If ky_cfcs(i) > 0 Then ky_cfcs(i) -= 1
            dqky_ma(6) = ky_cfcs(i).ToString
            If ky_dqlc(i) > 0 Then ky_dqlc(i) -= 1
            dqky_ma(7) = ky_dqlc(i).ToString
            ' Row label is the category value itself, 0 to 5.
            Dgw_v.Rows.Add(i, dqky_ma(0), dqky_ma(1) + "%", dqky_ma(2) + "%", dqky_ma(3), dqky_ma(4), dqky_ma(5), dqky_ma(6), dqky_ma(7))
        Next
        For i = 0 To 5
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" & ZQS & "期", "", "", "-为次数偏少")
    End Sub

    Private Sub S_TJ_WeiCa(ByVal s As Integer)
        ' Categorizes each draw by the absolute difference of two of its first three digits. s
        ' chooses the pair: 1 uses first and second, 2 uses second and third, 3 uses first and
        ' third. Differences index 0 to 5 directly, so the chosen digits may differ by at most 5.
        ' Any other s leaves the header blank and vca at 0, putting every draw in category 0.
        Dim i, j As Integer
        Dim ZQS As Integer = 0
        Dim caizhi As String = ""
        If s = 1 Then
            caizhi = "百/十差"
        ElseIf s = 2 Then
            caizhi = "十/个差"
        ElseIf s = 3 Then
            caizhi = "百/个差"
        End If
        Dim Memky_hm() As String = {caizhi, "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        Dim ky_hm() As Integer, ky_cfcs() As Integer, ky_zdyl() As Integer, ky_dqyl() As Integer, ky_dqlc() As Integer
        Dim dqky_ma() As String
        Dim llgl_value() As Double, llgl_value2() As Double
        S_addcolu_tj(8)
        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = Memky_hm(i)
            Dgw_v.Columns(i).DividerWidth = 1
        Next
        ReDim ky_hm(5), ky_cfcs(5), ky_zdyl(5), ky_dqyl(5), ky_dqlc(5)
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> vbNullString Then
                ZQS += 1
                Dim tempS As String = Dgw_c.Rows(i).Cells(1).Value
                Dim tempfm_name As String = ""
                Dim vca As Int32 = 0
                If s = 1 Then
                    ' Example: draw 153 with s = 1 gives |1 - 5| = 4; with s = 3 it gives |1 - 3|
                    ' = 2.
                    vca = Math.Abs(Val(Mid(tempS, 1, 1)) - Val(Mid(tempS, 2, 1)))
                ElseIf s = 2 Then
                    vca = Math.Abs(Val(Mid(tempS, 2, 1)) - Val(Mid(tempS, 3, 1)))
                ElseIf s = 3 Then
                    vca = Math.Abs(Val(Mid(tempS, 1, 1)) - Val(Mid(tempS, 3, 1)))
                End If
                Dim tempky_hm(5) As Integer
                ky_hm(vca) += 1
                tempky_hm(vca) = 1
                For j = 0 To tempky_hm.Length - 1
                    If tempky_hm(j) = 1 Then
                        If ky_dqyl(j) >= ky_zdyl(j) Then ky_zdyl(j) = ky_dqyl(j)
                        ky_dqyl(j) = 0
                        ky_dqlc(j) += 1
                    ElseIf tempky_hm(j) = 0 Then
                        If ky_dqlc(j) >= ky_cfcs(j) Then ky_cfcs(j) = ky_dqlc(j)
                        ky_dqlc(j) = 0
                        ky_dqyl(j) += 1
                    End If
                Next
            End If
        Next
        ReDim dqky_ma(7)
        dqky_ma(0) = ""
        dqky_ma(1) = ""
        dqky_ma(2) = ""
        dqky_ma(3) = ""
        dqky_ma(4) = ""
        dqky_ma(5) = ""
        dqky_ma(6) = ""
        dqky_ma(7) = ""
        ReDim llgl_value(5)
        llgl_value(0) = 37.5
        llgl_value(1) = 26.786
        llgl_value(2) = 17.857
        llgl_value(3) = 10.714
        llgl_value(4) = 5.357
        llgl_value(5) = 1.786
        ' Second expected table, read only when s = 3; only entries 0 to 5 are filled.
        ReDim llgl_value2(9)
        llgl_value2(0) = 10.714
        llgl_value2(1) = 17.857
        llgl_value2(2) = 21.429
        llgl_value2(3) = 21.429
        llgl_value2(4) = 17.857
        llgl_value2(5) = 10.714
        If ZQS = 0 Then ZQS = 1
        For i = 0 To 5
            dqky_ma(0) = ky_hm(i).ToString
            dqky_ma(1) = Format((ky_hm(i) / ZQS) * 100, "00.000")
            ' s = 1 and s = 2 share llgl_value; only s = 3 reads llgl_value2.
            If s = 3 Then
                dqky_ma(2) = Format(llgl_value2(i), "00.000")
            Else
                dqky_ma(2) = Format(llgl_value(i), "00.000")
            End If
            If s = 3 Then
                dqky_ma(3) = Format(((ky_hm(i) / ZQS) * 100 - llgl_value2(i)), "00.000")
            Else
                dqky_ma(3) = Format(((ky_hm(i) / ZQS) * 100 - llgl_value(i)), "00.000")
            End If
            dqky_ma(4) = ky_zdyl(i).ToString
            dqky_ma(5) = ky_dqyl(i).ToString
            If ky_cfcs(i) > 0 Then ky_cfcs(i) -= 1
            dqky_ma(6) = ky_cfcs(i).ToString
            If ky_dqlc(i) > 0 Then ky_dqlc(i) -= 1
            dqky_ma(7) = ky_dqlc(i).ToString
            Dgw_v.Rows.Add(i, dqky_ma(0), dqky_ma(1) + "%", dqky_ma(2) + "%", dqky_ma(3), dqky_ma(4), dqky_ma(5), dqky_ma(6), dqky_ma(7))
        Next
        For i = 0 To 5
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" & ZQS & "期", "", "", "-为次数偏少")
    End Sub
    Private Sub S_TJ_WeiHe(ByVal s As Integer)
        ' Categorizes each draw by the sum of two of its digits, with s choosing the pair as in
        ' S_TJ_WeiCa. Sums are shifted down by 2 to index 0 to 10, so each sum must be 2 to 12. An
        ' s outside 1 to 3 leaves vca at 0, and the index -2 throws on the first counted draw.
        Dim i, j As Integer
        Dim ZQS As Integer = 0
        Dim caizhi As String = ""
        If s = 1 Then
            caizhi = "百/十和"
        ElseIf s = 2 Then
            caizhi = "十/个和"
        ElseIf s = 3 Then
            caizhi = "百/个和"
        End If
        Dim Memky_hm() As String = {caizhi, "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        Dim ky_hm() As Integer, ky_cfcs() As Integer, ky_zdyl() As Integer, ky_dqyl() As Integer, ky_dqlc() As Integer
        Dim dqky_ma() As String
        Dim llgl_value() As Double, llgl_value2() As Double, llgl_value3() As Double
        S_addcolu_tj(8)
        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = Memky_hm(i)
            Dgw_v.Columns(i).DividerWidth = 1
        Next
        ReDim ky_hm(10), ky_cfcs(10), ky_zdyl(10), ky_dqyl(10), ky_dqlc(10)
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> vbNullString Then
                ZQS += 1
                Dim tempS As String = Dgw_c.Rows(i).Cells(1).Value
                Dim tempfm_name As String = ""
                Dim vca As Int32 = 0
                If s = 1 Then
                    ' Example: draw 246 with s = 2 gives 4 + 6 = 10, stored at index 8 and shown
                    ' on the row labelled 10.
                    vca = Val(Mid(tempS, 1, 1)) + Val(Mid(tempS, 2, 1))
                ElseIf s = 2 Then
                    vca = Val(Mid(tempS, 2, 1)) + Val(Mid(tempS, 3, 1))
                ElseIf s = 3 Then
                    vca = Val(Mid(tempS, 1, 1)) + Val(Mid(tempS, 3, 1))
                End If
                Dim tempky_hm(10) As Integer
                ky_hm(vca - 2) += 1
                tempky_hm(vca - 2) = 1
                For j = 0 To tempky_hm.Length - 1
                    If tempky_hm(j) = 1 Then
                        If ky_dqyl(j) >= ky_zdyl(j) Then ky_zdyl(j) = ky_dqyl(j)
                        ky_dqyl(j) = 0
                        ky_dqlc(j) += 1
                    ElseIf tempky_hm(j) = 0 Then
                        If ky_dqlc(j) >= ky_cfcs(j) Then ky_cfcs(j) = ky_dqlc(j)
                        ky_dqlc(j) = 0
                        ky_dqyl(j) += 1
                    End If
                Next
            End If
        Next
        ReDim dqky_ma(7)
        dqky_ma(0) = ""
        dqky_ma(1) = ""
        dqky_ma(2) = ""
        dqky_ma(3) = ""
        dqky_ma(4) = ""
        dqky_ma(5) = ""
        dqky_ma(6) = ""
        dqky_ma(7) = ""
        ' One expected table per s, each indexed by sum minus 2: llgl_value for 1, llgl_value2 for
        ' 2, llgl_value3 for 3.
        ReDim llgl_value(10)
        llgl_value(0) = 10.714
        llgl_value(1) = 8.929
        llgl_value(2) = 16.071
        llgl_value(3) = 12.5
        llgl_value(4) = 16.071
        llgl_value(5) = 10.714
        llgl_value(6) = 10.714
        llgl_value(7) = 5.357
        llgl_value(8) = 5.357
        llgl_value(9) = 1.786
        llgl_value(10) = 1.786
        ReDim llgl_value2(10)
        llgl_value2(0) = 1.786
        llgl_value2(1) = 1.786
        llgl_value2(2) = 5.357
        llgl_value2(3) = 5.357
        llgl_value2(4) = 10.714
        llgl_value2(5) = 10.714
        llgl_value2(6) = 16.071
        llgl_value2(7) = 12.5
        llgl_value2(8) = 16.071
        llgl_value2(9) = 8.929
        llgl_value2(10) = 10.714
        ReDim llgl_value3(10)
        llgl_value3(0) = 1.786
        llgl_value3(1) = 3.571
        llgl_value3(2) = 7.143
        llgl_value3(3) = 10.714
        llgl_value3(4) = 16.071
        llgl_value3(5) = 21.429
        llgl_value3(6) = 16.071
        llgl_value3(7) = 10.714
        llgl_value3(8) = 7.143
        llgl_value3(9) = 3.571
        llgl_value3(10) = 1.786
        If ZQS = 0 Then ZQS = 1
        For i = 0 To 10
            dqky_ma(0) = ky_hm(i).ToString
            dqky_ma(1) = Format((ky_hm(i) / ZQS) * 100, "00.000")
            If s = 1 Then
                dqky_ma(2) = Format(llgl_value(i), "00.000")
            ElseIf s = 2 Then
                dqky_ma(2) = Format(llgl_value2(i), "00.000")
            ElseIf s = 3 Then
                dqky_ma(2) = Format(llgl_value3(i), "00.000")
            End If
            If s = 1 Then
                dqky_ma(3) = Format(((ky_hm(i) / ZQS) * 100 - llgl_value(i)), "00.000")
            ElseIf s = 2 Then
                dqky_ma(3) = Format(((ky_hm(i) / ZQS) * 100 - llgl_value2(i)), "00.000")
            ElseIf s = 3 Then
                dqky_ma(3) = Format(((ky_hm(i) / ZQS) * 100 - llgl_value3(i)), "00.000")
            End If
            dqky_ma(4) = ky_zdyl(i).ToString
            dqky_ma(5) = ky_dqyl(i).ToString
            If ky_cfcs(i) > 0 Then ky_cfcs(i) -= 1
            dqky_ma(6) = ky_cfcs(i).ToString
            If ky_dqlc(i) > 0 Then ky_dqlc(i) -= 1
            dqky_ma(7) = ky_dqlc(i).ToString
            ' i + 2 undoes the shift, so labels run 2 to 12.
            Dgw_v.Rows.Add(i + 2, dqky_ma(0), dqky_ma(1) + "%", dqky_ma(2) + "%", dqky_ma(3), dqky_ma(4), dqky_ma(5), dqky_ma(6), dqky_ma(7))
        Next
        For i = 0 To 10
            ' Eleven data rows, again expected to start at row 0.
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" & ZQS & "期", "", "", "-为次数偏少")
    End Sub
    Private Sub S_TJ_He()
        ' Categorizes each draw by the sum of all its characters read as digits, shifted down by 3
        ' to index 0 to 15, so the sum must be 3 to 18. The sum covers the whole string length, so
        ' a draw of other than three digits changes the sum and may fall out of range.
        Dim i, j As Integer
        Dim ZQS As Integer = 0
        Dim Memky_hm() As String = {"开奖和值", "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        Dim ky_hm() As Integer, ky_cfcs() As Integer, ky_zdyl() As Integer, ky_dqyl() As Integer, ky_dqlc() As Integer
        Dim dqky_ma() As String
        Dim llgl_value() As Double
        S_addcolu_tj(8)
        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = Memky_hm(i)
            Dgw_v.Columns(i).DividerWidth = 1
        Next
        ReDim ky_hm(15), ky_cfcs(15), ky_zdyl(15), ky_dqyl(15), ky_dqlc(15)
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> vbNullString Then
                ZQS += 1
                Dim tempS As String = Dgw_c.Rows(i).Cells(1).Value
                Dim tempfm_name As String = ""
                Dim vca As Int32 = 0
                Dim tempky_hm() As Int32
                ' Example: draw 125 sums to 8, giving index 5 and the row labelled 8.
                For j = 1 To tempS.Length
                    vca += Val(Mid(tempS, j, 1))
                Next
                ' ReDim allocates a fresh zeroed array each pass, keeping the one-mark-per-draw
                ' rule of the other methods.
                ReDim tempky_hm(15)
                ky_hm(vca - 3) += 1
                tempky_hm(vca - 3) = 1
                For j = 0 To tempky_hm.Length - 1
                    If tempky_hm(j) = 1 Then
                        If ky_dqyl(j) >= ky_zdyl(j) Then ky_zdyl(j) = ky_dqyl(j)
                        ky_dqyl(j) = 0
                        ky_dqlc(j) += 1
                    ElseIf tempky_hm(j) = 0 Then
                        If ky_dqlc(j) >= ky_cfcs(j) Then ky_cfcs(j) = ky_dqlc(j)
                        ky_dqlc(j) = 0
                        ky_dqyl(j) += 1
                    End If
                Next
            End If
        Next
        ReDim dqky_ma(7)
        dqky_ma(0) = ""
        dqky_ma(1) = ""
        dqky_ma(2) = ""
        dqky_ma(3) = ""
        dqky_ma(4) = ""
        dqky_ma(5) = ""
        dqky_ma(6) = ""
        dqky_ma(7) = ""
        ' Expected percentages indexed by sum minus 3.
        ReDim llgl_value(15)
        llgl_value(0) = 1.786
        llgl_value(1) = 1.786
        llgl_value(2) = 3.571
        llgl_value(3) = 5.357
        llgl_value(4) = 7.143
        llgl_value(5) = 8.929
        llgl_value(6) = 10.714
        llgl_value(7) = 10.714
        llgl_value(8) = 10.714
        llgl_value(9) = 10.714
        llgl_value(10) = 8.929
        llgl_value(11) = 7.143
        llgl_value(12) = 5.357
        llgl_value(13) = 3.571
        llgl_value(14) = 1.786
        llgl_value(15) = 1.786
        If ZQS = 0 Then ZQS = 1
        For i = 0 To 15
            dqky_ma(0) = ky_hm(i).ToString
            dqky_ma(1) = Format((ky_hm(i) / ZQS) * 100, "00.000")
            dqky_ma(2) = Format(llgl_value(i), "00.000")
            dqky_ma(3) = Format(((ky_hm(i) / ZQS) * 100 - llgl_value(i)), "00.000")
            dqky_ma(4) = ky_zdyl(i).ToString
            dqky_ma(5) = ky_dqyl(i).ToString
            If ky_cfcs(i) > 0 Then ky_cfcs(i) -= 1
            dqky_ma(6) = ky_cfcs(i).ToString
            If ky_dqlc(i) > 0 Then ky_dqlc(i) -= 1
            dqky_ma(7) = ky_dqlc(i).ToString
            ' i + 3 undoes the shift, so labels run 3 to 18.
            Dgw_v.Rows.Add(i + 3, dqky_ma(0), dqky_ma(1) + "%", dqky_ma(2) + "%", dqky_ma(3), dqky_ma(4), dqky_ma(5), dqky_ma(6), dqky_ma(7))
        Next
        For i = 0 To 15
            ' Sixteen data rows, expected to be rows 0 to 15 of Dgw_v.
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next
        Dgw_v.Rows.Add()
        ' Summary row with the counted draws; it shows 1 when none were counted, because of the
        ' zero guard above.
        Dgw_v.Rows.Add("统计期数", "最近:" & ZQS & "期", "", "", "-为次数偏少")
    End Sub

End Class
