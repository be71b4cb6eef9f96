' Builds a one-key check table in the Dgw_v grid from the draw history in Dgw_c, scoring each of
' the latest periods against a candidate set. For every selected period it derives strings from
' three earlier draws via F_JH_alldan and F_JH_ten, calls S_3x_touzu, then prunes the shared ZiTzu
' table with three filters. It records how many rows survive and whether that period's own result
' is among them. Afterwards the grid is sorted by period, misses are greyed, and summary rows with
' count, average, extremes and hit rate are appended.
Imports System.Data.OleDb
Partial Public Class Fm_data

    ''' <summary>
    ''' Candidate table whose column 0 holds the values compared against; it must hold rows after
    ''' each S_3x_touzu call, because this class reads and deletes them right after it.
    ''' </summary>
    Dim ZiTzu As DataTable


    ''' <summary>
    ''' Rebuilds Dgw_v from scratch on each run, so any earlier result columns and rows are
    ''' discarded.
    ''' </summary>
    Private Sub S_JH_Onekey()
        Dim j1, j2, s1, d1, d2 As Integer
        Dim max, min, sum As Integer
        Dim i, j, k, ii, jj, kk, l, n As Integer

        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        s1 = 0
        j1 = 0
        j2 = 0
        d1 = 0
        d2 = 0

        n = 0
        k = 0
        l = 0

        max = -1000
        min = 1000
        sum = 0

        Dim Dgw_c_value_q As String               '当前期
        Dim Dgw_c_value_h As String
        Dim Ziliao1, Ziliao2 As String
        Dim Dgw_d_value_q As String

        Dim Textt1 As String


        '-----------------------------------------------------------------
        Dim column(4) As DataGridViewTextBoxColumn
        '生成单元格
        For x = 0 To column.Length - 1
            column(x) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(column(x))
        Next
        '列宽
        Dgw_v.Columns(0).Width = 75         '期数           
        Dgw_v.Columns(1).Width = 75         '开奖号码 
        Dgw_v.Columns(2).Width = 110        '速查杀
        Dgw_v.Columns(3).Width = 110        '速查杀验证

        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        '列背景色
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise         '期数           
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque          '开奖号码 
        '列前景色
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red             '开奖号码
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue            '速查杀
        Dgw_v.Columns(3).DefaultCellStyle.ForeColor = Color.Red             '速查杀验证

        '标题名
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "一键中奖注数"
        Dgw_v.Columns(3).HeaderText = "一键中奖验证"

        '标题行高
        Dgw_v.ColumnHeadersHeight = 35

        '-----------------------------------------------------------------

        j1 = 0
        j2 = 0
        s1 = 0
        d1 = 0
        Dim dq_2 As String
        ' j1 counts the non-empty results in column 1 of Dgw_c; together with d1 it picks which
        ' periods get checked.
        For i = 0 To Dgw_c.RowCount - 1
            dq_2 = Dgw_c.Rows(i).Cells(1).Value.ToString
            If dq_2 <> vbNullString Then
                j1 = j1 + 1
            End If
        Next i

        Dim q_s As String
        q_s = Cmb_d_q.Text
        ' The period count comes from Cmb_d_q: blank or "-----" means the latest 50, "全部" means
        ' every non-empty row, and anything else is read with Val, so non-numeric text gives 0
        ' periods.
        If q_s = vbNullString Or q_s = "-----" Then
            d1 = 50
        Else
            If q_s = "全部" Then
                d1 = j1
            Else
                d1 = Val(q_s)
            End If
        End If

        '----------------------------------------
        Bar.Value = 0
        Bar.Visible = True
        ' One bar unit per 50 source rows; for example 120 rows gives Maximum = Int(3.4) = 3.
        Bar.Maximum = Int(Dgw_c.RowCount / 50 + 1) '设置进度条最大值
        '----------------------------------------
        Dgw_c_value_q = ""
        Dgw_c_value_h = ""
        Textt1 = ""
        Ziliao2 = ""
        Dgw_d_value_q = ""
        Ziliao1 = ""

        ' Seed used while i is 0 to 2, since row i - 3 does not exist yet.
        Dim Qishu_1 As String = "16723767489861167237674898615237845093861523750938615237"

        For i = 0 To Dgw_c.RowCount - 1
            l = l + 1
            Textt1 = ""
            If (i > 2) Then
                ' Concatenates the results of rows i-1, i-3 and i-2, in that order, as the input
                ' to the two derivation functions.
                Qishu_1 = Dgw_c.Rows(i - 1).Cells(1).Value.ToString + Dgw_c.Rows(i - 3).Cells(1).Value.ToString + Dgw_c.Rows(i - 2).Cells(1).Value.ToString()
            End If
            If Dgw_c.Rows(i).Cells(1).Value.ToString <> vbNullString Then
                j2 = j2 + 1
                ' Keeps only the last d1 non-empty periods; with j1 = 200 and d1 = 50 the rows
                ' numbered 151 to 200 pass.
                If j2 > j1 - d1 Then                                '----------下到上-----操作------------------

                    Dim Col As New Collection '定义集合

                    ' Col collects up to the five nearest earlier results, walking upward from i -
                    ' 1; the first row gets the placeholder "111" instead.
                    If i > 0 Then
                        d2 = 0
                        For jj = (i - 1) To 0 Step -1
                            d2 = d2 + 1
                            If d2 <= 5 + 0 Then
                                Col.Add(Dgw_c.Rows(jj).Cells(1).Value.ToString())
                            End If
                        Next jj
                    Else
                        Col.Add("111")
                    End If

                    '加入速查杀

                    Dgw_c_value_q = Dgw_c.Rows(i).Cells(0).Value.ToString
                    Dgw_c_value_h = Dgw_c.Rows(i).Cells(1).Value.ToString
                    Dgw_v.Rows.Add(Dgw_c_value_q, Dgw_c_value_h)
                    ' The result cell was already checked as non-empty, so s1 ends up as the
                    ' number of periods written to the grid.
                    If Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(1).Value <> vbNullString Then
                        s1 = s1 + 1
                    End If
                    Ziliao2 = F_JH_alldan(Qishu_1)
                    Ziliao1 = F_JH_ten(Qishu_1)
                    Dim cols1, cols2 As New Collection()
                    Dim i23 As Integer
                    Dim L23 As Integer
                    L23 = Ziliao1.Length
                    ' Splits Ziliao1 into single characters for the triple builder below.
                    For i23 = 1 To L23
                        cols1.Add(Mid(Ziliao1, i23, 1))
                    Next i23

                    '计算3D
                    Dim j41, j42, j43 As Integer

                    For j41 = 1 To cols1.Count
                        For j42 = 1 To cols1.Count
                            For j43 = 1 To cols1.Count
                                ' Builds every non-decreasing triple of those characters; for
                                ' Ziliao1 = "12" cols2 becomes 111, 112, 122, 222. Repeated
                                ' characters produce duplicate triples, which only matter as
                                ' presence checks.
                                If cols1(j41) <= cols1(j42) And cols1(j42) <= cols1(j43) Then
                                    cols2.Add(cols1(j41) & cols1(j42) & cols1(j43))
                                End If
                            Next j43
                        Next j42
                    Next j41

                    S_3x_touzu()

                    Dim m1, m2, m3 As Integer                               '定义循环变量

                    m1 = 0
                    m2 = 0
                    '-------------------
                    Dgw_d_value_q = ""

                    ' Walks ZiTzu backwards so that removing row m3 does not shift rows still to
                    ' be visited.
                    For m3 = ZiTzu.Rows.Count - 1 To 0 Step -1
                        m1 = 0  '掉一个k归零
                        m2 = 0
                        Textt1 = ""

                        Dgw_d_value_q = ZiTzu.Rows(m3).Item(0)
                        m1 = 0  '掉一个k归零
                        m2 = 0
                        For kk = 1 To cols2.Count
                            ' First filter: a candidate equal to any generated triple is dropped.
                            If Dgw_d_value_q = cols2(kk) Then
                                m1 = m1 + 1
                            End If
                        Next kk
                        If m1 > 0 Then
                            m2 = 1
                        Else    '图2

                            m1 = 0  '掉一个k归零
                            m2 = 0
                            ' Second filter: a candidate equal to any of the up to five recent
                            ' results in Col is dropped.
                            For kk = 1 To Col.Count
                                If Dgw_d_value_q = Col(kk) Then
                                    m1 = m1 + 1
                                End If
                            Next kk
                            If m1 > 0 Then
                                m2 = 1
                            Else

                                m1 = 0  '掉一个k归零
                                m2 = 0
                                ' Third filter: m1 counts character matches between Ziliao2 and
                                ' the candidate; a candidate sharing no character with Ziliao2 is
                                ' dropped.
                                For kk = 1 To Ziliao2.Length
                                    For ii = 1 To Dgw_d_value_q.Length
                                        If Mid(Ziliao2, kk, 1) = Mid(Dgw_d_value_q, ii, 1) Then
                                            m1 = m1 + 1
                                        End If
                                    Next ii
                                Next kk       '杀一个k加1
                                If m1 = 0 Then
                                    m2 = 1
                                Else
                                End If
                            End If
                        End If
                        If m2 > 0 Then
                            ZiTzu.Rows.Remove(ZiTzu.Rows(m3))
                        End If

                    Next m3 '-开奖查询



                    '------------------------
                    Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Value = ZiTzu.Rows.Count
                    ' max and min start at -1000 and 1000 so the first surviving count replaces
                    ' both.
                    If ZiTzu.Rows.Count < max Then

                    Else
                        max = ZiTzu.Rows.Count
                    End If
                    If ZiTzu.Rows.Count > min Then

                    Else
                        min = ZiTzu.Rows.Count
                    End If
                    sum = sum + ZiTzu.Rows.Count
                    '--------------------------------------------
                    Dgw_d_value_q = ""
                    m1 = 0
                    ' The period counts as a hit when its actual result equals a surviving
                    ' candidate; misses increase k.
                    For kk = 0 To ZiTzu.Rows.Count - 1
                        m1 = 0
                        Dgw_d_value_q = ZiTzu.Rows.Item(kk).Item(0)
                        If Dgw_c_value_h = Dgw_d_value_q Then
                            m1 = m1 + 1
                            Exit For
                        End If
                    Next kk
                    If m1 = 0 Then

                        k = k + 1
                        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Value = "×"

                    Else

                        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Value = "√"
                    End If

                End If
            End If
            ' l counts every source row, including skipped ones, so the bar advances once per 50
            ' rows scanned.
            If l Mod 50 = 0 Then '送回车符号
                n = n + 1
                Bar.Value = n
                Bar.PerformStep()
            End If
            '---每送50个回车-----------
        Next i

        '格式workgress
        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next i

        Dim direction As System.ComponentModel.ListSortDirection
        direction = System.ComponentModel.ListSortDirection.Ascending
        ' Sorting happens before the summary rows are added, so those rows stay at the bottom.
        Dgw_v.Sort(Dgw_v.Columns(0), direction)

        For i = 0 To Dgw_v.RowCount - 1
            ' Misses are restyled after the sort so the colour follows the row it belongs to.
            If Dgw_v.Rows(i).Cells(3).Value = "×" Then
                Dgw_v.Rows(i).Cells(3).Style.ForeColor = Color.Black
                Dgw_v.Rows(i).Cells(3).Style.BackColor = Color.LightGray
            End If
        Next

        ' Blank separator, then four summary rows; only those four get the khaki background below.
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("数据:", "统计期数", s1)
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Style.ForeColor = Color.Red
        ' Math.Max keeps the average from dividing by zero when no period was checked.
        Dgw_v.Rows.Add("当前:", "平均注数", Int(sum / Math.Max(s1, 1)))
        Dgw_v.Rows.Add("", "最多注数", max, "正确期数:" & (s1 - k).ToString.PadLeft(3))
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Style.ForeColor = Color.Red
        ' s1 is clamped to 1 only after the correct-count row is written, so that row shows the
        ' true value; with s1 = 40 and k = 10 the rate prints 75%.
        If s1 = 0 Then
            s1 = 1
        End If

        Dgw_v.Rows.Add("", "最少注数", min, "当前胜率:" & Format((s1 - k) / s1 * 100, "0").PadLeft(2) & "%")

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Style.ForeColor = Color.Red

        ' Covers exactly the last four rows, leaving the blank separator unstyled.
        For i = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 4 Step -1
            For j = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(i).Cells(j).Style.BackColor = Color.Khaki
            Next
        Next i
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then
            ' Selecting the final row scrolls the grid to the summary.
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If

    End Sub

End Class
