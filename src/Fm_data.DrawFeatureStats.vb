' Builds occurrence tables for the Dgw_v grid. Each routine clears Dgw_v and rebuilds the same
' eight text columns. It then walks every row of Dgw_d, reads the draw string in cell 1 and
' reduces it to one feature value: the units digits, a positional difference, a sum, the last
' digit of a sum, or a span. For each feature value it keeps five parallel counters (hits, longest
' closed gap, current gap, longest closed streak, current streak), updated once per non-blank row
' in grid order, so the results depend on the order of Dgw_d's rows. Bar advances once per 100
' rows, the last listed row is made current, and the class-level Datacode, Balls and KFUN helpers
' shape the value ranges and string preparation.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

#Region "开奖统计"
    ''' <summary>
    ''' For each digit 0–9, counts the rows whose draw string contains a number ending in that
    ''' digit, plus gap and streak records; a row with two numbers sharing a last digit still counts
    ''' once for that digit.
    ''' </summary>
    Private Sub S_TJ_Wnc()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim DgvCol(7) As DataGridViewTextBoxColumn    '创建列数组
        ' kTJ holds rows containing the value, lmin the current gap, lmax the longest gap closed
        ' by a later hit, lTJ the current streak and kmax the longest streak ended by a miss.
        Dim i, m, n, kmax(), lmax(), lmin(), kTJ(), lTJ() As Integer  '行、行号、列号、连出统计
        Dim cs_al As Integer = 0
        Dim Rcsj As Integer = 0        '实际出现期数

        Dim ColTitle() As String = _
                        {"开奖号尾", _
                         "出现次数", _
                         "最大遗漏", _
                         "当前遗漏", _
                         "最大连出", _
                         "当前连出", _
                         "出尾频率", _
                         "[提醒:可点表格列头排序]"}

        ' Column order must match the value order passed to Rows.Add at the end: index 0 is the
        ' feature value and ColumnCount - 2 is the percentage column.
        For i = 0 To DgvCol.Length - 1
            DgvCol(i) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(DgvCol(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   '居中对齐
            Dgw_v.Columns(i).HeaderText = ColTitle(i)
        Next
        ' Columns 2 and 4, the two maxima, share one highlight colour so they read as a pair.
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque      '特征列背景色
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue  '最大遗漏列强调色
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red     '出现频率列强调色
        ' Every column except the last, header-only column gets a fixed width of 95.
        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next
        Bar.Value = 0
        Bar.Visible = True
        ' One bar step per 100 rows, plus one: 250 rows give Maximum 3, and the bar reaches 2 at
        ' rows 100 and 200, so Value stays within Maximum.
        Bar.Maximum = CInt(Int((Dgw_d.RowCount) / 100) + 1)

        ReDim kmax(9), lmax(9), lmin(9), kTJ(9), lTJ(9)
        For i = 0 To Dgw_d.Rows.Count - 1      '行循环
            ' Rcsj counts every row, blank ones included, so blank rows still enlarge the
            ' denominator of the percentage.
            Rcsj = Rcsj + 1
            ' A blank draw cell skips all counters, so gaps and streaks do not move for that row.
            If Not Dgw_d.Rows(i).Cells(1).Value.ToString = Nothing Then
                Dim Fstr As String = CStr(Dgw_d.Rows(i).Cells(1).Value)   '取特征号
                ' Ifab is recreated for each row, so it marks only the current row's digits.
                Dim Ifab(9) As Integer
                ' Draw strings are read as three characters per number, so positions 2, 5, 8 and
                ' so on are the second character of each number; "03 17 29" yields digits 3, 7 and
                ' 9.
                For m = 2 To Fstr.Length Step 3                 '列循环，第二列开始，步长为3
                    ' Val of a non-digit character returns 0, so such a character lands on digit
                    ' 0.
                    n = CInt(Val(Mid(Fstr, m, 1)))
                    Ifab(n) = 1
                Next
                '----------------分析遗漏连出
                For n = 0 To 9
                    If Ifab(n) = 1 Then
                        kTJ(n) = kTJ(n) + 1
                    End If
                Next
                '------------遗漏
                For n = 0 To 9
                    If Ifab(n) = 1 Then
                        ' A hit closes the running gap, which replaces lmax only if it is at least
                        ' as long; the gap then resets and the streak grows. Gaps of 3 and then 5
                        ' leave lmax at 5.
                        If lmin(n) >= lmax(n) Then lmax(n) = lmin(n)
                        lmin(n) = 0
                        lTJ(n) = lTJ(n) + 1
                    ElseIf Ifab(n) = 0 Then
                        ' A miss closes the running streak into kmax in the same way and extends
                        ' the gap; a gap or streak still open at the end of the data shows only in
                        ' the current columns, not in the maxima.
                        If lTJ(n) >= kmax(n) Then kmax(n) = lTJ(n)
                        lTJ(n) = 0
                        lmin(n) = lmin(n) + 1
                    End If
                Next
            End If
            ' Moves the bar on every hundredth row.
            If Rcsj Mod 100 = 0 Then
                cs_al = cs_al + 1
                Bar.Value = cs_al
            End If
        Next
        '------------------显示结果
        For i = 0 To 9
            Dim Sti As String = ""
            Dim sa As String
            ' The hit share is rounded to a whole percent: 12 hits in 200 rows gives 6, formatted
            ' "06"; a share that rounds to zero is shown as "-" instead.
            sa = Format((kTJ(i) / Rcsj) * 100, "00")
            If sa = "00" Then
                Sti = "-"
            Else
                ' Val drops the leading zero and PadLeft right-aligns one-digit values, so "06"
                ' becomes " 6%", while "100" stays "100%".
                sa = Val(sa).ToString.PadLeft(2)
                Sti = sa & "%"
            End If
            ' The argument order follows ColTitle (value, hits, max gap, current gap, max streak,
            ' current streak, share), and the hint column stays empty.
            Dgw_v.Rows.Add(i.ToString, kTJ(i), lmax(i), lmin(i), kmax(i), lTJ(i), Sti)
        Next
        Bar.Value = 0
        Bar.Visible = False
        ' The grid has eight columns at this point, so the last added row becomes the current row.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)  '最后一行为当前行
    End Sub
    '===============================2/4位置差
    Private Sub S_TJ_24ca(Optional ByVal s As Integer = 10)       'sort 1为大小排序型
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim DgvCol(7) As DataGridViewTextBoxColumn    '创建列数组
        Dim i, m, n, kmax(), lmax(), lmin(), kTJ(), lTJ() As Integer  '行、行号、列号、连出统计
        Dim cs_al As Integer = 0
        Dim Rcsj As Integer = 0        '实际出现期数
        Dim BallI As Integer       '开始球号
        Dim BallE As Integer      '最终球号
        Dim BallT As String = ""   '首行提示语
        ' BallI only sets the first difference listed; counting still covers indices up to BallE.
        If Datacode > 0 Then
            BallI = 1
        Else
            BallI = 2
        End If
        If s = 1 Then
            If Datacode > 0 Then
                BallT = "开奖结果" & vbCrLf & "[大小顺序]"
            Else
                BallT = "开奖结果"
            End If
            BallE = Balls - 3
        Else
            If Datacode > 0 Then
                BallT = "开奖结果" & vbCrLf & "[开奖顺序]"
            Else
                BallT = "开奖结果"
            End If
            BallE = Balls - 1
        End If

        Dim ColTitle() As String = _
                        {"2/4位差", _
                         "出现次数", _
                         "最大遗漏", _
                         "当前遗漏", _
                         "最大连出", _
                         "当前连出", _
                         "开出频率", _
                         "[提醒:可点表格列头排序]"}

        For i = 0 To DgvCol.Length - 1
            DgvCol(i) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(DgvCol(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   '居中对齐
            Dgw_v.Columns(i).HeaderText = ColTitle(i)
        Next
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque      '特征列背景色
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue  '最大遗漏列强调色
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red     '出现频率列强调色
        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next

        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = CInt(Int((Dgw_d.RowCount) / 100) + 1)

        ' The counters are sized 0 to BallE, so every difference produced below must be at most
        ' BallE to be indexable.
        ReDim kmax(BallE), lmax(BallE), lmin(BallE), kTJ(BallE), lTJ(BallE)
        '----------------------------
        For i = 0 To Dgw_d.Rows.Count - 1      '行循环
            Rcsj = Rcsj + 1
            If Not Dgw_d.Rows(i).Cells(1).Value.ToString = Nothing Then
                Dim fstr As String = CStr(Dgw_d.Rows(i).Cells(1).Value)   '取特征号
                If s = 1 Then fstr = CStr(KFUN.F_sortstr(fstr, 1))
                Dim Ifab(BallE) As Integer
                ' Characters 4–5 and 10–11 are the second and fourth three-character fields; "05
                ' 12 20 31 40" gives |12 - 31| = 19.
                n = CInt(Math.Abs(Val(Mid(fstr, 4, 2)) - Val(Mid(fstr, 10, 2))))
                kTJ(n) = kTJ(n) + 1
                Ifab(n) = 1
                '------------遗漏
                For m = 1 To BallE
                    If Ifab(m) = 1 Then
                        If lmin(m) >= lmax(m) Then lmax(m) = lmin(m)
                        lmin(m) = 0
                        lTJ(m) = lTJ(m) + 1
                    ElseIf Ifab(m) = 0 Then
                        If lTJ(m) >= kmax(m) Then kmax(m) = lTJ(m)
                        lTJ(m) = 0
                        lmin(m) = lmin(m) + 1
                    End If
                Next
            End If
            If Rcsj Mod 100 = 0 Then
                cs_al = cs_al + 1
                Bar.Value = cs_al
            End If
        Next
        '------------------显示结果
        For i = BallI To BallE
            Dim Sti As String = ""
            Dim sa As String
            sa = Format((kTJ(i) / Rcsj) * 100, "00")
            If sa = "00" Then
                Sti = "-"
            Else
                sa = Val(sa).ToString.PadLeft(2)
                Sti = sa & "%"
            End If
            Dgw_v.Rows.Add(i, kTJ(i), lmax(i), lmin(i), kmax(i), lTJ(i), Sti)
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)  '最后一行为当前行
    End Sub
    '===============================1/5位置差
    Private Sub S_TJ_15weica(Optional ByVal s As Integer = 10)    'S为1时为大小排序型
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim DgvCol(7) As DataGridViewTextBoxColumn    '创建列数组
        Dim i, n, kmax(), lmax(), lmin(), kTJ(), lTJ() As Integer  '行、行号、列号、连出统计
        Dim cs_al As Integer = 0
        Dim Rcsj As Integer = 0        '实际出现期数
        Dim BallT As String = ""   '首行提示语
        If s = 1 Then
            If Datacode > 0 Then
                BallT = "开奖结果" & vbCrLf & "[大小顺序]"
            Else
                BallT = "开奖结果"
            End If
        Else
            If Datacode > 0 Then
                BallT = "开奖结果" & vbCrLf & "[开奖顺序]"
            Else
                BallT = "开奖结果"
            End If
        End If

        Dim ColTitle() As String = _
                        {"1/5位尾差", _
                         "出现次数", _
                         "最大遗漏", _
                         "当前遗漏", _
                         "最大连出", _
                         "当前连出", _
                         "开出频率", _
                         "[提醒:可点表格列头排序]"}

        For i = 0 To DgvCol.Length - 1
            DgvCol(i) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(DgvCol(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   '居中对齐
            Dgw_v.Columns(i).HeaderText = ColTitle(i)
        Next
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque      '特征列背景色
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue  '最大遗漏列强调色
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red     '出现频率列强调色
        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next

        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = CInt(Int((Dgw_d.RowCount) / 100) + 1)

        ReDim kmax(9), lmax(9), lmin(9), kTJ(9), lTJ(9)
        '----------------------------
        For i = 0 To Dgw_d.Rows.Count - 1      '行循环
            Rcsj = Rcsj + 1
            If Not Dgw_d.Rows(i).Cells(1).Value.ToString = Nothing Then
                Dim fstr As String = CStr(Dgw_d.Rows(i).Cells(1).Value)   '取特征号
                If s = 1 Then fstr = CStr(KFUN.F_sortstr(fstr, 1))
                Dim Ifab(9) As Integer
                ' Characters 2 and 14 are single digits, so the difference always lies in 0–9 and
                ' fits the ten-slot arrays.
                n = CInt(Math.Abs(Val(Mid(fstr, 2, 1)) - Val(Mid(fstr, 14, 1))))
                kTJ(n) = kTJ(n) + 1
                Ifab(n) = 1
                '------------遗漏
                For n = 0 To 9
                    If Ifab(n) = 1 Then
                        If lmin(n) >= lmax(n) Then lmax(n) = lmin(n)
                        lmin(n) = 0
                        lTJ(n) = lTJ(n) + 1
                    ElseIf Ifab(n) = 0 Then
                        If lTJ(n) >= kmax(n) Then kmax(n) = lTJ(n)
                        lTJ(n) = 0
                        lmin(n) = lmin(n) + 1
                    End If
                Next
            End If
            If Rcsj Mod 100 = 0 Then
                cs_al = cs_al + 1
                Bar.Value = cs_al
            End If
        Next
        '------------------显示结果
        For i = 0 To 9
            Dim Sti As String = ""
            Dim sa As String
            sa = Format((kTJ(i) / Rcsj) * 100, "00")
            If sa = "00" Then
                Sti = "-"
            Else
                sa = Val(sa).ToString.PadLeft(2)
                Sti = sa & "%"
            End If
            Dgw_v.Rows.Add(i, kTJ(i), lmax(i), lmin(i), kmax(i), lTJ(i), Sti)
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)  '最后一行为当前行
    End Sub
    '============================和值形态
    Private Sub S_TJ_he()
        ' Tallies the sum of all two-character numbers in each draw. bc is the highest sum kept
        ' (65 when Datacode is 0, otherwise 45), and only sums from 15 to bc are tracked and
        ' listed.
        Dim i As Integer

        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim ColTitle() As String = _
                        {"开奖和值", _
                         "出现次数", _
                         "最大遗漏", _
                         "当前遗漏", _
                         "最大连出", _
                         "当前连出", _
                         "开出频率", _
                         "[提醒:可点表格列头排序]"}
        Dim cs_al As Integer = 0
        Dim Rcsj As Integer = 0        '实际出现期数
        Dim bc As Integer     '最大和值
        If Datacode = 0 Then
            bc = 65
        Else
            bc = 45
        End If
        Dim DgvCol(7) As DataGridViewTextBoxColumn    '创建列数组

        For i = 0 To DgvCol.Length - 1
            DgvCol(i) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(DgvCol(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   '居中对齐
            Dgw_v.Columns(i).HeaderText = ColTitle(i)
        Next
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque      '特征列背景色
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue  '最大遗漏列强调色
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red     '出现频率列强调色
        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next

        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = CInt(Int((Dgw_d.RowCount) / 100) + 1)
        '--------------------------------------
        Dim kTJ(bc), lTJ(bc), kmax(bc), lmin(bc), lmax(bc) As Integer  '出现、遗漏、连出统计
        '----------------------------
        For i = 0 To Dgw_d.Rows.Count - 1      '行循环
            Rcsj = Rcsj + 1
            If Not Dgw_d.Rows(i).Cells(1).Value.ToString = Nothing Then
                Dim Fstr As String = CStr(Dgw_d.Rows(i).Cells(1).Value)   '取特征号
                Dim he As Integer = 0          '和值
                ' Positions 1, 4, 7 and so on start each three-character field, so "03 17 29" sums
                ' to 3 + 17 + 29 = 49.
                For m = 1 To Fstr.Length Step 3            '列循环，步长为3
                    he = he + CInt(Val(Mid(Fstr, m, 2)))
                Next
                Dim Ifab(bc) As Integer '坐标代表和值，值1代表有此和值
                ' A sum must not exceed bc to index the arrays; a sum below 15 is counted here but
                ' is never tracked or shown.
                kTJ(he) = kTJ(he) + 1
                Ifab(he) = 1
                '遗漏
                For n = 15 To bc
                    If Ifab(n) = 1 Then
                        If lmin(n) >= lmax(n) Then lmax(n) = lmin(n)
                        lmin(n) = 0
                        lTJ(n) = lTJ(n) + 1
                    ElseIf Ifab(n) = 0 Then
                        If lTJ(n) >= kmax(n) Then kmax(n) = lTJ(n)
                        lTJ(n) = 0
                        lmin(n) = lmin(n) + 1
                    End If
                Next
            End If
            If Rcsj Mod 100 = 0 Then
                cs_al = cs_al + 1
                Bar.Value = cs_al
            End If
        Next
        '=============================================
        '------------------显示结果
        For i = 15 To bc
            Dim Sti As String = ""
            Dim sa As String
            sa = Format((kTJ(i) / Rcsj) * 100, "00")
            If sa = "00" Then
                Sti = "-"
            Else
                sa = Val(sa).ToString.PadLeft(2)
                Sti = sa & "%"
            End If
            Dgw_v.Rows.Add(i, kTJ(i), lmax(i), lmin(i), kmax(i), lTJ(i), Sti)
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)  '最后一行为当前行
    End Sub
    '======================================================出现次数及间隔
    Private Sub S_TJ_allhw(ByVal kd As Integer, Optional ByVal s As Integer = 10)   '大类和位数
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        ' Repaints the form so the cleared grid shows before the long loop starts.
        Me.Update()
        Dim i As Integer
        Dim Rcsj As Integer = 0        '实际出现期数
        Dim cs_al As Integer = 0
        Dim fw1 As Integer, fw2 As Integer     '起止位数
        Dim BallT As String = ""  '首行提示语
        Dim BallS As String = ""   '大类号提示语

        If kd = 1 Then
            ' Positions 2, 5 and 8 are the units digits of numbers one to three; the ranges 5–11
            ' and 8–14 move the window along by one and two numbers.
            fw1 = 2 : fw2 = 8
            BallS = "前三位合"
        ElseIf kd = 2 Then
            fw1 = 5 : fw2 = 11
            BallS = "中三位合"
        ElseIf kd = 3 Then
            fw1 = 8 : fw2 = 14
            BallS = "后三位合"
        ElseIf kd = 4 Then
            BallS = "首尾合"
        ElseIf kd = 5 Then
            BallS = "开奖合"
        End If
        If s = 1 Then
            If Datacode > 0 Then
                BallT = "开奖结果" & vbCrLf & "[大小顺序]"
            Else
                BallT = "开奖结果"
            End If
        Else
            If Datacode > 0 Then
                BallT = "开奖结果" & vbCrLf & "[开奖顺序]"
            Else
                BallT = "开奖结果"
            End If
        End If

        Dim ColTitle() As String = _
                        {BallS, _
                         "出现次数", _
                         "最大遗漏", _
                         "当前遗漏", _
                         "最大连出", _
                         "当前连出", _
                         "开出频率", _
                         "[提醒:可点表格列头排序]"}
        Dim DgvCol(7) As DataGridViewTextBoxColumn    '创建列数组


        For i = 0 To DgvCol.Length - 1
            DgvCol(i) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(DgvCol(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   '居中对齐
            Dgw_v.Columns(i).HeaderText = ColTitle(i)
        Next
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque      '特征列背景色
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue  '最大遗漏列强调色
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red     '出现频率列强调色
        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = CInt(Int((Dgw_d.RowCount) / 100) + 1)
        '--------------------------------------
        Dim kTJ(9), lTJ(9), kmax(9), lmin(9), lmax(9) As Integer  '出现、遗漏、连出统计
        '----------------------------
        For i = 0 To Dgw_d.Rows.Count - 1      '行循环
            Rcsj = Rcsj + 1
            If Not Dgw_d.Rows(i).Cells(1).Value.ToString = Nothing Then
                Dim Fstr As String = CStr(Dgw_d.Rows(i).Cells(1).Value)   '取特征号
                If s = 1 Then Fstr = CStr(KFUN.F_sortstr(Fstr, 1))
                Dim he As Integer = 0          '和值

                ' Only kd 1–3 use the fw1 to fw2 window; kd 4 and 5 set no window and have their
                ' own branches.
                If kd <> 4 And kd <> 5 Then
                    For m = fw1 To fw2 Step 3            '列循环，步长为3
                        he = CInt(he + Val(Mid(Fstr, m, 1)))
                    Next
                ElseIf kd = 4 Then
                    ' Characters 2 and 14 are the units digits of the first and fifth numbers.
                    he = CInt(Val(Mid(Fstr, 2, 1)) + Val(Mid(Fstr, 14, 1)))
                ElseIf kd = 5 Then
                    For m = 2 To Fstr.Length Step 3            '列循环，第二列开始，步长为3
                        he = CInt(he + Val(Mid(Fstr, m, 1)))
                    Next
                End If

                ' Keeps only the last digit of the non-negative sum, so 3 + 7 + 9 = 19 gives 9,
                ' which always fits the ten-slot arrays.
                he = CInt(he - Int(he / 10) * 10)
                Dim Ifab(9) As Integer '坐标代表和值尾数，值1代表有此和值尾数
                kTJ(he) = kTJ(he) + 1
                Ifab(he) = 1
                '遗漏
                For n = 0 To 9
                    If Ifab(n) = 1 Then
                        If lmin(n) >= lmax(n) Then lmax(n) = lmin(n)
                        lmin(n) = 0
                        lTJ(n) = lTJ(n) + 1
                    ElseIf Ifab(n) = 0 Then
                        If lTJ(n) >= kmax(n) Then kmax(n) = lTJ(n)
                        lTJ(n) = 0
                        lmin(n) = lmin(n) + 1
                    End If
                Next
            End If
            If Rcsj Mod 100 = 0 Then
                cs_al = cs_al + 1
                Bar.Value = cs_al
            End If
        Next
        '=============================================
        '------------------显示结果
        For i = 0 To 9
            Dim Sti As String = ""
            Dim sa As String
            sa = Format((kTJ(i) / Rcsj) * 100, "00")
            If sa = "00" Then
                Sti = "-"
            Else
                sa = Val(sa).ToString.PadLeft(2)
                Sti = sa & "%"
            End If
            Dgw_v.Rows.Add(i, kTJ(i), lmax(i), lmin(i), kmax(i), lTJ(i), Sti)
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)  '最后一行为当前行
    End Sub
    '=============================开奖跨度
    Private Sub S_TJ_kuadu()

        ' Tallies the span that KFUN.F_Kuadu returns for each draw, with counters indexed 0 to
        ' Balls - 1; only spans from 4 upward are tracked and listed.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim ColTitle() As String = _
                        {"开奖跨度", _
                         "出现次数", _
                         "最大遗漏", _
                         "当前遗漏", _
                         "最大连出", _
                         "当前连出", _
                         "开出频率", _
                         "[提醒:可点表格列头排序]"}
        Dim i As Integer
        Dim cs_al As Integer = 0
        Dim Rcsj As Integer = 0        '实际出现期数
        Dim DgvCol(7) As DataGridViewTextBoxColumn    '创建列数组
        For i = 0 To DgvCol.Length - 1
            DgvCol(i) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(DgvCol(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   '居中对齐
            Dgw_v.Columns(i).HeaderText = ColTitle(i)
        Next
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque      '特征列背景色
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue  '最大遗漏列强调色
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red     '出现频率列强调色
        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = CInt(Int((Dgw_d.RowCount) / 100) + 1)
        '--------------------------------------定义数组
        Dim kTJ(0 To Balls - 1), lTJ(0 To Balls - 1), kmax(0 To Balls - 1), lmin(0 To Balls - 1), lmax(0 To Balls - 1) As Integer  '出现、遗漏、连出统计
        '-----------------分析
        For i = 0 To Dgw_d.Rows.Count - 1      '行循环
            Rcsj = Rcsj + 1
            If Not Dgw_d.Rows(i).Cells(1).Value.ToString = Nothing Then
                Dim fstr As String = CStr(Dgw_d.Rows(i).Cells(1).Value)
                ' The span indexes the arrays directly, so it must lie between 0 and Balls - 1.
                Dim li As Integer = CInt(KFUN.F_Kuadu(fstr, 1)) '跨度
                Dim Ifab(0 To Balls - 1) As Integer '坐标代表跨度，值1代表有此跨度
                kTJ(li) = kTJ(li) + 1
                Ifab(li) = 1
                '遗漏
                For n = 4 To Balls - 1
                    If Ifab(n) = 1 Then
                        If lmin(n) >= lmax(n) Then lmax(n) = lmin(n)
                        lmin(n) = 0
                        lTJ(n) = lTJ(n) + 1
                    ElseIf Ifab(n) = 0 Then
                        If lTJ(n) >= kmax(n) Then kmax(n) = lTJ(n)
                        lTJ(n) = 0
                        lmin(n) = lmin(n) + 1
                    End If
                Next
            End If
            If Rcsj Mod 100 = 0 Then
                cs_al = cs_al + 1
                Bar.Value = cs_al
            End If
        Next
        '----------------------------
        For i = 4 To Balls - 1
            Dim Sti As String = ""
            Dim sa As String
            sa = Format((kTJ(i) / Rcsj) * 100, "00")
            If sa = "00" Then
                Sti = "-"
            Else
                sa = Val(sa).ToString.PadLeft(2)
                Sti = sa & "%"
            End If
            Dgw_v.Rows.Add(i, kTJ(i), lmax(i), lmin(i), kmax(i), lTJ(i), Sti)
        Next
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)  '最后一行为当前行
    End Sub
#End Region

End Class
