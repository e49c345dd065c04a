''' <summary>
''' Shared helper class for a lottery number-picking tool. It holds parallel lookup tables indexed
''' by lottery kind, numeric feature and grouping functions over draw strings, and batch setters for
''' WinForms controls. Draw strings are two-digit numbers separated by one character, such as "01 05
''' 11", so most loops step 3 and read Mid(str, a, 2). A kd or lot of 2 usually switches to single
''' digits read one character at a time. Lottery tables have 13 entries. Software tables have 14,
''' with a generic entry at 0, so software index = lottery index + 1. No member keeps state between
''' calls, and F_Acss is built from F_AC, F_slant and F_scatter.
''' </summary>
Public Class KFUN
#Region "####################常用功能####################"

#Region "返回系统的默认值"
    Function F_SN() As Object
        ' Hands back the fixed value 10 as an Object; nothing in this class reads it.
        Return 10
    End Function

    '=返回彩种中文名=
    Function F_lotAbbrevia() As Object
        ' The 13 names run from 0 to 12. This order must match F_reDataCode, F_dbQnum and
        ' F_upDataUrl, while the 14-entry software tables put this entry i at index i + 1.
        Dim abc(12) As String
        abc(0) = "华东15选5"
        abc(1) = "上海11选5"
        abc(2) = "广东11选5"
        abc(3) = "江苏11选5"
        abc(4) = "江西11选5"
        abc(5) = "山东11选5"
        abc(6) = "北京11选5"
        abc(7) = "天津11选5"
        abc(8) = "湖北11选5"
        abc(9) = "福建11选5"
        abc(10) = "广西11选5"
        abc(11) = "辽宁11选5"
        abc(12) = "河北11选5"
        Return abc
    End Function
    '=返回彩种序号=
    Function F_reDataCode(ByVal str As String) As Object
        Dim a, s As Integer
        s = 0
        Dim abc(12) As String
        abc(0) = "华东15选5"
        abc(1) = "上海11选5"
        abc(2) = "广东11选5"
        abc(3) = "江苏11选5"
        abc(4) = "江西11选5"
        abc(5) = "山东11选5"
        abc(6) = "北京11选5"
        abc(7) = "天津11选5"
        abc(8) = "湖北11选5"
        abc(9) = "福建11选5"
        abc(10) = "广西11选5"
        abc(11) = "辽宁11选5"
        abc(12) = "河北11选5"
        ' This list duplicates F_lotAbbrevia and has to be edited together with it, or the
        ' returned indices drift.
        For a = 0 To abc.Length - 1
            If str = abc(a) Then
                s = a
                Exit For
            End If
        Next
        Return s
    End Function

    '=返回软件名称=
    Function F_softFullName() As Object
        ' Index 0 is the generic N-pick-5 entry and index i + 1 belongs to lottery i of
        ' F_lotAbbrevia.
        Dim abc(13) As String
        abc(0) = "大亨N选5高级算号器"
        abc(1) = "大亨华东15选5高级算号器"
        abc(2) = "大亨上海11选5高级算号器"
        abc(3) = "大亨广东11选5高级算号器"
        abc(4) = "大亨江苏11选5高级算号器"
        abc(5) = "大亨江西11选5高级算号器"
        abc(6) = "大亨山东11选5高级算号器"
        abc(7) = "大亨北京11选5高级算号器"
        abc(8) = "大亨天津11选5高级算号器"
        abc(9) = "大亨湖北11选5高级算号器"
        abc(10) = "大亨福建11选5高级算号器"
        abc(11) = "大亨广西11选5高级算号器"
        abc(12) = "大亨辽宁11选5高级算号器"
        abc(13) = "大亨河北11选5高级算号器"
        Return abc
    End Function

    '=返回软件图标=
    Function F_softIco() As Object
        ' Icons follow the same 14-slot order as F_softFullName, so one software index selects the
        ' matching name and icon.
        Dim abc(13) As Icon
        abc(0) = My.Resources.ikn5
        abc(1) = My.Resources.ik155
        abc(2) = My.Resources.ikshanghai
        abc(3) = My.Resources.igd115
        abc(4) = My.Resources.ikjs115
        abc(5) = My.Resources.idl
        abc(6) = My.Resources.ik115
        abc(7) = My.Resources.ikbj
        abc(8) = My.Resources.iktianjin
        abc(9) = My.Resources.ikhubei
        abc(10) = My.Resources.iksx
        abc(11) = My.Resources.ikgx
        abc(12) = My.Resources.ikln
        abc(13) = My.Resources.ihebei
        Return abc
    End Function



    '=返回软件版本升级时的名称=
    '老的版本以下面名称不变
    Function F_softVesionUpName() As Object
        ' Same 14-slot order as F_softFullName; the strings are returned unchanged.
        Dim abc(13) As String
        abc(0) = "kn5"
        abc(1) = "k155"
        abc(2) = "Ksh"
        abc(3) = "kgd"
        abc(4) = "kjs"
        abc(5) = "kjx"
        abc(6) = "ksd"
        abc(7) = "kbj"
        abc(8) = "ktj"
        abc(9) = "khb"
        abc(10) = "kfj"
        abc(11) = "kgx"
        abc(12) = "kln"
        abc(13) = "khebei"
        Return abc
    End Function


    '=返回软件开关键=
    Function F_windText() As Object
        ' Same 14-slot order as the other software tables; the strings are returned as-is and not
        ' interpreted here.
        Dim abc(13) As String
        abc(0) = "kltcallsdhuadongchina"
        abc(1) = "kfxfcallsdhuadongfxf"
        abc(2) = "kgsaregshangh"
        abc(3) = "kguangdong1158joigbkwaapkgf"
        abc(4) = "kveayejdjdshgjuymju"
        abc(5) = "kdlbmliukjfklsuffmmwej"
        abc(6) = "kltc_115shangdong"
        abc(7) = "karqjgakroiyadgwkbj"
        abc(8) = "kagsrqwreotgkxsiuar"
        abc(9) = "klaptljksjriukdjirv"
        abc(10) = "kksdgmwskfgbmdjtwit"
        abc(11) = "kjfjterhJeyeuhethsj"
        abc(12) = "khduiguyerhucdwruhethln"
        abc(13) = "kdgsdhjruoeqehyej4whebei"
        Return abc
    End Function

    '=返回全算号中100%的期数=
    Function F_dbQnum() As Object
        ' One period count per lottery index 0..12, in F_lotAbbrevia order; for example, index 0
        ' yields 358.
        Dim i(12) As Integer
        i(0) = 358
        i(1) = 89
        i(2) = 84
        i(3) = 82
        i(4) = 84
        i(5) = 87
        i(6) = 85
        i(7) = 90
        i(8) = 81
        i(9) = 79
        i(10) = 90
        i(11) = 83
        i(12) = 85
        Return i
    End Function


    '=返回数据更新的地址=
    Function F_upDataUrl(ByVal s As Integer) As Object
        ' s = 0 picks the text "30". Any other s assigns the integer 270, which becomes the text
        ' "270" because x is a String. Entries 1..12 append x, while entry 0 is a fixed string
        ' that ignores it.
        Dim x As String = Nothing
        If s = 0 Then
            x = "30"
        Else
            x = 270
        End If
        Dim abc(12) As String
        abc(0) = "http://zst.cjcp.com.cn/cjw15x5/view/15x5lh-3-358.html"
        abc(1) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-sh11x5-11-3-" & x & ".html"
        abc(2) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-gd11x5-11-3-" & x & ".html"
        abc(3) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-js11x5-11-3-" & x & ".html"
        abc(4) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-11x5-11-3-" & x & ".html"
        abc(5) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-11ydj-11-3-" & x & ".html"
        abc(6) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-bj11x5-11-3-" & x & ".html"
        abc(7) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-tj11x5-11-3-" & x & ".html"
        abc(8) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-hub11x5-11-3-" & x & ".html"
        abc(9) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-fj11x5-11-3-" & x & ".html"
        abc(10) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-gx11x5-11-3-" & x & ".html"
        abc(11) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-ln11x5-11-3-" & x & ".html"
        abc(12) = "http://zst.cjcp.com.cn/cjw11x5/view/11x5lh-5-hb11x5-11-3-" & x & ".html"
        Return abc
    End Function

    '=返回是否质数=
    Function F_zh_str(ByVal s As String) As Object
        ' Val reads only the leading numeric part, so "7" gives 7 and non-numeric text gives 0,
        ' which returns 0. Fractional text is rounded to the nearest integer on the way into the
        ' Integer parameter.
        Return F_zh_int(Val(s))
    End Function

    ''' <summary>
    ''' Trial division: every divisor from 2 to s-1 bumps zh, and 1 is returned only when none is
    ''' found. For 9, divisor 3 gives zh = 1, which returns 0; for 7 no divisor hits, which returns
    ''' 1. The values 1 and 2 return 1 and 0 returns 0. Negative s skips the loop and returns 1.
    ''' </summary>
    Function F_zh_int(ByVal s As Integer) As Object
        Dim a, zh As Integer
        zh = 0
        If s = 1 Or s = 2 Then
            Return 1
        ElseIf s = 0 Then
            Return 0
        Else
            If s > 2 Then
                For a = 2 To s - 1
                    If s Mod a = 0 Then zh += 1
                Next
            End If
            If zh = 0 Then
                Return 1
            Else
                Return 0
            End If
        End If
    End Function

    '使字符中的数字排序,如果两个数字的情况
    Function F_sortstr(ByVal str As String, ByVal lot As Integer) As Object
        ' Deduplicates and sorts by marking a presence array, then reading it in index order. With
        ' lot = 1, two-digit tokens are read every 3 characters and written back zero-padded and
        ' space-separated, so "11 03 05 03" becomes "03 05 11". With lot = 2, single digits are
        ' read and joined with no separator, so "9312" becomes "1239".
        Dim a, minjl, n, b, c, ix, jg As Integer
        minjl = 0
        n = 1
        c = 1
        If lot = 1 Then '给11选5做的
            minjl = 35
            n = 3
            c = 2
        ElseIf lot = 2 Then
            minjl = 9
        End If
        Dim str1 As String = ""
        ' xz(minjl) gives minjl + 1 slots, so lot = 1 accepts values 0..35 and lot = 2 accepts
        ' 0..9.
        Dim xz(minjl) As Integer
        For a = 1 To str.Length Step n '分离出有效数字
            ix = Val(Mid(str, a, c))
            xz(ix) = 1
        Next
        For a = 0 To xz.Length - 1 '查找有数字的位置值
            If xz(a) = 1 Then
                If lot = 1 Then
                    str1 &= (a.ToString("#00") & " ")
                ElseIf lot = 2 Then
                    str1 &= a.ToString
                End If
            End If

        Next
        Return Trim(str1)
    End Function

    '==冒泡排序(从最小值排起)==
    Function F_SortDx_Int(ByVal R() As Integer) As Object
        Dim i, j, t As Integer
        Dim Stop1 As Boolean
        ' Bubble sort in place: the array parameter is a reference type, so the caller's array is
        ' reordered and the same array is returned. Each pass walks from the end toward the front,
        ' and the loop stops after a pass with no swap. For [3,1,2], pass 1 gives [1,3,2], pass 2
        ' gives [1,2,3], and pass 3 swaps nothing and exits.
        For i = 0 To R.Length - 1
            Stop1 = False
            For j = R.Length - 2 To 0 Step -1
                If R(j + 1) < R(j) Then '<升序 >倒序
                    t = R(j + 1) : R(j + 1) = R(j) : R(j) = t : Stop1 = True
                End If
            Next j
            If Not Stop1 Then Exit For
        Next i
        Return R
    End Function

    Function F_SortDx_Str(ByVal R() As String) As Object
        Dim i, j As Integer
        Dim t As String
        Dim Stop1 As Boolean
        ' Same bubble sort on strings, with the < comparison following the project's Option
        ' Compare setting. Zero-padded tokens sort numerically ("01" < "10"), but "9" sorts after
        ' "10". Arrays of length 0 or 1 return at once.
        If R.Length < 2 Then Return R
        For i = 0 To R.Length - 1
            Stop1 = False
            For j = R.Length - 2 To 0 Step -1
                If R(j + 1) < R(j) Then
                    t = R(j + 1) : R(j + 1) = R(j) : R(j) = t : Stop1 = True
                End If
            Next j
            If Not Stop1 Then Exit For
        Next i
        Return R
    End Function


    '=连号数=
    Function F_linkNum(ByVal str As String) As Object
        ' Counts neighbouring tokens where the later one is exactly 1 larger. Only the pair b = a
        ' + 3, the next token, passes the test, so the input is expected in ascending order. For
        ' "01 02 03 07 08", the pairs 01-02, 02-03 and 07-08 give 3.
        Dim a, b, k As Integer
        k = 0
        For a = 1 To str.Length - 4 Step 3
            For b = 4 To str.Length - 1 Step 3
                If b - 3 = a Then
                    If Val(Mid(str, b, 2)) - Val(Mid(str, a, 2)) = 1 Then
                        k += 1
                    End If
                End If
            Next
        Next
        Return k
    End Function

    '=总和=
    Function F_totalHe(ByVal str As String) As Object
        ' Sum of the two-digit tokens; "01 02 03 07 08" gives 21.
        Dim a, k As Integer
        k = 0
        For a = 1 To str.Length Step 3
            k += Val(Mid(str, a, 2))
        Next
        Return k
    End Function

    '=跨度=
    Function F_Kuadu(ByVal str As String, ByVal kd As Integer) As Object
        ' Span, computed as largest minus smallest. kd = 1 reads two-digit tokens, while kd = 2 or
        ' any other value reads single digits. For "03 07 11", the result is 11 - 3 = 8. Because m
        ' starts at -1 and mn at 100, an empty string returns -101.
        Dim a, n, m, b, mn As Integer

        n = 1
        b = 1
        m = -1
        mn = 100
        If kd = 1 Then
            n = 3
            b = 2
        ElseIf kd = 2 Then
            n = 1
            b = 1
        End If
        For a = 1 To str.Length Step n
            Dim v As Integer = Val(Mid(str, a, b))
            If v >= m Then m = v
            If v <= mn Then mn = v
        Next
        Return m - mn
    End Function

    '=AC值=
    Function F_AC(ByVal str As String, ByVal kd As Integer, Optional ByVal num As Integer = 5) As Object
        ' AC value: every ordered pair of different positions marks its absolute difference, and k
        ' counts the distinct differences. For kd = 1, num - 1 is then subtracted. For "01 02 04
        ' 08 11", the differences {1,2,3,4,6,7,9,10} give 8, minus 4 = 4. A difference of 0
        ' appears only when a token repeats.
        Dim a, n, x, y, b, k, o As Integer
        n = 1
        b = 0
        k = 0
        If kd = 1 Then
            n = 3
            b = 2
        ElseIf kd = 2 Then
            n = 1
            b = 1
        End If
        ' Slots 0..34 hold every difference between numbers in the range 1..35.
        Dim arr(34) As Integer
        For x = 1 To str.Length Step n
            For y = 1 To str.Length Step n
                If x <> y Then
                    o = Math.Abs(Val(Mid(str, x, b)) - Val(Mid(str, y, b)))
                    arr(o) = 1
                End If
            Next
        Next
        For a = 0 To arr.Length - 1
            If arr(a) = 1 Then k += 1
        Next
        If kd = 1 Then k = k - (num - 1)
        Return k
    End Function

    '=散度=
    Function F_scatter(ByVal str As String, ByVal kd As Integer) As Object
        ' Scatter: for each token, take its smallest distance to any other token, then return the
        ' largest of those minimums. For "01 02 04 08 11", the minimums are 1, 1, 2, 3, 3, which
        ' returns 3. A single token never meets another, so it keeps the sentinel 100 and that is
        ' returned.
        Dim n, x, y, b, c, k, o As Integer
        n = 1
        b = 0
        c = 0
        k = -1
        If kd = 1 Then
            n = 3
            b = 2
        ElseIf kd = 2 Then
            n = 1
            b = 1
        End If
        ' The first pass only counts tokens so that arr can be sized before the distance pass.
        For x = 1 To str.Length Step n
            c += 1
        Next
        Dim arr(c - 1) As Integer
        For x = 0 To arr.Length - 1
            arr(x) = 100
        Next
        c = 0
        For x = 1 To str.Length Step n
            c += 1
            For y = 1 To str.Length Step n
                If x <> y Then
                    o = Math.Abs(Val(Mid(str, x, b)) - Val(Mid(str, y, b)))
                    If o <= arr(c - 1) Then arr(c - 1) = o
                End If
            Next
        Next
        For x = 0 To arr.Length - 1
            If arr(x) >= k Then k = arr(x)
        Next
        Return k
    End Function

    '=偏度=
    Function F_slant(ByVal tstr As String, ByVal ystr As String, ByVal kd As Integer) As Object
        ' Slant: for each token of tstr, take its smallest distance to any token of ystr, then
        ' return the largest. arr is sized by the token count of ystr but indexed by tstr tokens,
        ' so tstr must hold no more tokens than ystr. For tstr "01 05" and ystr "02 09", 01 gives
        ' 1 and 05 gives 3, which returns 3.
        Dim n, x, y, b, c, k, p, q As Integer
        n = 1
        b = 0
        c = 0
        k = -1
        If kd = 1 Then
            n = 3
            b = 2
        ElseIf kd = 2 Then
            n = 1
            b = 1
        End If
        For x = 1 To ystr.Length Step n
            c += 1
        Next
        Dim arr(c - 1) As Integer
        For x = 0 To arr.Length - 1
            arr(x) = 100
        Next
        c = 0
        For x = 1 To tstr.Length Step n
            c += 1
            p = Val(Mid(tstr, x, b))
            For y = 1 To ystr.Length Step n
                q = Val(Mid(ystr, y, b))
                If Math.Abs(p - q) <= arr(c - 1) Then
                    arr(c - 1) = Math.Abs(p - q)
                End If
            Next
        Next
        For x = 0 To arr.Length - 1
            If arr(x) >= k Then k = arr(x)
        Next
        Return k
    End Function

    '=间距=
    Function F_jianqu(ByVal str As String, ByVal s As Integer, ByVal kd As Integer) As Object
        ' The tokens are first copied into arr in order. kd = 1 adds next - previous - 1, the
        ' count of numbers skipped between neighbours. kd = 2 adds absolute digit differences.
        Dim n, x, b, c, k As Integer
        n = 1
        b = 0
        k = 0
        c = 0
        If kd = 1 Then
            n = 3
            b = 2
        ElseIf kd = 2 Then
            n = 1
            b = 1
        End If
        For x = 1 To str.Length Step n
            c += 1
        Next
        Dim arr(c - 1) As Integer
        c = 0
        For x = 1 To str.Length Step n
            c += 1
            arr(c - 1) = Val(Mid(str, x, b))
        Next
        ' For kd = 1 with ascending input, "01 04 09" gives 2 + 4 = 6, which equals last - first -
        ' (count - 1). For kd = 2, "2713" gives 5 + 6 + 2 = 13.
        If kd = 1 Then
            For x = 0 To arr.Length - 2
                k += arr(x + 1) - arr(x) - 1
            Next
        ElseIf kd = 2 Then
            For x = 0 To arr.Length - 2
                k += Math.Abs(arr(x + 1) - arr(x))
            Next
        End If
        ' s = 1 keeps only the last digit, so 13 becomes 3. Because Int floors, a negative total
        ' such as -3 becomes 7.
        If s = 1 Then k = k - Int(k / 10) * 10
        Return k
    End Function

    '=边距=
    Function F_bju(ByVal str As String, ByVal kd As Integer) As Object
        ' Edge distance: the gap below the smallest token (min - low) plus the gap above the
        ' largest (top - max). Each kd sets the number range: 1 is 1..35, 2 is 1..33, 3 is 1..22,
        ' 4 is 1..15, 5 is 1..11, 6 is single digits 0..9, and 7 is 1..12. With kd = 5, "02 05 09"
        ' gives (2 - 1) + (11 - 9) = 3.
        Dim a, mx, mn, top, low, n, b As Integer
        mx = -100
        mn = 100
        n = 1
        b = 0
        top = 0
        low = 0
        If kd = 1 Then
            top = 35
            low = 1
            n = 3
            b = 2
        ElseIf kd = 2 Then
            top = 33
            low = 1
            n = 3
            b = 2
        ElseIf kd = 3 Then
            top = 22
            low = 1
            n = 3
            b = 2
        ElseIf kd = 4 Then
            top = 15
            low = 1
            n = 3
            b = 2
        ElseIf kd = 5 Then
            top = 11
            low = 1
            n = 3
            b = 2
        ElseIf kd = 6 Then
            top = 9
            low = 0
            n = 1
            b = 1
        ElseIf kd = 7 Then
            top = 12
            low = 1
            n = 3
            b = 2
        End If
        For a = 1 To str.Length Step n
            If Val(Mid(str, a, b)) <= mn Then mn = Val(Mid(str, a, b))
            If Val(Mid(str, a, b)) >= mx Then mx = Val(Mid(str, a, b))
        Next
        Return mn - low + (top - mx)
    End Function

    '=和值尾数=
    Function F_WeiWeijihe(ByVal str As String, ByVal s As Integer, ByVal kd As Integer) As Object
        ' Position-weighted digit sum, where the h-th digit read is multiplied by h. kd = 1 starts
        ' at character 2 and steps 3, so it reads the units digit of each two-digit token. kd = 2
        ' reads every character. For kd = 1, "03 12 25" gives 3*1 + 2*2 + 5*3 = 22, and s = 1 then
        ' keeps the last digit, 2.
        Dim k, n, m, h, a, d As Integer
        m = 1
        k = 0
        n = 0
        h = 0
        a = 0
        d = 0
        If kd = 1 Then
            a = 2
            m = 3
        ElseIf kd = 2 Then
            m = 1
            a = 1
        End If
        For n = a To str.Length Step m
            h += 1
            d = Val(Mid(str, n, 1))
            k += d * h
        Next
        If s = 1 Then k = k - Int(k / 10) * 10
        Return k
    End Function

    Function F_TransCtR(ByVal s As Integer) As Object
        ' Maps 0..10 to Chinese numerals, so 7 gives "七"; any value above 10 returns "...".
        If s > 10 Then Return "..."
        Dim ss(10) As String
        ss(0) = "零"
        ss(1) = "一"
        ss(2) = "二"
        ss(3) = "三"
        ss(4) = "四"
        ss(5) = "五"
        ss(6) = "六"
        ss(7) = "七"
        ss(8) = "八"
        ss(9) = "九"
        ss(10) = "十"
        Return ss(s)
    End Function

    ''' <summary>
    ''' Reverse lookup covering only 零..九. Any other text, including "十", returns 0, the same as
    ''' "零".
    ''' </summary>
    Function F_TransCtN(ByVal Str As String) As Object
        Dim Ss(9) As String
        Ss(0) = "零"
        Ss(1) = "一"
        Ss(2) = "二"
        Ss(3) = "三"
        Ss(4) = "四"
        Ss(5) = "五"
        Ss(6) = "六"
        Ss(7) = "七"
        Ss(8) = "八"
        Ss(9) = "九"
        Dim t, i As Integer
        t = 0
        For i = 0 To Ss.Length - 1
            If Str = Ss(i) Then
                t = i
                Exit For
            End If
        Next
        Return t
    End Function

#End Region


#Region "==common rules=="
    ''' <summary>
    ''' Mode i: 0 unchecks every box in range, 1 checks boxes that are enabled and visible, and 2
    ''' toggles those same boxes; the default 10 changes nothing. A start or length of 1000 means
    ''' the whole array. length is an inclusive end index, not a count, so start 2 and length 5
    ''' touch indices 2..5. The 0/1 values rely on implicit conversion to Boolean.
    ''' </summary>
    Sub S_ComSet_Chk(ByVal r() As CheckBox, Optional ByVal i As Integer = 10, Optional ByVal start As Integer = 1000, Optional ByVal length As Integer = 1000)
        Dim k, st, ed As Integer
        If start <> 1000 Then st = start Else st = 0
        If length <> 1000 Then ed = length Else ed = r.Length - 1
        For k = st To ed
            If i = 0 Then
                r(k).Checked = 0
            ElseIf i = 1 Then
                If r(k).Enabled And r(k).Visible Then
                    r(k).Checked = 1
                End If
            ElseIf i = 2 Then
                If r(k).Enabled And r(k).Visible Then
                    If r(k).Checked = True Then
                        r(k).Checked = 0
                    ElseIf r(k).Checked = False Then
                        r(k).Checked = 1
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' s = 0 hides the boxes and s = 1 shows them; both branches also uncheck. A range bound of
    ''' 1000 means the full array, and the end bound is inclusive.
    ''' </summary>
    Sub S_Chksel_V(ByVal chbx() As System.Windows.Forms.CheckBox, ByVal s As Integer, Optional ByVal st As Integer = 1000, Optional ByVal ed As Integer = 1000)
        Dim k, r1, r2 As Integer
        If st <> 1000 Then r1 = st Else r1 = 0
        If ed <> 1000 Then r2 = ed Else r2 = chbx.Length - 1
        For k = r1 To r2
            If s = 0 Then
                chbx(k).Checked = 0
                chbx(k).Visible = 0
            ElseIf s = 1 Then
                chbx(k).Visible = 1
                chbx(k).Checked = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same modes and range rules as S_ComSet_Chk, but only Enabled is tested. With the default
    ''' AutoCheck, checking a radio button clears its siblings in the same container, so mode 1 over
    ''' one group leaves only the last enabled button checked.
    ''' </summary>
    Sub S_ComSet_Rad(ByVal r() As RadioButton, Optional ByVal i As Integer = 10, Optional ByVal start As Integer = 1000, Optional ByVal length As Integer = 1000)
        Dim k, st, ed As Integer
        If start <> 1000 Then st = start Else st = 0
        If length <> 1000 Then ed = length Else ed = r.Length - 1
        For k = st To ed
            If i = 0 Then
                r(k).Checked = 0
            ElseIf i = 1 Then
                If r(k).Enabled Then
                    r(k).Checked = 1
                End If
            ElseIf i = 2 Then
                If r(k).Enabled Then
                    If r(k).Checked = True Then
                        r(k).Checked = 0
                    ElseIf r(k).Checked = False Then
                        r(k).Checked = 1
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Selection is shown by back colour: HotPink means selected and WhiteSmoke means cleared. Mode
    ''' 2 flips only buttons holding exactly one of those two colours, so any other colour is left
    ''' unchanged.
    ''' </summary>
    Sub S_ComSet_Btn(ByVal r() As System.Windows.Forms.Button, Optional ByVal i As Integer = 10, Optional ByVal start As Integer = 1000, Optional ByVal length As Integer = 1000)
        Dim k, st, ed As Integer
        If start <> 1000 Then st = start Else st = 0
        If length <> 1000 Then ed = length Else ed = r.Length - 1
        For k = st To ed
            If i = 0 Then
                r(k).BackColor = Color.WhiteSmoke
            ElseIf i = 1 Then
                If r(k).Enabled Then
                    r(k).BackColor = Color.HotPink
                End If
            ElseIf i = 2 Then
                If r(k).Enabled Then
                    If r(k).BackColor = Color.HotPink Then
                        r(k).BackColor = Color.WhiteSmoke
                    ElseIf r(k).BackColor = Color.WhiteSmoke Then
                        r(k).BackColor = Color.HotPink
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The elements are late-bound Objects, so each one must expose Checked and ForeColor. Checked
    ''' items turn red and the rest black. rc is enabled only while at least one item is checked,
    ''' and it is also unchecked when none are.
    ''' </summary>
    Sub S_ComSet_ChkRC(ByVal r() As Object, ByVal rc As CheckBox)
        Dim k, a As Integer
        a = 0
        For k = 0 To r.Length - 1
            If r(k).Checked = True Then
                a += 1
                r(k).forecolor = Color.Red
            Else
                r(k).forecolor = Color.Black
            End If
        Next
        If a > 0 Then
            rc.Enabled = 1
        Else
            rc.Enabled = 0
            rc.Checked = 0
        End If
    End Sub

    ''' <summary>
    ''' Empties the text of enabled labels between r1 and r2 inclusive, where a bound of 1000 means
    ''' the array's start or end.
    ''' </summary>
    Sub S_ComSet_ClnLab(ByVal txt() As Label, Optional ByVal st As Integer = 1000, Optional ByVal ed As Integer = 1000)
        Dim k, r1, r2 As Integer
        If st <> 1000 Then r1 = st Else r1 = 0
        If ed <> 1000 Then r2 = ed Else r2 = txt.Length - 1
        For k = r1 To r2
            If txt(k).Enabled Then
                txt(k).Text = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same range rule as S_ComSet_ClnLab, applied to the Text of enabled combo boxes.
    ''' </summary>
    Sub S_ComSet_Cmb(ByVal cmb() As ComboBox, Optional ByVal st As Integer = 1000, Optional ByVal ed As Integer = 1000)
        Dim k, r1, r2 As Integer
        If st <> 1000 Then r1 = st Else r1 = 0
        If ed <> 1000 Then r2 = ed Else r2 = cmb.Length - 1
        For k = r1 To r2
            If cmb(k).Enabled Then
                cmb(k).Text = ""
            End If
        Next
    End Sub

    '==完全相同记录删除==
    Sub S_Delrepeat_dgw(ByVal s As DataGridView)
        ' Rows count as duplicates when every cell from column 1 on matches, with empty cells
        ' keyed as "*" and a tab after each cell. Column 0 is skipped because it holds the row
        ' number, which is rewritten at the end. With only one column nothing is removed.
        If s.Rows.Count < 2 Then Return
        ' Each duplicate found removes row d, the other copy, and never row i itself.
        Dim i, j, n, m, b, d As Integer
        Dim st1, st2 As String
        For i = s.Rows.Count - 1 To 0 Step -1
            b = 0 : d = 0 : st1 = ""
            If s.ColumnCount > 1 Then
                For n = 1 To s.ColumnCount - 1
                    If s.Rows(i).Cells(n).Value = Nothing Then
                        st1 &= "*" & vbTab
                    Else
                        st1 &= s.Rows(i).Cells(n).Value & vbTab
                    End If
                Next
            End If
            ' The search also runs from the bottom, and Exit For stops at the first match, so at
            ' most one row is removed per visit of i.
            For j = s.Rows.Count - 1 To 0 Step -1
                st2 = ""
                If s.ColumnCount > 1 Then
                    For m = 1 To s.ColumnCount - 1
                        If s.Rows(j).Cells(m).Value = Nothing Then
                            st2 &= "*" & vbTab
                        Else
                            st2 &= s.Rows(j).Cells(m).Value & vbTab
                        End If
                    Next
                    ' A row never matches itself, which is why j = i is excluded.
                    If j <> i And st1 = st2 Then
                        b += 1
                        d = j
                        Exit For
                    End If
                End If
            Next
            If b > 0 Then s.Rows.Remove(s.Rows(d))
        Next
        ' Removals leave gaps in the numbering, so column 0 is rewritten as 1, 2, 3 … as text.
        If s.Rows.Count > 0 And s.ColumnCount > 1 Then
            For i = 0 To s.Rows.Count - 1
                s.Rows(i).Cells(0).Value = (i + 1).ToString
            Next
        End If
        s.Focus()
    End Sub


#End Region

#Region "****购买模块etc****"

    '转换为纯数字
    Function F_StrN(ByVal str As String) As Object
        ' Keeps only characters with codes 49..57, which are the digits 1 through 9, so '0' is
        ' dropped as well as non-digits. For example, "a10b2" gives "12".
        Dim a As Integer
        Dim s, ss As String
        s = ""
        ss = ""
        For a = 1 To str.Length
            s = Mid(str, a, 1)
            If Asc(s) > 48 And Asc(s) < 58 Then ss &= s
        Next
        Return ss
    End Function

    '设置杀码注册码返回相应号码Function X5_kills(Str,N,KC)，
    'N是杀的个数，kc 0是顺下，1是顺上
    Function F_x5_kills(ByVal str As String, ByVal s As Integer, ByVal y As Integer) As Object
        ' Marks the two-digit tokens in slots 0..11, so the tokens must lie in that range. k
        ' counts the marks in 1..11. When k is below s, the missing count rs = s - k is filled
        ' with unmarked numbers: from 11 downward when y = 0, or from 1 upward otherwise.
        Dim b(11) As Integer
        Dim a, k, n, rs As Integer
        Dim T As String
        k = 0
        rs = 0
        n = 0
        T = ""
        For a = 1 To str.Length Step 3 '分离出有效数字
            b(Val(Mid(str, a, 2))) = 1
        Next
        For a = 1 To b.Length - 1
            If b(a) = 1 Then k += 1
        Next
        rs = s - k
        If rs > 0 Then
            If y = 0 Then    '顺下
                For a = b.Length - 1 To 1 Step -1
                    If b(a) = 0 Then
                        n += 1
                        If n <= rs Then b(a) = 1
                    End If
                Next
            Else '顺上
                For a = 1 To b.Length - 1
                    If b(a) = 0 Then
                        n += 1
                        If n <= rs Then b(a) = 1
                    End If
                Next
            End If
        End If
        ' Only the first s marked numbers in ascending order are output. For "03 07" with s = 4, y
        ' = 0 gives "03 07 10 11" and y = 1 gives "01 02 03 07". When more than s numbers are
        ' marked, the largest are dropped.
        k = 0
        For a = 0 To b.Length - 1 '查找有数字的位置值
            If b(a) = 1 Then
                k += 1
                If k <= s Then
                    T = T & a.ToString("00") & " "
                End If
            End If
        Next
        Return Trim(T)
    End Function

    '判断是否是胆码
    '赋予号码，设胆码,Function X5_Dan(a,b)
    '其中一个数为空，则出错返回-1
    '否则返回0和1，表示是否出胆码
    Function F_numYN(ByVal str As String, ByVal award As String) As Object
        Dim a, b, k As Integer
        k = 0
        If str.Length < 2 Or award.Length < 2 Then
            Return -1
        Else
            ' Tokens are compared as two-character text, so "01" and " 1" do not match. Exit For
            ' only ends the inner loop, but once k is 1 it stays 1.
            For a = 1 To str.Length Step 3
                For b = 1 To award.Length Step 3
                    If Mid(str, a, 2) = Mid(award, b, 2) Then
                        k = 1
                        Exit For
                    End If
                Next
            Next
            Return k
        End If

    End Function

    '==============================================================
    Sub S_MsgA(ByVal s As String)
        ' Shows s under a fixed prefix in a critical message box; nothing is returned to the
        ' caller.
        MsgBox("提醒:" & vbCrLf & vbCrLf & s, MsgBoxStyle.Critical, "谨慎操作...")
    End Sub

    Sub S_Msg_regdeviant()
        MsgBox("发现您使用的是未正式授权的版本！" & vbCrLf & vbCrLf & "如果您已经得到授权,请仔细检查以下项目:" & vbCrLf & vbCrLf & "    1.是否插入了加密锁?" & vbCrLf & "    2.程序是否与加密锁配套?" & vbCrLf & vbCrLf & "○ 未授权版功能将受到限制!" & vbCrLf & vbCrLf & "● 如有必要,请联系作者获取技术支持!", MsgBoxStyle.Exclamation, "警告:未正式授权,功能受限...")
    End Sub


#End Region

#Region "****分析模块etc****"
    ''' <summary>
    ''' Sums the two-digit tokens and buckets the sum into 0..4. lot is a String compared with 0, so
    ''' it must be numeric text. With lot "0", the bounds are 26/35/46/56, and "01 05 09 12 15" sums
    ''' to 42, which is bucket 2. With any other lot, the bounds are 22/30/37/42, and "01 03 05 08
    ''' 11" sums to 28, which is bucket 1.
    ''' </summary>
    Function F_heZu(ByVal str As String, ByVal lot As String) As Object
        Dim k, x, p As Integer
        k = 0 : p = 0
        For x = 1 To str.Length Step 3
            k += Val(Mid(str, x, 2))
        Next
        If lot = 0 Then
            If k < 26 Then
                p = 0
            ElseIf k > 25 And k < 35 Then
                p = 1
            ElseIf k > 34 And k < 46 Then
                p = 2
            ElseIf k > 45 And k < 56 Then
                p = 3
            ElseIf k > 55 Then
                p = 4
            End If
        Else
            If k < 22 Then
                p = 0
            ElseIf k > 21 And k < 30 Then
                p = 1
            ElseIf k > 29 And k < 37 Then
                p = 2
            ElseIf k > 36 And k < 42 Then
                p = 3
            Else
                p = 4
            End If
        End If
        Return p
    End Function

    ''' <summary>
    ''' Counts tokens in five number ranges. With lot "0", the ranges are ≤3, 4-6, 7-9, 10-12 and
    ''' 13+. With any other lot, they are ≤2, 3-4, 5-7, 8-9 and 10+. kd "0" returns the count array
    ''' itself. Any other kd returns how many ranges are empty, so "01 02 05 06 11" gives
    ''' [2,0,2,0,1], which returns 2.
    ''' </summary>
    Function F_haoDuan(ByVal str As String, ByVal lot As String, ByVal kd As String) As Object
        Dim x, k, p As Integer
        k = 0 : p = 0
        Dim ARR(4) As Integer
        Dim s As Object = Nothing
        If lot = 0 Then
            For x = 1 To str.Length Step 3
                k = Val(Mid(str, x, 2))
                If k < 4 Then
                    ARR(0) += 1
                ElseIf k > 3 And k < 7 Then
                    ARR(1) += 1
                ElseIf k > 6 And k < 10 Then
                    ARR(2) += 1
                ElseIf k > 9 And k < 13 Then
                    ARR(3) += 1
                Else
                    ARR(4) += 1
                End If

            Next
        Else
            For x = 1 To str.Length Step 3
                k = Val(Mid(str, x, 2))
                If k < 3 Then
                    ARR(0) += 1
                ElseIf k > 2 And k < 5 Then
                    ARR(1) += 1
                ElseIf k > 4 And k < 8 Then
                    ARR(2) += 1
                ElseIf k > 7 And k < 10 Then
                    ARR(3) += 1
                Else
                    ARR(4) += 1
                End If

            Next
        End If
        For x = 0 To ARR.Length - 1
            If ARR(x) = 0 Then
                p += 1
            End If
        Next
        If kd = 0 Then
            s = ARR
        Else
            s = p
        End If
        Return s
    End Function

    ''' <summary>
    ''' Adds each token's distance from a centre value: 8 when lot = 0, otherwise 6. The total is
    ''' then bucketed into 0..2. With lot = 1, "01 03 06 09 11" gives 5 + 3 + 0 + 3 + 5 = 16, which
    ''' falls in the 10..18 band, bucket 1.
    ''' </summary>
    Function F_ToHeart(ByVal str As String, ByVal lot As Integer) As Object
        Dim k, x, p, a As Integer
        k = 0 : p = 0 : a = 0
        If lot = 0 Then
            a = 8
        Else
            a = 6
        End If
        For x = 1 To str.Length Step 3
            k += Math.Abs(Val(Mid(str, x, 2)) - a)
        Next
        If lot = 0 Then
            If k < 13 Then
                p = 0
            ElseIf k > 12 And k < 24 Then
                p = 1
            Else
                p = 2
            End If
        Else
            If k < 10 Then
                p = 0
            ElseIf k > 9 And k < 19 Then
                p = 1
            Else
                p = 2
            End If
        End If
        Return p
    End Function


    ''' <summary>
    ''' Reads fixed offsets 1, 4, 7, 10 and 13, so exactly five tokens are expected. The result is
    ''' |1st - 5th| + |2nd - 4th| + |3rd - centre|. With lot = 1, "01 03 06 09 11" gives 10 + 6 + 0
    ''' = 16, which falls in the 9..17 band, bucket 1.
    ''' </summary>
    Function F_symmetry(ByVal str As String, ByVal lot As Integer) As Object
        Dim p, k, a As Integer
        k = 0
        p = 0
        a = 0
        If lot = 0 Then
            a = 8
        Else
            a = 6
        End If
        k = Math.Abs(Val(Mid(str, 1, 2)) - Val(Mid(str, 13, 2))) + Math.Abs(Val(Mid(str, 4, 2)) - Val(Mid(str, 10, 2))) + Math.Abs(Val(Mid(str, 7, 2)) - a)

        If lot = 0 Then
            If k < 12 Then
                p = 0
            ElseIf k > 11 And k < 25 Then
                p = 1
            Else
                p = 2
            End If
        Else
            If k < 9 Then
                p = 0
            ElseIf k > 8 And k < 18 Then
                p = 1
            Else
                p = 2
            End If
        End If
        Return p
    End Function

    ''' <summary>
    ''' Adds the raw F_ToHeart total to the raw F_symmetry total and buckets the sum. With lot = 1,
    ''' "01 03 06 09 11" gives 16 + 16 = 32, which falls in the 20..35 band, bucket 1.
    ''' </summary>
    Function F_Polymerize(ByVal str As String, ByVal lot As Integer) As Object
        Dim a, c, n, k, p, ss As Integer
        ss = 0 : n = 0 : c = 0 : p = 0
        If lot = 0 Then
            n = 8
        Else
            n = 6
        End If
        For a = 1 To str.Length Step 3
            ss += Math.Abs(Val(Mid(str, a, 2)) - n)
        Next
        k = Math.Abs(Val(Mid(str, 1, 2)) - Val(Mid(str, 13, 2))) + Math.Abs(Val(Mid(str, 4, 2)) - Val(Mid(str, 10, 2))) + Math.Abs(Val(Mid(str, 7, 2)) - n)
        c = ss + k

        If lot = 0 Then
            If c < 26 Then
                p = 0
            ElseIf c > 25 And c < 50 Then
                p = 1
            Else
                p = 2
            End If
        Else
            If c < 20 Then
                p = 0
            ElseIf c > 19 And c < 36 Then
                p = 1
            Else
                p = 2
            End If
        End If
        Return p
    End Function

    ''' <summary>
    ''' Adds position-by-position distances between strw and strlst, read at the same offsets. A
    ''' token missing from strlst reads as "" and counts as 0. With lot = 1, "01 03 06 09 11"
    ''' against "02 03 05 10 11" gives 1 + 0 + 1 + 1 + 0 = 3, which is bucket 0.
    ''' </summary>
    Function F_boli(ByVal strw As String, ByVal strlst As String, ByVal lot As Integer) As Object
        Dim a, b, c As Integer
        b = 0 : c = 0
        For a = 1 To strw.Length Step 3
            b += Math.Abs(Val(Mid(strw, a, 2)) - Val(Mid(strlst, a, 2)))
        Next
        If lot = 0 Then
            If b < 18 Then
                c = 0
            ElseIf b > 17 And b < 33 Then
                c = 1
            Else
                c = 2
            End If
        Else
            If b < 10 Then
                c = 0
            ElseIf b > 9 And b < 21 Then
                c = 1
            Else
                c = 2
            End If
        End If
        Return c
    End Function

    Function F_Acss(ByVal strw As String, ByVal strlst As String, ByVal lot As Integer) As Object
        Dim a, b As Integer
        b = 0
        a = 0
        ' All three measures always use two-digit mode; lot only chooses the thresholds. For "01
        ' 02 04 08 11" against "01 03 05 08 10", AC 4 + slant 1 + scatter 3 = 8. That is bucket 0
        ' for lot = 0 and bucket 1 otherwise. strw must not have more tokens than strlst.
        a = F_AC(strw, 1, 5) + F_slant(strw, strlst, 1) + F_scatter(strw, 1)

        If lot = 0 Then
            If a < 11 Then
                b = 0
            ElseIf a > 10 And a < 22 Then
                b = 1
            Else
                b = 2
            End If
        Else
            If a < 7 Then
                b = 0
            ElseIf a > 6 And a < 15 Then
                b = 1
            Else
                b = 2
            End If
        End If
        Return b
    End Function

    '五行
    Function F_WX(ByVal strw As String, ByVal lotkd As Integer, Optional ByVal Y As Integer = 0) As Object
        ' Each lotkd fills the five groups, one per element in wxs order. For lotkd 0 and 1, each
        ' entry is a list of single digits. For higher lotkd values, entries are two-digit
        ' numbers; in lotkd 7 they are separated by commas, which still parse because the reads
        ' step 3 with width 2.
        Dim wxw(4) As String
        If lotkd = 0 Then
            wxw(0) = "49"
            wxw(1) = "38"
            wxw(2) = "16"
            wxw(3) = "27"
            wxw(4) = "05"
        ElseIf lotkd = 1 Then
            wxw(0) = "49"
            wxw(1) = "38"
            wxw(2) = "16"
            wxw(3) = "27"
            wxw(4) = "05"
        ElseIf lotkd = 2 Then
            wxw(0) = "09 10"
            wxw(1) = "03 04"
            wxw(2) = "01"
            wxw(3) = "06 07"
            wxw(4) = "02 05 08 11"
        ElseIf lotkd = 3 Then
            wxw(0) = "09 10"
            wxw(1) = "03 04 15"
            wxw(2) = "01 12 13"
            wxw(3) = "06 07"
            wxw(4) = "02 05 08 11 14"
        ElseIf lotkd = 4 Then
            wxw(0) = "09 10 21 22 33 34"
            wxw(1) = "03 04 15 16 27 28"
            wxw(2) = "01 12 13 24 25"
            wxw(3) = "06 07 18 19 30 31"
            wxw(4) = "02 05 08 11 14 17 20 23 26 29 32 35"
        ElseIf lotkd = 5 Then
            wxw(0) = "09 10"
            wxw(1) = "03 04"
            wxw(2) = "01 12"
            wxw(3) = "06 07"
            wxw(4) = "02 05 08 11"
        ElseIf lotkd = 6 Then
            wxw(0) = "09 10 21 22 33"
            wxw(1) = "03 04 15 16 27 28"
            wxw(2) = "01 12 13 24 25"
            wxw(3) = "06 07 18 19 30 31"
            wxw(4) = "02 05 08 11 14 17 20 23 26 29 32"
        ElseIf lotkd = 7 Then
            wxw(0) = "09 10"
            wxw(1) = "03 04 15 16"
            wxw(2) = "01,12,13"
            wxw(3) = "06,07"
            wxw(4) = "02 05 08 11 14"
        End If
        Dim wxs(4) As String
        wxs(0) = "金"
        wxs(1) = "木"
        wxs(2) = "水"
        wxs(3) = "火"
        wxs(4) = "土"
        Dim m, n, k, z, T, st, ln As Integer
        Dim W As String
        Dim P As String
        Dim S As String
        T = 3
        n = 0
        st = 0
        ln = 0

        ' T is the number of tokens expected: 3 for lotkd 0, 2 for lotkd 4, 1 for lotkd 6, and 5
        ' otherwise. arr has exactly T slots, so strw must not hold more tokens than T.
        If lotkd = 0 Then
            T = 3
        ElseIf lotkd = 4 Then
            T = 2
        ElseIf lotkd = 6 Then
            T = 1
        Else
            T = 5
        End If
        ' lotkd below 2 reads one character per step, so "417" gives 4, 1 and 7. Higher values
        ' read two-digit tokens every 3 characters.
        If lotkd < 2 Then
            st = 1
            ln = 1
        Else
            st = 3
            ln = 2
        End If
        Dim arr() As Integer
        ReDim arr(T - 1)
        W = ""
        P = ""
        S = ""
        For k = 1 To strw.Length Step st  '分离出有效数字
            W = Mid(strw, k, ln)
            n += 1
            For m = 0 To wxw.Length - 1
                P = wxw(m)
                For z = 1 To P.Length Step st
                    ' The element index of the matching group is stored. A token found in no group
                    ' keeps the default 0 and maps to 金.
                    If W = Mid(P, z, ln) Then
                        arr(n - 1) = m
                        Exit For
                    End If
                Next
            Next
        Next
        ' For lotkd 5, "03 09 12 06 02" gives arr [1,0,2,3,4] and S "木金水火土". Y ≠ 0 returns the
        ' text; otherwise the Integer array is returned.
        For k = 0 To arr.Length - 1
            S &= wxs(arr(k))
        Next
        If Y <> 0 Then
            Return S
        Else
            Return arr
        End If
    End Function

    ''' <summary>
    ''' Maps an element index 0..4 to its name, in the same order as wxs in F_WX.
    ''' </summary>
    Function F_wxCN(ByVal S As Integer) As Object
        Dim wxs(4) As String
        wxs(0) = "金"
        wxs(1) = "木"
        wxs(2) = "水"
        wxs(3) = "火"
        wxs(4) = "土"
        Return wxs(S)
    End Function


#End Region

#End Region
End Class
