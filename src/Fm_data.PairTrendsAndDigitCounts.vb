' Builds per-row trend charts and frequency statistics for three-digit draw strings held in column
' 1 of the grids. The three S_zshi methods walk Dgw_v and derive one value per row: the gaps
' between digit pairs, the last digit of the sum of pairwise products, or the last digit of the
' position-weighted digit sum. Each writes that value beside the draw, marks the value that
' occurred with a dot, counts rows since each value last occurred, and appends a label row and a
' totals row. The three S_TJ methods instead read Dgw_c and fill Dgw_v with one summary row per
' digit 1 to 6: count, observed and expected percentage, deviation, and longest and current gap
' and run. Every method first rebuilds Dgw_v's columns through S_addcolu_comm or S_addcolu_tj and
' then writes by fixed column indexes, while the S_zshi methods report progress on Bar every 50
' rows.
Partial Public Class Fm_data

    '*******************************************
    Private Sub S_zshi_dwca()
        Dim I As Integer
        Dim J As Integer
        Dim Qishu As String
        Dim T0 As Integer = 0
        Dim T1 As Integer = 0
        ' H1, H2 and H3 hold the gaps between the first and second, second and third, and first
        ' and third digits; they are not reset per row, so a row with an empty draw repeats the
        ' previous row's gaps.
        Dim H1, H2, H3 As Integer
        ' Dwc arrays tally how often each gap 0 to 5 occurred; Ky arrays hold, per gap value, how
        ' many rows have passed since it last occurred. A gap above 5 would index past these
        ' arrays, so digits are expected to span at most six values, such as 1 to 6.
        Dim Dwc1(5), Dwc2(5), Dwc3(5) As Integer
        Dim Ky1(5), Ky2(5), Ky3(5) As Integer
        ' Layout used below: columns 2, 9 and 16 hold the three gaps, and 3-8, 10-15 and 17-22 are
        ' their trend columns for values 0 to 5, so indexes up to 22 must exist after this call.
        S_addcolu_comm(22)
        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(8).DividerWidth = 1
        Dgw_v.Columns(9).DividerWidth = 1
        Dgw_v.Columns(15).DividerWidth = 1
        Dgw_v.Columns(16).DividerWidth = 1

        Dgw_v.Columns(2).HeaderText = "百十"
        Dgw_v.Columns(9).HeaderText = "十个"
        Dgw_v.Columns(16).HeaderText = "百个"
        For I = 3 To 8
            Dgw_v.Columns(I).HeaderText = (I - 3).ToString
            Dgw_v.Columns(I + 7).HeaderText = (I - 3).ToString
            Dgw_v.Columns(I + 14).HeaderText = (I - 3).ToString
        Next
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.DarkGray
        Next
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(9).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(9).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(16).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(16).DefaultCellStyle.BackColor = Color.LightBlue

        Bar.Value = 0
        Bar.Visible = True
        ' One progress step per 50 rows plus one, matching the T0 increment on every 50th row
        ' below; 120 rows give a maximum of 3.
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1
        Qishu = ""
        For I = 0 To Dgw_v.RowCount - 1
            T1 = T1 + 1
            Qishu = Dgw_v.Rows(I).Cells(1).Value
            ' In VB an empty string compares equal to Nothing, so blank draws skip the calculation
            ' as well.
            If Qishu <> Nothing Then
                ' Example draw 315: H1 = |3-1| = 2, H2 = |1-5| = 4, H3 = |3-5| = 2.
                H1 = Math.Abs(Val(Mid(Qishu, 1, 1)) - Val(Mid(Qishu, 2, 1)))
                H2 = Math.Abs(Val(Mid(Qishu, 2, 1)) - Val(Mid(Qishu, 3, 1)))
                H3 = Math.Abs(Val(Mid(Qishu, 1, 1)) - Val(Mid(Qishu, 3, 1)))
            End If
            Dgw_v.Rows(I).Cells(2).Value = H1
            Dgw_v.Rows(I).Cells(9).Value = H2
            Dgw_v.Rows(I).Cells(16).Value = H3
            Dwc1(H1) = Dwc1(H1) + 1
            Dwc2(H2) = Dwc2(H2) + 1
            Dwc3(H3) = Dwc3(H3) + 1
            ' J walks the six trend columns of each group; the hit column gets a dot and its miss
            ' counter restarts at 0, while every other column shows its incremented miss count. If
            ' gap 2 occurs on one row and not on the next two, column 5 shows the dot, then 1,
            ' then 2.
            For J = 3 To 8
                If H1 = J - 3 Then
                    Ky1(J - 3) = 0
                    Dgw_v.Rows(I).Cells(J).Value = "●"
                    Dgw_v.Rows(I).Cells(J).Style.ForeColor = System.Drawing.Color.Red
                Else
                    Ky1(J - 3) = Ky1(J - 3) + 1
                    Dgw_v.Rows(I).Cells(J).Value = Ky1(J - 3)
                End If
                If H2 = J - 3 Then
                    Ky2(J - 3) = 0
                    Dgw_v.Rows(I).Cells(J + 7).Value = "●"
                    Dgw_v.Rows(I).Cells(J + 7).Style.ForeColor = System.Drawing.Color.Blue
                Else
                    Ky2(J - 3) = Ky2(J - 3) + 1
                    Dgw_v.Rows(I).Cells(J + 7).Value = Ky2(J - 3)
                End If
                If H3 = J - 3 Then
                    Ky3(J - 3) = 0
                    Dgw_v.Rows(I).Cells(J + 14).Value = "●"
                    Dgw_v.Rows(I).Cells(J + 14).Style.ForeColor = System.Drawing.Color.Red
                Else
                    Ky3(J - 3) = Ky3(J - 3) + 1
                    Dgw_v.Rows(I).Cells(J + 14).Value = Ky3(J - 3)
                End If
            Next
            If T1 Mod 50 = 0 Then
                T0 = T0 + 1
                Bar.Value = T0
                Bar.PerformStep()
            End If
        Next
        ' Both closing rows are added after the loop, so they stay out of T1 and the tallies; the
        ' last row lists each value with its total beneath it, and a height of 55 leaves room for
        ' the line breaks.
        Dgw_v.Rows.Add("开奖期", "点击模拟")
        Dgw_v.Rows.Add("", "期数:" & T1, "次数→")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55
        For I = 3 To 8
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = (I - 3).ToString + vbCrLf + vbCrLf + ".." + vbCrLf & Dwc1(I - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 7).Value = (I - 3).ToString + vbCrLf + vbCrLf + ".." + vbCrLf & Dwc2(I - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 14).Value = (I - 3).ToString + vbCrLf + vbCrLf + ".." + vbCrLf & Dwc3(I - 3)
        Next
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next
        Bar.Value = 0
        Bar.Visible = False
        ' Selecting the first cell of the totals row scrolls the grid to the bottom.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
    Private Sub S_zshi_jwhew()
        Dim I, J As Integer
        ' Ky1 holds rows since each tail digit 0 to 9 last appeared and Dwc1 its total count;
        ' columns 4 onward map to these values by J - 4.
        Dim Ky1(9) As Integer
        Dim Dwc1(9) As Integer
        Dim T0 As Integer = 0
        Dim T1 As Integer = 0
        Dim T2 As Integer = 0
        Dim T3 As Integer = 0


        Dim Qishu As String
        S_addcolu_comm(13)
        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(3).DividerWidth = 1

        Dgw_v.Columns(2).HeaderText = "积尾和"
        Dgw_v.Columns(3).HeaderText = "积尾合"
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSkyBlue '紫蓝色这列
        Dgw_v.Columns(3).DefaultCellStyle.BackColor = Color.LightBlue '紫蓝色这列
        For I = 4 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(I).HeaderText = (I - 4).ToString
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.DarkGray
        Next
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1
        Qishu = ""
        For I = 0 To Dgw_v.RowCount - 1
            T1 = T1 + 1
            ' T2 and T3 are reset on each row, so a blank draw counts as a sum and tail of 0.
            T2 = 0
            T3 = 0
            Qishu = Dgw_v.Rows(I).Cells(1).Value
            If Qishu <> Nothing Then
                ' Sum of the three pairwise digit products; for 234 it is 2*3 + 3*4 + 2*4 = 26.
                T2 = Val(Mid(Qishu, 1, 1)) * Val(Mid(Qishu, 2, 1)) + _
                    Val(Mid(Qishu, 2, 1)) * Val(Mid(Qishu, 3, 1)) + _
                    Val(Mid(Qishu, 1, 1)) * Val(Mid(Qishu, 3, 1))
            End If
            ' Int(T2 / 10) * 10 removes the tens and above, leaving the last digit: 26 gives 6. T2
            ' is not negative here, so this equals T2 Mod 10.
            T3 = T2 - Int(T2 / 10) * 10
            Dwc1(T3) = Dwc1(T3) + 1
            ' PadLeft(3) right-aligns sums of up to three digits in this text column.
            Dgw_v.Rows(I).Cells(2).Value = T2.ToString.PadLeft(3)
            Dgw_v.Rows(I).Cells(3).Value = T3
            ' In the hit branch Ky1(T3) and Ky1(J - 4) are the same slot, because T3 equals J - 4.
            For J = 4 To Dgw_v.ColumnCount - 1
                If T3 = J - 4 Then
                    Ky1(T3) = 0
                    Dgw_v.Rows(I).Cells(J).Value = "●"
                    Dgw_v.Rows(I).Cells(J).Style.ForeColor = System.Drawing.Color.Blue
                Else
                    Ky1(J - 4) = Ky1(J - 4) + 1
                    Dgw_v.Rows(I).Cells(J).Value = Ky1(J - 4)
                End If
            Next
            If T1 Mod 50 = 0 Then
                T0 = T0 + 1
                Bar.Value = T0
                Bar.PerformStep()
            End If
        Next
        Dgw_v.Rows.Add("开奖期", "点击模拟")
        ' The empty third value places the arrow label in column 3, beside the count columns that
        ' begin at 4.
        Dgw_v.Rows.Add("", "期数:" & T1, "", "次数→")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55
        For J = 4 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = (J - 4).ToString + vbCrLf + vbCrLf + ".." + vbCrLf & Dwc1(J - 4)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Style.ForeColor = Color.Black
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
    Private Sub S_zshi_weijihew()
        Dim I, J As Integer
        Dim Ky1(9) As Integer
        Dim Dwc1(9) As Integer
        Dim T0 As Integer = 0
        Dim T1 As Integer = 0
        Dim T2 As Integer = 0
        Dim T3 As Integer = 0


        Dim Qishu As String
        S_addcolu_comm(13)
        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(3).DividerWidth = 1

        Dgw_v.Columns(2).HeaderText = "位积和"
        Dgw_v.Columns(3).HeaderText = "位积合"
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSkyBlue '紫蓝色这列
        Dgw_v.Columns(3).DefaultCellStyle.BackColor = Color.LightBlue '紫蓝色这列
        For I = 4 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(I).HeaderText = (I - 4).ToString
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.DarkGray
        Next
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1
        Qishu = ""
        For I = 0 To Dgw_v.RowCount - 1
            T1 = T1 + 1
            ' Resetting per row makes a blank draw yield a weighted sum and tail of 0.
            T2 = 0
            T3 = 0
            Qishu = Dgw_v.Rows(I).Cells(1).Value
            If Qishu <> Nothing Then
                ' Each digit is weighted by its 1-based position across the whole string; T3 holds
                ' the digit here before it is recomputed as the tail. For 234: 1*2 + 2*3 + 3*4 =
                ' 20, tail 0.
                For J = 1 To Qishu.Length
                    T3 = Val(Mid(Qishu, J, 1))
                    T2 = T2 + J * T3
                Next
            End If
            T3 = T2 - Int(T2 / 10) * 10
            Dwc1(T3) = Dwc1(T3) + 1
            ' For a three-digit draw the weighted sum is at most 1*9 + 2*9 + 3*9 = 54, so two
            ' characters are enough.
            Dgw_v.Rows(I).Cells(2).Value = T2.ToString.PadLeft(2)
            Dgw_v.Rows(I).Cells(3).Value = T3
            For J = 4 To Dgw_v.ColumnCount - 1
                If T3 = J - 4 Then
                    Ky1(T3) = 0
                    Dgw_v.Rows(I).Cells(J).Value = "●"
                    Dgw_v.Rows(I).Cells(J).Style.ForeColor = System.Drawing.Color.Red
                Else
                    Ky1(J - 4) = Ky1(J - 4) + 1
                    Dgw_v.Rows(I).Cells(J).Value = Ky1(J - 4)
                End If
            Next
            If T1 Mod 50 = 0 Then
                T0 = T0 + 1
                Bar.Value = T0
                Bar.PerformStep()
            End If
        Next
        Dgw_v.Rows.Add("开奖期", "点击模拟")
        Dgw_v.Rows.Add("", "期数:" & T1, "", "次数→")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55
        For J = 4 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = (J - 4).ToString + vbCrLf + vbCrLf + ".." + vbCrLf & Dwc1(J - 4)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Style.ForeColor = Color.Black
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
    Private Sub S_TJ_allnum()
        S_addcolu_tj(8)
        Dim I, K, J As Integer
        Dim T1 As Integer = 0
        Dim Hpc() As String = {"号码", "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        For I = 0 To Hpc.Length - 1
            Dgw_v.Columns(I).HeaderText = Hpc(I)
            Dgw_v.Columns(I).DividerWidth = 1
        Next
        ' For digits 1 to 6: Ky1 counts total appearances, Ky2 the current rows since last seen,
        ' Ky3 the longest such gap, Ky4 the current run of consecutive rows containing the digit,
        ' and Ky5 the longest run.
        Dim Ky1(6), Ky2(6), Ky3(6), Ky4(6), Ky5(6) As Integer
        For I = 0 To Dgw_c.RowCount - 1
            Dim Tnum As String = ""
            ' An empty cell text compares equal to Nothing, so blank rows are neither counted in
            ' T1 nor advance any streak.
            If Dgw_c.Rows(I).Cells(1).Value.ToString <> Nothing Then
                T1 = T1 + 1
                Tnum = Dgw_c.Rows(I).Cells(1).Value
                ' T0 is recreated per row and flags digits present at least once, so a repeated
                ' digit counts twice in Ky1 but only once for the streaks.
                Dim T0(6) As Integer
                For J = 1 To Tnum.Length
                    K = Val(Mid(Tnum, J, 1))
                    Ky1(K) = Ky1(K) + 1
                    T0(K) = 1
                Next
                For J = 1 To 6
                    If T0(J) = 1 Then
                        ' A gap enters Ky3 only when the digit reappears and ends it; likewise a
                        ' run enters Ky5 only when it breaks.
                        If Ky2(J) >= Ky3(J) Then Ky3(J) = Ky2(J)
                        Ky2(J) = 0
                        Ky4(J) = Ky4(J) + 1
                    ElseIf T0(J) = 0 Then
                        If Ky4(J) >= Ky5(J) Then Ky5(J) = Ky4(J)
                        Ky4(J) = 0
                        Ky2(J) = Ky2(J) + 1
                    End If
                Next
            End If
        Next
        Dim NewRows(7) As String
        NewRows(0) = ""
        NewRows(1) = ""
        NewRows(2) = ""
        NewRows(3) = ""
        NewRows(4) = ""
        NewRows(5) = ""
        NewRows(6) = ""
        NewRows(7) = ""
        ' Forcing T1 to 1 avoids a division by zero when no row was counted; the footer then reads
        ' one period.
        If T1 = 0 Then T1 = 1
        If T1 = 0 Then T1 = 1
        For I = 1 To 6
            NewRows(0) = Ky1(I).ToString
            ' Each counted row holds three digits, so the observed share is appearances over 3 *
            ' T1, compared with 16.667, which is 100 / 6. Example: 18 appearances in 30 rows give
            ' 18 / 90 = 20.000% and a deviation of 3.333.
            NewRows(1) = Format((Ky1(I) / (T1 * 3)) * 100, "0.000")
            NewRows(2) = "16.667"
            NewRows(3) = Format((Ky1(I) / (T1 * 3)) * 100 - 16.667, "0.000")
            NewRows(4) = Ky3(I).ToString
            NewRows(5) = Ky2(I).ToString
            ' Runs are displayed minus one: a digit present in each of the last three rows shows a
            ' current run of 2, and a single appearance shows 0.
            If Ky5(I) > 0 Then Ky5(I) = Ky5(I) - 1
            NewRows(6) = Ky5(I).ToString
            If Ky4(I) > 0 Then Ky4(I) = Ky4(I) - 1
            NewRows(7) = Ky4(I).ToString
            Dgw_v.Rows.Add(I, NewRows(0), NewRows(1) + "%", NewRows(2) + "%", NewRows(3), NewRows(4), NewRows(5), NewRows(6), NewRows(7))
        Next
        ' Rows 0 to 5 are the six digit rows just added; a deviation text starting with a minus
        ' sign means fewer appearances than expected, as the footer legend states, and is shaded
        ' green.
        For I = 0 To 5
            If Mid(Dgw_v.Rows(I).Cells(4).Value.ToString, 1, 1) = "-" Then Dgw_v.Rows(I).Cells(4).Style.BackColor = Color.Green
        Next
        ' A blank spacer row comes before the footer that reports the counted periods.
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" + T1.ToString + "期", "", "", "-为次数偏少")
    End Sub
    Private Sub S_TJ_Bainum()
        S_addcolu_tj(8)
        Dim I, J As Integer
        Dim T0 As Integer = 0
        Dim Hpc() As String = {"百位号码", "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        ' Expected percentages for hundreds digits 1 to 6, read by index I - 1 below.
        Dim Tjp() As Double = {37.5, 26.786, 17.857, 10.714, 5.357, 1.786}
        For I = 0 To Hpc.Length - 1
            Dgw_v.Columns(I).HeaderText = Hpc(I)
            Dgw_v.Columns(I).DividerWidth = 1
        Next

        Dim Ky1(6), Ky2(6), Ky3(6), Ky4(6), Ky5(6) As Integer
        For I = 0 To Dgw_c.RowCount - 1
            Dim Tnum As String = ""
            If Dgw_c.Rows(I).Cells(1).Value.ToString <> Nothing Then
                T0 = T0 + 1
                Tnum = Dgw_c.Rows(I).Cells(1).Value
                Dim T1(6) As Integer
                ' Only the first character is used; here T1 is the per-row presence flag array and
                ' T0 the row count, the reverse of the names in S_TJ_allnum.
                J = Val(Mid(Tnum, 1, 1))
                Ky1(J) = Ky1(J) + 1
                T1(J) = 1
                For J = 1 To 6
                    If T1(J) = 1 Then
                        If Ky2(J) >= Ky3(J) Then Ky3(J) = Ky2(J)
                        Ky2(J) = 0
                        Ky4(J) = Ky4(J) + 1
                    ElseIf T1(J) = 0 Then
                        If Ky4(J) >= Ky5(J) Then Ky5(J) = Ky4(J)
                        Ky4(J) = 0
                        Ky2(J) = Ky2(J) + 1
                    End If
                Next
            End If
        Next
        Dim NewRows(7) As String
        NewRows(0) = ""
        NewRows(1) = ""
        NewRows(2) = ""
        NewRows(3) = ""
        NewRows(4) = ""
        NewRows(5) = ""
        NewRows(6) = ""
        NewRows(7) = ""
        If T0 = 0 Then T0 = 1
        If T0 = 0 Then T0 = 1
        For I = 1 To 6
            NewRows(0) = Ky1(I).ToString
            ' One digit per row, so the share is appearances over T0, and the deviation subtracts
            ' this position's table value. Format "00.000" pads to two integer digits, and a
            ' negative result still begins with a minus sign, which the green shading relies on.
            NewRows(1) = Format((Ky1(I) / T0) * 100, "00.000")
            NewRows(2) = Format(Tjp(I - 1), "00.000")
            NewRows(3) = Format((Ky1(I) / T0) * 100 - Tjp(I - 1), "00.000")
            NewRows(4) = Ky3(I).ToString
            NewRows(5) = Ky2(I).ToString
            If Ky5(I) > 0 Then Ky5(I) = Ky5(I) - 1
            NewRows(6) = Ky5(I).ToString
            If Ky4(I) > 0 Then Ky4(I) = Ky4(I) - 1
            NewRows(7) = Ky4(I).ToString
            Dgw_v.Rows.Add(I, NewRows(0), NewRows(1) + "%", NewRows(2) + "%", NewRows(3), NewRows(4), NewRows(5), NewRows(6), NewRows(7))
        Next

        For I = 0 To 5
            If Mid(Dgw_v.Rows(I).Cells(4).Value.ToString, 1, 1) = "-" Then Dgw_v.Rows(I).Cells(4).Style.BackColor = Color.Green
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" + T0.ToString + "期", "", "", "-为次数偏少")
    End Sub
    Private Sub S_TJ_Shinum()
        S_addcolu_tj(8)
        Dim J, I As Integer
        Dim T0 As Integer = 0
        Dim Hpc() As String = {"十位号码", "出现次数", "目前概率", "理论概率", "偏差指数", "最大遗漏", "当前遗漏", "最大连出", "当前连出"}
        ' Expected percentages for tens digits 1 to 6, read by index I - 1 below.
        Dim Tjp() As Double = {10.714, 17.857, 21.428, 21.428, 17.857, 10.714}
        For I = 0 To Hpc.Length - 1
            Dgw_v.Columns(I).HeaderText = Hpc(I)
            Dgw_v.Columns(I).DividerWidth = 1
        Next
        Dim Ky1(6), Ky2(6), Ky3(6), Ky4(6), Ky5(6) As Integer
        For I = 0 To Dgw_c.RowCount - 1
            Dim Tnum As String = ""
            If Dgw_c.Rows(I).Cells(1).Value.ToString <> Nothing Then
                T0 = T0 + 1
                Tnum = Dgw_c.Rows(I).Cells(1).Value
                Dim T1(6) As Integer
                ' J first holds the second character's digit, and it is used before the loop below
                ' reuses J as its counter.
                J = Val(Mid(Tnum, 2, 1))

                Ky1(J) = Ky1(J) + 1
                T1(J) = 1
                For J = 1 To 6
                    If T1(J) = 1 Then
                        If Ky2(J) >= Ky3(J) Then Ky3(J) = Ky2(J)
                        Ky2(J) = 0
                        Ky4(J) = Ky4(J) + 1
                    ElseIf T1(J) = 0 Then
                        If Ky4(J) >= Ky5(J) Then Ky5(J) = Ky4(J)
                        Ky4(J) = 0
                        Ky2(J) = Ky2(J) + 1
                    End If
                Next
            End If
        Next
        Dim NewRows(7) As String
        NewRows(0) = ""
        NewRows(1) = ""
        NewRows(2) = ""
        NewRows(3) = ""
        NewRows(4) = ""
        NewRows(5) = ""
        NewRows(6) = ""
        NewRows(7) = ""
        If T0 = 0 Then T0 = 1
        If T0 = 0 Then T0 = 1
        For I = 1 To 6
            NewRows(0) = Ky1(I).ToString
            ' The statistics are the same as in S_TJ_Bainum, computed from the tens digit with
            ' this method's own expected table.
            NewRows(1) = Format((Ky1(I) / T0) * 100, "00.000")
            NewRows(2) = Format(Tjp(I - 1), "00.000")
            NewRows(3) = Format((Ky1(I) / T0) * 100 - Tjp(I - 1), "00.000")
            NewRows(4) = Ky3(I).ToString
            NewRows(5) = Ky2(I).ToString
            If Ky5(I) > 0 Then Ky5(I) = Ky5(I) - 1
            NewRows(6) = Ky5(I).ToString
            If Ky4(I) > 0 Then Ky4(I) = Ky4(I) - 1
            NewRows(7) = Ky4(I).ToString
            Dgw_v.Rows.Add(I, NewRows(0), NewRows(1) + "%", NewRows(2) + "%", NewRows(3), NewRows(4), NewRows(5), NewRows(6), NewRows(7))
        Next
        For I = 0 To 5
            If Mid(Dgw_v.Rows(I).Cells(4).Value.ToString, 1, 1) = "-" Then Dgw_v.Rows(I).Cells(4).Style.BackColor = Color.Green
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("统计期数", "最近:" + T0.ToString + "期", "", "", "-为次数偏少")
    End Sub


End Class
