' Builds several trend views of draw history in the Dgw_v grid, one procedure per view. Each
' procedure calls S_addcolu_comm, then labels and colours the columns. It then walks every
' existing row, reads the draw number from column 1, derives a value from its digits and marks the
' matching column with ●. In most views it also writes, in each other column, how many rows have
' passed since that value last appeared. Counts per value are kept in local arrays and written
' into the last of two rows appended after the scan. Bar shows progress during the scan and is
' hidden afterwards.
Partial Public Class Fm_data

    ''' <summary>
    ''' Splits each draw into hundreds, tens and units digits plus the last digit of the digit sum,
    ''' and marks each one's remainder mod 3 in its own group of three columns. Column 14 gets the
    ''' three digit remainders joined as a string.
    ''' </summary>
    Private Sub S_zshi_012()

        S_addcolu_comm(14)  '在dgw_v 生成 n个列标头

        Dim i, j As Integer
        Dim sing As Integer = 0
        Dim dymu As Integer = 0

        ' The thin dividers after columns 4, 7 and 10 close the hundreds, tens and units groups,
        ' so the tail-sum group 11–13 stands apart.
        Dgw_v.Columns(4).DividerWidth = 1          '设置右边框
        Dgw_v.Columns(7).DividerWidth = 1
        Dgw_v.Columns(10).DividerWidth = 1

        Dim strbt(14) As String   ''定义数组1
        strbt(0) = "  期号  " : strbt(1) = "开奖号"
        ' For j = 2..4 this fills three headers at once: 2–4 hundreds, 5–7 tens and 8–10 units,
        ' each suffixed with remainder 0, 1 or 2.
        For j = 2 To 4          '属性行赋值
            strbt(j) = "百" & (j - 2).ToString : strbt(j + 3) = "十" & (j - 2).ToString : strbt(j + 6) = "个" & (j - 2).ToString
        Next
        strbt(11) = "和尾0"
        strbt(12) = "和尾1"
        strbt(13) = "和尾2"
        strbt(14) = "总特征"


        For j = 0 To strbt.Length - 1        '属性行赋值
            Dgw_v.Columns(j).HeaderText = strbt(j)
        Next

        ' With exactly 15 columns, j visits 2, 5, 8 and 11, so each three-column group shows
        ' remainders 0, 1 and 2 in red, black and blue.
        For j = 2 To Dgw_v.ColumnCount - 3 Step 3  ''生成颜色分组线
            Dgw_v.Columns(j).DefaultCellStyle.ForeColor = Color.Red         ' 添加组别颜色
            Dgw_v.Columns(j + 1).DefaultCellStyle.ForeColor = Color.Black
            Dgw_v.Columns(j + 2).DefaultCellStyle.ForeColor = Color.Blue

        Next

        ' Tints the tens group (5–7) and the tail-sum group (11–13), so shaded and plain groups
        ' alternate across the grid.
        For j = 5 To 7
            Dgw_v.Columns(j).DefaultCellStyle.BackColor = Color.LightBlue         ' 添加组别颜色
            Dgw_v.Columns(j + 6).DefaultCellStyle.BackColor = Color.LightBlue
        Next
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).DefaultCellStyle.BackColor = Color.LightSkyBlue       ''总特征


        '=============================
        Bar.Value = 0                           '先设置 进度条初始状态
        Bar.Visible = True
        ' Bar advances by one every 50 rows, so the maximum is the count of full 50-row blocks
        ' plus one. For example, 230 rows gives a maximum of 5, while the value only reaches 4.
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1

        Dim pinch As String = ""
        Dim pinc2 As String = ""

        ' Each array holds three counters, indexed by remainder mod 3, for hundreds, tens, units
        ' and tail sum respectively.
        Dim stutzm(2) As Integer        ' 定义统特长的 数组
        Dim stutzs(2) As Integer
        Dim stutzg(2) As Integer
        Dim stuths(2) As Integer


        For i = 0 To Dgw_v.RowCount - 1
            dymu = dymu + 1
            pinch = Dgw_v.Rows(i).Cells(1).Value   '  取出开奖号
            Dim jhzh(3) As Integer      ' 定义 开奖号数组  和文行 分解
            ' Only the first three characters feed the digit slots, but the loop below sums every
            ' character of pinch into jhzh(3). Val of a non-digit character adds 0.
            jhzh(0) = Val(Mid(pinch, 1, 1)) : jhzh(1) = Val(Mid(pinch, 2, 1)) : jhzh(2) = Val(Mid(pinch, 3, 1))
            For j = 1 To Len(pinch) : jhzh(3) = jhzh(3) + Val(Mid(pinch, j, 1)) : Next  '计算和文行
            pinc2 = ""
            ' The loop stops at index 2, so the tail-sum remainder is left out of the pattern. For
            ' "385" the remainders are 0, 2 and 2, giving "022".
            For j = 0 To jhzh.Length - 2
                pinc2 = pinc2 & (jhzh(j) Mod 3).ToString
            Next
            ''以下为+3 不要删除
            jhzh(3) = jhzh(3) - Int(jhzh(3) / 10) * 10
            ' By this point jhzh(3) holds only the last digit of the sum. For "385" the sum is 16,
            ' and 16 - Int(1.6)*10 = 6, so remainder 0 is counted in stuths(0).
            stutzm(jhzh(0) Mod 3) = stutzm(jhzh(0) Mod 3) + 1
            stutzs(jhzh(1) Mod 3) = stutzs(jhzh(1) Mod 3) + 1
            stutzg(jhzh(2) Mod 3) = stutzg(jhzh(2) Mod 3) + 1
            stuths(jhzh(3) Mod 3) = stuths(jhzh(3) Mod 3) + 1

            ' Each group's column is its base plus the remainder. For "385" the marks land in
            ' column 2 (3 mod 3 = 0), column 7 (8 mod 3 = 2), column 10 (5 mod 3 = 2) and column
            ' 11 (6 mod 3 = 0).
            For j = 2 To 4
                If (jhzh(0) Mod 3) = (j - 2) Then Dgw_v.Rows(i).Cells(j).Value = "●"
                If (jhzh(1) Mod 3) = (j - 2) Then Dgw_v.Rows(i).Cells(j + 3).Value = "●"
                If (jhzh(2) Mod 3) = (j - 2) Then Dgw_v.Rows(i).Cells(j + 6).Value = "●"
                If jhzh(3) Mod 3 = (j - 2) Then Dgw_v.Rows(i).Cells(j + 9).Value = "●"

            Next
            Dgw_v.Rows(i).Cells(Dgw_v.ColumnCount - 1).Value = pinc2


            ' dymu counts scanned rows, so this branch runs once per 50 rows. The progress value
            ' then matches the number of completed blocks.
            If (dymu Mod 50) = 0 Then           ' 如果 单 就执行 进度条动作 每50行 执行一次
                sing = sing + 1
                Bar.Value = sing  '进度条值 赋值

                Bar.PerformStep()      '用以后 不起作用
            End If
        Next

        '=============================
        Dgw_v.Rows.Add("开奖期", "点击模拟")         '= === =添加 出现次数 统计行
        ' Two rows are added after the scan. The first carries the 开奖期/点击模拟 labels, and the second
        ' is the statistics row that all following code addresses as RowCount - 1.
        Dgw_v.Rows.Add("", "[" & dymu & "]期出号次数→")

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(1).Style.Alignment = DataGridViewContentAlignment.BottomRight ''= =========设置右下角

        ' The extra height gives room for the four-line text (label, blank line, dots, count)
        ' built with vbCrLf below.
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55           ''设置行高

        For j = 2 To 4
            ' Each cell shows its group label and remainder above the number of draws that had
            ' that remainder. For example, stutzm(1) is the count of draws whose hundreds digit
            ' mod 3 was 1.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Value = "百" & (j - 2).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & stutzm(j - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j + 3).Value = "十" & (j - 2).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & stutzs(j - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j + 6).Value = "个" & (j - 2).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & stutzg(j - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j + 9).Value = "合" & (j - 2).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & stuths(j - 2)
        Next

        For j = 2 To Dgw_v.ColumnCount - 1           '设置  出现次数 统计行 的背景色  ====== ========
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.ForeColor = Color.Black
        Next


        '=========================
        Bar.Value = 0       '========== 先设置 进度条初始状态
        Bar.Visible = False

        ' Moving the current cell to the statistics row puts the focus on the totals at the bottom
        ' of the grid.
        If Dgw_v.RowCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If

    End Sub

    ''' <summary>
    ''' Shows the value returned by KFun.F_Kuadu for each draw in column 2. Columns 3–8 stand for
    ''' values 0–5, and each holds a ● or a miss count.
    ''' </summary>
    Private Sub S_zshi_kua()  ''
        S_addcolu_comm(8)  '在dgw_v 生成 6个列标头

        Dim i, j As Integer
        Dim sing As Integer = 0
        Dim dymu As Integer = 0  ' 记录 总期号

        Dgw_v.Columns(2).DividerWidth = 1          '设置右边框


        Dgw_v.Columns(2).HeaderText = "跨度"
        Dgw_v.Columns(2).Width = 50
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue   ' 设置列的 背景颜色

        ' Headers 0 to 5 line up with the qishu values tested in the scan; column j stands for
        ' value j - 3.
        For j = 3 To 8
            Dgw_v.Columns(j).HeaderText = (j - 3).ToString
            Dgw_v.Columns(j).DefaultCellStyle.ForeColor = Color.DarkGray
        Next

        '=============================
        Bar.Value = 0                           '先设置 进度条初始状态
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1

        Dim qishu As Integer
        Dim pinch As String = ""

        ' stutz counts how often each value 0–5 occurs. leng holds, per value, the number of rows
        ' since it last occurred, so it must persist across rows.
        Dim stutz(5) As Integer        ' 定义统特长的 数组
        Dim leng(6) As Integer      '  记录长度的 数组

        For i = 0 To Dgw_v.RowCount - 1

            dymu = dymu + 1

            pinch = Dgw_v.Rows(i).Cells(1).Value   '  取出开奖号
            qishu = 0
            ' A row with no draw number keeps qishu at 0, so it is counted and marked as value 0.
            If pinch <> Nothing Then
                qishu = KFun.F_Kuadu(pinch, 2)
            End If

            Dgw_v.Rows(i).Cells(2).Value = qishu      ' 将数值放在 第二行
            ' qishu is used directly as an index, so it must lie in 0..5 for stutz.
            stutz(qishu) = stutz(qishu) + 1
            ' On a hit the counter resets to 0 and the cell shows a blue ●. Every other column's
            ' counter grows by one and is written out. For example, after misses in three
            ' consecutive rows, a column reads 1, 2, 3 down the grid.
            For j = 3 To 8
                If qishu = (j - 3) Then
                    leng(qishu) = 0
                    Dgw_v.Rows(i).Cells(j).Value = "●"    ' 形成特征符
                    Dgw_v.Rows(i).Cells(j).Style.ForeColor = Color.Blue       ' = =  将长度设置为蓝色
                Else
                    leng(j - 3) = leng(j - 3) + 1
                    Dgw_v.Rows(i).Cells(j).Value = leng(j - 3)    ' 形成特征符
                End If
            Next

            If (dymu Mod 50) = 0 Then           ' 如果 单 就执行 进度条动作 每50行 执行一次
                sing = sing + 1
                Bar.Value = sing  '进度条值 赋值

                Bar.PerformStep()      '用以后 不起作用
            End If
        Next
        '=============================
        Dgw_v.Rows.Add("开奖期", "点击模拟")         '= =添加 出现次数 统计行
        ' The statistics row puts the scanned row count in column 1 and an arrow label in column
        ' 2; the per-value counts follow from column 3.
        Dgw_v.Rows.Add("", "期数:" & dymu, "次数→")

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Style.Alignment = DataGridViewContentAlignment.BottomRight ''= =========设置右下角

        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55           ''设置行高

        ''3统特 统找 统长

        For j = 3 To 8
            ' The count for header value j - 3 comes from stutz(j - 3), matching the indexing used
            ' during the scan.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Value = (j - 3).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & stutz(j - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.BackColor = Color.PaleGreen        ' = =  将 统计 行 设置绿色
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.ForeColor = Color.Black

        Next


        '=========================
        Bar.Value = 0       '========== 先设置 进度条初始状态
        Bar.Visible = False

        If Dgw_v.RowCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If

    End Sub

    ''' <summary>
    ''' Shows each draw's digit sum in column 2. From column 3 on, the column index equals the sum
    ''' it stands for, so sums 0–2 have no column of their own.
    ''' </summary>
    Private Sub S_zshi_he()  '显示 和值

        S_addcolu_comm(18)

        Dim i, j As Integer
        Dim sing As Integer = 0
        Dim dymu As Integer = 0  ' 记录 总期号

        Dgw_v.Columns(2).DividerWidth = 1        '设置右边框

        Dgw_v.Columns(2).Width = 50
        Dgw_v.Columns(2).HeaderText = "和值"
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue   ' 设置列的 背景颜色
        ' Headers are the column index itself, so column 10 is headed "10" and marks draws whose
        ' digits sum to 10.
        For j = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(j).HeaderText = j.ToString
            Dgw_v.Columns(j).DefaultCellStyle.ForeColor = Color.DarkGray
        Next

        '=============================
        Bar.Value = 0                           '先设置 进度条初始状态
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1

        Dim qishu As Integer
        Dim pinch As String = ""

        ' Both arrays are indexed by the sum value itself, with bounds 0..18. stutz needs qishu
        ' within that range, and leng needs column indexes within it.
        Dim stutz(18) As Integer        ' 定义统特长的 数组
        Dim leng(18) As Integer      '  记录长度的 数组

        For i = 0 To Dgw_v.RowCount - 1

            dymu = dymu + 1

            pinch = Dgw_v.Rows(i).Cells(1).Value   '  取出开奖号
            qishu = 0

            ' The sum adds every character of the draw number. For example, "385" gives 3 + 8 + 5
            ' = 16.
            If pinch <> Nothing Then
                For j = 1 To pinch.Length
                    qishu = qishu + Val(Mid(pinch, j, 1))
                Next
            End If

            stutz(qishu) = stutz(qishu) + 1


            ' PadLeft(2) right-aligns the sum as text, so " 7" and "16" take the same width.
            Dgw_v.Rows(i).Cells(2).Value = qishu.ToString.PadLeft(2)

            ' A hit resets leng(qishu) and shows a red ●; other columns carry their running miss
            ' count. A sum of 0, 1 or 2 matches no column, so every counter grows on that row.
            For j = 3 To Dgw_v.ColumnCount - 1
                If qishu = j Then
                    leng(qishu) = 0
                    Dgw_v.Rows(i).Cells(j).Value = "●"    ' 形成特征符
                    Dgw_v.Rows(i).Cells(j).Style.ForeColor = Color.Red
                Else
                    leng(j) = leng(j) + 1
                    Dgw_v.Rows(i).Cells(j).Value = leng(j)    ' 形成特征符
                End If
            Next


            If (dymu Mod 50) = 0 Then           ' 如果 单 就执行 进度条动作 每50行 执行一次
                sing = sing + 1
                Bar.Value = sing  '进度条值 赋值
                Bar.PerformStep()      '用以后 不起作用
            End If

        Next

        '=============================
        Dgw_v.Rows.Add("开奖期", "点击模拟")         '= =添加 出现次数 统计行
        Dgw_v.Rows.Add("", "期数:" & dymu, "次数→")

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Style.Alignment = DataGridViewContentAlignment.BottomRight ''= =========设置右下角

        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55           ''设置行高

        ''3统特 统找 统长

        For j = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Value = j.ToString & vbCrLf & vbCrLf & "...." & vbCrLf & stutz(j)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.BackColor = Color.PaleGreen        ' = =  将 统计 行 设置绿色
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.ForeColor = Color.Black
        Next

        '=========================
        Bar.Value = 0       '========== 先设置 进度条初始状态
        Bar.Visible = False

        If Dgw_v.RowCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If


    End Sub
    ''' <summary>
    ''' Shows the last digit of each draw's digit sum in column 2, with columns 3 onward standing
    ''' for digits 0, 1, 2 and so on as their headers show.
    ''' </summary>
    Private Sub S_zshi_hew()  ''------------------- 显示 和尾 -----==== ----

        S_addcolu_comm(12)

        Dim i, j As Integer
        Dim sing As Integer = 0
        Dim dymu As Integer = 0  ' 记录 总期号

        ' Dividers on both column 1 and column 2 frame the value column between the draw number
        ' and the per-digit columns.
        Dgw_v.Columns(1).DividerWidth = 1        '设置右边框
        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(2).Width = 50
        Dgw_v.Columns(2).HeaderText = "合值"
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue   ' 设置列的 背景颜色

        For j = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(j).HeaderText = (j - 3).ToString
            Dgw_v.Columns(j).DefaultCellStyle.ForeColor = Color.DarkGray
        Next

        '=============================
        Bar.Value = 0                           '先设置 进度条初始状态
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1

        Dim qishu As Integer
        Dim pinch As String = ""

        Dim stutz(9) As Integer        ' 定义统特长的 数组
        Dim leng(9) As Integer      '  记录长度的 数组

        For i = 0 To Dgw_v.RowCount - 1

            dymu = dymu + 1

            pinch = Dgw_v.Rows(i).Cells(1).Value   '  取出开奖号
            qishu = 0

            If pinch <> Nothing Then
                For j = 1 To pinch.Length
                    qishu = qishu + Val(Mid(pinch, j, 1))
                Next
            End If

            ''  以下为 数值+3 不要删除
            qishu = qishu - Int(qishu / 10) * 10

            ' qishu has already been cut to the last digit of the sum. For example, "479" sums to
            ' 20 and leaves 0, while "385" sums to 16 and leaves 6, so it lands in column 9.
            stutz(qishu) = stutz(qishu) + 1

            Dgw_v.Rows(i).Cells(2).Value = qishu.ToString

            For j = 3 To Dgw_v.ColumnCount - 1
                ' Column j stands for tail digit j - 3, so leng and stutz share the same 0..9
                ' indexing as the headers.
                If qishu = j - 3 Then
                    leng(j - 3) = 0
                    Dgw_v.Rows(i).Cells(j).Value = "●"    ' 形成特征符
                    Dgw_v.Rows(i).Cells(j).Style.ForeColor = Color.Red
                Else
                    leng(j - 3) = leng(j - 3) + 1
                    Dgw_v.Rows(i).Cells(j).Value = leng(j - 3)    ' 形成特征符
                End If
            Next


            If (dymu Mod 50) = 0 Then           ' 如果 单 就执行 进度条动作 每50行 执行一次
                sing = sing + 1
                Bar.Value = sing  '进度条值 赋值
                Bar.PerformStep()      '用以后 不起作用
            End If

        Next

        '=============================
        Dgw_v.Rows.Add("开奖期", "点击模拟")         '= =添加 出现次数 统计行
        Dgw_v.Rows.Add("", "期数:" & dymu, "次数→")

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Style.Alignment = DataGridViewContentAlignment.BottomRight ''= =========设置右下角

        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55           ''设置行高

        ''3统特 统找 统长

        For j = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Value = (j - 3).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & stutz(j - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.BackColor = Color.PaleGreen        ' = =  将 统计 行 设置绿色
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.ForeColor = Color.Black
        Next

        '=========================
        Bar.Value = 0       '========== 先设置 进度条初始状态
        Bar.Visible = False

        If Dgw_v.RowCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If


    End Sub

    ''' <summary>
    ''' Computes three pairwise digit sums (hundreds+tens, tens+units, hundreds+units) and lays out
    ''' three blocks. Each block has a value column (2, 14, 26) followed by eleven columns for sums
    ''' 2 to 12.
    ''' </summary>
    Private Sub S_zshi_dwhew()  '  --------- 显示  两位合-----------

        S_addcolu_comm(37)

        Dim i, j As Integer
        Dim sing As Integer = 0
        Dim dymu As Integer = 0  ' 记录 总期号

        ' Dividers on either side of columns 14 and 26, plus after column 2, separate the three
        ' blocks.
        Dgw_v.Columns(2).DividerWidth = 1   '    百十
        Dgw_v.Columns(13).DividerWidth = 1   '   十下到 
        Dgw_v.Columns(14).DividerWidth = 1   '   十个
        Dgw_v.Columns(25).DividerWidth = 1   '    百下到
        Dgw_v.Columns(26).DividerWidth = 1   '   百个


        Dgw_v.Columns(2).HeaderText = "百十"
        Dgw_v.Columns(14).HeaderText = "十个"
        Dgw_v.Columns(26).HeaderText = "百个"

        ' One loop fills all three blocks, because each block is offset by 12 columns. Column j, j
        ' + 12 and j + 24 all stand for sum j - 1.
        For j = 3 To 13

            Dgw_v.Columns(j).HeaderText = (j - 1).ToString
            Dgw_v.Columns(j + 12).HeaderText = (j - 1).ToString
            Dgw_v.Columns(j + 24).HeaderText = (j - 1).ToString
        Next

        For j = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(j).DefaultCellStyle.ForeColor = Color.DarkGray
        Next

        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue   ' 百十设置列的 背景颜色
        Dgw_v.Columns(14).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(14).DefaultCellStyle.BackColor = Color.LightBlue   ' 十个设置列的 背景颜色
        Dgw_v.Columns(26).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(26).DefaultCellStyle.BackColor = Color.LightBlue   ' 百个设置列的 背景颜色

        '=============================    
        Bar.Value = 0                           '先设置 进度条初始状态
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1

        Dim pinch As String = ""         '定义一个备判断的字符串

        ' The three stutz arrays count how often each pair sum occurs. The three leng arrays hold
        ' rows since each sum last appeared, indexed by the sum value with bounds 0..12.
        Dim stutzbs(12) As Integer        ' 定义统特长的 数组
        Dim stutzsg(12) As Integer
        Dim stutzbg(12) As Integer

        Dim lengbs(12) As Integer      '  记录长度的 数组
        Dim lengsg(12) As Integer
        Dim lengbg(12) As Integer

        Dim bs_hz, sg_hz, bg_hz As Integer

        For i = 0 To Dgw_v.RowCount - 1

            dymu = dymu + 1

            pinch = Dgw_v.Rows(i).Cells(1).Value   '  取出开奖号
            ' If column 1 is empty, the three sums are not recomputed, so they keep the values
            ' from the previous row.
            If pinch <> Nothing Then
                ''以下为+3 不要删除
                bs_hz = Val(Mid(pinch, 1, 1)) + Val(Mid(pinch, 2, 1))    ' 百和 十
                sg_hz = Val(Mid(pinch, 2, 1)) + Val(Mid(pinch, 3, 1))    ' 十 和个
                bg_hz = Val(Mid(pinch, 1, 1)) + Val(Mid(pinch, 3, 1))    ' 百和 个
            End If


            Dgw_v.Rows(i).Cells(2).Value = bs_hz.ToString.PadLeft(2)      ' 将数值放在 百十和值 置列中
            Dgw_v.Rows(i).Cells(14).Value = sg_hz.ToString.PadLeft(2)   ' 将数值放在 十个值 置列中
            Dgw_v.Rows(i).Cells(26).Value = bg_hz.ToString.PadLeft(2)     ' 将数值放在 百个和值 置列中

            ' Each pair sum is used as an index, so it must stay within 0..12 for these arrays.
            stutzbs(bs_hz) = stutzbs(bs_hz) + 1      '  行成统计 数组
            stutzsg(sg_hz) = stutzsg(sg_hz) + 1      '  行成统计 数组
            stutzbg(bg_hz) = stutzbg(bg_hz) + 1      '  行成统计 数组

            ' Sum j - 1 maps to column j in the first block. For "124", the hundreds+tens sum 3
            ' hits column 4, the tens+units sum 6 hits column 19 (7 + 12), and the hundreds+units
            ' sum 5 hits column 30 (6 + 24).
            For j = 3 To 13
                '以下为+3 不要删除

                If bs_hz = j - 1 Then           '================== 百十
                    lengbs(j - 1) = 0
                    Dgw_v.Rows(i).Cells(j).Value = "●"    ' 形成特征符
                    Dgw_v.Rows(i).Cells(j).Style.ForeColor = Color.Red
                Else
                    lengbs(j - 1) = lengbs(j - 1) + 1
                    Dgw_v.Rows(i).Cells(j).Value = lengbs(j - 1)    ' 形成特征符
                End If

                If sg_hz = j - 1 Then            '================== 十个
                    lengsg(j - 1) = 0
                    Dgw_v.Rows(i).Cells(j + 12).Value = "●"    ' 形成特征符
                    Dgw_v.Rows(i).Cells(j + 12).Style.ForeColor = Color.Blue ' = =  将长度设置为蓝色
                Else
                    lengsg(j - 1) = lengsg(j - 1) + 1
                    Dgw_v.Rows(i).Cells(j + 12).Value = lengsg(j - 1)    ' 形成特征符
                End If

                If bg_hz = j - 1 Then            '================== 百个
                    lengbg(j - 1) = 0
                    Dgw_v.Rows(i).Cells(j + 24).Value = "●"    ' 形成特征符
                    Dgw_v.Rows(i).Cells(j + 24).Style.ForeColor = Color.Red
                Else
                    lengbg(j - 1) = lengbg(j - 1) + 1
                    Dgw_v.Rows(i).Cells(j + 24).Value = lengbg(j - 1)    ' 形成特征符
                End If

            Next


            If (dymu Mod 50) = 0 Then           ' 如果 单 就执行 进度条动作 每50行 执行一次
                sing = sing + 1
                Bar.Value = sing  '进度条值 赋值
                Bar.PerformStep()      '用以后 不起作用
            End If

        Next

        '=============================
        Dgw_v.Rows.Add("开奖期", "点击模拟")         '= =添加 出现次数 统计行
        Dgw_v.Rows.Add("", "期数:" & dymu, "次数→")

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Style.Alignment = DataGridViewContentAlignment.BottomRight ''= =========设置右下角

        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55           ''设置行高

        ''3统特 统找 统长

        For j = 3 To 13
            ' Each statistics cell shows the sum value over its occurrence count, taken from the
            ' same j - 1 index used during the scan.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Value = (j - 1).ToString & vbCrLf & vbCrLf & ".." & vbCrLf & stutzbs(j - 1)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j + 12).Value = (j - 1).ToString & vbCrLf & vbCrLf & ".." & vbCrLf & stutzsg(j - 1)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j + 24).Value = (j - 1).ToString & vbCrLf & vbCrLf & ".." & vbCrLf & stutzbg(j - 1)
        Next

        ' Styling starts at column 3, so the value column 2 keeps the alignment and default look
        ' set earlier.
        For j = 3 To Dgw_v.ColumnCount - 1           '设置  出现次数 统计行 的背景色  ====== ========
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(j).Style.ForeColor = Color.Black
        Next
        '=========================
        ' =========== 显示了整个表
        Bar.Value = 0       '========== 先设置 进度条初始状态
        Bar.Visible = False

        If Dgw_v.RowCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If

    End Sub


End Class
