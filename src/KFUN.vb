''' <summary>
''' Provides helper routines that turn number strings into per-number features, and routines that
''' set many WinForms controls, grid rows and table rows at once. Number strings use one of two
''' layouts, picked by a mode argument: two-digit numbers every three characters, or single digits,
''' both read with Mid and Val. Several feature routines mark each number seen in a flag array
''' indexed by value, then fill, sort or measure from that array, so inputs must stay inside the
''' bounds each routine sets. The control routines share a convention: 1000 for an optional start or
''' end means the first or last index, and a mode of 0, 1 or 2 clears, sets or toggles. F_dataCode
''' maps a name to a position 0 to 13, the same range as the 14-entry arrays from F_dbQnum and
''' F_upDataUrl.
''' </summary>
Public Class KFUN
    '=== F_dataCode数据代码 。。。。
    Public Function F_dataCode(ByVal str As String)
        ' Looks the name up in a fixed 14-entry list and returns its position. A name not in the
        ' list also returns 0, the same as the first entry, so a caller cannot tell a miss from a
        ' match at position 0.
        Dim name(13) As String
        name(0) = "安徽快3"
        name(1) = "内蒙快3"
        name(2) = "福建快3"
        name(3) = "广西快3"
        name(4) = "甘肃快3"
        name(5) = "贵州快3"
        name(6) = "河北快3"
        name(7) = "河南快3"
        name(8) = "湖北快3"
        name(9) = "吉林快3"
        name(10) = "江苏快3"
        name(11) = "江西快3"
        name(12) = "上海快3"
        name(13) = "青海快3"
        Dim i, index As Integer
        index = 0
        For i = 0 To name.Length - 1
            If str = name(i) Then
                index = i
                Exit For
            End If
        Next
        Return index
    End Function
    '质合
    Public Function F_zh_str(ByVal s As String)
        ' Returns 1 when the value is 1 or 2, or has no divisor between 2 and n - 1, and returns 0
        ' otherwise. Val reads a leading number and gives 0 for empty or non-numeric text, which
        ' returns 0. Example: 7 has no divisor, so 1; 9 is divisible by 3, so 0.
        Dim n, m As Integer
        m = 0
        n = Val(s)
        If n = 1 Or n = 2 Then
            Return 1
        ElseIf n = 0 Then
            Return 0
        Else
            ' Every divisor is counted, but only whether the count is zero decides the result.
            For i = 2 To n - 1
                If (n Mod i) = 0 Then
                    m = m + 1
                End If
            Next
            If m = 0 Then
                Return 1
            Else
                Return 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Same rule as F_zh_str, for an Integer.
    ''' </summary>
    Public Function F_zh_int(ByVal s As Integer)
        ' Example: 4 has divisor 2 and gives 0; 5 has none and gives 1.
        Dim n, m As Integer
        m = 0
        n = s
        If n = 1 Or n = 2 Then
            Return 1
        ElseIf n = 0 Then
            Return 0
        Else
            For i = 2 To n - 1
                If (n Mod i) = 0 Then
                    m = m + 1
                End If
            Next
            If m = 0 Then
                Return 1
            Else
                Return 0
            End If
        End If
    End Function
    '去重排序_num
    Public Function F_sortstr(ByVal str As String, ByVal lot As Integer)
        ' lot picks the layout. lot 1 reads two-digit numbers every three characters into flags 0
        ' to 35, and lot 2 reads single digits into flags 0 to 9. Each number sets its own flag,
        ' so repeats collapse and the output comes out ascending.
        Dim i, j, st, ntop, enow As Integer
        Dim n(0) As Integer
        st = 0
        enow = 1
        ntop = 1
        If lot = 1 Then
            st = 35
            enow = 3
            ntop = 2
        ElseIf lot = 2 Then
            st = 9
        End If
        ReDim n(st)
        Dim tt As String
        tt = ""
        For i = 1 To str.Length Step enow
            j = Val(Mid(str, i, ntop))
            n(j) = 1
        Next
        ' Example lot 1, "12 05 12": flags 5 and 12 give "05 12" once Trim drops the last space.
        ' Example lot 2, "5353": gives "35". For any other lot neither branch appends, so the
        ' result is empty.
        For i = 0 To n.Length - 1
            If n(i) = 1 Then
                If lot = 1 Then
                    tt = tt & i.ToString("#00") & " "
                ElseIf lot = 2 Then
                    tt = tt & i.ToString
                End If
            End If
        Next
        Return Trim(tt)
    End Function
    'num
    Public Function F_sortstr_num(ByVal str As String)
        ' Collects the distinct digits of str in ascending order through a 0 to 9 flag array.
        ' Example: "3131" gives "13".
        Dim i, j As Integer
        Dim n(9) As Integer
        Dim tt As String
        tt = ""
        For i = 1 To str.Length Step 1
            j = Val(Mid(str, i, 1))
            n(j) = 1
        Next
        For i = 0 To n.Length - 1
            If n(i) = 1 Then
                tt = tt & i.ToString
            End If
        Next
        ' A single distinct digit is written twice, so "777" gives "77". An empty input stays
        ' empty.
        If tt.Length = 1 Then
            tt = tt & tt
        End If
        Return tt
    End Function
    '去重去除相同数为的排序
    Public Function F_SortStr_Ndel(ByVal s As String)
        ' Sorts the characters ascending and keeps repeats, so "3132" gives "1233". Strings
        ' shorter than two characters come back unchanged.
        If s.Length < 2 Then
            Return s
        Else
            Dim i As Integer
            Dim t, temp As String
            Dim j(0) As String
            Dim fidd As Boolean
            t = ""
            temp = ""
            ReDim j(s.Length - 1)
            For k As Integer = 1 To s.Length Step 1
                j(k - 1) = Mid(s, k, 1)
            Next
            For i = 0 To UBound(j)
                fidd = False
                ' Each pass walks from the end toward the front and swaps neighbours that are out
                ' of order, which carries the smallest remaining character to the front.
                For j1 = UBound(j) - 1 To 0 Step -1
                    If j(j1 + 1) < j(j1) Then
                        t = j(j1 + 1)
                        j(j1 + 1) = j(j1)
                        j(j1) = t
                        fidd = True
                    End If
                Next
                ' A pass with no swap means the array is already sorted.
                If fidd = False Then
                    Exit For
                End If
            Next
            '===============
            For n As Integer = 0 To UBound(j)
                temp = temp & j(n)
            Next
            Return temp
        End If
    End Function
    'Sort Dir Num Ary 升序
    Public Sub S_Sort_dataDX(ByVal R() As Integer)
        ' Sorts R ascending in place; arrays are reference types, so the caller's array is
        ' changed. An empty array skips the loops, since UBound is -1.
        If R.Length = 1 Then
            Return
        End If
        Dim i, j, t As Integer
        Dim fidd As Boolean
        '排序
        For i = 0 To UBound(R)
            fidd = False
            ' Same pass as in F_SortStr_Ndel: scanning down from the end moves the smallest
            ' unsorted value to the front, and a pass with no swap ends the sort.
            For j = UBound(R) - 1 To 0 Step -1
                If R(j + 1) < R(j) Then
                    t = R(j + 1)
                    R(j + 1) = R(j)
                    R(j) = t
                    fidd = True
                End If
            Next
            If fidd = False Then
                Exit For
            End If
        Next
    End Sub
    '去重扔r个数
    Function F_sortstr_delr(ByVal str As String, ByVal s As Integer)
        ' Returns s distinct digits when it can. It takes the distinct digits of str, pads them
        ' with the smallest missing digits if there are fewer than s, then keeps the first s in
        ' ascending order.
        Dim n(9), i, j, m, t As Integer
        Dim tt As String
        j = 0
        m = 0
        t = 0
        tt = ""
        For i = 1 To str.Length Step 1
            j = Val(Mid(str, i, 1))
            n(j) = 1
        Next
        For i = 0 To 9
            If n(i) = 1 Then
                m = m + 1
            End If
        Next
        t = s - m '实扔r个
        '======
        j = 0
        ' Example "737", s 4: digits 3 and 7 give m 2, so t is 2, digits 0 and 1 are added, and
        ' the result is "0137".
        If t > 0 Then
            For i = 0 To 9
                If n(i) = 0 Then
                    j = j + 1
                    If j <= t Then
                        n(i) = 1
                    End If
                End If
            Next
        End If
        '======
        j = 0
        ' When str already holds more than s distinct digits, only the smallest s are kept: "9513"
        ' with s 2 gives "13".
        For i = 0 To 9
            If n(i) = 1 Then
                j = j + 1
                If j <= s Then
                    tt = tt & i.ToString
                End If
            End If
        Next
        Return tt
    End Function
    ''' <summary>
    ''' Returns the Chinese numeral for 0 to 10; above 10 it returns "...".
    ''' </summary>
    Public Function F_Cnum(ByVal s As Integer)
        If s > 10 Then
            Return "..."
        Else
            Dim t As String = ""
            Dim R(10) As String
            R(0) = "零"
            R(1) = "一"
            R(2) = "二"
            R(3) = "三"
            R(4) = "四"
            R(5) = "五"
            R(6) = "六"
            R(7) = "七"
            R(8) = "八"
            R(9) = "九"
            R(10) = "十"
            t = R(s)
            Return t
        End If
    End Function
    'F_SortDx升序N整数排序
    Public Function F_SortDx_Int(ByVal R() As Integer)
        ' Sorts R ascending in place and returns the same array object, so the argument is both
        ' changed and returned. Example {5, 1, 3}: the first pass gives {1, 5, 3}, the second {1,
        ' 3, 5}, and the third finds no swap and stops.
        Dim i, j, t As Integer
        Dim fidd As Boolean
        '排序
        For i = 0 To UBound(R)
            fidd = False
            For j = UBound(R) - 1 To 0 Step -1
                If R(j + 1) < R(j) Then
                    t = R(j + 1)
                    R(j + 1) = R(j)
                    R(j) = t
                    fidd = True
                End If
            Next
            If fidd = False Then
                Exit For
            End If
        Next
        Return R
    End Function
    'F_SortDx_Str升序字符串排序
    Public Function F_SortDx_Str(ByVal R() As String)
        ' Arrays with fewer than two items return at once. Larger ones get the same in-place
        ' bubble sort as F_SortDx_Int, using VB string comparison, so "10" sorts before "9".
        If R.Length < 2 Then
            Return R
        Else
            Dim i, j As Integer
            Dim t As String
            Dim fidd As Boolean
            '排序
            For i = 0 To UBound(R)
                fidd = False
                For j = UBound(R) - 1 To 0 Step -1
                    If R(j + 1) < R(j) Then
                        t = R(j + 1)
                        R(j + 1) = R(j)
                        R(j) = t
                        fidd = True
                    End If
                Next
                If fidd = False Then
                    Exit For
                End If
            Next
            Return R
        End If
    End Function
    '和
    Public Function F_Knums(ByVal str As String, ByVal s As Integer, ByVal kd As Integer)
        ' s picks the layout and a centre value m: s 1 to 5 read two-digit numbers every three
        ' characters, and s 6 reads single digits. int2 is the last index of tray, so the input
        ' must supply int2 + 1 numbers for the end-to-end pairing below to line up.
        Dim i, j, m As Integer
        Dim h, k, sm As Integer
        Dim int1, int2, char1, num, rt As Integer
        Dim tray(0) As Integer
        h = 0
        k = 0
        sm = 0
        m = 0 '中数
        '===
        j = 1 '开1 3 增
        i = 0
        int2 = 0 'length
        rt = 0
        char1 = 0 '分割数
        If s = 1 Then
            m = 18
            j = 3
            int2 = 4
            char1 = 2
        ElseIf s = 2 Then
            m = 17
            j = 3
            int2 = 5
            char1 = 2
        ElseIf s = 3 Then
            m = 11
            j = 3
            int2 = 4
            char1 = 2
        ElseIf s = 4 Then
            m = 8
            j = 3
            int2 = 4
            char1 = 2
        ElseIf s = 5 Then
            m = 6
            j = 3
            int2 = 4
            char1 = 2
        ElseIf s = 6 Then
            m = 5
            j = 1
            int2 = 4
            char1 = 1
        End If
        '===
        ReDim tray(int2)
        ' sm adds up each number's distance from the centre m. Example s 6, "12345": |1-5| + |2-5|
        ' + |3-5| + |4-5| + |5-5| = 10.
        For int1 = 1 To str.Length Step j
            num = Val(Mid(str, int1, char1))
            i = i + 1
            tray(i - 1) = num
            sm = sm + Math.Abs(num - m)
        Next
        '计算每组
        If kd = 1 Then
            rt = sm
        Else
            If s = 2 Then
                ' Pair differences are taken without Abs, so they stay non-negative only when the
                ' numbers arrive in ascending order.
                h = tray(tray.Length - 1) - tray(0) + (tray(tray.Length - 2) - tray(1)) + (tray(tray.Length - 3) - tray(2))
            ElseIf s = 6 Then
                ' The outer pairs are matched from both ends, and the middle slot is measured
                ' against 5. Example "12345": |5-1| + |4-2| + |3-5| = 8, so kd 3 gives |10 - 8| =
                ' 2.
                h = Math.Abs(tray(tray.Length - 1) - tray(0)) + Math.Abs(tray(tray.Length - 2) - tray(1)) + Math.Abs(tray(2) - 5)
            Else
                ' For the remaining s values, the two outer pair differences are taken without
                ' Abs, and the middle slot is measured against the centre m.
                h = tray(tray.Length - 1) - tray(0) + (tray(tray.Length - 2) - tray(1)) + Math.Abs(tray(2) - m)
            End If
            If kd = 2 Then
                rt = h
            Else
                k = Math.Abs(sm - h)
                If kd = 3 Then
                    rt = k
                End If
            End If
        End If
        ' kd 1 returns sm, kd 2 returns h, kd 3 returns |sm - h|, and any other kd returns 0.
        Return rt
    End Function
    ' 跨度
    Public Function F_Kuadu(ByVal str As String, ByVal kd As Integer)
        ' Returns the largest number minus the smallest. Here min climbs to the largest value and
        ' max falls to the smallest, starting from -1 and 100.
        Dim j, k As Integer
        Dim st, n, m As Integer
        st = 1
        n = 0
        k = 1
        Dim min, max As Integer
        min = -1
        max = 100
        ' kd 1 reads two-digit numbers every three characters and kd 2 reads single digits; any
        ' other kd keeps the single-digit defaults.
        If kd = 1 Then
            st = 3
            k = 2
        ElseIf kd = 2 Then
            st = 1
            k = 1
        End If
        For j = 1 To str.Length Step st
            m = Val(Mid(str, j, k))
            If m >= min Then
                min = m
            End If
            If m <= max Then
                max = m
            End If
        Next
        ' Example kd 2, "384": 8 - 3 = 5. An empty string keeps the starting values and returns -1
        ' - 100 = -101.
        n = min - max
        Return n
    End Function
    ' 相克数
    Public Function F_AC(ByVal str As String, ByVal kd As Integer)
        ' Marks the absolute difference for every pair of positions in tty, counts how many
        ' distinct differences appear, then subtracts 5. tty covers 0 to 34, so the numbers may
        ' span at most 34.
        Dim i, j, k As Integer
        Dim st, h As Integer
        st = 1
        k = 0
        h = 0
        If kd = 1 Then
            st = 3
            k = 2
        ElseIf kd = 2 Then
            st = 1
            k = 1
        End If
        Dim tty(34) As Integer
        Dim m, kk As Integer
        For i = 1 To str.Length Step st
            For j = 1 To str.Length Step st
                ' Positions are compared, not values, so a repeated number marks difference 0, and
                ' that difference is counted too.
                If i <> j Then
                    m = Math.Abs(Val(Mid(str, i, k)) - Val(Mid(str, j, k)))
                    tty(m) = 1 'm 为相克值
                End If
            Next
        Next
        ' Each pair is visited twice, once each way, but the flag makes each difference count only
        ' once.
        For kk = 0 To tty.Length - 1
            If tty(kk) = 1 Then
                h = h + 1
            End If
        Next
        ' Example kd 2, "1234": differences 1, 2 and 3 give 3, returned as -2. Example kd 1, "01
        ' 02 03 04 05 06": differences 1 to 5 give 0.
        h = h - 5
        Return h
    End Function
    ' 散度(index2)
    Public Function F_scatter(ByVal str As String, ByVal kd As Integer)
        ' For each number, finds the distance to its nearest other number, then returns the
        ' largest of these nearest distances. tty holds one slot per number, starting at 100 as a
        ' ceiling.
        Dim i, j, k, m, h As Integer
        Dim st As Integer
        st = 1
        k = 0
        h = 0
        m = 0
        Dim min As Integer
        min = -1
        If kd = 1 Then
            st = 3
            k = 2
        ElseIf kd = 2 Then
            st = 1
            k = 1
        End If
        Dim tty() As Integer
        ' This first pass only counts the numbers, so tty can be sized.
        For i = 1 To str.Length Step st
            m = m + 1
        Next
        ReDim tty(m - 1)
        For i = 0 To tty.Length - 1
            tty(i) = 100
        Next
        m = 0
        For i = 1 To str.Length Step st
            m = m + 1
            For j = 1 To str.Length Step st
                ' Positions, not values, are compared, so a repeated number gives distance 0 to
                ' its twin.
                If i <> j Then
                    h = Math.Abs(Val(Mid(str, i, k)) - Val(Mid(str, j, k)))
                    If h <= tty(m - 1) Then
                        tty(m - 1) = h
                    End If
                End If
            Next
        Next
        ' Example kd 2, "125": the nearest distances are 1, 1 and 3, so 3. A string with one
        ' number has no pair, so its slot stays at 100 and 100 is returned.
        For i = 0 To tty.Length - 1
            If tty(i) >= min Then
                min = tty(i)
            End If
        Next
        Return min
    End Function
    ' 斜率（index2）
    Public Function F_slant(ByVal tstr As String, ByVal ystr As String, ByVal kd As Integer)
        ' For each number of tstr, finds the distance to the nearest number of ystr, then returns
        ' the largest of these. A value present in both gives 0. Example kd 2, tstr "159", ystr
        ' "246": nearest distances 1, 1 and 3 give 3.
        Dim i, j, k, m, n, h As Integer
        Dim st As Integer
        st = 1
        k = 0
        h = 0
        m = 0
        Dim min As Integer
        min = -1
        If kd = 1 Then
            st = 3
            k = 2
        ElseIf kd = 2 Then
            st = 1
            k = 1
        End If
        Dim tty() As Integer
        For i = 1 To ystr.Length Step st
            m = m + 1
        Next
        ' tty is sized by the count in ystr but filled per number of tstr, so tstr must not hold
        ' more numbers than ystr. A slot left unfilled keeps 100 and becomes the result.
        ReDim tty(m - 1)
        For i = 0 To tty.Length - 1
            tty(i) = 100
        Next
        m = 0
        For i = 1 To tstr.Length Step st
            m = m + 1
            n = Val(Mid(tstr, i, k))
            For j = 1 To ystr.Length Step st
                h = Val(Mid(ystr, j, k))
                If Math.Abs(n - h) <= tty(m - 1) Then
                    tty(m - 1) = Math.Abs(n - h)
                End If
            Next
        Next
        For i = 0 To tty.Length - 1
            If tty(i) >= min Then
                min = tty(i)
            End If
        Next
        Return min
    End Function
    '间距(index2)　
    Public Function F_jianqu(ByVal str As String, ByVal s As Integer, ByVal kd As Integer)
        ' Reads the numbers into ts in string order, then adds |difference - 1| for each
        ' neighbouring pair, skipping pairs whose difference is 0. s 1 keeps only the last digit
        ' of the total.
        Dim i, j, k, m, n As Integer
        Dim st As Integer
        st = 1
        k = 0
        j = 0
        n = 0
        If kd = 1 Then
            st = 3
            k = 2
        ElseIf kd = 2 Then
            st = 1
            k = 1
        End If
        Dim ts(0) As Integer
        For i = 1 To str.Length Step st
            n = n + 1
        Next
        ReDim ts(n - 1)
        n = 0
        For i = 1 To str.Length Step st
            n = n + 1
            m = Val(Mid(str, i, k))
            ts(n - 1) = m
        Next
        ' Example kd 2, "159": gaps of 4 and 4 add 3 + 3 = 6, and "135" gives 1 + 1 = 2. A
        ' descending pair still counts, since |d - 1| for a negative d is |d| + 1.
        For i = 0 To ts.Length - 2
            If (ts(i + 1) - ts(i)) <> 0 Then
                j = j + Math.Abs(ts(i + 1) - ts(i) - 1)
            End If
        Next
        If s = 1 Then
            ' Example: j 23 with s 1 gives 23 - Int(2.3) * 10 = 3.
            j = j - Int(j / 10) * 10
        End If
        Return j
    End Function
    ' 大小比个数
    Public Function F_bju(ByVal str As String, ByVal kd As Integer)
        Dim i, k As Integer
        Dim le, be As Integer
        Dim st As Integer
        st = 1
        k = 0
        le = 0
        be = 0
        ' kd 1 to 5 read two-digit numbers every three characters, with lower bound be of 1 and
        ' upper bound le of 35, 33, 22, 15 or 11. kd 6 reads single digits, with bounds 0 and 9.
        If kd = 1 Then
            le = 35
            be = 1
            st = 3
            k = 2
        ElseIf kd = 2 Then
            le = 33
            be = 1
            st = 3
            k = 2
        ElseIf kd = 3 Then
            le = 22
            be = 1
            st = 3
            k = 2
        ElseIf kd = 4 Then
            le = 15
            be = 1
            st = 3
            k = 2
        ElseIf kd = 5 Then
            le = 11
            be = 1
            st = 3
            k = 2
        ElseIf kd = 6 Then
            le = 9
            be = 0
            st = 1
            k = 1
        End If
        Dim min, max As Integer
        ' The starting values -100 and 100 lie outside any number Val can read from one or two
        ' digits, so the first number read sets both.
        min = -100
        max = 100
        Dim tt As Integer
        tt = 0
        For i = 1 To str.Length Step st
            If Val(Mid(str, i, k)) <= max Then
                max = Val(Mid(str, i, k))
            End If
            If Val(Mid(str, i, k)) >= min Then
                min = Val(Mid(str, i, k))
            End If
        Next
        ' max holds the smallest number and min the largest here. The result is the room from the
        ' lower bound be up to the smallest, plus the room from the largest up to the bound le.
        ' Example kd 6, "258": (2 - 0) + (9 - 8) = 3. Example kd 1, "03 10 30": (3 - 1) + (35 -
        ' 30) = 7.
        tt = max - be + (le - min)
        Return tt
    End Function
    '胆码 ＋胆码拖码number 数量拖码
    Public Function F_WeiWeijihe(ByVal str As String, ByVal s As Integer, ByVal kd As Integer)
        Dim i, k As Integer
        Dim stx, sd, m As Integer
        Dim tty(0) As Integer
        Dim tt As Integer
        stx = 1
        k = 0
        sd = 0
        tt = 0
        ' Only one character per entry is read: kd 1 takes the first digit of each three-character
        ' entry, and kd 2 takes every digit.
        If kd = 1 Then
            stx = 3
            k = 1
        ElseIf kd = 2 Then
            stx = 1
            k = 1
        End If
        ' This pass counts the entries, so tty can be sized.
        For i = 1 To str.Length Step stx
            tt = tt + 1
        Next
        ReDim tty(tt - 1)
        tt = 0
        ' For kd 1 this stores the second character of each entry. tt ends at the number of
        ' positions visited from position 2, and the weighting loop builds on that count.
        For i = 2 To str.Length Step stx
            tt = tt + 1
            m = Val(Mid(str, i, 1))
            tty(tt - 1) = m
        Next
        ' tt is not reset after the previous loop, so the weights here continue from count + 1.
        ' Example kd 1, "12 34 56": three entries, so digits 1, 3 and 5 are weighted 4, 5 and 6,
        ' giving 49; s 1 keeps the last digit, 9.
        For i = k To str.Length Step stx
            tt = tt + 1
            Dim u As Integer
            u = Val(Mid(str, i, 1))
            sd = sd + u * tt
        Next
        ' With kd 2 the earlier loop starts at position 2, so "123" leaves tt at 2. Weights 3, 4
        ' and 5 then give 3 + 8 + 15 = 26, or 6 with s 1.
        If s = 1 Then
            sd = sd - Int(sd / 10) * 10
        End If
        Return sd
    End Function
    'checkset
    Public Sub S_ComSet_Chk(ByVal r() As CheckBox, Optional ByVal i As Integer = 10, Optional ByVal start As Integer = 1000, Optional ByVal length As Integer = 1000)
        ' i selects the action on boxes start to length inclusive. 0 unchecks every box in range,
        ' 1 checks only enabled and visible boxes, 2 flips those, and the default 10 changes
        ' nothing. 1000 makes start 0 and length the last index, so length is an end index, not a
        ' count.
        Dim j As Integer
        Dim st As Integer
        Dim ln As Integer
        If start <> 1000 Then
            st = start
        Else
            st = 0
        End If
        If length <> 1000 Then
            ln = length
        Else
            ln = r.Length - 1
        End If
        For j = st To ln
            If i = 0 Then
                r(j).Checked = False
            ElseIf i = 1 Then
                If r(j).Enabled = True And r(j).Visible = True Then
                    r(j).Checked = True
                End If
            ElseIf i = 2 Then
                If r(j).Enabled = True And r(j).Visible = True Then
                    If r(j).Checked Then
                        r(j).Checked = False
                    ElseIf Not r(j).Checked Then
                        r(j).Checked = True
                    End If
                End If
            End If
        Next
    End Sub
    ' radset
    Public Sub S_ComSet_Rad(ByVal r() As RadioButton, Optional ByVal i As Integer = 10, Optional ByVal start As Integer = 1000, Optional ByVal length As Integer = 1000)
        ' Same range and modes as S_ComSet_Chk, but modes 1 and 2 test only Enabled, so hidden
        ' buttons are changed as well.
        Dim j As Integer
        Dim st As Integer
        Dim ln As Integer
        If start <> 1000 Then
            st = start
        Else
            st = 0
        End If
        If length <> 1000 Then
            ln = length
        Else
            ln = r.Length - 1
        End If
        For j = st To ln
            If i = 0 Then
                r(j).Checked = False
            ElseIf i = 1 Then
                If r(j).Enabled = True Then
                    r(j).Checked = True
                End If
            ElseIf i = 2 Then
                If r(j).Enabled = True Then
                    If r(j).Checked Then
                        r(j).Checked = False
                    ElseIf Not r(j).Checked Then
                        r(j).Checked = True
                    End If
                End If
            End If
        Next
    End Sub
    'btn set
    Public Sub S_ComSet_Btn(ByVal r() As Button, Optional ByVal i As Integer = 10, Optional ByVal start As Integer = 1000, Optional ByVal length As Integer = 1000)
        ' Colour shows selection: HotPink for on and WhiteSmoke for off, over the same range rules
        ' as S_ComSet_Chk. Mode 2 flips only those two colours, so a button with any other
        ' BackColor is left as it is.
        Dim j As Integer
        Dim st As Integer
        Dim ln As Integer
        If start <> 1000 Then
            st = start
        Else
            st = 0
        End If
        If length <> 1000 Then
            ln = length
        Else
            ln = r.Length - 1
        End If
        For j = st To ln
            If i = 0 Then
                r(j).BackColor = Color.WhiteSmoke
            ElseIf i = 1 Then
                If r(j).Enabled Then
                    r(j).BackColor = Color.HotPink
                End If
            ElseIf i = 2 Then
                If r(j).Enabled Then
                    If r(j).BackColor = Color.HotPink Then
                        r(j).BackColor = Color.WhiteSmoke
                    ElseIf r(j).BackColor = Color.WhiteSmoke Then
                        r(j).BackColor = Color.HotPink
                    End If
                End If
            End If
        Next
    End Sub
    '组选ChkRC
    Public Sub S_ComSet_ChkRC(ByVal r() As Object, ByVal rc As CheckBox)
        ' r is typed Object, so Checked and ForeColor are resolved late, and each item must expose
        ' both. Checked items turn red and the rest turn black.
        Dim i, t As Integer
        t = 0
        For i = 0 To r.Length - 1
            If r(i).Checked = True Then
                t = t + 1
                r(i).forecolor = Color.Red
            Else
                r(i).forecolor = Color.Black
            End If
        Next
        ' rc is usable only while at least one item is checked. When none are, rc is also
        ' unchecked, so it cannot stay on while disabled.
        If t > 0 Then
            rc.Enabled = True
        Else
            rc.Enabled = False
            rc.Checked = False
        End If
    End Sub
    'label comset
    Public Sub S_ComSel_Lab(ByVal btn() As Label, ByVal s As Integer, Optional ByVal st As Integer = 1000, Optional ByVal ed As Integer = 1000)
        ' Every label is hidden and reset first. Then only labels st to ed are shown, WhiteSmoke
        ' for s 0 and HotPink for s 1; any other s leaves all labels hidden.
        Dim st1, ed1, i As Integer
        If st <> 1000 Then
            st1 = st
        Else
            st1 = 0
        End If
        If ed <> 1000 Then
            ed1 = ed
        Else
            ed1 = btn.Length - 1
        End If
        For i = 0 To btn.Length - 1
            btn(i).Visible = False
            btn(i).BackColor = Color.WhiteSmoke
        Next
        If s = 0 Then
            For i = st1 To ed1
                btn(i).Visible = True
                btn(i).BackColor = Color.WhiteSmoke
            Next
        ElseIf s = 1 Then
            For i = st1 To ed1
                btn(i).Visible = True
                btn(i).BackColor = Color.HotPink
            Next
        End If
    End Sub
    'textbox set
    Public Sub S_ComSet_TxT(ByVal txt() As TextBox, Optional ByVal st As Integer = 1000, Optional ByVal ed As Integer = 1000)
        ' Clears the text of enabled boxes from st to ed inclusive, with 1000 meaning the first or
        ' last index; disabled boxes keep their text.
        Dim st1, ed1, i As Integer
        If st <> 1000 Then
            st1 = st
        Else
            st1 = 0
        End If
        If ed <> 1000 Then
            ed1 = ed
        Else
            ed1 = txt.Length - 1
        End If
        For i = st1 To ed1
            If txt(i).Enabled = True Then
                txt(i).Text = ""
            End If
        Next
    End Sub
    'clear label
    Public Sub S_ComSet_ClnLab(ByVal txt() As Label, Optional ByVal st As Integer = 1000, Optional ByVal ed As Integer = 1000)
        ' Same rule as S_ComSet_TxT, applied to labels.
        Dim st1, ed1, i As Integer
        If st <> 1000 Then
            st1 = st
        Else
            st1 = 0
        End If
        If ed <> 1000 Then
            ed1 = ed
        Else
            ed1 = txt.Length - 1
        End If
        For i = st1 To ed1
            If txt(i).Enabled = True Then
                txt(i).Text = ""
            End If
        Next
    End Sub
    'combo set 0
    Public Sub S_ComSet_Cmb(ByVal cmb() As ComboBox, Optional ByVal st As Integer = 1000, Optional ByVal ed As Integer = 1000)
        ' Same rule, applied to combo boxes: only enabled ones have their Text set to empty.
        Dim st1, ed1, i As Integer
        If st <> 1000 Then
            st1 = st
        Else
            st1 = 0
        End If
        If ed <> 1000 Then
            ed1 = ed
        Else
            ed1 = cmb.Length - 1
        End If
        For i = st1 To ed1
            If cmb(i).Enabled = True Then
                cmb(i).Text = ""
            End If
        Next
    End Sub
    '===================================================================================================
    '删除datatable中重复元素
    Public Sub S_Delrepeat(ByVal Dtb As DataTable)
        ' Compares rows by the first column only. For each row, it scans from the end and removes
        ' the first other row with the same value, so each outer step removes at most one
        ' duplicate.
        If Dtb.Rows.Count < 2 Then
            Exit Sub
        End If
        Dim i, j, t1 As Integer
        Dim strv, strv1 As String
        For i = Dtb.Rows.Count - 1 To 0 Step -1
            t1 = 0
            Dim j1 = 0
            strv = Dtb.Rows(i).Item(0) 'rows
            For j = Dtb.Rows.Count - 1 To 0 Step -1
                strv1 = Dtb.Rows(j).Item(0)
                If j <> i And strv = strv1 Then
                    t1 = t1 + 1
                    j1 = j
                    Exit For
                End If
            Next
            ' Example values A, B, A: at i 2 the match is row 0, which is removed and leaves B, A;
            ' the later steps find no match.
            If t1 > 0 Then
                Dtb.Rows.Remove(Dtb.Rows.Item(j1))
            End If
        Next
    End Sub
    'dgw del rows
    Public Sub S_Del_dgwRows(ByVal w As Integer, ByVal Sdgw As DataGridView)
        ' Both checks run before w is read, so even clearing every row with w 0 needs a selected
        ' row.
        If Sdgw.Rows.Count = 0 Then
            MsgBox("没有可以删除的行!", vbOKOnly, "出错了...")
            Exit Sub
        End If
        If Sdgw.SelectedRows.Count = 0 Then
            MsgBox("请选择要操作的行!", vbOKOnly, "出错了...")
            Exit Sub
        End If

        If w = 0 Then
            ' w 0 clears the grid by setting RowCount to 0; any other w removes only the selected
            ' rows.
            Sdgw.RowCount = 0
        Else
            Dim i, z As Integer
            Dim c As New Collection
            z = Sdgw.SelectedRows.Count
            For i = 0 To Sdgw.RowCount - 1
                If Sdgw.Rows(i).Selected Then
                    c.Add(Sdgw.Rows(i).Cells(0).Value)
                End If
            Next
            ' Each removal shrinks SelectedRows, so counting down keeps index i inside the
            ' collection.
            For i = z - 1 To 0 Step -1
                Sdgw.Rows.Remove(Sdgw.SelectedRows.Item(i))    '删除选择行
            Next
            ' Column 0 is renumbered 1, 2, 3, so it stays a 1-based row position after the gaps.
            If Sdgw.RowCount > 0 Then
                For i = 0 To Sdgw.RowCount - 1
                    Sdgw.Rows(i).Cells(0).Value = i + 1
                Next
            End If
        End If
    End Sub
    '删除DGW中重复行
    Public Sub S_Delrepeat_dgw(ByVal s As DataGridView)
        ' Builds a key for each row from column 1 onward, writing a space for an empty cell, so
        ' column 0 is left out of the comparison. As in S_Delrepeat, each outer step removes at
        ' most one matching row, found by scanning from the end.
        If s.Rows.Count < 2 Then
            Exit Sub
        End If
        Dim i, j, t1, c, c1 As Integer
        Dim strv, strv1 As String
        For i = s.Rows.Count - 1 To 0 Step -1
            t1 = 0
            Dim j1 = 0
            strv = ""
            For c = 1 To s.ColumnCount - 1
                If s.Rows(i).Cells(c).Value = Nothing Then
                    strv = strv & " "
                Else
                    strv = strv & s.Rows(i).Cells(c).Value
                End If
            Next
            For j = s.Rows.Count - 1 To 0 Step -1
                strv1 = ""
                For c1 = 1 To s.ColumnCount - 1
                    If s.Rows(j).Cells(c1).Value = Nothing Then
                        strv1 = strv1 & " "
                    Else
                        strv1 = strv1 & s.Rows(j).Cells(c1).Value
                    End If
                Next
                If j <> i And strv = strv1 Then
                    t1 = t1 + 1
                    j1 = j
                    Exit For
                End If
            Next
            If t1 > 0 Then
                s.Rows.Remove(s.Rows.Item(j1))
            End If
        Next
        ' After the removals, column 0 is rewritten as text 1, 2, 3 and focus returns to the grid.
        If s.Rows.Count > 0 Then
            For i = 0 To s.Rows.Count - 1
                s.Rows(i).Cells(0).Value = (i + 1).ToString
            Next
        End If
        s.Focus()
    End Sub
    '确定个数删除所选或全部
    Public Sub S_Result_delSelAndAll(ByVal w As Integer, ByVal Sdgw As DataGridView, ByVal Dtb As DataTable)
        ' The empty check reads the table and the selection check reads the grid. Both run before
        ' w is read, and a w other than 0 or 1 does nothing after them.
        If Dtb.Rows.Count = 0 Then
            S_MsgA("没有可以删除的行!")
            Exit Sub
        End If
        If Sdgw.SelectedRows.Count = 0 Then
            S_MsgA("请选择要操作的行!")
            Exit Sub
        End If
        If w = 0 Then
            ' Reset also drops the table's columns and constraints, not only its rows.
            Dtb.Reset()
        ElseIf w = 1 Then
            Dim i, z As Integer
            Dim c As New Collection
            z = Sdgw.SelectedRows.Count
            For i = 0 To Sdgw.RowCount - 1
                If Sdgw.Rows(i).Selected Then
                    c.Add(Sdgw.Rows(i).Cells(0).Value)
                End If
            Next
            ' Each removal shrinks SelectedRows, so counting down keeps index i inside the
            ' collection.
            For i = z - 1 To 0 Step -1
                Sdgw.Rows.Remove(Sdgw.SelectedRows.Item(i))    '删除选择行 
            Next
            ' c is a VB Collection, so its items are numbered 1 to m.
            Dim m As Integer
            m = c.Count
            For i = m To 1 Step -1
                ' Column 0 must hold the 1-based position of the row in Dtb. Positions were
                ' gathered in grid order, so removing from the last one down keeps the smaller
                ' positions pointing at the same rows.
                Dtb.Rows.Remove(Dtb.Rows.Item(Val(c(i)) - 1))
            Next
        End If
    End Sub
    '去重 rn num
    Public Function F_Rn_Num(ByVal strv As String, ByVal s As Integer, ByVal kd As Integer, ByVal total As Integer)
        ' Marks each single digit of strv between 1 and total, ignoring 0 and digits above total.
        ' It pads to s marked numbers with unmarked ones from the low end (kd 0) or the high end
        ' (kd 1), then returns the first s marked numbers in ascending order, joined by spaces.
        Dim i As Integer
        Dim r As String
        Dim j, m, k As Integer
        Dim R_Num(0) As Integer
        r = ""
        j = 0
        m = 0
        k = 0
        ReDim R_Num(total)
        For i = 1 To strv.Length Step 1
            k = Val(Mid(strv, i, 1))
            If k > 0 And k < total + 1 Then
                R_Num(k) = 1
            End If
        Next
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 Then
                j = j + 1
            End If
        Next
        ' Example strv "373", s 4, total 9: 3 and 7 give j 2, so m is 2. kd 0 adds 1 and 2 for "1
        ' 2 3 7", and kd 1 adds 9 and 8 for "3 7 8 9".
        m = s - j
        If m > 0 Then
            k = 0
            If kd = 0 Then
                For i = 1 To R_Num.Length - 1
                    If R_Num(i) = 0 And k < m Then
                        k = k + 1
                        R_Num(i) = 1
                    End If
                Next
            ElseIf kd = 1 Then
                For i = R_Num.Length - 1 To 1 Step -1
                    If R_Num(i) = 0 And k < m Then
                        k = k + 1
                        R_Num(i) = 1
                    End If
                Next
            End If
        End If
        k = 0
        ' If strv already marks more than s numbers, only the s smallest are written.
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 And k < s Then
                k = k + 1
                r = r & i.ToString & " "
            End If
        Next
        r = Trim(r)
        Return r
    End Function
    '去重rn Ltc
    Public Function F_Rn_Ltc(ByVal strv As String, ByVal s As Integer, ByVal kd As Integer, ByVal total As Integer)
        ' Same steps as F_Rn_Num, but strv holds two-digit numbers every three characters and the
        ' result is zero-padded. Example strv "05 12", s 3, total 35, kd 1: 5 and 12, plus 35 as
        ' filler, give "05 12 35".
        Dim i As Integer
        Dim r As String
        Dim j, m, k As Integer
        Dim R_Num(0) As Integer
        r = ""
        j = 0
        m = 0
        k = 0
        ReDim R_Num(total)
        For i = 1 To strv.Length Step 3
            k = Val(Mid(strv, i, 2))
            If k > 0 And k < total + 1 Then
                R_Num(k) = 1
            End If
        Next
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 Then
                j = j + 1
            End If
        Next
        m = s - j
        If m > 0 Then
            k = 0
            If kd = 0 Then
                For i = 1 To R_Num.Length - 1
                    If R_Num(i) = 0 And k < m Then
                        k = k + 1
                        R_Num(i) = 1
                    End If
                Next
            ElseIf kd = 1 Then
                For i = R_Num.Length - 1 To 1 Step -1
                    If R_Num(i) = 0 And k < m Then
                        k = k + 1
                        R_Num(i) = 1
                    End If
                Next
            End If
        End If
        k = 0
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 And k < s Then
                k = k + 1
                r = r & i.ToString("#00") & " "
            End If
        Next
        r = Trim(r)
        Return r
    End Function
    Function F_KRn_Ltc(ByVal strkill As String, ByVal strv As String, ByVal s As Integer, ByVal kd As Integer, ByVal total As Integer)
        ' Same steps as F_Rn_Ltc, with strkill listing numbers that must not appear in the result.
        ' Only flags equal to 1 are counted or written, so a flag of 2 works as a block.
        Dim i As Integer
        Dim r As String
        Dim j, m, k As Integer
        Dim R_Num(0) As Integer
        r = ""
        j = 0
        m = 0
        k = 0
        ReDim R_Num(total)
        For i = 1 To strv.Length Step 3
            k = Val(Mid(strv, i, 2))
            If k > 0 And k < total + 1 Then
                R_Num(k) = 1
            End If
        Next
        ' Kill marks are written after the strv marks, so a number in both is dropped. The fill
        ' takes only unmarked numbers, so killed ones never return.
        For i = 1 To strkill.Length Step 3
            k = Val(Mid(strkill, i, 2))
            If k > 0 And k < total + 1 Then
                R_Num(k) = 2
            End If
        Next
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 Then
                j = j + 1
            End If
        Next
        ' Example strv "03 07", strkill "07", s 3, total 10, kd 0: 7 is killed, so j is 1 and m is
        ' 2, and the fill adds 1 and 2 for "01 02 03".
        m = s - j
        If m > 0 Then
            k = 0
            If kd = 0 Then
                For i = 1 To R_Num.Length - 1
                    If R_Num(i) = 0 And k < m Then
                        k = k + 1
                        R_Num(i) = 1
                    End If
                Next
            ElseIf kd = 1 Then
                For i = R_Num.Length - 1 To 1 Step -1
                    If R_Num(i) = 0 And k < m Then
                        k = k + 1
                        R_Num(i) = 1
                    End If
                Next
            End If
        End If
        k = 0
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 And k < s Then
                k = k + 1
                r = r & i.ToString("#00") & " "
            End If
        Next
        r = Trim(r)
        Return r
    End Function
    ''' <summary>
    ''' Single-digit version of F_KRn_Ltc, with the result digits joined without spaces.
    ''' </summary>
    Function F_get_Num(ByVal strkill As String, ByVal strv As String, ByVal s As Integer, ByVal kd As Integer, ByVal total As Integer)
        Dim i As Integer
        Dim r As String
        Dim j, m, k As Integer
        Dim R_Num(0) As Integer
        r = ""
        j = 0
        m = 0
        k = 0
        ReDim R_Num(total)
        For i = 0 To R_Num.Length - 1
            R_Num(i) = 0
        Next
        For i = 1 To strv.Length Step 1
            k = Val(Mid(strv, i, 1))
            If k > 0 And k <= total Then
                R_Num(k) = 1
            End If
        Next
        For i = 1 To strkill.Length Step 1
            k = Val(Mid(strkill, i, 1))
            If k > 0 And k <= total Then
                R_Num(k) = 2
            End If
        Next
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 Then
                j = j + 1
            End If
        Next
        ' Example strv "35", strkill "5", s 3, total 9, kd 1: 5 is killed, so j is 1 and m is 2,
        ' and filling from 9 downward adds 9 and 8, giving "389".
        m = s - j
        If m > 0 Then
            k = 0
            If kd = 0 Then
                For i = 1 To R_Num.Length - 1
                    If R_Num(i) = 0 And k < m Then
                        k = k + 1
                        R_Num(i) = 1
                    End If
                Next
            ElseIf kd = 1 Then
                For i = R_Num.Length - 1 To 1 Step -1
                    If R_Num(i) = 0 And k < m Then
                        k = k + 1
                        R_Num(i) = 1
                    End If
                Next
            End If
        End If
        k = 0
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 And k < s Then
                k = k + 1
                r = r & i.ToString
            End If
        Next
        r = Trim(r)
        Return r
    End Function
    '两组合
    Public Function F_KRn_Num_2zuhe(ByVal strkill As String, ByVal strv As String, ByVal s As Integer, ByVal kd As Integer, ByVal total As Integer)
        ' Marks the single digits of strv between 1 and total, lets strkill digits override them
        ' as 2, then branches on how many stayed marked.
        Dim i As Integer
        Dim r As String
        Dim j, m As Integer
        Dim R_Num(0) As Integer
        r = ""
        j = 0
        m = 0
        ReDim R_Num(total)
        For i = 1 To strv.Length Step 1
            m = Val(Mid(strv, i, 1))
            If m > 0 And m < total + 1 Then
                R_Num(m) = 1
            End If
        Next
        For i = 1 To strkill.Length Step 1
            m = Val(Mid(strkill, i, 1))
            If m > 0 And m < total + 1 Then
                R_Num(m) = 2
            End If
        Next
        For i = 1 To R_Num.Length - 1
            If R_Num(i) = 1 Then
                j = j + 1
            End If
        Next
        '历史在拆
        If (j = 0) Then
            ' When none are marked, up to s unkilled numbers are taken from the low end (kd 0) or
            ' the high end (kd 1) and written in ascending order. Example strkill "1", s 2, kd 0:
            ' 2 and 3 give "23".
            m = 0
            If kd = 0 Then
                For i = 1 To R_Num.Length - 1
                    If R_Num(i) = 0 And m < s Then
                        m = m + 1
                        R_Num(i) = 1
                    End If
                Next
            ElseIf kd = 1 Then
                For i = R_Num.Length - 1 To 1 Step -1
                    If R_Num(i) = 0 And m < s Then
                        m = m + 1
                        R_Num(i) = 1
                    End If
                Next
            End If
            For i = 1 To R_Num.Length - 1
                If R_Num(i) = 1 Then
                    r = r & i.ToString
                End If
            Next
        ElseIf j = 1 Then
            ' When one is marked, that number is written twice, so strv "4" gives "44".
            For i = 1 To R_Num.Length - 1
                If R_Num(i) = 1 Then
                    r = r & i.ToString
                End If
            Next
            r = r & r
        ElseIf j = 2 Then
            ' When two are marked, both are written in ascending order, so "747" gives "47". Three
            ' or more marked numbers return an empty string.
            For i = 1 To R_Num.Length - 1
                If R_Num(i) = 1 Then
                    r = r & i.ToString
                End If
            Next
        End If
        Return r
    End Function
    Public Sub S_MsgA(ByVal s As String)
        ' Shows s in a critical message box, under a fixed prefix followed by two line breaks and
        ' with a fixed title.
        MsgBox("提醒:" & vbCrLf & vbCrLf & s, MsgBoxStyle.Critical, "谨慎操作...")
    End Sub
    ''' <summary>
    ''' Holds 14 values, one per position 0 to 13 of the F_dataCode list, returned as Object holding
    ''' an Integer array.
    ''' </summary>
    Public Function F_dbQnum()
        Dim q(13) As Integer
        q(0) = 80
        q(1) = 73
        q(2) = 78
        q(3) = 78
        q(4) = 72
        q(5) = 78
        q(6) = 81
        q(7) = 84
        q(8) = 78
        q(9) = 87
        q(10) = 82
        q(11) = 84
        q(12) = 82
        q(13) = 78
        Return q
    End Function
    '======开奖接口 ==========
    Public Function F_upDataUrl(ByVal s As Integer)
        ' s 0 requests a size of 20 and any other s requests 174. Each of the 14 entries joins the
        ' OpenCodesServer setting, a fixed path and that size.
        Dim u(13) As String
        Dim t As String = "" '数量
        If s = 0 Then 'index1
            t = "20"
        Else
            t = "174"
        End If
        u(0) = My.Settings.OpenCodesServer & "/capi/openCodes/ahk3.json?size=" & t
        u(1) = My.Settings.OpenCodesServer & "/capi/openCodes/nmgk3.json?size=" & t
        u(2) = My.Settings.OpenCodesServer & "/capi/openCodes/fjk3.json?size=" & t
        u(3) = My.Settings.OpenCodesServer & "/capi/openCodes/gxk3.json?size=" & t
        u(4) = My.Settings.OpenCodesServer & "/capi/openCodes/gsk3.json?size=" & t
        u(5) = My.Settings.OpenCodesServer & "/capi/openCodes/gzk3.json?size=" & t
        u(6) = My.Settings.OpenCodesServer & "/capi/openCodes/hbk3.json?size=" & t
        u(7) = My.Settings.OpenCodesServer & "/capi/openCodes/hnk3.json?size=" & t
        u(8) = My.Settings.OpenCodesServer & "/capi/openCodes/hubk3.json?size=" & t
        u(9) = My.Settings.OpenCodesServer & "/capi/openCodes/jlk3.json?size=" & t
        u(10) = My.Settings.OpenCodesServer & "/capi/openCodes/jsk3.json?size=" & t
        u(11) = My.Settings.OpenCodesServer & "/capi/openCodes/jxk3.json?size=" & t
        u(12) = My.Settings.OpenCodesServer & "/capi/openCodes/shk3.json?size=" & t
        u(13) = My.Settings.OpenCodesServer & "/capi/openCodes/qhk3.json?size=" & t
        Return u
    End Function
End Class
