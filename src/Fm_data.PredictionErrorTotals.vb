' Builds a back-test table in Dgw_v that checks fifteen prediction rules against each drawn result
' in Dgw_d within a chosen window. S_JH_RC reads each result, builds each rule's prediction from
' three earlier rows, and marks the rule failed (×) or passed (√). Per-rule runs and totals are
' kept in local arrays. After the data rows it appends summary rows with counts, win rates,
' longest runs and the spread of failures per draw. The window comes from Cmb_d_q, the rule set
' from Datacode, and Bar shows progress.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

#Region "Calculate方案正确率关联性"
    ''' <summary>
    ''' Dgw_v is rebuilt from scratch on every call: its rows and columns are cleared first, and all
    ''' totals live in locals, so repeated calls do not add up.
    ''' </summary>
    Private Sub S_JH_RC()
        Dgw_v.RowCount = 0 : Dgw_v.ColumnCount = 0
        Dim I, J, K, L As Integer, JL, N As Integer, ZQS, ZJL, ZJF As Integer
        Dim n_s As Integer = 0
        Dim n_total As Integer = 0
        Dim NowN As Integer = 0
        ' Scans upward for the last row with a result. When that row is not the grid's final row,
        ' NowN becomes the row right after it, the pending draw that gets a row of '?' marks; the
        ' main loop runs up to NowN.
        For I = Dgw_d.RowCount - 1 To 0 Step -1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                If I + 1 <= Dgw_d.RowCount - 1 Then NowN = I + 1 : Exit For
            End If
        Next
        ' Eighteen columns: 0 holds the issue, 1 the result, 2 to 16 the fifteen checks titled
        ' from Tit, and 17 the per-row count of failed checks.
        Dim DgCL(17) As DataGridViewTextBoxColumn
        For I = 0 To DgCL.Length - 1
            DgCL(I) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(DgCL(I))
        Next
        Dgw_v.Columns(0).Width = 60
        Dgw_v.Columns(1).Width = 105
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).Width = 85
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise '期号颜色
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red '开奖结果颜色
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DividerWidth = 1
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).HeaderText = "总错项"
        Dim Tit(14) As String
        Tit(0) = "杀跨度" : Tit(1) = "杀散度" : Tit(2) = "杀间距和" : Tit(3) = "杀和尾" : Tit(4) = "杀1/5合" : Tit(5) = "杀2/4差"
        Tit(6) = "杀尾" + vbNewLine + "位积合" : Tit(7) = "杀中码" : Tit(8) = "出尾组" : Tit(9) = "杀首/尾" + vbNewLine + "配对"
        Tit(10) = "杀奇偶" + vbNewLine + "比例" : Tit(11) = "杀除3" + vbNewLine + "余数比" : Tit(12) = "杀组合" : Tit(13) = "热出"
        Tit(14) = "胆码"
        For I = 2 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(I).HeaderText = Tit(I - 2)
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.Red
        Next
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).DefaultCellStyle.BackColor = Color.LightBlue
        Dim W_code, W_dd, W_number, Jhc As String
        W_code = "" : W_dd = "" : Jhc = "815945766788423467842978651289197267495245158738927558597165971637852427572737324568975256782366824678653799" : W_number = ""
        For I = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        '排序一下
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending) ''设置排序方式和排序列

        ''循环语句，为防止执行在中间新增行所以最后变量用常量
        For I = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                ZQS += 1 '总计开奖期数，通过指派cells(1)列内是否有内容
            End If
        Next
        ' K is the window size in drawn rows: 50 when nothing or the placeholder is chosen, every
        ' drawn row for 全部, otherwise the number in the box as read by Val.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            K = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            K = ZQS
        Else
            K = Val(Cmb_d_q.Text)
        End If
        Bar.Value = 0
        Bar.Visible = True
        ' Bar advances one step per 100 rows visited, so its maximum is the row count divided by
        ' 100, plus one.
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1

        ' Wcn counts draws by number of failed rules (0 to 15, hence 16 slots) and Wcs counts
        ' passes per rule. Jie and Jin hold each rule's current run of failures or passes, and
        ' Jiemax and Jinmax the longest such runs.
        Dim Wcn(15), Wcs(14), Jie(14), Jiemax(14), Jin(14), Jinmax(14) As Integer
        For I = 0 To NowN
            n_total += 1
            L += 1
            W_code = "" : W_dd = ""
            JL = 0
            ' L counts every row visited, blank or not, while ZQS counts only rows with a result.
            ' Only rows whose position exceeds ZQS - K are checked; e.g. 200 drawn rows with K =
            ' 50 starts at index 150.
            If L > ZQS - K Then
                If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                    ZJL += 1 '总计开奖期数，通过指派cells(1)列内是否有内容
                End If
                ' Rows 0 to 2 lack three earlier rows, so Jhc keeps its previous value, which for
                ' the first rows is the string set above.
                If I > 2 Then
                    ' The order is one row back, then three back, then two back; the F_JH_
                    ' functions receive the string in this order.
                    Jhc = Dgw_d.Rows(I - 1).Cells(1).Value.ToString & Dgw_d.Rows(I - 3).Cells(1).Value.ToString & Dgw_d.Rows(I - 2).Cells(1).Value.ToString '合成三期号码（用于计算函数中参数）
                End If
                Jhc = KFUN.F_StrN(Jhc) '将合成三期内所有'?'变成'0123456789'
                W_code = Dgw_d.Rows(I).Cells(0).Value.ToString
                W_dd = Dgw_d.Rows(I).Cells(1).Value.ToString '开奖期号，开奖结果
                ' When Datacode > 0 the result is reordered by KFUN.F_sortstr before any check, so
                ' position-based checks such as the first/last pairing use that order.
                If Datacode > 0 Then W_dd = KFUN.F_sortstr(W_dd, 1)
                Dim J_k, J_p, J_w, J_a, J_b As Integer '精杀12345
                J_k = 0 : J_p = 0 : J_w = 0 : J_a = 0 : J_b = 0
                ' The result is read as two-digit numbers starting every three characters;
                ' stepping by 3 from position 2 picks each units digit. Example: 03 07 08 10 11
                ' gives 3+7+8+0+1 = 19, so J_k is 9.
                For J = 2 To W_dd.Length Step 3
                    J_k = J_k + Val(Mid(W_dd, J, 1))
                Next
                J_k = J_k Mod 10
                ' J_p adds the units digits of the first and fifth numbers, mod 10; J_w is the
                ' fourth number minus the second and can be negative. Example: 03 and 11 give 4;
                ' 10 minus 07 gives 3.
                J_p = Val(Mid(W_dd, 2, 1)) + Val(Mid(W_dd, 14, 1))
                J_p = J_p Mod 10
                J_w = Val(Mid(W_dd, 10, 2)) - Val(Mid(W_dd, 4, 2))
                ' Chuwei(d) is 1 when any number in the result ends in digit d.
                Dim Chuwei(9) As Integer '开奖尾数
                For J = 2 To W_dd.Length Step 3
                    Chuwei(Val(Mid(W_dd, J, 1))) = 1
                Next
                Dim Jhe As String = ""
                Dim Wei As String
                Wei = Mid(W_dd, 1, 2) + "/" + Mid(W_dd, 13, 2) '计算首位配对
                Dim GO(2) As Integer
                ' GO counts the numbers by remainder mod 3 and Jhe joins the three counts; e.g. 03
                ' 07 08 10 11 has remainders 0,1,2,1,2, so Jhe is 122.
                For J = 1 To W_dd.Length Step 3
                    Dim K1 As Integer : K1 = Val(Mid(W_dd, J, 2)) Mod 3
                    GO(K1) = GO(K1) + 1
                Next
                For J = 0 To GO.Length - 1 '计算余数比
                    Jhe = Jhe & GO(J).ToString
                Next
                Dim Code(14), Scode(14) As String

                ' Datacode selects the _B functions with F_JH_Dan_115 or the _A functions with
                ' F_JH_Dan_155; each returns one rule's prediction text from Jhc.
                If Datacode > 0 Then
                    Code(0) = F_JH_kuadu_B(Jhc) : Code(1) = F_JH_scat_B(Jhc) : Code(2) = F_JH_jianju_B(Jhc) : Code(3) = F_JH_hew_B(Jhc) : Code(4) = F_JH_swhe_B(Jhc)
                    Code(5) = F_JH_24ca_B(Jhc) : Code(6) = F_JH_wwjihe_B(Jhc) : Code(7) = F_JH_zhong_B(Jhc) : Code(8) = F_JH_cuwei_B(Jhc) : Code(9) = F_JH_swpd_B(Jhc)
                    Code(10) = F_JH_jrb_B(Jhc) : Code(11) = F_JH_yushu_B(Jhc) : Code(12) = F_JH_zuhe_B(Jhc) : Code(13) = F_JH_hot_B(Jhc) : Code(14) = F_JH_Dan_115(Jhc)
                Else
                    Code(0) = F_JH_kuadu_A(Jhc) : Code(1) = F_JH_scat_A(Jhc) : Code(2) = F_JH_jianju_A(Jhc) : Code(3) = F_JH_hew_A(Jhc) : Code(4) = F_JH_swhe_A(Jhc)
                    Code(5) = F_JH_24ca_A(Jhc) : Code(6) = F_JH_wwjihe_A(Jhc) : Code(7) = F_JH_zhong_A(Jhc) : Code(8) = F_JH_cuwei_A(Jhc) : Code(9) = F_JH_swpd_A(Jhc)
                    Code(10) = F_JH_jrb_A(Jhc) : Code(11) = F_JH_yushu_A(Jhc) : Code(12) = F_JH_zuhe_A(Jhc) : Code(13) = F_JH_hot_A(Jhc) : Code(14) = F_JH_Dan_155(Jhc)
                End If

                ' For rules 0 to 7 and 9 to 11 the prediction names a value to rule out, so the
                ' check fails when the actual value equals it and passes otherwise.
                N = 0
                If KFUN.F_Kuadu(W_dd, 1).ToString = Code(0) Then N = 1
                If N > 0 Then Scode(0) = "×" Else Scode(0) = "√"
                N = 0
                If KFUN.F_scatter(W_dd, 1).ToString = Code(1) Then N = 1
                If N > 0 Then Scode(1) = "×" Else Scode(1) = "√"
                N = 0
                If KFUN.F_jianqu(W_dd, 0, 1).ToString = Code(2) Then N = 1
                If N > 0 Then Scode(2) = "×" Else Scode(2) = "√"
                N = 0
                If J_k.ToString = Code(3) Then N = 1
                If N > 0 Then Scode(3) = "×" Else Scode(3) = "√"
                N = 0
                If J_p.ToString = Code(4) Then N = 1
                If N > 0 Then Scode(4) = "×" Else Scode(4) = "√"
                N = 0
                If J_w.ToString = Code(5) Then N = 1
                If N > 0 Then Scode(5) = "×" Else Scode(5) = "√"
                N = 0
                If KFUN.F_WeiWeijihe(W_dd, 1, 1).ToString = Code(6) Then N = 1
                If N > 0 Then Scode(6) = "×" Else Scode(6) = "√"
                N = 0
                If Mid(W_dd, 7, 2) = Code(7) Then N = 1
                If N > 0 Then Scode(7) = "×" Else Scode(7) = "√"
                N = 0
                ' Rule 8 works the other way: Code(8) lists units digits expected to appear, and
                ' the check fails only when none of them is set in Chuwei.
                For J = 1 To Code(8).Length
                    Dim K1 As Integer : K1 = Val(Mid(Code(8), J, 1))
                    If Chuwei(K1) = 1 Then N = 1 : Exit For
                Next
                If N = 0 Then Scode(8) = "×" Else Scode(8) = "√"
                N = 0
                If Wei = Code(9) Then N = 1
                If N > 0 Then Scode(9) = "×" Else Scode(9) = "√"
                N = 0
                J_a = 0
                ' Rule 10 compares the count of odd numbers with the first character of Code(10)
                ' only.
                For J = 1 To W_dd.Length Step 3
                    If (Val(Mid(W_dd, J, 2)) Mod 2) = 1 Then J_a += 1
                Next
                If J_a.ToString = Mid(Code(10), 1, 1) Then N = 1
                If N > 0 Then Scode(10) = "×" Else Scode(10) = "√"
                N = 0
                If Jhe = Code(11) Then N = 1
                If N > 0 Then Scode(11) = "×" Else Scode(11) = "√"
                N = 0
                J_a = 0 : J_b = 0
                ' J1 takes 1 and 4, so Code(12) gives a pair of numbers at positions 1 and 4, plus
                ' a second pair at 7 and 10 when Datacode is 0. A pair counts when both its
                ' numbers appear in the result, and any such pair fails rule 12.
                For J = 1 To W_dd.Length Step 3
                    Dim K1 As String = Mid(W_dd, J, 2)
                    For J1 = 1 To 5 Step 3
                        If K1 = Mid(Code(12), J1, 2) Then J_a = J_a + 1
                        If Datacode = 0 Then
                            If K1 = Mid(Code(12), J1 + 6, 2) Then J_b = J_b + 1
                        End If
                    Next
                Next
                If J_a = 2 Then J_a = 1 Else J_a = 0
                If J_b = 2 Then J_b = 1 Else J_b = 0
                N = J_a + J_b
                If N > 0 Then Scode(12) = "×" Else Scode(12) = "√"

                ' Rule 13 counts result numbers found in Code(13) and passes only with one to
                ' three matches; a blank or '?' result skips rules 13 and 14.
                If W_dd <> Nothing And W_dd <> "?" Then
                    N = 0 : J_a = 0
                    For J = 1 To W_dd.Length Step 3
                        For J1 = 1 To Code(13).Length Step 3
                            If Mid(W_dd, J, 2) = Mid(Code(13), J1, 2) Then J_a = J_a + 1
                        Next
                    Next
                    If J_a < 1 Or J_a > 3 Then N = 1
                    If N > 0 Then Scode(13) = "×" Else Scode(13) = "√"


                End If

                If W_dd <> Nothing And W_dd <> "?" Then 'Code(14)
                    ' Rule 14 fails when no number from Code(14) appears in the result.
                    N = 0 : J_a = 0
                    For J = 1 To W_dd.Length Step 3
                        For J1 = 1 To Code(14).Length Step 3
                            If Mid(W_dd, J, 2) = Mid(Code(14), J1, 2) Then J_a = J_a + 1
                        Next
                    Next
                    If J_a = 0 Then N = 1
                    If N > 0 Then Scode(14) = "×" Else Scode(14) = "√"
                End If


                ' The longest-streak maxima are updated when a streak is broken and, for the run
                ' still going at the last draw, after the loop. A row without a draw has no
                ' checks and leaves the runs as they are.
                If W_dd <> Nothing Then
                    For J = 0 To Scode.Length - 1 ''计算分布情况
                        ' JL counts failed rules for this draw; it is written to the last column
                        ' and used as the Wcn index.
                        If Scode(J) = "×" Then
                            JL = JL + 1
                            If Jin(J) >= Jinmax(J) Then Jinmax(J) = Jin(J)
                            Jin(J) = 0
                            Jie(J) = Jie(J) + 1
                        Else
                            If Jie(J) >= Jiemax(J) Then Jiemax(J) = Jie(J)
                            Jie(J) = 0
                            Jin(J) = Jin(J) + 1
                        End If
                    Next
                End If
                ' Only rows with a result get a table row and count in ZJF. A blank row is shown,
                ' with '?' checks and no total, only when it is the pending row NowN.
                If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                    ZJF += 1
                    Dgw_v.Rows.Add(W_code, W_dd)
                    For J = 2 To Dgw_v.ColumnCount - 2 '统计错误情况
                        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = Scode(J - 2)
                    Next
                    Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Dgw_v.ColumnCount - 1).Value = JL
                    Wcn(JL) += 1
                Else
                    If I = NowN Then
                        Dgw_v.Rows.Add(W_code, W_dd)
                        For J = 2 To Dgw_v.ColumnCount - 2 '统计错误情况
                            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = "?"
                        Next
                    End If
                End If
            End If
            ' n_total counts every row visited, inside the window or not, so Bar follows the whole
            ' loop.
            If n_total Mod 100 = 0 Then
                n_s = n_s + 1
                Bar.Value = n_s
            End If
        Next
        ' Close the runs still open after the last draw.
        For J = 0 To Jie.Length - 1
            If Jie(J) >= Jiemax(J) Then Jiemax(J) = Jie(J)
            If Jin(J) >= Jinmax(J) Then Jinmax(J) = Jin(J)
        Next
        Bar.Value = 0
        Bar.Visible = False
        For I = 0 To Dgw_v.RowCount - 1
            ' Marks draws where every rule passed.
            If Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 1).Value = "0" Then Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 1).Style.ForeColor = Color.Red
        Next
        ' The last data row, normally the pending draw, is shaded PaleGreen.
        Dgw_v.Rows(Dgw_v.RowCount - 1).DefaultCellStyle.BackColor = Color.PaleGreen
        ' The pending row's "?" checks are left out of the Wcs correct counts.
        For I = 0 To Dgw_v.RowCount - 1  '把总错项的行颜色都为灰色
            For J = 2 To Dgw_v.ColumnCount - 2
                ' Failed checks are greyed; any other cell except '?' counts as a pass for its
                ' rule.
                If Dgw_v.Rows(I).Cells(J).Value = "×" Then
                    Dgw_v.Rows(I).Cells(J).Style.ForeColor = Color.Black
                    Dgw_v.Rows(I).Cells(J).Style.BackColor = Color.LightGray
                ElseIf Dgw_v.Rows(I).Cells(J).Value <> "?" Then
                    Wcs(J - 2) = Wcs(J - 2) + 1
                End If
            Next
        Next
        ' The summary block starts with a header row repeating the rule titles, followed by
        ' totals, pass counts, win rates and longest runs per rule.
        Dgw_v.Rows.Add()
        For I = 2 To Dgw_v.ColumnCount - 2 '总错项成分
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = Tit(I - 2)
        Next
        For I = 1 To Dgw_v.ColumnCount - 1 '总错项颜色
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Gainsboro
        Next
        ''分布情况
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 40
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Dgw_v.ColumnCount - 1).Value = "错项/次/比率"
        Dgw_v.Rows.Add("总体:", "统计期数")
        For J = 2 To Dgw_v.ColumnCount - 2 '总计期数
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = ZJF
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("当前:", "正确期数")
        For J = 2 To Dgw_v.ColumnCount - 2 '选中期数
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = Wcs(J - 2)
        Next
        Dgw_v.Rows.Add("", "当前胜率")
        For J = 2 To Dgw_v.ColumnCount - 2 '总计期数
            ' Win rate is passes over drawn rows, rounded to a whole percent; e.g. 38 of 50 shows
            ' 76%.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = Format((Wcs(J - 2) / ZJF) * 100, "0").PadLeft(2) + "%"
        Next
        ''连对
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("", "最大连错")
        For J = 2 To Dgw_v.ColumnCount - 2 '选中期数
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = Jiemax(J - 2).ToString
        Next
        Dgw_v.Rows.Add("", "最大连对")
        For J = 2 To Dgw_v.ColumnCount - 2 '选中期数
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(J).Value = Jinmax(J - 2).ToString
        Next

        N = 0
        ' The last seven rows, from the 总体 row to the longest-pass row, show in the last column
        ' how many draws had 0 to 6 failed rules. Example: Wcn(2) = 12 with ZJF = 50 reads 2】 12
        ' 24%. Draws with more than six failures are counted in Wcn but not listed.
        For I = Dgw_v.RowCount - 7 To Dgw_v.RowCount - 1
            N = N + 1
            Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 1).Value = CStr(N - 1) + "】" + Wcn(N - 1).ToString.PadLeft(3) + Space(2) + Format((Wcn(N - 1) / ZJF) * 100, "0").PadLeft(2) + "%"
        Next
        ' The same seven rows are shaded Khaki, replacing the colours set on those cells earlier.
        For I = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 7 Step -1
            For J1 = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(I).Cells(J1).Style.BackColor = Color.Khaki
            Next
        Next
        ' Moving the current cell to the last row scrolls the grid down to the summary.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
#End Region
End Class
