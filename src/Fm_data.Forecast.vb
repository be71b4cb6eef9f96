' Back-tests ten forecasting rules against the draw history in Dgw_v, filling the grid with each
' rule's prediction, a pass or fail mark and a per-row count of failures. S_YC_RC walks the rows
' in order. For each row it builds a seed from the draws of earlier rows, passes it to the F_JH_*
' functions, stores their results in the shared PYCQ array and scores the row's own draw against
' them. Per-rule pass counts and a histogram of failure totals build up during the walk. After the
' grid is sorted, they are written out as eight summary rows. KJHSDAKW and KREGQ decide how far
' down the walk scores rows.
Partial Public Class Fm_data

    ''' <summary>
    ''' When this equals 1, S_YC_RC scores every row. Any other value stops scoring after the row
    ''' found through KREGQ and adds a marker text to the summary.
    ''' </summary>
    Dim KJHSDAKW As Integer
    ''' <summary>
    ''' Read with Val and compared with the column-0 value of each row to find where scoring stops
    ''' when KJHSDAKW is not 1.
    ''' </summary>
    Dim KREGQ As String

    ''' <summary>
    ''' Slots 1 to 10 hold the ten predictions made for the row scored most recently; slot 0 is
    ''' never filled here. After S_YC_RC returns, they still hold the values for the last scored
    ''' row.
    ''' </summary>
    Public PYCQ() As String

    '=============================================================
    Private Sub S_YC_RC()

        Dim i As Integer
        Dim p As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim i5 As Integer
        Dim qh, qh1, qh2 As Integer
        Dim my_j As Integer
        Dim ii As Integer
        Dim gqh As Integer
        Dim qimod As String
        Dim zjg As String

        qh = 0
        p = 0

        gqh = 0

        qh1 = 0
        qh2 = 0

        ii = 0
        my_j = 0

        S_addcolu_jh(22)

        Dgw_v.ColumnHeadersHeight = 45

        qimod = ""

        Dim No() As String
        Dim vPY_ok() As Integer
        Dim ZHCDXH() As Integer

        ' Finds the first row whose column-0 number is greater than Val(KREGQ); if no row
        ' qualifies, the last row is used.
        For i = 0 To Dgw_v.RowCount - 1
            If Val(Dgw_v.Rows(i).Cells(0).Value.ToString) > Val(KREGQ) Then
                qh1 = i
                qh2 = 1
                Exit For
            End If
        Next
        If qh2 = 0 Then qh1 = Dgw_v.RowCount - 1


        ' gqh is the last row index that gets scored. Rows after it still count toward the
        ' progress bar but keep their existing cell values.
        If KJHSDAKW = 1 Then
            gqh = Dgw_v.RowCount - 1
        Else
            gqh = qh1
            qimod = "[未注册]"
        End If


        ' Holds 23 headers, so the grid built by S_addcolu_jh must have no more than 23 columns.
        ' The layout is date and draw, then ten pairs of prediction and check columns, then the
        ' row's failure total.
        ReDim No(22)
        No(0) = "期号"
        No(1) = "开奖号"
        No(2) = "通杀"
        No(3) = "验"
        No(4) = "胆码"
        No(5) = "验"
        No(6) = "杀和尾"
        No(7) = "验"
        No(8) = "杀跨度"
        No(9) = "验"
        No(10) = "杀10注"
        No(11) = "验"
        No(12) = "杀奇偶"
        No(13) = "验"
        No(14) = "杀质合"
        No(15) = "验"
        No(16) = "杀大小"
        No(17) = "验"
        No(18) = "杀余数"
        No(19) = "验"
        No(20) = "杀组合"
        No(21) = "验"
        No(22) = "本期总错项"

        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).HeaderText = No(i)
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        ' Gives the even prediction columns blue styling and the odd check column after each one
        ' red text. The last column, which holds the total, is not styled here.
        For i = 2 To Dgw_v.ColumnCount - 2 Step 2
            Dgw_v.Columns(i).DefaultCellStyle.BackColor = Color.LightBlue
            Dgw_v.Columns(i).DefaultCellStyle.ForeColor = Color.Blue
            Dgw_v.Columns(i + 1).DefaultCellStyle.ForeColor = Color.Red
        Next

        Bar.Value = 0

        Bar.Visible = True
        Bar.Maximum = Int(Dgw_c.RowCount / 100) + 1

        ' vPY_ok(1..10) counts passes per rule. ZHCDXH(n) counts rows with exactly n failures, and
        ' since n ranges from 0 to 10, eleven slots cover every case.
        ReDim vPY_ok(17)
        ReDim ZHCDXH(10)
        ReDim PYCQ(10)

        Dim OldQh, OldKJH As String

        OldQh = ""
        OldKJH = ""

        ' Seed used for the first three rows, which have no three earlier draws to build one from.
        Dim ShJCXQH2 As String = "16723767489861167237674898615237845093861523750938615237"

        '-------------------------------------------------------------

        For i = 0 To Dgw_v.RowCount - 1

            qh = qh + 1


            ' From row 3 on, the seed joins the draws of rows i-1, i-3 and i-2, in that order, so
            ' each prediction depends only on earlier rows.
            If i > 2 Then ShJCXQH2 = Dgw_v.Rows(i - 1).Cells(1).Value.ToString & Dgw_v.Rows(i - 3).Cells(1).Value.ToString & Dgw_v.Rows(i - 2).Cells(1).Value.ToString

            If Not i > gqh Then

                ' Counts scored rows that have a real draw; this count is the denominator for
                ' every percentage in the summary.
                If Dgw_v.Rows(i).Cells(1).Value.ToString <> vbNullString And Dgw_v.Rows(i).Cells(1).Value <> "?" Then ii = ii + 1

                OldQh = Dgw_v.Rows(i).Cells(0).Value
                OldKJH = Dgw_v.Rows(i).Cells(1).Value

                Dim No2(11) As String
                For i3 = 0 To No2.Length - 1
                    No2(i3) = ""
                Next

                Dim aa, bb, cc, dd As Integer
                Dim TNUMB() As Integer
                aa = 0
                bb = 0
                cc = 0
                dd = 0
                ReDim TNUMB(2)
                ' Splits the draw into single digits, with Val turning non-digits into 0. There
                ' are only three slots, so the draw is expected to have at most three characters,
                ' and missing digits stay 0.
                For i4 = 1 To OldKJH.Length
                    i5 = Val(Mid(OldKJH, i4, 1))
                    bb = bb + 1
                    TNUMB(bb - 1) = i5
                Next


                ' Three digit pairs from positions 1-2, 2-3 and 1-3, each passed through
                ' F_sortstr_num, for comparison with the combination prediction.
                Dim ZUHE(2) As String
                ZUHE(0) = KFun.F_sortstr_num(Mid(OldKJH, 1, 2))
                ZUHE(1) = KFun.F_sortstr_num(Mid(OldKJH, 2, 2))
                ZUHE(2) = KFun.F_sortstr_num(Mid(OldKJH, 1, 1) & Mid(OldKJH, 3, 1))

                For i3 = 0 To TNUMB.Length - 1
                    cc = cc + TNUMB(i3)
                Next

                ' Keeps the last digit of the digit sum. For example, the digits 7, 8 and 9 sum to
                ' 24, which gives 4.
                cc = cc - Int(cc / 10) * 10
                dd = KFun.F_Kuadu(OldKJH, 2)

                Dim KQNO, KXNO, KQB, KOUJ As String
                KQNO = "" : KXNO = "" : KQB = "" : KOUJ = "" : zjg = ""
                ' Builds one character per digit for each pattern. For the draw 385, parity gives
                ' "101", remainder by 3 gives "022" and the above-3 test gives "011".
                For i3 = 0 To TNUMB.Length - 1
                    KQNO = KQNO & (TNUMB(i3) Mod 2).ToString
                    KOUJ = KOUJ & (TNUMB(i3) Mod 3).ToString

                    KXNO = KXNO & KFun.F_zh_int(TNUMB(i3)).ToString

                    If TNUMB(i3) > 3 Then
                        KQB = KQB & "1"
                    Else
                        KQB = KQB & "0"
                    End If
                Next


                PYCQ(1) = F_JH_allkill(ShJCXQH2)
                PYCQ(2) = F_JH_alldan(ShJCXQH2)
                PYCQ(3) = F_JH_hew(ShJCXQH2)
                PYCQ(4) = F_JH_kua(ShJCXQH2)
                PYCQ(5) = F_JH_ten(ShJCXQH2)
                PYCQ(6) = F_JH_jr(ShJCXQH2)
                PYCQ(7) = F_JH_zh(ShJCXQH2)
                PYCQ(8) = F_JH_dx(ShJCXQH2)
                PYCQ(9) = F_JH_ys(ShJCXQH2)
                PYCQ(10) = F_JH_zuhe(ShJCXQH2)


                ' The characters of the tenth-rule prediction, held in a 1-based Collection that
                ' the triple loop below reads.
                Dim SET_tenM As New Collection

                For ii5 = 1 To PYCQ(5).Length
                    SET_tenM.Add(Mid(PYCQ(5), ii5, 1))
                Next


                my_j = 0

                ' The kill-number rule fails when any digit of the draw equals the predicted
                ' number.
                For i4 = 0 To TNUMB.Length - 1    '通杀
                    If TNUMB(i4) = Val(PYCQ(1)) Then
                        my_j = 1
                        Exit For
                    End If
                Next

                If my_j > 0 Then
                    No2(1) = "×" : aa = aa + 1
                Else
                    No2(1) = "√"
                    vPY_ok(1) = vPY_ok(1) + 1
                End If

                '----------------------
                '胆
                my_j = 0

                ' The core-digit rule fails only when none of the draw's digits appears among the
                ' predicted characters.
                For i4 = 0 To TNUMB.Length - 1
                    For i5 = 1 To PYCQ(2).Length
                        If TNUMB(i4).ToString = Mid(PYCQ(2), i5, 1) Then my_j = 1
                    Next
                Next

                If my_j = 0 Then
                    No2(2) = "×" : aa = aa + 1
                Else
                    No2(2) = "√"
                    vPY_ok(2) = vPY_ok(2) + 1
                End If

                '和尾
                If cc = Val(PYCQ(3)) Then
                    No2(3) = "×" : aa = aa + 1
                Else
                    No2(3) = "√"
                    vPY_ok(3) = vPY_ok(3) + 1
                End If

                '跨度
                If dd = Val(PYCQ(4)) Then
                    No2(4) = "×" : aa = aa + 1
                Else
                    No2(4) = "√"
                    vPY_ok(4) = vPY_ok(4) + 1
                End If


                '十位
                my_j = 0

                ' Builds every non-decreasing three-character string that can be made from the
                ' predicted characters, repeats allowed; for "12" these are 111, 112, 122 and 222.
                ' The rule fails if the draw equals one of them. Exit For leaves only the
                ' innermost loop, but my_j stays 1 for the rest of the search.
                For a = 1 To SET_tenM.Count
                    For b = 1 To SET_tenM.Count
                        For C1 = 1 To SET_tenM.Count
                            If SET_tenM(a) <= SET_tenM(b) And SET_tenM(b) <= SET_tenM(C1) Then

                                zjg = SET_tenM(a) & SET_tenM(b) & SET_tenM(C1)

                                If OldKJH = zjg Then

                                    my_j = 1
                                    Exit For
                                End If

                            End If
                        Next
                    Next
                Next


                If my_j > 0 Then
                    No2(5) = "×" : aa = aa + 1
                Else
                    No2(5) = "√"
                    vPY_ok(5) = vPY_ok(5) + 1
                End If

                '奇偶
                If KQNO = PYCQ(6) Then
                    No2(6) = "×" : aa = aa + 1
                Else
                    No2(6) = "√"
                    vPY_ok(6) = vPY_ok(6) + 1
                End If

                '质合
                If KXNO = PYCQ(7) Then
                    No2(7) = "×" : aa = aa + 1
                Else
                    No2(7) = "√"
                    vPY_ok(7) = vPY_ok(7) + 1
                End If
                '大小
                If KQB = PYCQ(8) Then
                    No2(8) = "×" : aa = aa + 1
                Else
                    No2(8) = "√"
                    vPY_ok(8) = vPY_ok(8) + 1
                End If

                '余数
                If KOUJ = PYCQ(9) Then
                    No2(9) = "×" : aa = aa + 1
                Else
                    No2(9) = "√"
                    vPY_ok(9) = vPY_ok(9) + 1
                End If

                '组合
                my_j = 0

                For i4 = 0 To ZUHE.Length - 1
                    If ZUHE(i4) = PYCQ(10) Then my_j = 1
                Next

                If my_j > 0 Then
                    No2(10) = "×" : aa = aa + 1
                Else
                    No2(10) = "√"
                    vPY_ok(10) = vPY_ok(10) + 1
                End If

                ' aa is between 0 and 10, which is always within ZHCDXH's bounds.
                No2(11) = aa.ToString
                ZHCDXH(aa) = ZHCDXH(aa) + 1

                '输出结果
                my_j = 0

                ' ii2 runs 2, 4, … 20 on a 23-column grid while my_j runs 1 to 10, so prediction k
                ' goes into column 2k and its mark into column 2k+1.
                For ii2 = 2 To (Dgw_v.ColumnCount - 3) Step 2
                    my_j = my_j + 1
                    Dgw_v.Rows(i).Cells(ii2).Value = PYCQ(my_j)


                    ' A row with an empty or "?" draw shows "?" instead of marks, while its counts
                    ' have already been added above.
                    If Dgw_v.Rows(i).Cells(1).Value.ToString = vbNullString Or Dgw_v.Rows(i).Cells(1).Value.ToString = "?" Then
                        Dgw_v.Rows(i).Cells(ii2 + 1).Value = "?"
                        Dgw_v.Rows(i).Cells(Dgw_v.ColumnCount - 1).Value = "?"
                    Else

                        Dgw_v.Rows(i).Cells(ii2 + 1).Value = No2(my_j)
                        Dgw_v.Rows(i).Cells(Dgw_v.ColumnCount - 1).Value = No2(11)
                    End If

                    If Dgw_v.Rows(i).Cells(ii2 + 1).Value = "×" Then
                        Dgw_v.Rows(i).Cells(ii2 + 1).Style.ForeColor = Color.Black : Dgw_v.Rows(i).Cells(ii2 + 1).Style.BackColor = Color.LightGray
                    End If
                    If Dgw_v.Rows(i).Cells(Dgw_v.ColumnCount - 1).Value.ToString = "0" Then
                        Dgw_v.Rows(i).Cells(Dgw_v.ColumnCount - 1).Style.ForeColor = Color.Red
                        ' Builds the bold font from the form's own Font.
                        Dgw_v.Rows(i).Cells(Dgw_v.ColumnCount - 1).Style.Font = New Font(Font, FontStyle.Bold)
                    End If
                Next

            End If

            ' Moves the bar one step for every 100 rows walked, whether or not the row was scored.
            If qh Mod 100 = 0 Then
                p = p + 1
                Bar.Value = p
                Bar.PerformStep()
            End If

        Next


        ' Turns off sorting by header click, then orders the rows by column 0. The summary rows
        ' are added only after this, so they stay at the bottom.
        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Dim dd2 As System.ComponentModel.ListSortDirection
        dd2 = System.ComponentModel.ListSortDirection.Ascending
        Dgw_v.Sort(Dgw_v.Columns(0), dd2)

        Dgw_v.Rows.Add("", qimod)

        If qimod = "[未注册]" Then Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(1).Style.ForeColor = Color.Blue


        ' Puts the scored-draw count under each check column and in the total column.
        Dgw_v.Rows.Add("数据:", "统计期数:")

        For i = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = ii
        Next
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Dgw_v.ColumnCount - 1).Value = ii

        ' Prevents division by zero in the percentages below; when no row was scored, every
        ' percentage shows 0%.
        If ii = 0 Then ii = 1

        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("当前:", "正确期数:")
        For i = 3 To Dgw_v.ColumnCount - 2 Step 2
            ' Maps check column i to rule (i+1)/2-1, so column 3 maps to rule 1 and column 21 to
            ' rule 10.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = vPY_ok(((i + 1) / 2) - 1).ToString
        Next
        ' Zero-failure row count and its share. For example, 5 of 50 scored rows gives "×0:  5
        ' 10%".
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Dgw_v.ColumnCount - 1).Value = "×0:" & ZHCDXH(0).ToString.PadLeft(3) & Space(2) & Format((ZHCDXH(0) / ii) * 100, "0").PadLeft(1) & "%"

        my_j = 0
        Dgw_v.Rows.Add("", "分项胜率:")
        For i = 3 To Dgw_v.ColumnCount - 2 Step 2
            my_j = my_j + 1

            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = Format((vPY_ok(my_j) / ii) * 100, "0").PadLeft(2) & "%"
        Next
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Dgw_v.ColumnCount - 1).Value = "×1:" & ZHCDXH(1).ToString.PadLeft(3) & Space(2) & Format((ZHCDXH(1) / ii) * 100, "0").PadLeft(2) & "%"

        ' Adds three blank rows. The first two receive the ×2 and ×3 histogram entries, and the
        ' last receives the total for four or more failures.
        For i = 0 To 2
            Dgw_v.Rows.Add()
        Next

        my_j = 0
        For i = (Dgw_v.RowCount - 3) To (Dgw_v.RowCount - 2)
            my_j = my_j + 1
            Dgw_v.Rows(i).Cells(Dgw_v.ColumnCount - 1).Value = "×" & (my_j + 1).ToString & ":" & ZHCDXH(my_j + 1).ToString.PadLeft(3) & Space(2) & Format((ZHCDXH(my_j + 1) / ii) * 100, "0").PadLeft(2) & "%"
        Next

        my_j = 0

        For i = 4 To ZHCDXH.Length - 1
            my_j = my_j + ZHCDXH(i)
        Next

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Dgw_v.ColumnCount - 1).Value = "≥4:" & my_j.ToString.PadLeft(3) & Space(2) & Format((my_j / ii) * 100, "0").PadLeft(2) & "%"

        ' Highlights exactly the eight rows added since the sort: marker, count, blank, passes,
        ' rates and three histogram rows.
        For i = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 8 Step -1
            For ii2 = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(i).Cells(ii2).Style.BackColor = Color.Khaki
            Next
        Next

        Bar.Value = 0
        Bar.Visible = False

        ' Makes the last summary row current so the grid shows the bottom of the list.
        If Dgw_v.ColumnCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If

    End Sub
    '=============================================================
End Class
