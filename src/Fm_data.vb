' Builds pattern charts from draw results in a grid. Each chart routine reads the digit string in
' column 1 of every existing row, puts a "●" in the matching category cells, counts how often each
' category occurred, and then appends a label row and a totals row. The four routines classify by
' big/small, by odd/even, by the KFun.F_zh_int test, and by per-draw counts of those traits plus
' the digits shared with the previous draw. Each routine first calls S_addcolu_comm to lay out the
' columns and then relies on that column count for headers, styles and totals. The shared progress
' bar is shown during the row loop and hidden again at the end.
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Bitmap
Partial Public Class Fm_data

    ''' <summary>
    ''' Helper object that supplies F_zh_int and F_sortstr to the classification routines.
    ''' </summary>
    Dim KFun As New KFUN
    ''' <summary>
    ''' Each routine resets this progress bar, shows it during the row scan and hides it at the end;
    ''' its Maximum is worked out from the row count before the loop starts.
    ''' </summary>
    Friend WithEvents Bar As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' The routines both read from this grid (column 1 holds each draw) and write their marks and
    ''' totals into it.
    ''' </summary>
    Friend WithEvents Dgw_v As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Big/small chart: columns 2–7 hold a big column and a small column for each of the three
    ''' digit positions, and columns 8–11 hold four whole-draw patterns whose totals go into the
    ''' final row.
    ''' </summary>
    Private Sub S_zshi_dx()
        Dim rowcount As Integer
        Dim Exe_rows As Integer
        ' Everything below indexes columns 0 through 11, so this call must leave at least twelve
        ' columns in the grid.
        S_addcolu_comm(11)
        Dim arrtitle(11) As String
        Dim arRet() As Integer, bb As Integer, cc As Integer

        arrtitle(0) = "  期号  " : arrtitle(1) = "开奖号" : arrtitle(2) = "大" : arrtitle(3) = "小"
        arrtitle(4) = "大" : arrtitle(5) = "小" : arrtitle(6) = "大" : arrtitle(7) = "小"
        arrtitle(8) = "小小小" : arrtitle(9) = "小小大" : arrtitle(10) = "小大大" : arrtitle(11) = "大大大"
        For aa = 0 To arrtitle.Length - 1
            Dgw_v.Columns(aa).HeaderText = arrtitle(aa)
        Next
        For aa = 2 To 7
            Dgw_v.Columns(aa).Width = 30
        Next

        ' Red marks the big column of each position pair (2, 4, 6), and the light blue band on
        ' columns 4–5 sets the middle digit apart.
        For aa = 2 To 6 Step 2
            Dgw_v.Columns(aa).DefaultCellStyle.ForeColor = Drawing.Color.Red
        Next
        For aa = 4 To 5
            Dgw_v.Columns(aa).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
        Next
        For aa = 8 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(aa).DefaultCellStyle.ForeColor = Drawing.Color.Blue
            Dgw_v.Columns(aa).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
        Next
        Dgw_v.Columns(3).DividerWidth = 1
        Dgw_v.Columns(5).DividerWidth = 1
        Dgw_v.Columns(7).DividerWidth = 1
        Bar.Value = 0
        Bar.Visible = True
        ' The bar gets one unit per 50 rows plus one, so the maximum is never zero; for 120 rows
        ' the maximum is 3, and the loop moves the value to 1 at row 50 and to 2 at row 100.
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1
        Dim Store_k As String, Stac_k(3) As Integer
        Store_k = ""
        rowcount = 0 : Exe_rows = 0
        ' The upper bound is read once, so the two summary rows added after the loop are not
        ' scanned.
        For cc = 0 To Dgw_v.RowCount - 1
            Exe_rows += 1
            Store_k = Dgw_v.Rows(cc).Cells(1).Value
            ReDim arRet(2)
            ' Only the first three characters count; Val turns a non-digit character into 0, which
            ' then falls on the small side.
            arRet(0) = Val(Mid(Store_k, 1, 1))
            arRet(1) = Val(Mid(Store_k, 2, 1))
            arRet(2) = Val(Mid(Store_k, 3, 1))

            ' Exactly one of each position's two columns gets the mark.
            If arRet(0) > 3 Then Dgw_v.Rows(cc).Cells(2).Value = "●" Else Dgw_v.Rows(cc).Cells(3).Value = "●"
            If arRet(1) > 3 Then Dgw_v.Rows(cc).Cells(4).Value = "●" Else Dgw_v.Rows(cc).Cells(5).Value = "●"
            If arRet(2) > 3 Then Dgw_v.Rows(cc).Cells(6).Value = "●" Else Dgw_v.Rows(cc).Cells(7).Value = "●"
            Dim tsoo As String
            For bb = 8 To Dgw_v.ColumnCount - 1

                tsoo = ""
                For aa = 0 To 2
                    ' A digit above 3 counts as big, so 4 to 6 are big and 1 to 3 small.
                    If arRet(aa) > 3 Then tsoo = tsoo & "大" Else tsoo = tsoo & "小"
                Next
                ' Only the four titles in columns 8–11 can match, so a sequence with a big digit
                ' before a small one, such as 5,2,1 giving 大小小, marks no pattern column and adds
                ' to no tally.
                If tsoo = arrtitle(bb) Then
                    Dgw_v.Rows(cc).Cells(bb).Value = "●"
                    ' The Stac_k index is the column minus 8, so its four slots line up with
                    ' columns 8–11.
                    Stac_k(bb - 8) += 1
                End If

            Next

            ' The bar is updated on every 50th row rather than on each row.
            If Exe_rows Mod 50 = 0 Then
                rowcount += 1
                Bar.Value = rowcount : Bar.PerformStep()
            End If
        Next
        ' Appends a label row, then the totals row that the lines below fill in; both are added
        ' after the scan, so neither is counted.
        Dgw_v.Rows.Add("开奖期", "点击模拟")
        ' Exe_rows equals the number of rows scanned and is shown here as the period count.
        Dgw_v.Rows.Add("", "[" & Exe_rows & "]期出号次数→")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(1).Style.Alignment = DataGridViewContentAlignment.BottomRight
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55
        For aa = 8 To Dgw_v.ColumnCount - 1
            ' Each totals cell stacks the pattern title, a spacer and its count, which is why the
            ' row is 55 high.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Value = arrtitle(aa) & vbCrLf & vbCrLf & "...." & vbCrLf & Stac_k(aa - 8)
        Next
        For aa = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.BackColor = PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.ForeColor = Drawing.Color.Black
        Next
        Bar.Value = 0
        Bar.Visible = False
        ' Making the first cell of the totals row current scrolls the grid to the bottom.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

    ''' <summary>
    ''' Count chart with four groups of four columns: for each draw it counts odd digits, digits for
    ''' which KFun.F_zh_int returns 1, digits above 3, and digits shared with the previous row's
    ''' draw, then marks the column for that count (0–3) in each group.
    ''' </summary>
    Private Sub S_zshi_nums()
        S_addcolu_comm(17)
        Dim rowcount As Integer
        Dim Exe_rows As Integer
        Dim cc, c, aa, bb As Integer
        For c = 1 To Dgw_v.Columns.Count - 1 Step 4
            Dgw_v.Columns(c).DividerWidth = 1
        Next
        ' Maps each column to its count within its group: columns 2 and 3 get 0 and 1 through c
        ' Mod 4 − 2, and columns 4 and 5 get 2 and 3 through c Mod 4 + 2; the pattern repeats
        ' every four columns up to column 17.
        For c = 2 To Dgw_v.Columns.Count - 1
            If c Mod 4 > 1 Then
                Dgw_v.Columns(c).HeaderText = (c Mod 4) - 2
            ElseIf c Mod 4 < 2 Then
                Dgw_v.Columns(c).HeaderText = (c Mod 4) + 2
            End If
        Next
        ' Prefixes the first header of each group with that group's statistic label.
        Dgw_v.Columns(2).HeaderText = "奇" & Dgw_v.Columns(2).HeaderText
        Dgw_v.Columns(6).HeaderText = "质" & Dgw_v.Columns(6).HeaderText
        Dgw_v.Columns(10).HeaderText = "大" & Dgw_v.Columns(10).HeaderText
        Dgw_v.Columns(14).HeaderText = "传" & Dgw_v.Columns(14).HeaderText
        For c = 1 To Dgw_v.Columns.Count - 1
            Dgw_v.Columns(c).DefaultCellStyle.ForeColor = Drawing.Color.Red
        Next
        ' Shades the second and fourth groups (columns 6–9 and 14–17) so that neighbouring groups
        ' stand apart.
        For c = 6 To 9

            Dgw_v.Columns(c).DefaultCellStyle.ForeColor = Drawing.Color.Black
            Dgw_v.Columns(c).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
            Dgw_v.Columns(c + 8).DefaultCellStyle.ForeColor = Drawing.Color.Black
            Dgw_v.Columns(c + 8).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
        Next

        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1
        Dim Store_ff, Store_g, Store_a, Store_b As String
        Dim Stac_k(3) As Integer, Stac_g(3) As Integer, Stac_a(3) As Integer, Stac_b(3) As Integer, zt_heji() As Integer

        Store_ff = "" : Store_g = "" : Store_a = "" : Store_b = ""
        rowcount = 0 : Exe_rows = 0
        For cc = 0 To Dgw_v.RowCount - 1
            Exe_rows += 1
            Store_ff = Dgw_v.Rows(cc).Cells(1).Value : Store_g = ""
            ' Both the current and the previous draw pass through F_sortstr before the repeat
            ' comparison, while the odd, F_zh_int and big counts use the raw string.
            Store_a = KFun.F_sortstr(Store_ff, 2) : Store_b = ""
            ' The first row has no predecessor, so Store_g stays empty and its repeat count is 0.
            If cc > 0 Then
                If Dgw_v.Rows(cc - 1).Cells(1).Value.ToString <> Nothing Then Store_g = Dgw_v.Rows(cc - 1).Cells(1).Value
            End If
            Store_b = KFun.F_sortstr(Store_g, 2)
            ReDim zt_heji(3)
            ' This loop runs over the whole string, not just the first three characters.
            For bb = 1 To Store_ff.Length
                aa = Val(Mid(Store_ff, bb, 1))
                If aa Mod 2 = 1 Then zt_heji(0) += 1 '....奇偶数
                If KFun.F_zh_int(aa) = 1 Then zt_heji(1) += 1 '....质合数
                If aa > 3 Then zt_heji(2) += 1 '....大小数
            Next
            ' Counts every pair of equal characters between the two strings, so a digit that
            ' appears twice in one string and once in the other adds 2.
            For bb = 1 To Store_a.Length
                For c = 1 To Store_b.Length
                    If Mid(Store_a, bb, 1) = Mid(Store_b, c, 1) Then
                        zt_heji(3) += 1 '....重号数
                    End If
                Next
            Next
            ' Each count is used directly as an index into a four-slot tally and a four-column
            ' group, so every count must stay within 0 to 3.
            Stac_k(zt_heji(0)) += 1
            Stac_g(zt_heji(1)) += 1
            Stac_a(zt_heji(2)) += 1
            Stac_b(zt_heji(3)) += 1
            For bb = 0 To zt_heji.Length - 1
                ' The column is the group start (bb*4 + 2) plus the count; for example, 2 odd
                ' digits marks column 4 and 1 big digit marks column 11.
                Dgw_v.Rows(cc).Cells((bb * 4) + (zt_heji(bb) + 2)).Value = "●"
            Next
            If Exe_rows Mod 50 = 0 Then
                rowcount += 1
                Bar.Value = rowcount : Bar.PerformStep()
            End If
        Next
        Dgw_v.Rows.Add("开奖期", "点击模拟")
        Dgw_v.Rows.Add("", "[" & Exe_rows & "]期出号次数→")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(1).Style.Alignment = DataGridViewContentAlignment.BottomRight
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55
        ' Fills the totals row group by group: column aa + 4k shows the count value aa − 2 and how
        ' many draws had that value for statistic k.
        For aa = 2 To 5
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Value = (aa - 2).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & Stac_k(aa - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa + 4).Value = (aa - 2).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & Stac_g(aa - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa + 8).Value = (aa - 2).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & Stac_a(aa - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa + 12).Value = (aa - 2).ToString & vbCrLf & vbCrLf & "...." & vbCrLf & Stac_b(aa - 2)
        Next
        For aa = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.BackColor = PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.ForeColor = Drawing.Color.Black
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

    ''' <summary>
    ''' Odd/even chart with the same layout as the big/small chart but with eight pattern columns,
    ''' 8–15, one for each ordered odd/even sequence of the three digits.
    ''' </summary>
    Private Sub S_zshi_jr()
        ' The header and pattern indexes below need at least sixteen columns.
        S_addcolu_comm(15)
        Dim rowcount As Integer
        Dim Exe_rows As Integer
        Dim cc, aa, bb As Integer
        Dgw_v.Columns(3).DividerWidth = 1
        Dgw_v.Columns(5).DividerWidth = 1
        Dgw_v.Columns(7).DividerWidth = 1
        Dim arrtitle(15) As String, arRet() As Integer
        arrtitle(0) = "  期号  " : arrtitle(1) = "开奖号" : arrtitle(2) = "奇" : arrtitle(3) = "偶"
        arrtitle(4) = "奇" : arrtitle(5) = "偶" : arrtitle(6) = "奇" : arrtitle(7) = "偶"
        arrtitle(8) = "奇奇奇" : arrtitle(9) = "奇奇偶" : arrtitle(10) = "奇偶奇" : arrtitle(11) = "奇偶偶"
        arrtitle(12) = "偶奇奇" : arrtitle(13) = "偶奇偶" : arrtitle(14) = "偶偶奇" : arrtitle(15) = "偶偶偶"
        For aa = 0 To arrtitle.Length - 1
            Dgw_v.Columns(aa).HeaderText = arrtitle(aa)
        Next
        For aa = 2 To 7
            Dgw_v.Columns(aa).Width = 30
        Next

        For aa = 2 To 6 Step 2
            Dgw_v.Columns(aa).DefaultCellStyle.ForeColor = Drawing.Color.Red
        Next
        For aa = 4 To 5
            Dgw_v.Columns(aa).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
        Next
        For aa = 8 To 15
            Dgw_v.Columns(aa).DefaultCellStyle.ForeColor = Drawing.Color.Blue
            Dgw_v.Columns(aa).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
        Next


        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1
        Dim Store_k As String, Stac_k(7) As Integer
        Store_k = ""
        rowcount = 0 : Exe_rows = 0
        For cc = 0 To Dgw_v.RowCount - 1
            Exe_rows += 1
            Store_k = Dgw_v.Rows(cc).Cells(1).Value
            ReDim arRet(2)
            arRet(0) = Val(Mid(Store_k, 1, 1))
            arRet(1) = Val(Mid(Store_k, 2, 1))
            arRet(2) = Val(Mid(Store_k, 3, 1))

            ' A digit counts as odd when Mod 2 gives 1, so a 0 from a non-digit character counts
            ' as even.
            If arRet(0) Mod 2 = 1 Then Dgw_v.Rows(cc).Cells(2).Value = "●" Else Dgw_v.Rows(cc).Cells(3).Value = "●"
            If arRet(1) Mod 2 = 1 Then Dgw_v.Rows(cc).Cells(4).Value = "●" Else Dgw_v.Rows(cc).Cells(5).Value = "●"
            If arRet(2) Mod 2 = 1 Then Dgw_v.Rows(cc).Cells(6).Value = "●" Else Dgw_v.Rows(cc).Cells(7).Value = "●"
            Dim tsoo As String
            For bb = 8 To 15

                tsoo = ""
                For aa = 0 To 2
                    If arRet(aa) Mod 2 = 1 Then tsoo = tsoo & "奇" Else tsoo = tsoo & "偶"
                Next
                ' The titles cover all eight sequences, so every scanned row marks exactly one
                ' pattern column and adds one to Stac_k.
                If tsoo = arrtitle(bb) Then
                    Dgw_v.Rows(cc).Cells(bb).Value = "●"
                    Stac_k(bb - 8) += 1
                End If

            Next

            If Exe_rows Mod 50 = 0 Then
                rowcount += 1
                Bar.Value = rowcount : Bar.PerformStep()
            End If
        Next
        Dgw_v.Rows.Add("开奖期", "点击模拟")
        Dgw_v.Rows.Add("", "[" & Exe_rows & "]期出号次数→")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(1).Style.Alignment = DataGridViewContentAlignment.BottomRight
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55
        ' Stac_k has eight slots, so this loop assumes the grid ends at column 15.
        For aa = 8 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Value = arrtitle(aa) & vbCrLf & vbCrLf & "...." & vbCrLf & Stac_k(aa - 8)
        Next
        For aa = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.BackColor = PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.ForeColor = Drawing.Color.Black
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

    ''' <summary>
    ''' Same chart as the odd/even one, except that each digit goes to the 质 column when
    ''' KFun.F_zh_int returns 1 and to the 合 column otherwise.
    ''' </summary>
    Private Sub S_zshi_zh()
        S_addcolu_comm(15)
        Dim rowcount As Integer
        Dim Exe_rows As Integer
        Dim cc, aa, bb As Integer
        Dgw_v.Columns(3).DividerWidth = 1
        Dgw_v.Columns(5).DividerWidth = 1
        Dgw_v.Columns(7).DividerWidth = 1
        Dim arrtitle(15) As String, arRet() As Integer
        arrtitle(0) = "  期号  " : arrtitle(1) = "开奖号" : arrtitle(2) = "质" : arrtitle(3) = "合"
        arrtitle(4) = "质" : arrtitle(5) = "合" : arrtitle(6) = "质" : arrtitle(7) = "合"
        arrtitle(8) = "质质质" : arrtitle(9) = "质质合" : arrtitle(10) = "质合质" : arrtitle(11) = "质合合"
        arrtitle(12) = "合质质" : arrtitle(13) = "合质合" : arrtitle(14) = "合合质" : arrtitle(15) = "合合合"
        For aa = 0 To arrtitle.Length - 1
            Dgw_v.Columns(aa).HeaderText = arrtitle(aa)
        Next
        For aa = 2 To 7
            Dgw_v.Columns(aa).Width = 30
        Next

        For aa = 2 To 6 Step 2
            Dgw_v.Columns(aa).DefaultCellStyle.ForeColor = Drawing.Color.Red
        Next
        For aa = 4 To 5
            Dgw_v.Columns(aa).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
        Next
        For aa = 8 To 15
            Dgw_v.Columns(aa).DefaultCellStyle.ForeColor = Drawing.Color.Blue
            Dgw_v.Columns(aa).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
        Next


        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 50) + 1
        Dim Store_k As String, Stac_k(7) As Integer
        Store_k = ""
        rowcount = 0 : Exe_rows = 0
        For cc = 0 To Dgw_v.RowCount - 1
            Exe_rows += 1
            Store_k = Dgw_v.Rows(cc).Cells(1).Value
            ReDim arRet(2)
            arRet(0) = Val(Mid(Store_k, 1, 1))
            arRet(1) = Val(Mid(Store_k, 2, 1))
            arRet(2) = Val(Mid(Store_k, 3, 1))

            If KFun.F_zh_int(arRet(0)) = 1 Then Dgw_v.Rows(cc).Cells(2).Value = "●" Else Dgw_v.Rows(cc).Cells(3).Value = "●"
            If KFun.F_zh_int(arRet(1)) = 1 Then Dgw_v.Rows(cc).Cells(4).Value = "●" Else Dgw_v.Rows(cc).Cells(5).Value = "●"
            If KFun.F_zh_int(arRet(2)) = 1 Then Dgw_v.Rows(cc).Cells(6).Value = "●" Else Dgw_v.Rows(cc).Cells(7).Value = "●"
            Dim tsoo As String
            ' Here aa walks the pattern columns and bb walks the digits, the reverse of the naming
            ' in the other routines.
            For aa = 8 To 15

                tsoo = ""
                For bb = 0 To 2
                    If KFun.F_zh_int(arRet(bb)) = 1 Then tsoo = tsoo & "质" Else tsoo = tsoo & "合"
                Next
                ' All eight 质/合 sequences have a title, so each row lands in exactly one pattern
                ' column.
                If tsoo = arrtitle(aa) Then
                    Dgw_v.Rows(cc).Cells(aa).Value = "●"
                    Stac_k(aa - 8) += 1
                End If

            Next

            If Exe_rows Mod 50 = 0 Then
                rowcount += 1
                Bar.Value = rowcount : Bar.PerformStep()
            End If
        Next
        Dgw_v.Rows.Add("开奖期", "点击模拟")
        Dgw_v.Rows.Add("", "[" & Exe_rows & "]期出号次数→")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(1).Style.Alignment = DataGridViewContentAlignment.BottomRight
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55
        For aa = 8 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Value = arrtitle(aa) & vbCrLf & vbCrLf & "...." & vbCrLf & Stac_k(aa - 8)
        Next
        For aa = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.BackColor = PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.ForeColor = Drawing.Color.Black
        Next
        ' Resets and hides the bar so that the next routine starts from zero.
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

End Class
