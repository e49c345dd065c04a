' Backtests the five predictions named in bt against the draws in Dgw_d and shows the result in
' Dgw_v. For each source row in range, the prediction functions get a history string built from
' earlier rows, and each prediction is checked against that row's draw. The check marks drive
' running right and wrong streak counters, and the row after the last draw gets predictions with
' "?" checks. After the loop the open streaks are closed, correct marks are counted, and summary
' rows are added with counts, win rates and the longest wrong and right runs. KJHSDAKW decides
' which rows are listed, and Datacode picks the A or B function variants and the sorting of each
' draw.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    Private Sub S_YC_N6a10()

        ' Both counts are reset so that each call rebuilds the grid from scratch instead of adding
        ' more columns.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        ' t has three jobs: header counter, tail digit and streak index. k counts loop passes, so
        ' it always equals r + 1.
        Dim i, j, k, s2, w, f, t, r, zz As Integer
        i = 0
        j = 0
        k = 0
        s2 = 0
        f = 0
        t = 0
        zz = 0
        Dim kh As DataGridViewTextBoxColumn()
        Dim bt As String()
        Dim ww As String()
        Dim m1, m2, m3, m4 As String
        Dim m5 As String

        '-----虚拟开奖号
        For r = Dgw_d.RowCount - 1 To 0 Step -1
            ' VB compares a string to Nothing as if Nothing were "", so this tests for non-empty
            ' draw text. zz becomes the row just below the lowest draw row that has a row under
            ' it. If draws fill the grid to its last row, zz is that last row. If no row has a
            ' draw, zz stays 0.
            If Dgw_d.Rows(r).Cells(1).Value.ToString <> Nothing Then
                If (r + 1) <= Dgw_d.RowCount - 1 Then
                    zz = r + 1
                    Exit For
                End If
            End If
        Next
        '-----生成列头
        kh = New DataGridViewTextBoxColumn(11) {}
        ' Twelve columns: 0 is the period, 1 is the draw, and 2–11 are five prediction/check
        ' pairs.
        For r = 0 To kh.Length - 1
            kh(r) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(kh(r))
        Next r

        Dgw_v.Columns(0).Width = 60
        Dgw_v.Columns(1).Width = 100
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(1).DividerWidth = 1

        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"

        bt = New String(4) {}

        bt(0) = "杀2/4差"
        bt(1) = "杀尾位积合"
        bt(2) = "杀中位码"
        bt(3) = "热出尾组"
        bt(4) = "杀首尾配对"

        ' r takes the values 2, 4, …, 10, so t runs from 1 to 5 and picks bt(0) to bt(4) for the
        ' prediction headers.
        For r = 2 To Dgw_v.ColumnCount - 2 Step 2
            t = t + 1
            Dgw_v.Columns(r + 1).DividerWidth = 1
            Dgw_v.Columns(r + 1).Width = 45

            Dgw_v.Columns(r).HeaderText = bt(t - 1)
            Dgw_v.Columns(r + 1).HeaderText = "验证"

            Dgw_v.Columns(r).DefaultCellStyle.ForeColor = Color.Blue
            Dgw_v.Columns(r).DefaultCellStyle.BackColor = Color.LightBlue

            Dgw_v.Columns(r + 1).DefaultCellStyle.ForeColor = Color.Red
        Next r

        '-----
        m1 = ""
        m2 = ""
        ' m3 is the history used while the processed row has fewer than three rows above it. Until
        ' the first assignment below, this literal is what gets passed on.
        m3 = "815945766788423467842978651289197267495245158738927558597165971637852427572737324568975256782366824678653799"
        m4 = ""
        m5 = ""
        ' m4 is only set when KJHSDAKW is 0. It is shown beside the last rows in the branch where
        ' KJHSDAKW is not 1.
        If KJHSDAKW = 0 Then m4 = "[注册]"
        '-----普通算法
        For r = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(r).SortMode = DataGridViewColumnSortMode.NotSortable
        Next r
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        '-----
        For r = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(r).Cells(1).Value.ToString <> Nothing Then i = i + 1 '横行数
        Next r
        ' j is the number of periods to backtest. It is 50 by default, i for "全部", and otherwise
        ' the number typed in the combo.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            j = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            j = i
        Else
            j = Val(Cmb_d_q.Text)
        End If

        Bar.Value = 0
        Bar.Visible = True
        ' For example, 250 source rows give a maximum of 3. px1 rises once per 100 passes, and at
        ' most RowCount passes run, so the value never goes past the maximum.
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1


        Dim st As Integer()
        Dim ct As Integer()
        Dim Rt As Integer()
        Dim lr As Integer()
        Dim hr As Integer()
        Dim jh As Integer()
        Dim y, Z As String
        Dim j1 As Integer()
        Dim oo, P1, px1 As Integer
        oo = 0


        st = New Integer(4) {}
        ct = New Integer(4) {}
        Rt = New Integer(4) {}
        lr = New Integer(4) {}
        hr = New Integer(4) {}
        jh = New Integer(3) {}
        t = 0
        ' The loop runs through zz inclusive, so the row after the last draw also gets
        ' predictions. A row is used once k exceeds i − j. For example, with i = 200 and j = 50,
        ' rows from index 150 onward are used.
        For r = 0 To zz
            P1 = P1 + 1

            k = k + 1
            y = "" : Z = ""

            If k > (i - j) Then
                y = Dgw_d.Rows(r).Cells(0).Value.ToString
                Z = Dgw_d.Rows(r).Cells(1).Value.ToString
                If Datacode > 0 Then
                    Z = KFUN.F_sortstr(Z, 1)
                End If
                '-----开奖号
                '-----生成开奖号特征码 0--不存在 1--存在  
                j1 = New Integer(9) {}
                ' This reads the second character of each three-character field. For a draw such
                ' as "03,12,25,31,08", that gives the tail digits 3, 2, 5, 1 and 8, and j1 marks
                ' each one.
                For w = 2 To Z.Length Step 3
                    j1(Val(Mid(Z, w, 1))) = 1
                Next w

                ' For the same draw, m2 is the first and fifth numbers, "03/08".
                m2 = Mid(Z, 1, 2) & "/" & Mid(Z, 13, 2)

                If r > 2 Then
                    ' The three previous draws are joined in the order r−1, r−3, r−2 and then
                    ' passed through KFUN.F_StrN. When r is 2 or less, m3 keeps its earlier value.
                    m3 = Dgw_d.Rows(r - 1).Cells(1).Value.ToString & _
                    Dgw_d.Rows(r - 3).Cells(1).Value.ToString & _
                    Dgw_d.Rows(r - 2).Cells(1).Value.ToString
                End If
                m3 = KFUN.F_StrN(m3)


                '------------------预测算法
                ReDim ww(9)
                If Datacode > 0 Then
                    ww(0) = F_JH_24ca_B(m3)
                    ww(2) = F_JH_wwjihe_B(m3)
                    ww(4) = F_JH_zhong_B(m3)
                    ww(6) = F_JH_cuwei_B(m3)
                    ww(8) = F_JH_swpd_B(m3)
                Else
                    ww(0) = F_JH_24ca_A(m3)
                    ww(2) = F_JH_wwjihe_A(m3)
                    ww(4) = F_JH_zhong_A(m3)
                    ww(6) = F_JH_cuwei_A(m3)
                    ww(8) = F_JH_swpd_A(m3)
                End If


                '-----紧邻杀2、4差
                f = 0
                ' Using the example draw, the fourth number minus the second is 31 − 12 = 19. "×"
                ' means the value to be ruled out did occur.
                If (Val(Mid(Z, 10, 2)) - Val(Mid(Z, 4, 2))).ToString = ww(0) Then f = 1
                If f > 0 Then
                    ww(1) = "×"
                Else
                    ww(1) = "√"
                End If

                '-----尾位积合杀
                f = 0
                If KFUN.F_WeiWeijihe(Z, 1, 1).ToString = ww(2) Then f = 1
                If f > 0 Then
                    ww(3) = "×"
                Else
                    ww(3) = "√"
                End If

                '------中位杀
                f = 0
                ' The middle number, "25" in the example, is compared with the prediction.
                If Mid(Z, 7, 2) = ww(4) Then f = 1
                If f > 0 Then
                    ww(5) = "×"
                Else
                    ww(5) = "√"
                End If

                '-----出尾杀
                f = 0
                ' f counts how many digits of ww(6) appear among the draw's tail digits. jh has
                ' four slots, so f must stay between 0 and 3. Unlike the other checks, "×" here
                ' means that no predicted digit appeared.
                For w = 1 To ww(6).Length
                    t = Val(Mid(ww(6), w, 1))
                    If j1(t) = 1 Then f = f + 1
                Next w
                jh(f) = jh(f) + 1
                If f = 0 Then
                    ww(7) = "×"
                Else
                    ww(7) = "√"
                End If

                '-----首尾杀
                f = 0
                If m2 = ww(8) Then f = 1
                If f > 0 Then
                    ww(9) = "×"
                Else
                    ww(9) = "√"
                End If

                '------验证
                ' A row without a draw has no checks and leaves the runs as they are; the runs
                ' still going at the last draw are closed after the loop.
                If Z <> Nothing Then
                    ' w = 1, 3, …, 9 maps to t = 0 to 4. lr and hr hold the current and longest
                    ' right runs, and ct and Rt hold the wrong runs. For example, the marks √ √ ×
                    ' √ leave hr = 2, Rt = 1 and lr = 1 open.
                    For w = 1 To ww.Length - 1 Step 2
                        t = (w + 1) / 2 - 1
                        If ww(w) = "×" Then
                            If lr(t) >= hr(t) Then
                                hr(t) = lr(t)
                            End If
                            lr(t) = 0
                            ct(t) = ct(t) + 1
                        Else
                            If ct(t) >= Rt(t) Then
                                Rt(t) = ct(t)
                            End If
                            ct(t) = 0
                            lr(t) = lr(t) + 1
                        End If
                    Next
                End If


                ' In this mode every row with a draw is listed and counted in oo. Among rows with
                ' no draw, only zz is listed.
                If KJHSDAKW = 1 Then
                    If Dgw_d.Rows(r).Cells(1).Value.ToString <> Nothing Then
                        oo = oo + 1
                        Dgw_v.Rows.Add(y, Z)
                        For w = 2 To Dgw_v.ColumnCount - 1
                            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(w).Value = ww(w - 2)
                        Next
                    Else
                        ' Check columns get "?" because there is no draw yet to check against.
                        If r = zz Then
                            Dgw_v.Rows.Add(y, Z)
                            For w = 2 To Dgw_v.ColumnCount - 2 Step 2
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(w).Value = ww(w - 2)
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(w + 1).Value = "?"
                            Next
                        End If
                    End If
                Else
                    ' In this mode rows from zz−2 onward show only the period, the draw and m4.
                    ' Earlier rows with no draw are listed with "?" checks.
                    If r < zz - 2 Then
                        If Dgw_d.Rows(r).Cells(1).Value.ToString <> Nothing Then
                            Dgw_v.Rows.Add(y, Z)
                            oo = oo + 1
                            For w = 2 To Dgw_v.ColumnCount - 1
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(w).Value = ww(w - 2)
                            Next
                        Else
                            Dgw_v.Rows.Add(y, Z)
                            For w = 2 To Dgw_v.ColumnCount - 2 Step 2
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(w).Value = ww(w - 2)
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(w + 1).Value = "?"
                            Next
                        End If
                    Else
                        Dgw_v.Rows.Add(y, Z, m4)
                    End If

                End If


            End If

            If P1 Mod 100 = 0 Then
                px1 = px1 + 1
                Bar.Value = px1
            End If
        Next r
        ' Close the runs still open after the last draw.
        For t = 0 To ct.Length - 1
            If lr(t) >= hr(t) Then hr(t) = lr(t)
            If ct(t) >= Rt(t) Then Rt(t) = ct(t)
        Next

        Bar.Value = 0
        Bar.Visible = False


        ' The last listed row is highlighted; when KJHSDAKW is 1 this is the prediction row for
        ' zz.
        Dgw_v.Rows(Dgw_v.RowCount - 1).DefaultCellStyle.BackColor = Color.PaleGreen


        ' The last row is left out of the tally. Check column w feeds st((w−1)/2−1), so column 3
        ' feeds slot 0 and column 11 feeds slot 4.
        For r = 0 To Dgw_v.RowCount - 2
            For w = 3 To Dgw_v.ColumnCount - 1 Step 2
                If Dgw_v.Rows(r).Cells(w).Value = "×" Then
                    Dgw_v.Rows(r).Cells(w).Style.ForeColor = Color.Black
                    Dgw_v.Rows(r).Cells(w).Style.BackColor = Color.LightGray
                ElseIf Dgw_v.Rows(r).Cells(w).Value = "√" Then
                    st((w - 1) / 2 - 1) = st((w - 1) / 2 - 1) + 1
                End If
            Next
        Next

        px1 = 0
        ' This row repeats the column names above the summary block.
        Dgw_v.Rows.Add()
        For r = 3 To Dgw_v.ColumnCount - 1 Step 2
            px1 = px1 + 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r - 1).Value = bt(px1 - 1)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r).Value = "验证"
        Next r

        For r = 1 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r).Style.BackColor = Color.Gainsboro
        Next

        ' oo counts only the rows listed with a draw and full checks, so it is the denominator for
        ' every rate.
        Dgw_v.Rows.Add("总体", "统计期数")
        Dim zt As String()
        zt = New String(3) {}
        For r = 0 To jh.Length - 1
            zt(r) = r.ToString & "】" & jh(r).ToString.PadLeft(4) & Format(((jh(r)) / oo) * 100, "0").PadLeft(4) & "%"
        Next
        For r = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r).Value = oo
        Next r

        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("当前", "正确期数")
        For r = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r).Value = st((r - 1) / 2 - 1)
        Next r

        Dgw_v.Rows.Add("", "当前胜率")
        For r = 3 To Dgw_v.ColumnCount - 1 Step 2
            ' For example, 38 correct out of 50 gives 76%. When oo is 0, dividing as Doubles gives
            ' NaN or Infinity instead of raising an error.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r).Value = Format((st((r - 1) / 2 - 1) / oo) * 100, "0").PadLeft(2) & "%"
        Next r

        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("", "最大连错")
        For r = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r).Value = Rt((r - 1) / 2 - 1).ToString
        Next

        Dgw_v.Rows.Add("", "最大连对")
        For r = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(r).Value = hr((r - 1) / 2 - 1).ToString
        Next

        ' The seven rows run from "总体" through "最大连对", covering the blank rows between them.
        For r = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 7 Step -1
            For w = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(r).Cells(w).Style.BackColor = Color.Khaki
            Next
        Next

        ' Setting CurrentCell to the last row makes the grid scroll so the summary is visible.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)

    End Sub


End Class
