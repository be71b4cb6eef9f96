' Builds frequency tables for the statistics grid Dgw_v from the draw strings in column 1 of
' Dgw_c. Each category method reads the non-empty draws from top to bottom and puts every draw
' into one category. For each category it keeps hit count, current and longest gap, and current
' and longest run in parallel arrays. It then writes one row per category: observed percentage, a
' fixed expected percentage, their difference (green when negative), the gap and run figures, and
' a footer with the number of draws counted. S_TJ_hiscwei instead rebuilds Dgw_v itself, copies
' the recent draws chosen through Cmb_d_q, and reports which of them already appeared earlier in
' that window, driving the Bar progress control while it scans.
Partial Public Class Fm_data

    ''' <summary>
    ''' Its Text sets how many recent draws S_TJ_hiscwei examines: empty or "-----" means 50, "全部"
    ''' means every draw, and anything else is read with Val.
    ''' </summary>
    Friend WithEvents Cmb_d_q As System.Windows.Forms.ComboBox

#Region "基本统计"

    '开奖和尾
    Private Sub S_TJ_Hew()
        ' Puts each draw into one of ten categories by the last digit of its digit sum; the
        ' category label is that digit. S_addcolu_tj(8) runs first because the loop below sets
        ' headers on columns 0 to 8 of Dgw_v.
        S_addcolu_tj(8) '添加列
        Dim i, ii As Integer
        ' c_hm counts non-empty draws and is the denominator of every percentage below.
        Dim c_hm As Integer = 0
        Dim c_colheader(8) As String
        c_colheader(0) = "开奖和尾"
        c_colheader(1) = "出现次数"
        c_colheader(2) = "目前概率"
        c_colheader(3) = "理论概率"
        c_colheader(4) = "偏差指数"
        c_colheader(5) = "最大遗漏"
        c_colheader(6) = "当前遗漏"
        c_colheader(7) = "最大连出"
        c_colheader(8) = "当前连出"

        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = c_colheader(i)
            Dgw_v.Columns(i).DividerWidth = 1 '设置分隔线宽度
        Next

        ' Index k of each array belongs to category k. cishu counts hits, dqyl is the current gap
        ' since the last hit, zdyl the longest finished gap, dqlc the current run of consecutive
        ' hits and zdlc the longest finished run.
        Dim cishu(9), dqyl(9), zdyl(9), zdlc(9), dqlc(9) As Integer

        ' Rows are read top to bottom, so the final gap and run values describe the bottom rows of
        ' Dgw_c. A row whose column 1 text is empty is skipped (VB compares Nothing as an empty
        ' string) and is not counted in c_hm.
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> Nothing Then
                c_hm = c_hm + 1 '基本号码个数
                Dim reshm As String = Dgw_c.Rows(i).Cells(1).Value
                Dim rehm As String = ""

                Dim Hew As Integer = 0
                ' Val of each single character gives its digit value; a non-digit character adds
                ' 0.
                For ii = 1 To reshm.Length
                    Hew = Hew + Val(Mid(reshm, ii, 1))
                Next
                ' Keeps only the last digit of the sum. For "758" the sum is 20 and 20 -
                ' Int(2.0)*10 = 0; for "349" the sum 16 gives 6. The sum is never negative, so Hew
                ' always stays in 0 to 9.
                Hew = Hew - Int(Hew / 10) * 10

                ' Recreated for every draw so only this draw's category is flagged and every other
                ' category counts as a miss.
                Dim qihm(9) As Integer

                cishu(Hew) = cishu(Hew) + 1

                '整期号码各号码遗漏
                qihm(Hew) = 1

                '当期号码各号码遗漏、连出处理
                For ii = 0 To qihm.Length - 1
                    ' A hit closes the open gap, raising zdyl if it is the longest so far, and
                    ' extends the hit run; a miss closes the run into zdlc and extends the gap.
                    ' Example for hit, hit, miss, miss, hit: dqlc goes 1, 2; then zdlc becomes 2
                    ' and dqyl goes 1, 2; finally zdyl becomes 2, dqyl 0 and dqlc 1. A gap still
                    ' open at the last row is not folded into zdyl, so the current gap shown can
                    ' exceed the maximum gap shown.
                    If qihm(ii) = 1 Then '出现
                        If dqyl(ii) >= zdyl(ii) Then zdyl(ii) = dqyl(ii) '最大遗漏
                        dqyl(ii) = 0 '当期遗漏处理
                        dqlc(ii) = dqlc(ii) + 1 '连出期数
                    ElseIf qihm(ii) = 0 Then '未出现
                        If dqlc(ii) >= zdlc(ii) Then zdlc(ii) = dqlc(ii) '最大连出
                        dqlc(ii) = 0 '当期连出处理
                        dqyl(ii) = dqyl(ii) + 1 '未出现期数
                    End If
                Next

            End If
        Next

        Dim c_lhead(7) As String
        Dim c_fd(9) As Double
        c_lhead(0) = ""
        c_lhead(1) = ""
        c_lhead(2) = ""
        c_lhead(3) = ""
        c_lhead(4) = ""
        c_lhead(5) = ""
        c_lhead(6) = ""
        c_lhead(7) = ""

        ' Fixed expected percentage for each tail digit. It is shown in the theory column and
        ' subtracted from the observed share to give the deviation.
        c_fd(0) = 10.714
        c_fd(1) = 10.714
        c_fd(2) = 10.714
        c_fd(3) = 10.714
        c_fd(4) = 8.929
        c_fd(5) = 8.929
        c_fd(6) = 8.929
        c_fd(7) = 8.929
        c_fd(8) = 10.714
        c_fd(9) = 10.714

        ' Avoids dividing by zero when no draw was counted: every observed percentage is then 0
        ' and the footer reports 1 draw.
        If c_hm = 0 Then c_hm = 1

        For i = 0 To 9
            c_lhead(0) = cishu(i).ToString
            ' Observed share in percent: 12 hits in 100 draws gives "12.000".
            c_lhead(1) = Format(cishu(i) / c_hm * 100, "00.000")
            c_lhead(2) = Format(c_fd(i), "00.000")
            ' Deviation is the observed share minus c_fd: 12 - 10.714 gives "01.286", and a share
            ' below expected is formatted with a leading minus sign.
            c_lhead(3) = Format(cishu(i) / c_hm * 100 - c_fd(i), "00.000")
            c_lhead(4) = zdyl(i).ToString
            c_lhead(5) = dqyl(i).ToString
            ' Runs are reported minus one, so they count the repeat hits after the first. A
            ' category hit in three draws in a row has dqlc 3 and shows 2; a single hit shows 0.
            If zdlc(i) > 0 Then zdlc(i) = zdlc(i) - 1
            c_lhead(6) = zdlc(i).ToString
            If dqlc(i) > 0 Then dqlc(i) = dqlc(i) - 1
            c_lhead(7) = dqlc(i).ToString


            ' The row label is the tail digit; the remaining cells follow the header order, so the
            ' deviation lands in cell 4.
            Dgw_v.Rows.Add(i, c_lhead(0), c_lhead(1) & "%", c_lhead(2) & "%", c_lhead(3), c_lhead(4), c_lhead(5), c_lhead(6), c_lhead(7))
        Next

        For i = 0 To 9
            ' A leading "-" in cell 4 means fewer hits than expected. Rows 0 to 9 are the category
            ' rows only when Dgw_v had no rows before this call.
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next

        Dgw_v.Rows.Add()
        ' A blank separator row, then a footer with the number of draws counted and a note on the
        ' minus sign.
        Dgw_v.Rows.Add("统计期数", "最近:" & c_hm & "期", "", "", "-为次数偏少")


    End Sub

    '形态大小
    Private Sub S_TJ_xtDX()
        ' Marks every digit as big (above 3) or small and matches the marks against four patterns.
        ' S_addcolu_tj(8) supplies the columns whose headers are set below.
        S_addcolu_tj(8)
        Dim i, ii As Integer
        Dim c_hm As Integer = 0
        Dim c_colheader(8) As String
        c_colheader(0) = "大小形态"
        c_colheader(1) = "出现次数"
        c_colheader(2) = "目前概率"
        c_colheader(3) = "理论概率"
        c_colheader(4) = "偏差指数"
        c_colheader(5) = "最大遗漏"
        c_colheader(6) = "当前遗漏"
        c_colheader(7) = "最大连出"
        c_colheader(8) = "当前连出"

        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = c_colheader(i)
            Dgw_v.Columns(i).DividerWidth = 1 '设置分隔线宽度
        Next

        ' Same gap and run arrays as in S_TJ_Hew, indexed like shape_z and shape_n.
        Dim cishu(3), dqyl(3), zdyl(3), zdlc(3), dqlc(3) As Integer

        ' Only these four mark strings are matched, each in non-decreasing order; shape_n holds
        ' the row label for the same index.
        Dim shape_z(3) As String
        shape_z(0) = "000"
        shape_z(1) = "001"
        shape_z(2) = "011"
        shape_z(3) = "111"

        Dim shape_n(3) As String
        shape_n(0) = "小小小"
        shape_n(1) = "小小大"
        shape_n(2) = "小大大"
        shape_n(3) = "大大大"

        ' Draws are scanned top to bottom; empty entries are skipped and not counted.
        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> Nothing Then
                c_hm = c_hm + 1 '基本号码个数
                Dim reshm As String = Dgw_c.Rows(i).Cells(1).Value
                Dim rehm As String = ""
                For ii = 1 To reshm.Length
                    Dim xtdx As Integer = Val(Mid(reshm, ii, 1))
                    ' Digits 4 to 9 give "1" and 0 to 3 give "0". "258" becomes "011" and counts
                    ' as 小大大. "820" becomes "100", matches none of the four patterns and leaves
                    ' every category marked as a miss, while c_hm still counts it.
                    If xtdx > 3 Then
                        rehm = rehm & "1"
                    Else
                        rehm = rehm & "0"
                    End If
                Next

                ' Fresh flags per draw; at most one pattern is flagged because the search stops at
                ' the first match.
                Dim qihm(3) As Integer
                For ii = 0 To shape_z.Length - 1
                    If rehm = shape_z(ii) Then
                        cishu(ii) = cishu(ii) + 1
                        qihm(ii) = 1
                        Exit For
                    End If
                Next

                ' Same gap and run bookkeeping as in S_TJ_Hew.
                For ii = 0 To qihm.Length - 1
                    If qihm(ii) = 1 Then '出现
                        If dqyl(ii) >= zdyl(ii) Then zdyl(ii) = dqyl(ii) '最大遗漏
                        dqyl(ii) = 0 '当期遗漏处理
                        dqlc(ii) = dqlc(ii) + 1 '连出期数
                    ElseIf qihm(ii) = 0 Then '未出现
                        If dqlc(ii) >= zdlc(ii) Then zdlc(ii) = dqlc(ii) '最大连出
                        dqlc(ii) = 0 '当期连出处理
                        dqyl(ii) = dqyl(ii) + 1 '未出现期数
                    End If
                Next

            End If
        Next

        Dim c_lhead(7) As String
        Dim c_fd(3) As Double
        c_lhead(0) = ""
        c_lhead(1) = ""
        c_lhead(2) = ""
        c_lhead(3) = ""
        c_lhead(4) = ""
        c_lhead(5) = ""
        c_lhead(6) = ""
        c_lhead(7) = ""

        ' Fixed expected percentages for the four patterns, used for the theory and deviation
        ' columns.
        c_fd(0) = 17.857
        c_fd(1) = 32.143
        c_fd(2) = 32.143
        c_fd(3) = 17.857

        ' Prevents division by zero: with no draws the percentages become 0 and the footer shows
        ' 1.
        If c_hm = 0 Then c_hm = 1

        For i = 0 To 3
            c_lhead(0) = cishu(i).ToString
            c_lhead(1) = Format(cishu(i) / c_hm * 100, "00.000")
            c_lhead(2) = Format(c_fd(i), "00.000")
            c_lhead(3) = Format(cishu(i) / c_hm * 100 - c_fd(i), "00.000")
            c_lhead(4) = zdyl(i).ToString
            c_lhead(5) = dqyl(i).ToString
            ' Runs are shown minus one, so three hits in a row display as 2.
            If zdlc(i) > 0 Then zdlc(i) = zdlc(i) - 1
            c_lhead(6) = zdlc(i).ToString
            If dqlc(i) > 0 Then dqlc(i) = dqlc(i) - 1
            c_lhead(7) = dqlc(i).ToString


            Dgw_v.Rows.Add(shape_n(i), c_lhead(0), c_lhead(1) & "%", c_lhead(2) & "%", c_lhead(3), c_lhead(4), c_lhead(5), c_lhead(6), c_lhead(7))
        Next

        ' Green marks patterns whose deviation text starts with a minus sign, meaning observed
        ' below expected.
        For i = 0 To 3
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next

        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" & c_hm & "期", "", "", "-为次数偏少")


    End Sub

    '质合形态
    Private Sub S_TJ_xtZH()
        ' Builds each draw's pattern by joining, digit by digit, the text of what KFun.F_zh_str
        ' returns. It matches the result against eight three-character strings labelled by
        ' shape_n.
        S_addcolu_tj(8)
        Dim i, ii As Integer
        Dim c_hm As Integer = 0
        Dim c_colheader(8) As String
        c_colheader(0) = "质合形态"
        c_colheader(1) = "出现次数"
        c_colheader(2) = "目前概率"
        c_colheader(3) = "理论概率"
        c_colheader(4) = "偏差指数"
        c_colheader(5) = "最大遗漏"
        c_colheader(6) = "当前遗漏"
        c_colheader(7) = "最大连出"
        c_colheader(8) = "当前连出"

        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = c_colheader(i)
            Dgw_v.Columns(i).DividerWidth = 1 '设置分隔线宽度
        Next

        ' Eight categories, indexed like shape_z and shape_n.
        Dim cishu(7), dqyl(7), zdyl(7), zdlc(7), dqlc(7) As Integer

        Dim shape_z(7) As String
        shape_z(0) = "111"
        shape_z(1) = "110"
        shape_z(2) = "100"
        shape_z(3) = "101"
        shape_z(4) = "011"
        shape_z(5) = "010"
        shape_z(6) = "001"
        shape_z(7) = "000"

        Dim shape_n(7) As String
        shape_n(0) = "质质质"
        shape_n(1) = "质质合"
        shape_n(2) = "质合合"
        shape_n(3) = "质合质"
        shape_n(4) = "合质质"
        shape_n(5) = "合质合"
        shape_n(6) = "合合质"
        shape_n(7) = "合合合"

        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> Nothing Then
                c_hm = c_hm + 1 '基本号码个数
                Dim reshm As String = Dgw_c.Rows(i).Cells(1).Value
                Dim rehm As String = ""
                For ii = 1 To reshm.Length
                    ' The joined string must equal a shape_z entry exactly. A result of another
                    ' length or with other characters matches nothing and counts as a miss in all
                    ' eight categories.
                    rehm = rehm & KFun.F_zh_str(Mid(reshm, ii, 1)).ToString
                Next

                ' Reset per draw so only this draw's match is flagged before the gap and run
                ' update.
                Dim qihm(7) As Integer
                For ii = 0 To shape_z.Length - 1
                    If rehm = shape_z(ii) Then
                        cishu(ii) = cishu(ii) + 1
                        qihm(ii) = 1
                        Exit For
                    End If
                Next

                ' Same gap and run update as in S_TJ_Hew.
                For ii = 0 To qihm.Length - 1
                    If qihm(ii) = 1 Then '出现
                        If dqyl(ii) >= zdyl(ii) Then zdyl(ii) = dqyl(ii) '最大遗漏
                        dqyl(ii) = 0 '当期遗漏处理
                        dqlc(ii) = dqlc(ii) + 1 '连出期数
                    ElseIf qihm(ii) = 0 Then '未出现
                        If dqlc(ii) >= zdlc(ii) Then zdlc(ii) = dqlc(ii) '最大连出
                        dqlc(ii) = 0 '当期连出处理
                        dqyl(ii) = dqyl(ii) + 1 '未出现期数
                    End If
                Next

            End If
        Next

        Dim c_lhead(7) As String
        Dim c_fd(7) As Double
        c_lhead(0) = ""
        c_lhead(1) = ""
        c_lhead(2) = ""
        c_lhead(3) = ""
        c_lhead(4) = ""
        c_lhead(5) = ""
        c_lhead(6) = ""
        c_lhead(7) = ""

        ' Fixed expected percentages per pattern, in shape_z order.
        c_fd(0) = 35.714
        c_fd(1) = 28.571
        c_fd(2) = 17.857
        c_fd(3) = 5.357
        c_fd(4) = 1.786
        c_fd(5) = 1.786
        c_fd(6) = 1.786
        c_fd(7) = 7.143

        ' Guards the percentage division when no draw was counted.
        If c_hm = 0 Then c_hm = 1

        For i = 0 To 7
            c_lhead(0) = cishu(i).ToString
            c_lhead(1) = Format(cishu(i) / c_hm * 100, "00.000")
            c_lhead(2) = Format(c_fd(i), "00.000")
            c_lhead(3) = Format(cishu(i) / c_hm * 100 - c_fd(i), "00.000")
            c_lhead(4) = zdyl(i).ToString
            c_lhead(5) = dqyl(i).ToString
            ' Runs are reported minus one, as in S_TJ_Hew.
            If zdlc(i) > 0 Then zdlc(i) = zdlc(i) - 1
            c_lhead(6) = zdlc(i).ToString
            If dqlc(i) > 0 Then dqlc(i) = dqlc(i) - 1
            c_lhead(7) = dqlc(i).ToString


            Dgw_v.Rows.Add(shape_n(i), c_lhead(0), c_lhead(1) & "%", c_lhead(2) & "%", c_lhead(3), c_lhead(4), c_lhead(5), c_lhead(6), c_lhead(7))
        Next

        For i = 0 To 7
            ' A negative deviation is coloured green.
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next

        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" & c_hm & "期", "", "", "-为次数偏少")

    End Sub

    '奇偶形态
    Private Sub S_TJ_xtJR()
        ' Marks each digit 1 if odd and 0 if even and counts the eight resulting three-character
        ' patterns, labelled by shape_n.
        S_addcolu_tj(8)
        Dim i, ii As Integer
        Dim c_hm As Integer = 0
        Dim c_colheader(8) As String
        c_colheader(0) = "奇偶形态"
        c_colheader(1) = "出现次数"
        c_colheader(2) = "目前概率"
        c_colheader(3) = "理论概率"
        c_colheader(4) = "偏差指数"
        c_colheader(5) = "最大遗漏"
        c_colheader(6) = "当前遗漏"
        c_colheader(7) = "最大连出"
        c_colheader(8) = "当前连出"

        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = c_colheader(i)
            Dgw_v.Columns(i).DividerWidth = 1 '设置分隔线宽度
        Next

        ' The arrays share their indexes with shape_z and shape_n.
        Dim cishu(7), dqyl(7), zdyl(7), zdlc(7), dqlc(7) As Integer

        Dim shape_z(7) As String
        shape_z(0) = "111"
        shape_z(1) = "110"
        shape_z(2) = "100"
        shape_z(3) = "101"
        shape_z(4) = "011"
        shape_z(5) = "010"
        shape_z(6) = "001"
        shape_z(7) = "000"

        Dim shape_n(7) As String
        shape_n(0) = "奇奇奇"
        shape_n(1) = "奇奇偶"
        shape_n(2) = "奇偶偶"
        shape_n(3) = "奇偶奇"
        shape_n(4) = "偶奇奇"
        shape_n(5) = "偶奇偶"
        shape_n(6) = "偶偶奇"
        shape_n(7) = "偶偶偶"

        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> Nothing Then
                c_hm = c_hm + 1 '基本号码个数
                Dim reshm As String = Dgw_c.Rows(i).Cells(1).Value
                Dim rehm As String = ""
                For ii = 1 To reshm.Length
                    ' "135" becomes "111" (奇奇奇), "246" becomes "000" (偶偶偶) and "127" becomes "101"
                    ' (奇偶奇).
                    rehm = rehm & (Val(Mid(reshm, ii, 1)) Mod 2).ToString '奇偶
                Next

                Dim qihm(7) As Integer
                ' Stops at the first match. A draw string that is not three characters long
                ' matches no pattern yet still adds to c_hm.
                For ii = 0 To shape_z.Length - 1
                    If rehm = shape_z(ii) Then
                        cishu(ii) = cishu(ii) + 1
                        qihm(ii) = 1
                        Exit For
                    End If
                Next

                ' Same gap and run bookkeeping as in S_TJ_Hew.
                For ii = 0 To qihm.Length - 1
                    If qihm(ii) = 1 Then '出现
                        If dqyl(ii) >= zdyl(ii) Then zdyl(ii) = dqyl(ii) '最大遗漏
                        dqyl(ii) = 0 '当期遗漏处理
                        dqlc(ii) = dqlc(ii) + 1 '连出期数
                    ElseIf qihm(ii) = 0 Then '未出现
                        If dqlc(ii) >= zdlc(ii) Then zdlc(ii) = dqlc(ii) '最大连出
                        dqlc(ii) = 0 '当期连出处理
                        dqyl(ii) = dqyl(ii) + 1 '未出现期数
                    End If
                Next

            End If
        Next

        Dim c_lhead(7) As String
        Dim c_fd(7) As Double
        c_lhead(0) = ""
        c_lhead(1) = ""
        c_lhead(2) = ""
        c_lhead(3) = ""
        c_lhead(4) = ""
        c_lhead(5) = ""
        c_lhead(6) = ""
        c_lhead(7) = ""

        ' Fixed expected percentages in shape_z order, used for the theory and deviation columns.
        c_fd(0) = 17.857
        c_fd(1) = 17.857
        c_fd(2) = 17.857
        c_fd(3) = 7.143
        c_fd(4) = 7.143
        c_fd(5) = 7.143
        c_fd(6) = 7.143
        c_fd(7) = 17.857


        If c_hm = 0 Then c_hm = 1

        For i = 0 To 7
            c_lhead(0) = cishu(i).ToString
            c_lhead(1) = Format(cishu(i) / c_hm * 100, "00.000")
            c_lhead(2) = Format(c_fd(i), "00.000")
            c_lhead(3) = Format(cishu(i) / c_hm * 100 - c_fd(i), "00.000")
            c_lhead(4) = zdyl(i).ToString
            c_lhead(5) = dqyl(i).ToString
            ' Runs are shown minus one, so three hits in a row display as 2.
            If zdlc(i) > 0 Then zdlc(i) = zdlc(i) - 1
            c_lhead(6) = zdlc(i).ToString
            If dqlc(i) > 0 Then dqlc(i) = dqlc(i) - 1
            c_lhead(7) = dqlc(i).ToString


            Dgw_v.Rows.Add(shape_n(i), c_lhead(0), c_lhead(1) & "%", c_lhead(2) & "%", c_lhead(3), c_lhead(4), c_lhead(5), c_lhead(6), c_lhead(7))
        Next

        For i = 0 To 7
            ' A negative deviation is coloured green.
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next

        Dgw_v.Rows.Add()
        ' Footer with the draw count; with no draws it shows 1 because of the guard above.
        Dgw_v.Rows.Add("统计期数", "最近:" & c_hm & "期", "", "", "-为次数偏少")
    End Sub

    '012路余数
    Private Sub S_TJ_xt012()
        ' Reduces each digit modulo 3 and counts the 27 possible remainder patterns, using the
        ' pattern text itself as the row label.
        S_addcolu_tj(8)
        Dim i, ii As Integer
        Dim c_hm As Integer = 0
        Dim c_colheader(8) As String
        c_colheader(0) = "除[3]余数"
        c_colheader(1) = "出现次数"
        c_colheader(2) = "目前概率"
        c_colheader(3) = "理论概率"
        c_colheader(4) = "偏差指数"
        c_colheader(5) = "最大遗漏"
        c_colheader(6) = "当前遗漏"
        c_colheader(7) = "最大连出"
        c_colheader(8) = "当前连出"

        For i = 0 To 8
            Dgw_v.Columns(i).HeaderText = c_colheader(i)
            Dgw_v.Columns(i).DividerWidth = 1 '设置分隔线宽度
        Next

        ' 27 slots, one per shape_z entry.
        Dim cishu(26), dqyl(26), zdyl(26), zdlc(26), dqlc(26) As Integer

        ' The remainder strings are in ascending order, so the index equals 9*first + 3*second +
        ' third remainder; "012" sits at 5 and "210" at 21.
        Dim shape_z(26) As String
        shape_z(0) = "000"
        shape_z(1) = "001"
        shape_z(2) = "002"
        shape_z(3) = "010"
        shape_z(4) = "011"
        shape_z(5) = "012"
        shape_z(6) = "020"
        shape_z(7) = "021"
        shape_z(8) = "022"
        shape_z(9) = "100"
        shape_z(10) = "101"
        shape_z(11) = "102"
        shape_z(12) = "110"
        shape_z(13) = "111"
        shape_z(14) = "112"
        shape_z(15) = "120"
        shape_z(16) = "121"
        shape_z(17) = "122"
        shape_z(18) = "200"
        shape_z(19) = "201"
        shape_z(20) = "202"
        shape_z(21) = "210"
        shape_z(22) = "211"
        shape_z(23) = "212"
        shape_z(24) = "220"
        shape_z(25) = "221"
        shape_z(26) = "222"


        For i = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> Nothing Then
                c_hm = c_hm + 1 '基本号码个数
                Dim reshm As String = Dgw_c.Rows(i).Cells(1).Value
                Dim rehm As String = ""
                For ii = 1 To reshm.Length
                    ' "258" gives "222" (index 26), "147" gives "111" (index 13) and "309" gives
                    ' "000".
                    rehm = rehm & (Val(Mid(reshm, ii, 1)) Mod 3).ToString '012路
                Next

                Dim qihm(26) As Integer
                For ii = 0 To shape_z.Length - 1
                    If rehm = shape_z(ii) Then
                        cishu(ii) = cishu(ii) + 1
                        qihm(ii) = 1
                        Exit For
                    End If
                Next

                ' Same gap and run update as in S_TJ_Hew.
                For ii = 0 To qihm.Length - 1
                    If qihm(ii) = 1 Then '出现
                        If dqyl(ii) >= zdyl(ii) Then zdyl(ii) = dqyl(ii) '最大遗漏
                        dqyl(ii) = 0 '当期遗漏处理
                        dqlc(ii) = dqlc(ii) + 1 '连出期数
                    ElseIf qihm(ii) = 0 Then '未出现
                        If dqlc(ii) >= zdlc(ii) Then zdlc(ii) = dqlc(ii) '最大连出
                        dqlc(ii) = 0 '当期连出处理
                        dqyl(ii) = dqyl(ii) + 1 '未出现期数
                    End If
                Next

            End If
        Next

        Dim c_lhead(26) As String
        For i = 0 To c_lhead.Length - 1
            c_lhead(i) = ""
        Next

        Dim c_fd(26) As Double
        ' Fixed expected percentages in shape_z order; the 0 at index 7 makes that row's deviation
        ' equal its observed share.
        c_fd(0) = 7.143
        c_fd(1) = 1.786
        c_fd(2) = 1.786
        c_fd(3) = 1.786
        c_fd(4) = 1.786
        c_fd(5) = 1.786
        c_fd(6) = 1.786
        c_fd(7) = 0
        c_fd(8) = 1.786
        c_fd(9) = 7.143
        c_fd(10) = 1.786
        c_fd(11) = 1.786
        c_fd(12) = 7.143
        c_fd(13) = 7.143
        c_fd(14) = 7.143
        c_fd(15) = 7.143
        c_fd(16) = 1.786
        c_fd(17) = 7.143
        c_fd(18) = 7.143
        c_fd(19) = 1.786
        c_fd(20) = 1.786
        c_fd(21) = 1.786
        c_fd(22) = 1.786
        c_fd(23) = 1.786
        c_fd(24) = 7.143
        c_fd(25) = 1.786
        c_fd(26) = 7.143

        ' Guards the percentage division when no draw was counted.
        If c_hm = 0 Then c_hm = 1

        For i = 0 To 26
            c_lhead(0) = cishu(i).ToString
            c_lhead(1) = Format(cishu(i) / c_hm * 100, "00.000")
            c_lhead(2) = Format(c_fd(i), "00.000")
            c_lhead(3) = Format(cishu(i) / c_hm * 100 - c_fd(i), "00.000")
            c_lhead(4) = zdyl(i).ToString
            c_lhead(5) = dqyl(i).ToString
            ' Runs are reported minus one, as in the other tables.
            If zdlc(i) > 0 Then zdlc(i) = zdlc(i) - 1
            c_lhead(6) = zdlc(i).ToString
            If dqlc(i) > 0 Then dqlc(i) = dqlc(i) - 1
            c_lhead(7) = dqlc(i).ToString


            ' The label is the remainder pattern text, such as "012".
            Dgw_v.Rows.Add(shape_z(i), c_lhead(0), c_lhead(1) & "%", c_lhead(2) & "%", c_lhead(3), c_lhead(4), c_lhead(5), c_lhead(6), c_lhead(7))
        Next

        For i = 0 To 26
            ' Checks all 27 category rows for a negative deviation.
            If Mid(Dgw_v.Rows(i).Cells(4).Value.ToString, 1, 1) = "-" Then
                Dgw_v.Rows(i).Cells(4).Style.BackColor = Color.Green
            End If
        Next

        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" & c_hm & "期", "", "", "-为次数偏少")
    End Sub

    '历史重开
    Private Sub S_TJ_hiscwei()
        ' Rebuilds Dgw_v from nothing instead of calling S_addcolu_tj; clearing rows and columns
        ' first drops any earlier table.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        Dim i, ii As Integer
        Dim c_bznum As Integer = 0
        Dim c_repeat As Integer = 0
        '历史期数，统计期数
        Dim qs_ls, qs_tj As Integer


        ' Four text columns: period id, draw, repeat count, and the earlier period ids with the
        ' same draw.
        Dim dgcolu(3) As DataGridViewTextBoxColumn
        For ii = 0 To dgcolu.Length - 1
            dgcolu(ii) = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(dgcolu(ii))
        Next

        Dgw_v.Columns(0).Width = 75
        Dgw_v.Columns(1).Width = 65
        Dgw_v.Columns(2).Width = 145
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1 '设置分隔线宽度
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(2).DividerWidth = 1


        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue


        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖号"


        ' qs_ls counts non-empty draws so the window below can be taken from the end.
        For ii = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(ii).Cells(1).Value.ToString <> Nothing Then qs_ls = qs_ls + 1 '开奖号个数
        Next

        ' Window size qs_tj: 50 by default, all draws for "全部", otherwise the number Val reads
        ' from the text (0 if it reads none).
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            qs_tj = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            qs_tj = qs_ls
        Else
            qs_tj = Val(Cmb_d_q.Text)
        End If


        Dim dqhm, hlhm, b_qhjl As String
        dqhm = "" : hlhm = "" : b_qhjl = ""
        ' Copies period id and draw for the last qs_tj non-empty rows. With qs_ls = 120 and qs_tj
        ' = 50 the threshold is 70, so draws 71 to 120 are added; if qs_tj exceeds qs_ls the
        ' threshold is negative and every draw is copied.
        For ii = 0 To Dgw_c.RowCount - 1
            If Dgw_c.Rows(ii).Cells(1).Value.ToString <> Nothing Then
                c_bznum = c_bznum + 1 '开奖号个数
                dqhm = Dgw_c.Rows(ii).Cells(0).Value
                hlhm = Dgw_c.Rows(ii).Cells(1).Value

                '如果期数是全部则不跳过，全部的话,c_bznum >(qs_ls-qs_ls) 总是成立，全部记录
                If c_bznum > (qs_ls - qs_tj) Then Dgw_v.Rows.Add(dqhm, hlhm)
            End If
        Next


        ' ii_hs counts processed rows and ends equal to the number of window rows.
        Dim ii_hs As Integer = 0
        Bar.Value = 0 : Bar.Visible = True
        ' The bar moves once per 20 rows: for 50 rows Maximum is Int(2.5)+1 = 3 and the bar
        ' reaches 2, so Value stays below Maximum.
        Bar.Maximum = Int(Dgw_v.RowCount / 20) + 1

        '开奖号码重现数，进度计数
        Dim kjhm_cxs, kjhm_cxc As Integer
        kjhm_cxs = 0 : kjhm_cxc = 0

        ' Walks the window from the last row upward, and for each row scans only the rows above
        ' it. A draw is therefore compared only with earlier draws inside the window. The
        ' comparison is on trimmed text, so "123" and "321" differ. The work grows with the square
        ' of the window size.
        For i = Dgw_v.RowCount - 1 To 0 Step -1
            ii_hs = ii_hs + 1
            c_repeat = 0 : b_qhjl = "" '返回重复次数，期号记录
            For ti As Integer = i - 1 To 0 Step -1 '从本期的上一期循环到开头
                If Trim(Dgw_v.Rows(i).Cells(1).Value.ToString) = Trim(Dgw_v.Rows(ti).Cells(1).Value.ToString) Then
                    c_repeat = c_repeat + 1
                    ' Period ids are appended nearest first, each followed by ", ".
                    b_qhjl = b_qhjl & Dgw_v.Rows(ti).Cells(0).Value & ", "
                End If
            Next

            ' kjhm_cxs counts window draws that match at least one earlier draw, not the total
            ' number of matches.
            If c_repeat > 0 Then kjhm_cxs = kjhm_cxs + 1 '重复出现的期数
            Dgw_v.Rows(i).Cells(2).Value = c_repeat
            Dgw_v.Rows(i).Cells(3).Value = b_qhjl


            ' Advances the bar by one for every 20 rows processed.
            If ii_hs Mod 20 = 0 Then
                kjhm_cxc = kjhm_cxc + 1
                Bar.Value = kjhm_cxc
            End If
        Next

        For i = 0 To Dgw_v.RowCount - 1
            ' Every row is a data row at this point, since the footer rows are added only
            ' afterwards.
            If Dgw_v.Rows(i).Cells(2).Value > 0 Then
                Dgw_v.Rows(i).Cells(2).Style.ForeColor = Color.Red
            End If
        Next


        ' The last column, holding the id list, keeps its default sorting and alignment.
        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        ' ii_hs equals the number of window rows, so the headers state the window actually used.
        Dgw_v.Columns(2).HeaderText = "近【" & ii_hs & "】期内" & vbCrLf & "本期开奖号重现次数"
        Dgw_v.Columns(3).HeaderText = "近【" & ii_hs & "】期内" & vbCrLf & "本期开奖号重现期期号"

        ' Share of window draws that repeat an earlier one, rounded to a whole percent and padded
        ' to width 4: 6 of 50 gives "  12%".
        dqhm = "" : dqhm = Format(kjhm_cxs / ii_hs * 100, "0").PadLeft(4) & "%"
        ' Footer: a label row, a row with the window size and column captions, then a row with the
        ' ratio and a description.
        Dgw_v.Rows.Add("开奖期")
        Dgw_v.Rows.Add("", "期数: " & ii_hs, "重出比率", "          功能说明")
        Dgw_v.Rows.Add("", "", dqhm, "    检验当期开奖号码,在选定的开奖历史范围内是否整体重现。")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 60

        ' Only the last two footer rows get the Khaki background; the "开奖期" row keeps the column
        ' colours.
        For i = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 2 Step -1
            For ii = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(i).Cells(ii).Style.BackColor = Color.Khaki
            Next
        Next

        Bar.Value = 0 : Bar.Visible = False

        ' Selects the bottom row so the footer is scrolled into view.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
#End Region


End Class
