' Builds the prediction-check grid dgw_v from the draw records in Dgw_d, one output row for each
' recent draw plus the next undrawn one. For each row it forms a window from earlier draws and
' passes it to five prediction helpers: odd/even ratio, mod-3 remainder ratio, excluded pairs, hot
' numbers and banker numbers. Each prediction is scored against the actual draw, and hit/miss runs
' and hit counts are tallied in arrays shared across the loop. After the loop, miss cells are
' greyed and summary rows are appended: totals, hit rate, longest runs, and hot and banker match
' distributions. KJHSDAKW decides whether the newest rows show their predictions or only a
' placeholder.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form
    '▓ 对数据窗体 dgw_d 进行操作

    '== 独胆1X15 ================
    Private Sub S_YC_N11a15()

        dgw_v.RowCount = 0
        dgw_v.ColumnCount = 0

        Dim mi_0, mi_3, mi_4, mi_5, mi_6, mi_7 As Integer
        Dim mi_C1, mi_C13, mi_Ci, mi_Co, mi_Ch1, mi_Ch2 As Integer
        Dim mi_a, mi_h, mi_i As Integer
        Dim ms_0, ms_1, ms_2, ms_3 As String
        Dim EDpl() As DataGridViewTextBoxColumn
        Dim ca(4) As String

        ' mi_Co is the row just after the last drawn row. If the grid's final row holds a draw, it
        ' is that final row instead, and it is 0 when no row has a draw. The main loop runs up to
        ' and including mi_Co, so one row past the data can show a forecast.
        mi_Co = 0
        For mi_a = Dgw_d.RowCount - 1 To 0 Step -1
            If Dgw_d.Rows(mi_a).Cells(1).Value.ToString <> Nothing Then
                If (mi_a + 1) <= (Dgw_d.RowCount - 1) Then
                    mi_Co = mi_a + 1
                    Exit For
                End If
            End If
        Next

        ' There are twelve columns: period, draw, then five pairs of prediction and check at
        ' columns 2/3, 4/5, 6/7, 8/9 and 10/11.
        ReDim EDpl(11)
        For mi_a = 0 To EDpl.Length - 1
            EDpl(mi_a) = New DataGridViewTextBoxColumn
            dgw_v.Columns.Add(EDpl(mi_a))
        Next

        '== 校准:格式调整;
        dgw_v.Columns(0).Width = 65
        dgw_v.Columns(1).Width = 105
        dgw_v.Columns(6).Width = 80
        dgw_v.Columns(8).Width = 110
        ' With twelve columns, ColumnCount-4 is column 8 and ColumnCount-2 is column 10. These two
        ' columns also hold the hot and banker distribution tables written at the end.
        dgw_v.Columns(dgw_v.ColumnCount - 4).Width = 100
        dgw_v.Columns(dgw_v.ColumnCount - 2).Width = 70
        dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        dgw_v.Columns(dgw_v.ColumnCount - 1).DefaultCellStyle.ForeColor = Color.Red
        dgw_v.Columns(1).DividerWidth = 1

        dgw_v.Columns(0).HeaderText = "期号"
        dgw_v.Columns(1).HeaderText = "开奖结果"
        ca(0) = "杀奇偶" & vbCrLf & "比例"
        ca(1) = "杀除3" & vbCrLf & "余数比"
        ca(2) = "不出组合"
        ca(3) = "热出号码"
        ca(4) = "胆码"
        mi_h = 0
        ' The loop visits columns 2, 4, 6, 8 and 10, so mi_h runs 1 to 5 and picks header ca(0) to
        ' ca(4) for each prediction column.
        For mi_a = 2 To dgw_v.ColumnCount - 2 Step 2
            mi_h = mi_h + 1
            dgw_v.Columns(mi_a + 1).DividerWidth = 1
            dgw_v.Columns(mi_a + 1).Width = 45
            dgw_v.Columns(mi_a).HeaderText = ca(mi_h - 1)
            dgw_v.Columns(mi_a + 1).HeaderText = "验证"
            dgw_v.Columns(mi_a).DefaultCellStyle.ForeColor = Color.Blue
            dgw_v.Columns(mi_a).DefaultCellStyle.BackColor = Color.LightBlue
            dgw_v.Columns(mi_a + 1).DefaultCellStyle.ForeColor = Color.Red
        Next

        '===================================================

        Dim ms_7 As String
        Dim ma_c(), ma_ci(), ma_Cn(), ma_Jl(), ma_h(), ma_hot(), ma_yz(), ma_ys() As Integer
        Dim ma_1(), ms_Ayz(), ms_Byz() As String

        ms_0 = ""
        ms_1 = ""
        ' Seed window used only while mi_a is 2 or less, when there are not yet three earlier rows
        ' to build one from.
        ms_2 = "815945766788423467842978651289197267495245158738927558597165971637852427572737324568975256782366824678653799"
        ms_7 = ""
        ' When KJHSDAKW is 0, this text fills column 2 of the newest rows instead of their
        ' predictions.
        If KJHSDAKW = 0 Then ms_7 = "[注册]"

        For mi_a = 0 To dgw_v.ColumnCount - 1
            dgw_v.Columns(mi_a).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dgw_v.Sort(dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        ' mi_7 counts rows with a draw; the display limit below is measured against it.
        For mi_a = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(mi_a).Cells(1).Value.ToString <> Nothing Then
                mi_7 = mi_7 + 1
            End If
        Next
        '✔cmb_d_q.Text 搜索显示条数
        If cmb_d_q.Text = Nothing Or cmb_d_q.Text = "-----" Then
            ' An empty or dashed choice shows 50 draws, "全部" shows every draw, and any other text
            ' is read as a number.
            mi_6 = 50
        ElseIf cmb_d_q.Text = "全部" Then
            mi_6 = mi_7
        Else
            mi_6 = Val(cmb_d_q.Text)
        End If

        '==
        '==进度条设定
        bar.Value = 0
        bar.Visible = True
        ' The bar advances once every 100 rows, so 250 rows give a maximum of 3.
        bar.Maximum = Int(dgw_d.RowCount / 100) + 1
        '==

        ReDim ma_yz(4), ma_ci(4), ma_Jl(4), ma_c(4), ma_Cn(4), ma_hot(5), ma_h(2)

        mi_Ch1 = 0
        ' mi_C1 equals mi_a + 1. Only rows with mi_C1 above mi_7 - mi_6 are processed: with 200
        ' draws and a limit of 50, that is row 150 onward.
        For mi_a = 0 To mi_Co
            mi_Ch2 = mi_Ch2 + 1
            mi_C1 = mi_C1 + 1
            ms_0 = ""
            ms_1 = ""
            If mi_C1 > mi_7 - mi_6 Then
                ms_0 = Dgw_d.Rows(mi_a).Cells(0).Value.ToString '期号
                ms_1 = Dgw_d.Rows(mi_a).Cells(1).Value.ToString '正码开奖号码
                If Datacode > 0 Then
                    ms_1 = KFUN.F_sortstr(ms_1, 1)
                End If
                '== 杀除3余数比例: ma_ys(x)=各余数个数;
                ms_3 = ""
                ' Each number is two characters with a one-character gap, hence Step 3. For "03 07
                ' 12 20 31" the remainders 0,1,0,2,1 give counts [2,2,1], so ms_3 is "221".
                ReDim ma_ys(2)
                For mi_0 = 1 To ms_1.Length Step 3
                    mi_Ci = Val(Mid(ms_1, mi_0, 2)) Mod 3
                    ma_ys(mi_Ci) = ma_ys(mi_Ci) + 1
                Next
                For mi_0 = 0 To ma_ys.Length - 1
                    ms_3 = ms_3 & ma_ys(mi_0).ToString
                Next
                '=== 生成判定区;
                If mi_a > 2 Then
                    ' The window joins the draws of rows mi_a-1, mi_a-3 and mi_a-2 in that order,
                    ' so a prediction for a row uses only earlier rows.
                    ms_2 = Dgw_d.Rows(mi_a - 1).Cells(1).Value.ToString & Dgw_d.Rows(mi_a - 3).Cells(1).Value.ToString & Dgw_d.Rows(mi_a - 2).Cells(1).Value.ToString
                End If
                ms_2 = KFUN.F_StrN(ms_2)
                ReDim ma_1(9)

                ' ma_1 holds five prediction/check pairs in even/odd slots that match output
                ' columns 2 to 11. Datacode picks the B helper set with F_JH_Dan_115, or the A set
                ' with F_JH_Dan_155.
                If Datacode > 0 Then
                    ma_1(0) = F_JH_jrb_B(ms_2)
                    ma_1(2) = F_JH_yushu_B(ms_2)
                    ma_1(4) = F_JH_zuhe_B(ms_2)
                    ma_1(6) = F_JH_hot_B(ms_2)
                    '== 自定义蛋码位置
                    ma_1(8) = F_JH_Dan_115(ms_2)
                Else
                    ma_1(0) = F_JH_jrb_A(ms_2)
                    ma_1(2) = F_JH_yushu_A(ms_2)
                    ma_1(4) = F_JH_zuhe_A(ms_2)
                    ma_1(6) = F_JH_hot_A(ms_2)
                    '== 自定义蛋码位置
                    ma_1(8) = F_JH_Dan_155(ms_2)
                End If
                '=== 杀奇偶比例
                mi_h = 0
                mi_3 = 0
                mi_4 = 0
                ' mi_3 counts odd numbers, and the ratio assumes five numbers: "03 07 12 20 31"
                ' gives "3:2". Because the prediction names a ratio to rule out, a match scores
                ' "×".
                For mi_0 = 1 To ms_1.Length Step 3
                    If Val(Mid(ms_1, mi_0, 2)) Mod 2 = 1 Then mi_3 = mi_3 + 1
                Next
                If mi_3.ToString & ":" & (5 - mi_3).ToString = ma_1(0) Then mi_h = 1

                If mi_h > 0 Then
                    ma_1(1) = "×"
                Else
                    ma_1(1) = "√"
                End If

                '=== 杀除3余数比例
                mi_h = 0
                ' A match with the predicted remainder counts, such as "221", is likewise a miss.
                If ms_3 = ma_1(2) Then mi_h = 1

                If mi_h > 0 Then
                    ma_1(3) = "×"
                Else
                    ma_1(3) = "√"
                End If

                '=== 不出组合(二胆)
                mi_h = 0
                mi_3 = 0
                mi_4 = 0
                ' Each drawn number is compared with the pair at positions 1 and 4 of ma_1(4).
                ' When Datacode is 0, it is also compared with a second pair at positions 7 and
                ' 10.
                For mi_0 = 1 To ms_1.Length Step 3
                    ms_3 = Mid(ms_1, mi_0, 2)
                    For mi_i = 1 To 5 Step 3
                        If ms_3 = Mid(ma_1(4), mi_i, 2) Then mi_3 = mi_3 + 1
                        If Datacode = 0 Then
                            If ms_3 = Mid(ma_1(4), mi_i + 6, 2) Then mi_4 = mi_4 + 1
                        End If
                    Next
                Next
                '※ 此处的判定，只判定全组中都触发的记录为：×
                If mi_3 = 2 Then
                    mi_3 = 1
                Else
                    mi_3 = 0
                End If
                If mi_4 = 2 Then
                    mi_4 = 1
                Else
                    mi_4 = 0
                End If
                mi_h = mi_3 + mi_4 '表示至少有一个组合触发
                If mi_h > 0 Then
                    ma_1(5) = "×"
                Else
                    ma_1(5) = "√"
                End If

                '=== 热出号码(5组c出号码有1个出现，则算中)
                If ms_1 <> Nothing And ms_1 <> "?" Then
                    mi_h = 0
                    mi_5 = 0
                    For mi_0 = 1 To ms_1.Length Step 3
                        ' The check cell holds a count rather than a mark: the number of drawn
                        ' numbers found in the hot string.
                        For mi_i = 1 To ma_1(6).Length Step 3
                            If Mid(ms_1, mi_0, 2) = Mid(ma_1(6), mi_i, 2) Then mi_5 = mi_5 + 1
                        Next
                    Next
                    ' The index is the number of hot numbers drawn; ma_hot has slots for 0 to 5
                    ' matches. Only rows shown with their checks are counted, as in mi_C13.
                    If KJHSDAKW = 1 Or mi_a < mi_Co - 2 Then ma_hot(mi_5) = ma_hot(mi_5) + 1
                    ma_1(7) = mi_5.ToString
                End If

                '=== 胆出现概率
                mi_h = 0
                If ms_1 <> Nothing And ms_1 <> "?" Then
                    mi_h = 0
                    For mi_0 = 1 To ms_1.Length Step 3
                        For mi_i = 1 To ma_1(8).Length Step 3
                            If Mid(ms_1, mi_0, 2) = Mid(ma_1(8), mi_i, 2) Then mi_h = mi_h + 1
                        Next
                    Next
                    ' ma_h has slots 0 to 2 only, so the banker string may match at most two drawn
                    ' numbers. Only rows shown with their checks are counted, as in mi_C13.
                    If KJHSDAKW = 1 Or mi_a < mi_Co - 2 Then ma_h(mi_h) = ma_h(mi_h) + 1
                    ma_1(9) = mi_h.ToString
                End If

                '=== 编码判定区
                ' A row without a draw has no checks and leaves the runs as they are; the runs
                ' still going at the last draw are closed after the loop.
                If ms_1 <> Nothing Then
                    ' The loop visits check slots 1, 3, 5, 7 and 9, which map to run index 0 to 4.
                    ' A "×" or a count of "0" ends the hit run and extends the miss run. Any other
                    ' value does the opposite, recording the longer run in ma_Cn or ma_Jl before
                    ' it resets.
                    For mi_0 = 1 To ma_1.Length - 1 Step 2
                        mi_3 = (mi_0 + 1) / 2 - 1
                        If ma_1(mi_0) = "×" Or ma_1(mi_0) = "0" Then
                            If ma_c(mi_3) >= ma_Cn(mi_3) Then
                                '== 最大连对
                                ma_Cn(mi_3) = ma_c(mi_3)
                            End If
                            ma_c(mi_3) = 0
                            ma_ci(mi_3) = ma_ci(mi_3) + 1
                        Else
                            If ma_ci(mi_3) >= ma_Jl(mi_3) Then
                                '== 最大连错
                                ma_Jl(mi_3) = ma_ci(mi_3)
                            End If
                            ma_ci(mi_3) = 0
                            ma_c(mi_3) = ma_c(mi_3) + 1
                        End If
                    Next
                End If

                ' In mode 1, every drawn row is shown in full and tallied in mi_C13. The undrawn
                ' row mi_Co is shown with its predictions and "?" checks.
                If KJHSDAKW = 1 Then
                    If Dgw_d.Rows(mi_a).Cells(1).Value.ToString <> Nothing Then
                        dgw_v.Rows.Add(ms_0, ms_1)
                        mi_C13 = mi_C13 + 1
                        For mi_0 = 2 To dgw_v.ColumnCount - 1
                            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = ma_1(mi_0 - 2)
                        Next
                    Else
                        If mi_a = (mi_Co) Then
                            dgw_v.Rows.Add(ms_0, ms_1)
                            For mi_0 = 2 To dgw_v.ColumnCount - 1 Step 2
                                dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = ma_1(mi_0 - 2)
                                dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0 + 1).Value = "?"
                            Next
                        End If
                    End If
                Else
                    ' In the other mode, full rows stop three rows before mi_Co. The last three
                    ' rows show only period, draw and ms_7, and they are not counted in mi_C13.
                    If mi_a < (mi_Co - 2) Then
                        If Dgw_d.Rows(mi_a).Cells(1).Value.ToString <> Nothing Then
                            dgw_v.Rows.Add(ms_0, ms_1)
                            mi_C13 = mi_C13 + 1
                            For mi_0 = 2 To dgw_v.ColumnCount - 1
                                dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = ma_1(mi_0 - 2)
                            Next
                        Else
                            dgw_v.Rows.Add(ms_0, ms_1)
                            For mi_0 = 2 To dgw_v.ColumnCount - 1 Step 2
                                dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = ma_1(mi_0 - 2)
                                dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0 + 1).Value = "?"
                            Next
                        End If
                    Else
                        dgw_v.Rows.Add(ms_0, ms_1, ms_7)
                    End If
                End If
            End If

            ' mi_Ch2 counts every iteration, including skipped rows, so the bar tracks the whole
            ' scan.
            If mi_Ch2 Mod 100 = 0 Then
                mi_Ch1 = mi_Ch1 + 1
                bar.Value = mi_Ch1
            End If
        Next
        ' Close the runs still open after the last draw.
        For mi_0 = 0 To ma_c.Length - 1
            If ma_c(mi_0) >= ma_Cn(mi_0) Then ma_Cn(mi_0) = ma_c(mi_0)
            If ma_ci(mi_0) >= ma_Jl(mi_0) Then ma_Jl(mi_0) = ma_ci(mi_0)
        Next
        bar.Value = 0
        bar.Visible = False

        '「注意行」=================
        dgw_v.Rows(dgw_v.RowCount - 1).DefaultCellStyle.BackColor = Color.PaleGreen
        ' The highlighting pass runs over every row, including forecast and placeholder rows, and
        ' tallies the hits that feed the "正确期数" row.
        For mi_a = 0 To dgw_v.RowCount - 1 '行
            For mi_0 = 3 To dgw_v.ColumnCount - 1 Step 2 '列
                ' A check counts as a miss when it is "×", "0" or a count above 3. Any other value
                ' except "?" and an empty, hidden check adds to that slot's hit total, with column 3
                ' mapping to slot 0.
                If dgw_v.Rows(mi_a).Cells(mi_0).Value = "×" _
                    Or dgw_v.Rows(mi_a).Cells(mi_0).Value = "0" _
                    Or Val(dgw_v.Rows(mi_a).Cells(mi_0).Value) > 3 Then
                    dgw_v.Rows(mi_a).Cells(mi_0).Style.ForeColor = Color.Black
                    dgw_v.Rows(mi_a).Cells(mi_0).Style.BackColor = Color.LightGray
                Else
                    If dgw_v.Rows(mi_a).Cells(mi_0).Value <> "?" And dgw_v.Rows(mi_a).Cells(mi_0).Value <> "" Then
                        ' (mi_0-1)/2-1 maps check columns 3, 5, 7, 9 and 11 to slots 0 to 4; for
                        ' example, column 7 gives 2.
                        ma_yz((mi_0 - 1) / 2 - 1) = ma_yz((mi_0 - 1) / 2 - 1) + 1
                    End If
                End If
            Next
        Next

        '总体胜绩
        mi_h = 0
        ' The first summary row repeats the prediction headers in the even columns and "验证" in the
        ' odd ones. It stays Gainsboro, because the Khaki pass below starts one row lower.
        dgw_v.Rows.Add()
        For mi_0 = 3 To dgw_v.ColumnCount - 1 Step 2 'One
            mi_h = mi_h + 1
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0 - 1).Value = ca(mi_h - 1)
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = "验证"
        Next
        For mi_0 = 1 To dgw_v.ColumnCount - 1 'Two
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Style.ForeColor = Color.Black
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Style.BackColor = Color.Gainsboro
        Next
        dgw_v.Rows(dgw_v.RowCount - 1).Height = 35
        '「总计行」================
        dgw_v.Rows.Add("总体", "统计期数")
        For mi_0 = 3 To dgw_v.ColumnCount - 1 Step 2 'Three
            ' Each check column gets the same total, mi_C13, the number of fully shown drawn rows.
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = mi_C13
        Next
        '「正确率行」=============
        dgw_v.Rows.Add()
        dgw_v.Rows.Add("当前", "正确期数")
        For mi_0 = 3 To dgw_v.ColumnCount - 1 Step 2 'Four
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = ma_yz((mi_0 - 1) / 2 - 1)
        Next
        '
        dgw_v.Rows.Add("", "当前胜率")
        For mi_0 = 3 To dgw_v.ColumnCount - 1 Step 2 'Five
            ' Hit rate is rounded to a whole percent: 37 hits out of 50 rows gives " 74%".
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = Format(ma_yz((mi_0 - 1) / 2 - 1) / mi_C13 * 100, "0").PadLeft(2) & "%"
        Next
        '「最大连错」=============
        dgw_v.Rows.Add()
        dgw_v.Rows.Add("", "最大连错")
        For mi_0 = 3 To dgw_v.ColumnCount - 1 Step 2 'Six
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = ma_Jl((mi_0 - 1) / 2 - 1).ToString
        Next
        '
        dgw_v.Rows.Add("", "最大连对")
        For mi_0 = 3 To dgw_v.ColumnCount - 1 Step 2 'Seven
            dgw_v.Rows(dgw_v.RowCount - 1).Cells(mi_0).Value = ma_Cn((mi_0 - 1) / 2 - 1).ToString
        Next
        '
        ReDim ms_Ayz(5)
        ' Each line shows match count, occurrences and their share of mi_C13. For example, 12 rows
        ' with two hot matches out of 50 gives "2】  12  24%".
        For mi_0 = 0 To ma_hot.Length - 1
            ms_Ayz(mi_0) = mi_0.ToString & "】" & ma_hot(mi_0).ToString.PadLeft(4) & Format(ma_hot(mi_0) / mi_C13 * 100, "0").PadLeft(4) & "%"
        Next
        ReDim ms_Byz(2)
        For mi_0 = 0 To ma_h.Length - 1
            ms_Byz(mi_0) = mi_0.ToString & "]" & ma_h(mi_0).ToString.PadLeft(4) & Format(ma_h(mi_0) / mi_C13 * 100, "0").PadLeft(4) & "%"
        Next
        mi_h = 0
        '反写入全1组情况
        dgw_v.Rows(dgw_v.RowCount - 7).Cells(dgw_v.ColumnCount - 4).Value = "个/次数/比率"
        ' The six rows below the totals row, including the two blank rows, receive the hot
        ' distribution for 0 to 5 matches.
        For mi_0 = dgw_v.RowCount - 6 To dgw_v.RowCount - 1
            mi_h = mi_h + 1
            dgw_v.Rows(mi_0).Cells(dgw_v.ColumnCount - 4).Value = ms_Ayz(mi_h - 1)
            dgw_v.Rows(mi_0).Cells(dgw_v.ColumnCount - 4).Style.ForeColor = Color.Blue
        Next
        mi_h = 0
        dgw_v.Rows(dgw_v.RowCount - 7).Cells(dgw_v.ColumnCount - 2).Value = "胆详情"
        ' Only three rows are needed here, one for each banker match count from 0 to 2.
        For mi_0 = dgw_v.RowCount - 6 To dgw_v.RowCount - 4
            mi_h = mi_h + 1
            dgw_v.Rows(mi_0).Cells(dgw_v.ColumnCount - 2).Value = ms_Byz(mi_h - 1)
            dgw_v.Rows(mi_0).Cells(dgw_v.ColumnCount - 2).Style.ForeColor = Color.Blue
        Next

        '☆☆ === 数据统计行统一颜色 ===
        For mi_0 = dgw_v.RowCount - 1 To (dgw_v.RowCount - 7) Step -1
            ' The seven rows from the totals row to the last row are painted Khaki; this replaces
            ' the per-cell grey set on those rows.
            For mi_3 = 0 To dgw_v.ColumnCount - 1
                dgw_v.Rows(mi_0).Cells(mi_3).Style.BackColor = Color.Khaki
            Next
        Next

        ' Selecting the first cell of the last row moves the view to the bottom, where the summary
        ' rows are.
        If dgw_v.ColumnCount > 0 Then dgw_v.CurrentCell = dgw_v.Rows(dgw_v.RowCount - 1).Cells(0)

    End Sub

End Class
