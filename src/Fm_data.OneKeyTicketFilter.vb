' Backtests a fixed chain of number filters against the draw history in Dgw_d and reports the
' outcome in Dgw_v. For each of the most recent draws, S_Cln_Tzu refills TblTZU with every
' five-number ticket from 1 to Balls. The main routine then deletes each ticket that the KFUN
' checks reject against the previous draw and records how many survive. It also runs the actual
' draw through the same checks and marks whether the filters would have kept it. Summary rows give
' survivor averages and extremes, the hit count and rate, and the longest streaks. S_TEST
' separately prints a histogram of KFUN.F_Acss results to the console.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Dgw_v from scratch, with one row per analysed period, then a forecast row and eight
    ''' summary rows.
    ''' </summary>
    Private Sub S_YC_KeyaWard_115()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim I As Integer, b As Integer, g As Integer, a As Integer, e As Integer, f As Integer
        Dim c As Integer = 0, d As Integer = 0, h As Integer = 0, k As Integer = 0
        Dim j As Integer = 0, l As Integer = 0, m As Integer = 0, n As Integer = 0
        Dim II As Integer, III As Integer
        Dim IIII As Integer = 0, r As Integer = 0
        II = 0 : III = 0
        Dim o As Integer
        Dim p As Integer = 3003
        o = 10 : e = 0 : f = 0
        ' Col(4) creates five columns, but only four get widths and headers; the fifth column is
        ' filled only by the last value of the summary row added at the end.
        Dim Col(4) As DataGridViewTextBoxColumn
        For I = 0 To Col.Length - 1
            Col(I) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(Col(I))
        Next
        Dgw_v.Columns(0).Width = 60
        Dgw_v.Columns(1).Width = 100
        Dgw_v.Columns(2).Width = 120
        Dgw_v.Columns(3).Width = 130
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(3).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(3).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "一键中奖注数"
        Dgw_v.Columns(3).HeaderText = "一键中奖验证"

        For I = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        ' c counts the rows that have a non-empty result; in VB comparing a string with Nothing
        ' treats Nothing as an empty string.
        For I = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then c = c + 1
        Next
        ' d is the number of latest periods to analyse. An empty combo or "-----" gives 50, "全部"
        ' gives every result row, and any other text is read with Val.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            d = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            d = c   '全部
        Else
            d = Val(Cmb_d_q.Text)
        End If

        Dim tq As String = "", tf As String = "", 上期号码 As String = "01 02 03 04 05"
        ' The bar advances once per 100 source rows; j counts every row, including empty ones, so
        ' the last step can fall short of Maximum.
        Bar.Value = 0 : Bar.Visible = True : Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        For I = 0 To Dgw_d.RowCount - 1
            j = j + 1 : m = 0 : n = 0 '统计号码条数
            If I > 0 Then m = I - 1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                h = h + 1
                ' Only the last d non-empty rows pass this test. With c=120 and d=50, rows where h
                ' is 71 to 120 are analysed; if d is c or more, every row is analysed.
                If h > c - d Then
                    l = l + 1
                    ' The row above supplies the previous draw; the first row keeps the seeded "01
                    ' 02 03 04 05".
                    If I > 0 Then 上期号码 = Dgw_d.Rows(I - 1).Cells(1).Value.ToString
                    tq = Dgw_d.Rows(I).Cells(0).Value
                    tf = Dgw_d.Rows(I).Cells(1).Value

                    ' Both strings go through F_sortstr mode 1 so that the token-by-token
                    ' comparisons below see them in the same form.
                    tf = KFUN.F_sortstr(tf, 1)
                    上期号码 = KFUN.F_sortstr(上期号码, 1)


                    Call S_Cln_Tzu()
                    ' The loop walks backwards because rows are removed by index inside it; a
                    ' forward walk would skip the row after each removal.
                    For b = TblTZU.Rows.Count - 1 To 0 Step -1
                        Dim 投注号码 As String = TblTZU.Rows(b)(0)
                        ' n=1 means reject. Each check runs only when every earlier one passed:
                        ' equal F_totalHe sums, F_linkNum of 0 or over 3, an overlap of 0 or over
                        ' 3, F_boli over 1, F_Polymerize outside 1–3, or F_haoDuan outside 1–2.
                        m = 0 : n = 0
                        ''============================相同重复号码===
                        If KFUN.F_totalHe(上期号码) = KFUN.F_totalHe(投注号码) Then m = 1
                        If m > 0 Then
                            n = 1
                        Else
                            m = 0 : n = 0
                            ''===================连号=
                            m = KFUN.F_linkNum(投注号码)
                            If m = 0 Or m > 3 Then
                                n = 1
                            Else
                                n = 0 : m = 0
                                ' Compares the two-character tokens found at positions 1, 4, 7 and
                                ' so on. For example, "01 03 07 09 11" against "01 02 03 04 05"
                                ' matches 01 and 03, so m=2 and this check passes.
                                For a = 1 To 投注号码.Length Step 3
                                    For g = 1 To 上期号码.Length Step 3
                                        If Mid(投注号码, a, 2) = Mid(上期号码, g, 2) Then
                                            m = m + 1
                                        End If
                                    Next
                                Next

                                If m = 0 Or m > 3 Then
                                    n = 1
                                Else
                                    m = 0 : n = 0
                                    '=================判断和波立是否冲突======
                                    m = KFUN.F_boli(投注号码, 上期号码, 0)

                                    If m > 1 Then
                                        n = 1
                                    Else
                                        m = 0 : n = 0
                                        '=======================================
                                        '====================================分布号码区数==
                                        m = KFUN.F_Polymerize(投注号码, 0)

                                        If m < 1 Or m > 3 Then
                                            n = 1
                                        Else
                                            m = 0 : n = 0
                                            '========================================================================
                                            '=======符合分段刚码===============
                                            m = KFUN.F_haoDuan(投注号码, 0, 1)

                                            If m < 1 Or m > 2 Then
                                                n = 1
                                            Else
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        '====================================

                        If n > 0 Then
                            TblTZU.Rows.Remove(TblTZU.Rows(b))
                        End If
                        '==============================================================================
                    Next
                    ' f totals the survivors across periods for the average. o and p track the
                    ' largest and smallest counts, starting from 10 and 3003, so o never reports
                    ' below 10.
                    f = f + TblTZU.Rows.Count
                    Dgw_v.Rows.Add(tq, tf, TblTZU.Rows.Count)
                    If TblTZU.Rows.Count > o Then o = TblTZU.Rows.Count
                    If TblTZU.Rows.Count < p Then p = TblTZU.Rows.Count

                    m = 0 : n = 0
                    ' The real draw goes through the same chain as the tickets. The two chains
                    ' must stay identical, or "√" would no longer mean that the draw was among the
                    ' kept tickets.
                    If KFUN.F_totalHe(上期号码) = KFUN.F_totalHe(tf) Then m = 1
                    If m > 0 Then
                        n = 1
                    Else
                        m = 0 : n = 0
                        '===================连号2
                        m = KFUN.F_linkNum(tf)
                        If m = 0 Or m > 3 Then
                            n = 1
                        Else
                            n = 0 : m = 0
                            For a = 1 To tf.Length Step 3
                                For g = 1 To 上期号码.Length Step 3
                                    If Mid(tf, a, 2) = Mid(上期号码, g, 2) Then
                                        m = m + 1
                                    End If
                                Next
                            Next
                            If m = 0 Or m > 3 Then
                                n = 1
                            Else
                                m = 0 : n = 0
                                '=================判断和波立是否冲突======
                                m = KFUN.F_boli(tf, 上期号码, 0)

                                If m > 1 Then
                                    n = 1
                                Else
                                    m = 0 : n = 0
                                    '=======================================
                                    '====================================分布号码区数==
                                    m = KFUN.F_Polymerize(tf, 0)

                                    If m < 1 Or m > 3 Then
                                        n = 1
                                    Else
                                        m = 0 : n = 0
                                        '========================================================================
                                        '=======符合分段刚码===============
                                        m = KFUN.F_haoDuan(tf, 0, 1)

                                        If m < 1 Or m > 2 Then
                                            n = 1
                                        Else
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    '====================================

                    If n > 0 Then
                        ' A rejected draw counts as an error. It closes any run of correct periods
                        ' into III and extends the current error run in IIII.
                        e = e + 1

                        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Value = "×"
                        If II >= III Then III = II
                        II = 0
                        IIII = IIII + 1
                    Else
                        ' A kept draw closes the error run into r and extends the correct run in
                        ' II.
                        If IIII >= r Then r = IIII
                        IIII = 0
                        II = II + 1
                        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(3).Value = "√"
                    End If

                End If

            End If
            If j Mod 100 = 0 Then k = k + 1 : Bar.Value = k
        Next
        ' Streaks still open after the last period are folded into the maxima here.
        If II >= III Then III = II
        If IIII >= r Then r = IIII
        '=======================================================
        For I = 0 To Dgw_v.RowCount - 1
            If Dgw_v.Rows(I).Cells(3).Value = "×" Then
                Dgw_v.Rows(I).Cells(3).Style.ForeColor = Color.Black
                Dgw_v.Rows(I).Cells(3).Style.BackColor = Color.LightGray
            End If
        Next
        ' Adds the placeholder row for the next, still unknown, period.
        Dgw_v.Rows.Add("预测期", "?")
        Dgw_v.Rows(Dgw_v.RowCount - 1).DefaultCellStyle.BackColor = Color.PaleGreen
        ' Forcing l to 1 avoids dividing by zero when no period was analysed; the summary then
        ' shows one period.
        If l = 0 Then l = 1
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("数据:", "总体情况:", "平均注数:" & Int(f / l), "统计期数:" & l, "最多注：" & o & "，最少注：" & p)
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("当前:", "正确期数:", "", (l - e).ToString.PadLeft(3))
        ' The win rate is the kept draws over the analysed periods; for example, l=50 and e=20
        ' give 30 correct and "60%".
        Dgw_v.Rows.Add("", "当前胜率:", "", (Format(((l - e) / l) * 100, "0").PadLeft(2) & "%"))
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("", "最大连错:", "", r.ToString.PadLeft(3))
        Dgw_v.Rows.Add("", "最大连对:", "", III.ToString.PadLeft(3))
        ' Exactly the eight rows added after the forecast row are coloured, so the forecast row
        ' keeps its green.
        For I = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 8 Step -1
            For b = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(I).Cells(b).Style.BackColor = Color.Khaki
            Next
        Next
        Bar.Value = 0 : Bar.Visible = False
        ' Selecting the last row scrolls the grid to the summary.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)

    End Sub

    ' Same routine for 15 balls: the tickets come from Balls and the bands from KFUN's lot 0.
    Private Sub S_YC_KeyaWard_155()
        S_YC_KeyaWard_115()
    End Sub

    ''' <summary>
    ''' TblTZU is shared: S_Cln_Tzu fills it and the main routine prunes it in place, so it must be
    ''' refilled before each period.
    ''' </summary>
    Private TblTZU As New DataTable
    Private Sub S_Cln_Tzu()
        ' Reset drops both rows and columns, so the column can be added again on every call.
        TblTZU.Reset()
        TblTZU.Columns.Add("tu", Type.GetType("System.String"))
        Dim I As Integer, II As Integer, III As Integer, IIII As Integer, a As Integer

        ' The five nested loops, together with the strictly-increasing test, emit each five-number
        ' subset of 1..Balls exactly once, in ascending order. Balls=11 gives 462 rows, and Balls
        ' below 5 gives none.
        For I = 1 To Balls - 4
            For II = 2 To Balls - 3
                For III = 3 To Balls - 2
                    For IIII = 4 To Balls - 1
                        For a = 5 To Balls
                            If I < II And II < III And III < IIII And IIII < a Then
                                ' Two-digit, space-separated tokens match the three-character
                                ' stride that the Mid comparisons rely on.
                                TblTZU.Rows.Add(I.ToString("00") & " " & II.ToString("00") & " " & III.ToString("00") & " " & IIII.ToString("00") & " " & a.ToString("00"))
                            End If
                        Next
                    Next
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Enumerates all 462 ascending five-number tickets from 1 to 11 and tallies the F_Acss mode 2
    ''' result of each against the fixed previous draw.
    ''' </summary>
    Private Sub S_TEST()
        Dim I As Integer, a As Integer = 0, b As String = ""
        Dim tz_cot(300) As Integer
        Dim 上期号码 As String = "01 02 03 04 05"
        Dim II As Integer, III As Integer, IIII As Integer, IIIII As Integer

        For I = 1 To 7
            For II = 2 To 8
                For III = 3 To 9
                    For IIII = 4 To 10
                        For IIIII = 5 To 11
                            If I < II And II < III And III < IIII And IIII < IIIII Then
                                b = I.ToString("00") & " " & II.ToString("00") & " " & III.ToString("00") & " " & IIII.ToString("00") & " " & IIIII.ToString("00")

                                a = KFUN.F_Acss(b, 上期号码, 2)
                                ' The result indexes tz_cot directly, so a value outside 0 to 300
                                ' would throw IndexOutOfRangeException.
                                tz_cot(a) = tz_cot(a) + 1

                            End If
                        Next
                    Next
                Next
            Next
        Next

        ' Only result values that occurred at least once are printed, each with how many tickets
        ' produced it.
        For I = 0 To tz_cot.Length - 1
            If tz_cot(I) <> 0 Then Console.WriteLine(I & ": " & tz_cot(I))
        Next
    End Sub

End Class
