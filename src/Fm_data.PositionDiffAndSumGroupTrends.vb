' Fills the view grid Dgw_v with miss-trend tables built from the draw rows in Dgw_d. One table is
' keyed by the absolute difference between two fixed two-character fields of each result; the
' other is keyed by the sum group that KFUN.F_heZu returns. Both methods rebuild the columns,
' count the non-blank results and walk every source row in order, updating per-slot counters of
' periods since the last hit. Grid rows are added only for the last N valid results chosen in
' Cmb_d_q. The counters use the shared value KM to mark the slot just hit, Datacode selects the
' column layout, and Bar shows progress during the walk. Each table ends with footer rows for slot
' labels and the shown count, hit counts, and the longest completed gap per slot.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    '直选24码对比 X=1时排序
    Private Sub S_zs_24ca(ByVal X As Integer)
        ' X = 1 passes each result through KFUN.F_sortstr before the difference is taken; any
        ' other value uses the result as stored.
        Dim KI As Integer

        Dim TS1 As Integer = 0
        Dim TS2 As Integer = 0

        Dim KJ As Integer
        Dim KT As Integer

        Dim TT As Integer = 0

        Dim CC As Integer
        Dim KQ As Integer
        Dim KV As Integer

        Dim KS1 As Integer = 0
        Dim KS2 As Integer = 0
        Dim KR As Integer = 0

        '定义数字总位数 表格列数
        If Datacode = 0 Then
            ' With Datacode 0 the counters span indexes 0..12 and the grid gets 14 columns (issue,
            ' result, difference, then differences 2..12); otherwise the counters span indexes
            ' 0..10 and the grid gets 13 columns for differences 1..10.
            KJ = 12
            KT = 13
        Else
            KJ = 10
            KT = 12
        End If

        '期号结果
        Dim StrQ As String = ""
        Dim StrK As String = ""
        Dim StrKJ As String = ""

        '当前遗漏
        Dim KB(KJ) As Integer
        '最大遗漏
        Dim KT1(KJ) As Integer
        '开出统计
        Dim KN(KJ) As Integer

        ' Clearing rows and columns first lets each call rebuild the grid from scratch, whichever
        ' table was shown before.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0


        '动态实始添加表格列数 实始化列表
        Dim KC(KT) As DataGridViewTextBoxColumn

        For CC = 0 To KC.Length - 1
            KC(CC) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(KC(CC))
        Next

        '插入标题
        If X = 1 Then
            If Datacode > 0 Then StrKJ = "开奖结果" & vbCrLf & "[大小顺序]" Else StrKJ = "开奖结果"
        Else
            If Datacode > 0 Then StrKJ = "开奖结果" & vbCrLf & "[出号顺序]" Else StrKJ = "开奖结果"
        End If

        '设定表头宽度
        Dgw_v.Columns.Item(0).Width = 65
        Dgw_v.Columns.Item(1).Width = 110
        Dgw_v.Columns.Item(2).Width = 65

        Dgw_v.Columns.Item(0).HeaderText = "期号"
        Dgw_v.Columns.Item(1).HeaderText = StrKJ
        Dgw_v.Columns.Item(1).DefaultCellStyle.ForeColor = Color.Red

        Dgw_v.Columns.Item(0).DividerWidth = 1
        Dgw_v.Columns.Item(2).DividerWidth = 1

        Dgw_v.Columns.Item(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns.Item(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns.Item(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns.Item(2).DefaultCellStyle.ForeColor = Color.Blue

        Dgw_v.Columns.Item(2).HeaderText = "2/4位差"

        '标示第2、4号颜色 和数字颜色
        If Datacode = 0 Then
            ' Each header is the difference its column shows: column 3 is difference 2 in this
            ' layout, hence CC-1, while in the other layout column 3 is difference 1.
            For CC = 3 To Dgw_v.ColumnCount - 1
                Dgw_v.Columns.Item(CC).HeaderText = (CC - 1).ToString
                Dgw_v.Columns.Item(CC).DefaultCellStyle.ForeColor = Color.Gray
            Next
        Else
            For CC = 3 To Dgw_v.ColumnCount - 1
                Dgw_v.Columns.Item(CC).HeaderText = (CC - 2).ToString
                Dgw_v.Columns.Item(CC).DefaultCellStyle.ForeColor = Color.Gray
            Next
        End If

        For CC = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(CC).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Dgw_v.Sort(Dgw_v.Columns.Item(0), System.ComponentModel.ListSortDirection.Ascending)


        ' TS1 counts rows with a non-blank result; VB string comparison treats Nothing as an empty
        ' string, so this is a non-empty test.
        For CC = 0 To Dgw_d.RowCount - 1
            '取出有效期数
            If Dgw_d.Rows(CC).Cells(1).Value.ToString <> Nothing Then TS1 = TS1 + 1
        Next

        '处理显示期数
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            ' A blank or placeholder selection defaults to 50 periods; text that Val cannot read
            ' gives 0, so no data rows are shown.
            TS2 = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            TS2 = TS1
        Else
            TS2 = Val(Cmb_d_q.Text)
        End If

        Bar.Value = 0
        Bar.Visible = True
        ' The bar steps once per 100 source rows; for example, 250 rows give Maximum 3 and the
        ' values 1 and 2.
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1

        For CC = 0 To Dgw_d.RowCount - 1
            TT = TT + 1
            StrQ = ""
            StrK = ""

            KS2 = 0

            ' Blank rows still advance TT for the progress bar but leave the counters untouched.
            If Dgw_d.Rows(CC).Cells(1).Value.ToString <> Nothing Then
                KQ = KQ + 1
                StrQ = Dgw_d.Rows(CC).Cells(0).Value
                StrK = Dgw_d.Rows(CC).Cells(1).Value

                If X = 1 Then StrK = KFUN.F_sortstr(StrK, 1)

                ' Takes the fields at positions 4–5 and 10–11; for "03,07,11,02,09" those are 07
                ' and 02, giving KS2 = 5, which indexes the counters and so must stay within
                ' 0..KJ.
                KS2 = Math.Abs(Val(Mid(StrK, 4, 2)) - Val(Mid(StrK, 10, 2)))

                '计算遗漏
                If KB(KS2) >= KT1(KS2) Then KT1(KS2) = KB(KS2)
                ' Marking with KM and resetting in the loop below lets one pass increment every
                ' other slot and zero the hit one; a slot hit at periods 1 and 4 reads 0, 1, 2 and
                ' records a gap of 2 at period 4.
                KB(KS2) = KM

                For KI = 0 To KB.Length - 1
                    If Not KB(KI) = KM Then
                        KB(KI) = KB(KI) + 1
                    Else
                        KB(KI) = 0
                    End If
                Next

                '添加显示数据表
                If KQ > TS1 - TS2 Then
                    KR = KR + 1
                    Dgw_v.Rows.Add(StrQ, StrK, KS2)

                    ' Datacode 0 shows counter indexes 2..12 in cells 3..13, so differences 0 and
                    ' 1 are tracked but not displayed; the other layout maps 1..10 to cells 3..12.
                    If Datacode = 0 Then
                        For KI = 2 To KB.Length - 1
                            If KB(KI) = 0 Then
                                KN(KI) = KN(KI) + 1
                                Dgw_v.Rows(KR - 1).Cells(KI + 1).Value = "●"

                            Else
                                ' Runs of 358 or more appear as a hollow circle instead of a
                                ' number.
                                If KB(KI) < 358 Then
                                    Dgw_v.Rows(KR - 1).Cells(KI + 1).Value = KB(KI)
                                Else
                                    Dgw_v.Rows(KR - 1).Cells(KI + 1).Value = "○"
                                End If

                            End If
                        Next
                    Else
                        For KI = 1 To KJ
                            If KB(KI) = 0 Then
                                KN(KI) = KN(KI) + 1
                                Dgw_v.Rows(KR - 1).Cells(KI + 2).Value = "●"

                            Else
                                If KB(KI) < 358 Then
                                    Dgw_v.Rows(KR - 1).Cells(KI + 2).Value = KB(KI)
                                Else
                                    Dgw_v.Rows(KR - 1).Cells(KI + 2).Value = "○"
                                End If

                            End If
                        Next
                    End If

                End If
            End If

            If Not TT Mod 100 = 0 Then
            Else
                KS1 = KS1 + 1
                Bar.Value = KS1
            End If
        Next

        '设定●前景色

        For CC = 0 To Dgw_v.RowCount - 1
            ' Hit cells are coloured in a second pass over the shown rows, whereas the sum-group
            ' table colours them as it fills them.
            For KV = 3 To Dgw_v.ColumnCount - 1
                If Dgw_v.Rows(CC).Cells(KV).Value.ToString = "●" Then
                    Dgw_v.Rows(CC).Cells(KV).Style.ForeColor = Color.Red
                End If
            Next
        Next

        Bar.Value = 0
        Bar.Visible = False

        '添加
        Dgw_v.Rows.Add("开奖期", "可模拟")
        ' Label row: the differences are repeated under their columns, with KR as the number of
        ' shown periods.
        Dgw_v.Rows.Add("统计期数", KR)

        For KI = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.ForeColor = Color.Black
        Next

        If Datacode = 0 Then
            For KI = 3 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = (KI - 1).ToString
            Next
        Else
            For KI = 3 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = (KI - 2).ToString
            Next

        End If

        Dgw_v.Rows.Add("", "", "次数→")

        For KI = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.ForeColor = Color.Black
        Next

        If Datacode = 0 Then
            For KI = 3 To Dgw_v.ColumnCount - 1
                ' KN holds hits counted only over the shown rows and is indexed by difference, so
                ' it uses the same column offset as the headers.
                Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = KN(KI - 1)
            Next

        Else
            For KI = 3 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = KN(KI - 2)
            Next

        End If
        ' Recorded maxima above 358 are displayed as 0.
        For KI = 0 To KT1.Length - 1
            If KT1(KI) > 358 Then KT1(KI) = 0
        Next

        Dgw_v.Rows.Add("", "历史最大遗漏")

        If Datacode = 0 Then
            For KI = 3 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = KT1(KI - 1)
            Next

        Else
            For KI = 3 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = KT1(KI - 2)
            Next

        End If


        For KI = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.BackColor = Color.Khaki
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.ForeColor = Color.Black
        Next

        ' Selecting the first cell of the last footer row moves the view to the bottom of the
        ' table.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(0)

    End Sub

    '和值趋势图
    Private Sub S_zs_heDuan()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        '定义行列
        Dim LS(4) As String
        ' These bounds are header text only; the actual grouping comes from KFUN.F_heZu.
        If Datacode = 0 Then
            LS(0) = "A组 (<26)"
            LS(1) = "B组 (26-34)"
            LS(2) = "C组 (35-45)"
            LS(3) = "D组 (46-55)"
            LS(4) = "E组 (>55)"
        Else
            LS(0) = "A组 (<22)"
            LS(1) = "B组 (22-29)"
            LS(2) = "C组 (30-36)"
            LS(3) = "D组 (37-41)"
            LS(4) = "E组 (>41)"
        End If

        ' Eight columns: issue, result, group index, then one column per group A..E.
        Dim KC(7) As DataGridViewTextBoxColumn
        Dim KJ As Integer
        Dim KI As Integer

        Dim JB1 As Integer = 0
        Dim JB2 As Integer
        Dim KS As Integer = 0
        Dim KW As Integer = 0

        Dim X As Integer = 0
        Dim Y1 As Integer = 0
        Dim Y2 As Integer = 0


        For KJ = 0 To KC.Length - 1
            KC(KJ) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(KC(KJ))
        Next

        Dgw_v.Columns.Item(0).Width = 65
        Dgw_v.Columns.Item(1).Width = 110
        Dgw_v.Columns.Item(2).Width = 65

        Dgw_v.Columns.Item(1).DefaultCellStyle.ForeColor = Color.Red

        Dgw_v.Columns.Item(0).DividerWidth = 1
        Dgw_v.Columns.Item(1).DividerWidth = 1
        Dgw_v.Columns.Item(2).DividerWidth = 1

        Dgw_v.Columns.Item(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns.Item(1).DefaultCellStyle.BackColor = Color.Bisque

        Dgw_v.Columns.Item(0).HeaderText = "期号"
        Dgw_v.Columns.Item(1).HeaderText = "开奖结果"

        Dgw_v.Columns.Item(2).DividerWidth = 1
        Dgw_v.Columns.Item(2).HeaderText = "和值分组"
        Dgw_v.Columns.Item(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns.Item(2).DefaultCellStyle.ForeColor = Color.Blue

        For KJ = 0 To LS.Length - 1
            Dgw_v.Columns.Item(KJ + 3).HeaderText = LS(KJ)
            Dgw_v.Columns.Item(KJ + 3).DefaultCellStyle.ForeColor = Color.Gray
        Next KJ


        '先计算有效期数
        For KJ = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(KJ).Cells(1).Value.ToString <> Nothing Then JB1 = JB1 + 1
        Next

        '处理显示期数
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            JB2 = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            JB2 = JB1
        Else
            JB2 = Val(Cmb_d_q.Text)
        End If

        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1

        Dim KA(4) As Integer
        ' KA is the current run per group, KW1 the longest completed run and KT1 the hit count
        ' over shown rows, which is the reverse of how KT1 is used in the difference table.
        Dim KW1(4) As Integer
        Dim KT1(4) As Integer

        Dim StrQ As String = ""
        Dim StrK As String = ""

        '开始生成表格 检察实际值是否大于历次最大
        For KI = 0 To Dgw_d.RowCount - 1
            KW = 0
            KS = KS + 1

            If Dgw_d.Rows(KI).Cells(1).Value.ToString <> Nothing Then
                Y1 = Y1 + 1
                StrQ = Dgw_d.Rows(KI).Cells(0).Value
                StrK = Dgw_d.Rows(KI).Cells(1).Value

                ' Here a result is sorted only when Datacode > 0, before it is grouped.
                If Datacode > 0 Then StrK = KFUN.F_sortstr(StrK, 1)

                ' The group index addresses KA, KW1, KT1 and column KW+3, so it must fall in 0..4.
                KW = KFUN.F_heZu(StrK, Datacode)

                ' Same KM-marker update as in the difference table: record the finished run, mark
                ' the hit group, then the loop zeros it and increments the others.
                If KA(KW) >= KW1(KW) Then KW1(KW) = KA(KW)
                KA(KW) = KM

                '遗漏加1
                For KJ = 0 To KA.Length - 1
                    If Not KA(KJ) = KM Then
                        KA(KJ) = KA(KJ) + 1

                    Else
                        KA(KJ) = 0

                    End If
                Next KJ

                ' Only the last JB2 valid results get rows; Y2 is both the count of shown rows and
                ' the index of the row being filled.
                If Y1 > JB1 - JB2 Then
                    Y2 = Y2 + 1
                    Dgw_v.Rows.Add(StrQ, StrK, KW)

                    For KJ = 0 To KA.Length - 1
                        If KA(KJ) = 0 Then
                            KT1(KJ) = KT1(KJ) + 1
                            Dgw_v.Rows(Y2 - 1).Cells(KJ + 3).Value = "●"
                            Dgw_v.Rows(Y2 - 1).Cells(KJ + 3).Style.ForeColor = Color.Red
                        Else
                            If KA(KJ) < 358 Then
                                Dgw_v.Rows(Y2 - 1).Cells(KJ + 3).Value = KA(KJ)
                            Else
                                Dgw_v.Rows(Y2 - 1).Cells(KJ + 3).Value = "○"
                            End If
                        End If
                    Next KJ
                End If

            End If

            If Not KS Mod 100 = 0 Then
            Else
                X = X + 1
                Bar.Value = X
            End If
        Next

        Bar.Value = 0
        Bar.Visible = False

        For KI = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns.Item(KI).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns.Item(KI).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next KI


        Dgw_v.Sort(Dgw_v.Columns.Item(0), System.ComponentModel.ListSortDirection.Ascending)

        Dgw_v.Rows.Add("开奖期", "【点击可模拟】")
        Dgw_v.Rows.Add("统计期数", Y2)

        For KI = 3 To Dgw_v.ColumnCount - 1
            ' KI-3 maps grid columns 3..7 back to group labels A..E.
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = LS(KI - 3)
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.ForeColor = Color.Black
        Next

        Dgw_v.Rows.Add("", "", "次数→")
        For KI = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = KT1(KI - 3)
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.ForeColor = Color.Black

        Next

        '遗漏
        For KI = 0 To KW1.Length - 1
            ' Longest runs above 358 are displayed as 0.
            If KW1(KI) > 358 Then KW1(KI) = 0
        Next

        Dgw_v.Rows.Add("", "历史最大遗漏")
        For KI = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Value = KW1(KI - 3)
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.BackColor = Color.Khaki
            Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(KI).Style.ForeColor = Color.Black
        Next

        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows.Item(Dgw_v.RowCount - 1).Cells(0)
    End Sub

End Class
