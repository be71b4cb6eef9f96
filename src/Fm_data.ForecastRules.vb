' Derives short digit strings from an input string by one shared scheme: each function interleaves
' the input's characters with a constant digit string into h, sums the digits over a range of h,
' and reduces the sum with Mod to get a value or pick a table entry. For each input position i,
' every constant character after position i is paired with it, so h grows with both lengths and an
' empty input gives an empty h. F_JH_allkill feeds F_JH_zuhe, F_JH_alldan and F_JH_ten, and
' F_JH_zuhe also feeds F_JH_alldan, so changing one shifts its callers' results. No state is kept
' between calls.
Partial Public Class Fm_data

    '精华数
    Public Function F_JH_allkill(ByVal strp As String) '返回是数字
        Dim sum As Integer = 0
        Dim y As String = "167498435756379031652197549361945726458363780521348861523784509321861523784509321934258718"
        Dim h As String = ""
        Dim i, j, q As Integer
        ' Pairs input character i with each constant character at j > i; for an input of length 2
        ' and a constant of length 5, i=1 gives 4 pairs and i=2 gives 3, so h holds 14 characters.
        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        For x = 2 To h.Length

            ' Val of a single non-digit character yields 0, so only digits add to the sum;
            ' position 1, which holds the first input character, is skipped.
            sum = sum + Val(Mid$(h, x, 1))

        Next
        ' Mod 6 + 1 gives 1 to 6, e.g. a sum of 17 gives 5 + 1 = 6; an empty input sums to 0 and
        ' returns 1.
        sum = sum Mod 6 + 1
        Return sum.ToString
    End Function
    '后函数,精华数,
    '弹药数量
    Public Function F_JH_alldan(ByVal strp As String)
        Dim ss(1) As Integer
        Dim sum As Integer = 0 '精华数
        Dim y As String = "8162467354231854286152378450932175439248615237845093216861523784509321739241597"
        Dim h As String = ""
        Dim a As String = F_JH_allkill(strp)
        ' The pair from F_JH_zuhe is drawn from the same pairs without a for the same input, so it
        ' is always one of the entries built below and is removed.
        Dim jd As String = F_JH_zuhe(strp)
        Dim i, j, q As Integer
        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next '生成需要汇总计算的数值字符串
        Dim mycol As New Collection '建立所有组合的集合
        ' Of the 15 ascending pairs of 1 to 6, the 5 containing a are dropped and jd removes one
        ' more, leaving 9 entries.
        For jx1 As Integer = 1 To 6

            For jx2 As Integer = 1 To 6

                If jx1 < jx2 Then

                    If jx1 <> Val(a) And jx2 <> Val(a) And jx1.ToString & jx2.ToString <> jd Then

                        mycol.Add(jx1.ToString & jx2.ToString)

                    End If

                End If

            Next

        Next
        For x = 1 To h.Length

            ' Unlike F_JH_allkill, the sum here starts at position 1.
            sum = sum + Val(Mid$(h, x, 1))

        Next
        ' Collection indexes from 1, hence + 1; e.g. with a = 3 and jd = 16 the list is
        ' 12,14,15,24,25,26,45,46,56, and a sum of 50 gives 50 Mod 9 + 1 = 6, returning 26.
        sum = sum Mod mycol.Count + 1


        Return mycol(sum)

    End Function
    '后函数,精华数,弹药数量

    '合E数
    Public Function F_JH_hew(ByVal strp As String) '返回值是1位数字的字符
        Dim sum As Integer = 0

        Dim y As String = "7974246578414201103246548798452460248979153086152378450932145772457521356438680"
        Dim h As String = ""
        Dim i, j, q As Integer
        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        ' Skips the first character and the last five; when h has fewer than 7 characters the loop
        ' does not run and the result is 0.
        For x = 2 To (h.Length - 5)

            sum = sum + Val(Mid$(h, x, 1))

        Next
        ' Mod 10 yields a single digit from 0 to 9.
        sum = sum Mod 10

        Return sum.ToString

    End Function
    '后函数,合E数,精华数 
    '跨
    Public Function F_JH_kua(ByVal strp As String) '用于获取 跨 数
        Dim sum As Integer = 0


        Dim y As String = "15749815054364972316415747945789024597902216723767489861523784509386152378450932121791364"


        Dim h As String = ""
        Dim i, j, q As Integer
        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        ' Drops two characters at each end of h.
        For x = 3 To (h.Length - 2)

            sum = sum + Val(Mid$(h, x, 1))

        Next
        ' Mod 6 yields 0 to 5, without the + 1 used by F_JH_allkill.
        sum = sum Mod 6


        Return sum.ToString
    End Function
    '后函数,跨数
    '出现次数
    Public Function F_JH_ten(ByVal strp As String)
        Dim ss(2) As Integer
        Dim sum As Integer = 0
        Dim y As String = "163979803234598987024987293640642786152378450932167576754780063547378615237845093213798791574"
        Dim h As String = ""
        Dim a As String = F_JH_allkill(strp)
        Dim i, j, q As Integer

        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        ' Fixed ranges that run past the end of a short h add nothing, because Mid$ returns an
        ' empty string there and Val of that is 0.
        For x = 2 To 19   '取出第2位到第19位的数值
            sum = sum + Val(Mid$(h, x, 1))

        Next
        ' sum becomes a 0 or 1 flag for KFun.F_get_Num.
        sum = sum Mod 2

        For y2 = 4 To 63    '第二组
            ss(0) = ss(0) + Val(Mid$(h, y2, 1))
        Next
        ' Each of the three overlapping windows gives a digit from 1 to 6; the three are
        ' concatenated into one three-character string.
        ss(0) = ss(0) Mod 6 + 1

        For y3 = 3 To 56       '第三组
            ss(1) = ss(1) + Val(Mid$(h, y3, 1))
        Next
        ss(1) = ss(1) Mod 6 + 1

        For y4 = 5 To 63  '第四组
            ss(2) = ss(2) + Val(Mid$(h, y4, 1))
        Next
        ss(2) = ss(2) Mod 6 + 1
        ' The result is whatever KFun.F_get_Num returns for the F_JH_allkill digit, the
        ' three-digit string, the flag and the constants 3 and 6.
        Return KFun.F_get_Num(a, ss(0).ToString & ss(1).ToString & ss(2).ToString, 3, sum, 6)

    End Function
    '后函数,出现次数 ,精华数,杀数量

    '基准3
    Public Function F_JH_jr(ByVal strp As String) '返回值是长度为3的二进制字符串
        ' Entry k is the 3-bit binary form of 7 - k, so the table runs from 111 down to 000.
        Dim mystr(7) As String
        mystr(0) = "111"
        mystr(1) = "110"
        mystr(2) = "101"
        mystr(3) = "100"
        mystr(4) = "011"
        mystr(5) = "010"
        mystr(6) = "001"
        mystr(7) = "000"


        Dim sum As Integer = 0

        Dim y As String = "4578701658987102693629403546185204316861523784509321421549878671021454486152378450932159872445"
        Dim h As String = ""
        Dim i, j, q As Integer

        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        For x = 1 To (h.Length - 4)

            sum = sum + Val(Mid$(h, x, 1))

        Next
        ' Mod 8 keeps the index inside the table; e.g. a sum of 19 gives 3 and returns 100.
        sum = sum Mod 8

        Return mystr(sum)
    End Function
    '后函数,基准3

    '中 返回值是3位数字的字符
    Public Function F_JH_zh(ByVal strp As String) '返回值是长度为3的二进制字符串
        Dim mystr(7) As String
        mystr(0) = "111"
        mystr(1) = "110"
        mystr(2) = "101"
        mystr(3) = "100"
        mystr(4) = "011"
        mystr(5) = "010"
        mystr(6) = "001"
        mystr(7) = "000"



        Dim sum As Integer = 0

        Dim y As String = "25798742677546668725701546585912086152378450932134546712415468861523784509321912565"
        Dim h As String = ""
        Dim i, j, q As Integer

        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        ' Same table and reduction as F_JH_jr, but with its own constant and the last seven
        ' characters of h left out.
        For x = 1 To (h.Length - 7)

            sum = sum + Val(Mid$(h, x, 1))

        Next
        sum = sum Mod 8

        Return mystr(sum)
    End Function
    '后函数,中

    '定性 
    Public Function F_JH_dx(ByVal strp As String) '返回值是长度为3的二进制字符串
        Dim sum As Integer = 0
        Dim mystr(3) As String
        mystr(0) = "000"
        mystr(1) = "001"
        mystr(2) = "011"
        ' The entries fill ones from the right, so index k has k ones.
        mystr(3) = "111"   '进行000 001 011 111 排列的四组合
        Dim ss(2) As Integer

        Dim y As String = "16489213457683491253648981861861523784509321523784509321624145768234154235647917235467915"  '加工算法字符串
        Dim h As String = "" '存放经过算法获取的字符串
        Dim i, j, q As Integer

        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        ' Sums only the first 60 characters of h.
        For x = 1 To 60

            sum = sum + Val(Mid$(h, x, 1))

        Next
        ' Mod 4 picks an entry; e.g. a sum of 45 gives 1 and returns 001.
        sum = sum Mod 4

        Return mystr(sum)

    End Function
    '后函数,定性 

    '预算 
    Public Function F_JH_ys(ByVal strp As String) '返回值是长度为3的数字字符串


        Dim y As String = "1545678765247956156468986459615465859128615237845093210345467128615237845093214154689125642725"  '加工算法字符串
        Dim h As String = "" '存放经过算法获取的字符串
        Dim i, j, q As Integer
        Dim ss(2) As Integer
        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        ' Three overlapping fixed windows each reduce Mod 3 to a digit from 0 to 2; e.g. sums of
        ' 40, 26 and 30 give 1, 2 and 0, returning 120.
        For x = 1 To 58
            ss(0) = ss(0) + Val(Mid$(h, x, 1))
        Next
        ss(0) = ss(0) Mod 3
        For y2 As Integer = 3 To 49
            ss(1) = ss(1) + Val(Mid$(h, y2, 1))
        Next
        ss(1) = ss(1) Mod 3
        For y3 As Integer = 6 To 61
            ss(2) = ss(2) + Val(Mid$(h, y3, 1))
        Next
        ss(2) = ss(2) Mod 3


        Return ss(0).ToString & ss(1).ToString & ss(2).ToString

    End Function
    '后函数,预算 

    '组合
    Public Function F_JH_zuhe(ByVal strp As String) '返回值是两位数字的组合
        Dim sum As Integer = 0
        Dim y As String = "2737645768234154235647917286152378450932132765864164547861523784509321797965786569438943915"
        Dim h As String = ""
        Dim a As String = F_JH_allkill(strp)

        Dim mycol As New Collection
        ' Pairs containing the F_JH_allkill digit are left out, leaving 10 ascending pairs in
        ' ascending order.
        For jx1 As Integer = 1 To 6

            For jx2 As Integer = 1 To 6

                If jx1 < jx2 Then

                    If jx1 <> Val(a) And jx2 <> Val(a) Then

                        mycol.Add(jx1.ToString & jx2.ToString)

                    End If

                End If

            Next

        Next
        Dim i, j, q As Integer
        For i = 1 To strp.Length

            q = y.Length
            For j = 1 To q

                If (j > i) Then

                    h = h & Mid$(strp, i, 1) & Mid$(y, j, 1)

                End If

            Next

        Next

        For x = 2 To h.Length

            sum = sum + Val(Mid$(h, x, 1))

        Next
        ' Mod 10 + 1 indexes the 1-based collection; e.g. with a = 3 the list is
        ' 12,14,15,16,24,25,26,45,46,56 and a sum of 23 gives 4, returning 16.
        sum = sum Mod ((mycol.Count)) + 1
        Return mycol(sum)
    End Function
    '后函数,组合
End Class
