''' <summary>
''' Shows the draw result for a chosen issue and works out the prize for the current bet list under
''' one chosen play type. The issue list and draw results come from Fm_main.Dgw_d, with the issue in
''' column 0 and the result in column 1. The bets come from column 0 of Fm_main.DZU. s_datawar puts
''' the selected issue's result into Tbx_award, or "?" if there is none. s_sql_award reads Tbx_award
''' and Cmb_k, counts the winning bets and writes six values into Label10 to Label15 in the order
''' F_lb gives. Changing the issue or the play type clears those labels first, so stale totals are
''' never shown beside a new selection.
''' </summary>
Public Class Fm_award

    ''' <summary>
    ''' Used only for S_MsgA message boxes when s_sql_award rejects its input.
    ''' </summary>
    Dim KFunc As New KFUN '实例化函数类

    Private Sub Fm_award_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These three styles together turn on double-buffered painting for the form.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

        ' Fills the issue list and shows its result first; after that the play type and the result
        ' labels are cleared, so nothing is calculated until the user picks a category.
        S_qnum()
        Cmb_k.Text = Nothing    ' 中奖类别为空
        S_clnlb()             ' 清空结果/盈亏
    End Sub

    Private Sub S_qnum()
        '设置期号
        Dim dw_r_n As Integer
        Cmb_award_qnum.Items.Clear()
        ' Every row of Dgw_d adds the text of its column 0 to the list, so each row needs a value
        ' in that cell.
        For dw_r_n = 0 To Fm_main.Dgw_d.RowCount - 1
            Cmb_award_qnum.Items.Add(Fm_main.Dgw_d.Rows(dw_r_n).Cells(0).Value.ToString) '将近20期的开奖结果显示到下拉期号区
        Next

        Cmb_award_qnum.Text = Fm_main.Cmb_q.Text    ' 开奖期号的文字为投注期号的文字
        ' s_datawar is called directly so that Tbx_award matches the issue text copied from
        ' Fm_main.Cmb_q.
        s_datawar(Cmb_award_qnum.Text)
    End Sub

    Private Function F_lb() As Object
        '功能,返回 结果列表Label集合
        '注意:对于名称相同的控件,可以view code查看'InitializeComponent
        Dim lb_az() As Label = {Label10, Label11, Label12, Label13, Label14, Label15}
        ' The order matters: s_sql_award writes strdz(i) into element i, giving result, winning
        ' count, per-bet prize, total prize, cost and profit. The return type is Object, so
        ' callers reach .length and .text through late binding.
        Return lb_az
    End Function

    Private Sub S_clnlb()
        '功能,清空结果列表Label
        Dim ik As Integer
        For ik = 0 To (F_lb.length - 1)
            F_lb(ik).text = Nothing
        Next
    End Sub

    Private Sub Cmb_award_qnum_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_award_qnum.SelectedIndexChanged
        S_clnlb()                           '清空盈亏列表
        s_datawar(Cmb_award_qnum.Text)         ' 显示开奖结果
    End Sub

    Public Sub s_datawar(ByVal str As String)
        '功能:将开奖历史中的指定期号的开奖结果显示到中奖查询面板
        If str = Nothing Then Exit Sub '导入投注时'期号=nothing(用到此函数时)
        If Fm_main.Dgw_d.RowCount = 0 Then Exit Sub '2010-10-30禁止空数据运行

        Dim i As Integer '行数
        Dim ans As String = "?"  ' 赋缺省值
        ' The loop runs through every row, so if two rows share an issue, the last one with a
        ' non-empty result wins. "?" stays when nothing matches, and s_sql_award checks for that
        ' exact value.
        For i = 0 To (Fm_main.Dgw_d.RowCount - 1)
            If (Fm_main.Dgw_d.Rows(i).Cells(0).Value = str) Then
                If (Fm_main.Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing) Then
                    ans = Fm_main.Dgw_d.Rows(i).Cells(1).Value.ToString
                End If
            End If
        Next
        If ans = Nothing Then ans = "?"  ' 赋缺省值
        Tbx_award.Text = ans
    End Sub

    Private Function F_Twohao(ByVal str As String)
        'str 二同号 返回双号
        Dim rs = ""
        ' Only the first three characters are checked, and the pair found first is returned: "344"
        ' gives "44", "434" gives "44", "444" gives "44", and "123" gives "".
        If (Mid(str, 1, 1) = Mid(str, 2, 1)) Then
            rs = Mid(str, 1, 2)
        ElseIf (Mid(str, 1, 1) = Mid(str, 3, 1)) Then
            rs = Mid(str, 1, 1) + Mid(str, 3, 1)
        ElseIf (Mid(str, 2, 1) = Mid(str, 3, 1)) Then
            rs = Mid(str, 2, 2)
        End If
        Return rs
    End Function

    Private Function F_Sames(ByVal strw As String, ByVal strt As String)
        'strw = 开奖结果; strt = 号码
        'return 相同号码个数
        '功能为: F_Sames("647","666")=1
        Dim ss1(6) As Integer
        Dim ss2(6) As Integer
        Dim i As Integer
        Dim scount As Integer = 0
        For i = 1 To strw.Length
            ss1(Val(Mid(strw, i, 1))) = 1
        Next
        For i = 1 To strt.Length
            ss2(Val(Mid(strt, i, 1))) = 1
        Next

        ' The count covers digits 1 to 6 found in both strings. For example, "112" against "123"
        ' marks 1 and 2 in both, so it returns 2.
        For i = 1 To 6
            If (ss1(i) = 1 And ss2(i) = 1) Then
                scount = scount + 1
            End If
        Next
        Return scount
    End Function

    Private Function F_SamePP(ByVal strw As String)
        'strw = 开奖结果;str= 号码
        'return sametxt(), count 奖的号码
        '功能为:返回开奖结果中的不同号码
        Dim ss1(6) As Integer
        Dim i As Integer
        Dim scount As Integer = 0
        Dim c As Integer = 0
        Dim sametxt As String = ""
        Dim sametxt2() As String
        For i = 1 To strw.Length
            ss1(Val(Mid(strw, i, 1))) = 1
        Next

        ' Builds the distinct digits in ascending order. For example, "463" gives "346".
        For i = 1 To 6
            If (ss1(i) = 1) Then
                scount = scount + 1
                sametxt = sametxt & i.ToString
            End If
        Next

        ' One distinct digit returns the Integer 0 rather than an array. The only caller avoids
        ' this case by checking the shape code first.
        If scount = 1 Then
            Return 0
        Else
            If scount = 2 Then
                c = 0
            ElseIf scount = 3 Then
                c = 2
            End If
            ReDim sametxt2(0 To c)
            ' Two distinct digits give one pair. Three give every pair: "346" gives "34", "46" and
            ' "36".
            If scount = 2 Then
                sametxt2(0) = sametxt
            ElseIf scount = 3 Then
                sametxt2(0) = Mid(sametxt, 1, 2)
                sametxt2(1) = Mid(sametxt, 2, 2)
                sametxt2(2) = Mid(sametxt, 1, 1) + Mid(sametxt, 3, 1)
            End If
            Return sametxt2
        End If
    End Function

    Private Sub Btn_yn_award_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_yn_award.Click
        s_sql_award()
        ' Moves focus off the button after the result labels are filled.
        Label16.Focus()
    End Sub

    Public Sub s_sql_award()
        '本节的一些参数,需及时修改!原因 2009.05.23
        Dim zhu_shape() As String
        Dim strsz As String               ' 投注小单(single) String
        Dim strwz As String               ' 开奖结果(wln) String
        Dim strk As String                ' 中奖类别(kind) String
        '============================================================
        Dim i, j, temp, wshao, n As Integer '循环用 ' temp 存放和/结果 
        Dim zzmount As Integer ' 中奖注数汇总
        '============================================================
        ' 2010-10-4 检测中奖期号为空的情况===================
        If Tbx_award.Text = "?" Then
            KFunc.S_MsgA("所选兑奖期号无开奖结果!" + vbCrLf + _
                   "请更新数据或重新选择正确的期号。")
            Cmb_award_qnum.Focus()
            Exit Sub
        End If

        ' 2010-10-4 检测中奖类别是否选择==================
        If Cmb_k.Text = Nothing Then
            KFunc.S_MsgA("请选择一个查询类别!")
            Cmb_k.Focus()
            Exit Sub
        End If

        ' 2010-10-4 检测投注结果的数量是否为0============
        If Fm_main.Dgw_zu.RowCount = 0 Then
            KFunc.S_MsgA("当前投注结果列表中无投注结果!" + vbCrLf + vbCrLf + _
                        "● 请先投注或导入投注结果后再试。")
            Exit Sub
        End If

        Call S_clnlb() ' 清空结果/盈亏

        ReDim zhu_shape(0 To 7)  	' AA  中奖注数类型比如和值;三同号复选;三连号等；(a0)
        zhu_shape(0) = "和值" ' a0    
        zhu_shape(1) = "三同号单选" ' a1    
        zhu_shape(2) = "三同号通选" ' a1.5
        zhu_shape(3) = "二同号复选" ' a2    
        zhu_shape(4) = "二同号单选" ' a3    
        zhu_shape(5) = "三不同号投注三不同号" ' a4
        zhu_shape(6) = "二不同号投注二不同号" ' a5   	
        zhu_shape(7) = "三连号通选投注三连号通选" ' a6   

        '================和值================================
        Dim hz_a(0 To 18) As Integer ' BB  和值部分的赔率定义(a1)
        hz_a(0) = 0
        hz_a(1) = 0
        hz_a(2) = 0
        hz_a(3) = 0

        hz_a(4) = 80 '4
        hz_a(5) = 40 '5 
        hz_a(6) = 25 '6 
        hz_a(7) = 16 '7 
        hz_a(8) = 12 '8
        hz_a(9) = 10 '9 
        hz_a(10) = 9 '10
        hz_a(11) = 9 '11
        hz_a(12) = 10 '12 
        hz_a(13) = 12 '13 
        hz_a(14) = 16 '14 
        hz_a(15) = 25  '15                 
        hz_a(16) = 40  '16 
        hz_a(17) = 80  '17 
        hz_a(18) = 0   '18
        '================三同号================================
        Dim santh_a(0 To 1) As Integer  ' CC 三同号 通选/单选
        santh_a(0) = 40   ' 通选
        santh_a(1) = 240  ' 单选
        '================二同号================================
        Dim ertw_a(0 To 1) As Integer  'DD 二同号 复选/单选 
        ertw_a(0) = 15      '  复选
        ertw_a(1) = 80      '  单选
        '================其他玩法==============================
        Dim qtwf_a(0 To 2) As Integer ' EE 其他玩法 三不同号100,二不同号,3连通选,1
        qtwf_a(0) = 40            ' 三不同号100
        qtwf_a(1) = 8             ' 二不同号
        qtwf_a(2) = 10            ' 三连号通选

        ' Every DZU row counts as one bet costing 2 in strdz(4).
        Dim mount As Integer = Fm_main.DZU.Rows.Count  ' 投注单式的总数	
        Dim strdz(0 To 5) As String ' 结果列表

        '中奖赔率的过程 From 根据开奖结果判断中奖注数及情况
        For j = 0 To (strdz.Length - 1)
            strdz(j) = Nothing
        Next
        strwz = Tbx_award.Text  ' 开奖号码str
        strk = Cmb_k.Text       ' 中奖类别

        '0. 准备和值
        temp = 0        '  存放:和值
        zzmount = 0     '  总的中奖结果
        strsz = ""      '  单个投注
        ' Adds up the result's digits. For example, "346" gives 13.
        For j = 1 To strwz.Length
            temp = temp + Val(Mid(strwz, j, 1))
        Next

        ' 1. 和值 
        If strk = "A.和值" Then
            strdz(0) = "和: " & temp          ' 结果
            ' The Integer prize is stored as text in strdz. Later arithmetic converts it back.
            strdz(2) = hz_a(temp)             ' 单注奖金
            For j = 0 To (Fm_main.DZU.Rows.Count - 1)
                wshao = 0       ' 和值计算
                strsz = Fm_main.DZU.Rows(j).Item(0)
                For n = 1 To strsz.Length
                    wshao = wshao + Val(Mid(strsz, n, 1))
                Next
                ' A bet wins when its own digit sum equals the draw's sum, whatever its digits
                ' are.
                If wshao = temp Then
                    zzmount = zzmount + 1
                End If
            Next
        End If

        ' 2. 三同号通选: 
        If strk = "B.三同号通选" Then
            strdz(2) = santh_a(0)             ' 单注奖金
            ' The result and the bets are classed by the shape code from Fm_main.F_cal_shape. This
            ' branch needs code 1, and every bet with code 1 counts, whichever digits it has.
            If Fm_main.F_cal_shape(strwz) = 1 Then ' 存放:判断投注形状
                strdz(0) = strwz
                For j = 0 To (Fm_main.DZU.Rows.Count - 1) ' 遍历行
                    strsz = Fm_main.DZU.Rows(j).Item(0)    ' 相当于 Fm_main.DZU.Rows(j)[0]
                    If Fm_main.F_cal_shape(strsz) = 1 Then
                        zzmount = zzmount + 1
                    End If
                Next
            Else
                strdz(0) = "非三同号"
            End If
        End If
        ' 3. 三同号单选  
        If strk = "C.三同号单选" Then
            strdz(2) = santh_a(1)             ' 单注奖金
            If Fm_main.F_cal_shape(strwz) = 1 Then ' 存放:判断投注形状
                strdz(0) = strwz
                For j = 0 To (Fm_main.DZU.Rows.Count - 1) ' 遍历行
                    strsz = Fm_main.DZU.Rows(j).Item(0)   ' 相当于 Fm_main.DZU.Rows(j)[0]
                    ' Needs the exact same string as the result, so only the drawn triple wins.
                    If strsz = strwz Then
                        zzmount = zzmount + 1
                    End If
                Next
            Else
                strdz(0) = "非三同号"
            End If
        End If


        ' 4. 二同号复选 
        If strk = "D.二同号复选" Then
            strdz(2) = ertw_a(0)              '单注奖金
            If Fm_main.F_cal_shape(strwz) = 4 Then ' 存放:判断投注形状
                ' Compares pairs rather than whole numbers. With result "255" the pair is "55",
                ' and bets "155" and "525" both count because F_Twohao gives "55" for each.
                strdz(0) = F_Twohao(strwz)      ' 开奖结果双号
                For j = 0 To (Fm_main.DZU.Rows.Count - 1) ' 遍历行
                    strsz = Fm_main.DZU.Rows(j).Item(0) ' 相当于 Fm_main.DZU.Rows(j)[0]
                    If Fm_main.F_cal_shape(strsz) = 4 Then
                        If F_Twohao(strsz) = strdz(0) Then ' 双号相同
                            zzmount = zzmount + 1
                        End If
                    End If
                Next
            Else
                strdz(0) = "无二同号"
            End If
        End If

        ' 5. 二同号单选  
        If strk = "E.二同号单选" Then
            strdz(2) = ertw_a(1)              ' 单注奖金

            If Fm_main.F_cal_shape(strwz) = 4 Then ' 存放:判断投注形状
                strdz(0) = F_Twohao(strwz)      ' 开奖结果双号
                For j = 0 To (Fm_main.DZU.Rows.Count - 1) ' 遍历行
                    strsz = Fm_main.DZU.Rows(j).Item(0) ' 相当于 Fm_main.DZU.Rows(j)[0]
                    If Fm_main.F_cal_shape(strsz) = 4 Then
                        ' Exact string equality means order matters: with result "255", the bet
                        ' "525" has code 4 but is not counted.
                        If strsz = strwz Then ' 号码相同
                            zzmount = zzmount + 1
                        End If
                    End If
                Next
            Else
                strdz(0) = "无二同号"
            End If
        End If
        ' 其他玩法: 
        ' 6. 三不同号投注三不同号  (两分法,标记为F)
        If strk = "F.三不同号投注三不同号" Then
            strdz(2) = qtwf_a(0)               ' 单注奖金
            If Fm_main.F_cal_shape(strwz) = 2 Then ' 存放:判断投注形状
                strdz(0) = strwz
                For j = 0 To (Fm_main.DZU.Rows.Count - 1) ' 遍历行
                    strsz = Fm_main.DZU.Rows(j).Item(0)   ' 相当于 Fm_main.DZU.Rows(j)[0]
                    If Fm_main.F_cal_shape(strsz) = 2 Then
                        ' Exact string equality, so "321" does not win against the result "123".
                        If strsz = strwz Then
                            zzmount = zzmount + 1
                        End If
                    End If
                Next
            Else
                strdz(0) = "非三异号"
            End If
        End If

        ' 7. 双不同号投注二不同号  (三分法,标记为G) F_Sames 有指 20040606
        If strk = "G.二不同号投注二不同号" Then
            strdz(2) = qtwf_a(1)              ' 单注奖金
            Dim zz As Integer
            If Fm_main.F_cal_shape(strwz) <> 1 Then ' 存放:判断投注形状
                ' strdz(0) starts as Nothing, so the pairs are joined from empty. For example,
                ' "346" shows as "34 46 36" after Trim.
                For zz = 0 To (F_SamePP(strwz).length - 1)
                    strdz(0) = strdz(0) & F_SamePP(strwz)(zz) & " "
                Next zz
                strdz(0) = Trim(strdz(0))  '结果先空格 + 清空两旁空格
                For j = 0 To (Fm_main.DZU.Rows.Count - 1) ' 遍历行
                    strsz = Fm_main.DZU.Rows(j).Item(0)   ' 相当于 Fm_main.DZU.Rows(j)[0]
                    If Fm_main.F_cal_shape(strsz) <> 1 Then
                        ' Needs exactly two shared distinct digits, so a three-digit bet that
                        ' shares all three of the result's digits gives 3 and is not counted here.
                        If F_Sames(strwz, strsz) = 2 Then
                            zzmount = zzmount + 1
                        End If
                    End If
                Next
            Else
                strdz(0) = "无二异号"
            End If
        End If

        ' 8. 三连号通选投注三连号通选 (一分法,标记为H)
        If strk = "H.三连号通选投注三连号通选" Then
            strdz(2) = qtwf_a(2)               ' 单注奖金
            ' Every bet with shape code 3 counts when the draw also has code 3, whichever digits
            ' either has.
            If Fm_main.F_cal_shape(strwz) = 3 Then ' 存放:判断投注形状
                strdz(0) = strwz
                For j = 0 To (Fm_main.DZU.Rows.Count - 1) ' 遍历行
                    strsz = Fm_main.DZU.Rows(j).Item(0)   ' 相当于 Fm_main.DZU.Rows(j)[0]
                    If Fm_main.F_cal_shape(strsz) = 3 Then
                        zzmount = zzmount + 1
                    End If
                Next
            Else
                strdz(0) = "非三连号"
            End If
        End If
        ' For example, 5 wins at a prize of 9 give a total of 45. With 20 bets the cost is 40, so
        ' the profit is 5.
        strdz(1) = zzmount                            ' 中奖注数
        strdz(3) = zzmount * strdz(2)                 ' 中奖总额
        strdz(4) = mount * 2                          ' 投注成本
        strdz(5) = zzmount * strdz(2) - mount * 2     ' 利润总额
        ' Element i of strdz goes to Label10 + i, in the order F_lb returns.
        For i = 0 To (F_lb.length - 1)
            F_lb(i).text = strdz(i)
        Next
        ' 获胜时变红
        If Val(Label13.Text) > 0 Then
            Label13.ForeColor = Color.Red
        Else
            Label13.ForeColor = Color.Blue
        End If

        If Val(Label15.Text) > 0 Then
            Label15.ForeColor = Color.Red
        Else
            Label15.ForeColor = Color.Blue
        End If
    End Sub

    Private Sub Cmb_k_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_k.SelectedIndexChanged
        ' Clears the previous figures so they are not read as results for the newly chosen
        ' category.
        S_clnlb()             ' 清空结果/盈亏
        Label16.Focus()
    End Sub
End Class
