' Builds two miss tables in the Dgw_v grid from the draw history in Dgw_d, where column 0 holds
' the issue number and column 1 holds the result. The first table tracks the first three numbers
' of each draw, and the second tracks the last digits of all drawn numbers. Both methods walk
' every history row in order and keep per-value miss counters. They only write grid rows for the
' last QJ drawn periods, which comes from Cmb_d_q. Afterwards they sort by issue and append
' summary rows for counts and historical maximum misses, and they show the progress bar Bar while
' the walk runs.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    Private Sub S_zs_ylq3zux()
        '统计:遗漏_前三码组选'
        Dim A, B, J, N, j6 As Integer
        Dim M() As Integer  '号码遗漏
        Dim M1() As Integer  '历史遗漏
        Dim MJ As Integer '遗漏总值
        Dim i10, j10 As Integer
        Dim K() As Integer '出号次数
        Dim QJ As Integer '取前50期

        ' Resetting rows and columns lets the method rebuild the grid from scratch each time it
        ' runs.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        ' This makes 14 columns: three fixed ones plus eleven for numbers 01–11. Numbers are
        ' written to cell B+2, so Balls above 11 would index past the last column.
        Dim dgvc(13) As DataGridViewTextBoxColumn '组合name数组

        For i As Integer = 0 To dgvc.Length - 1  '循环创建组合名
            dgvc(i) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(dgvc(i)) '添加组合除号竖列
        Next

        Dgw_v.Columns(0).Width = 60   '设置表格大小
        Dgw_v.Columns(1).Width = 105
        Dgw_v.Columns(2).Width = 65

        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(2).DividerWidth = 1


        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue

        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "遗漏总值"


        For A = 3 To 13    '循环创建01---11
            Dgw_v.Columns(A).HeaderText = (A - 2).ToString("#00")
            Dgw_v.Columns(A).DefaultCellStyle.ForeColor = Color.Gray
        Next

        ReDim M(Balls)
        ReDim M1(Balls)

        J = 0
        j10 = 0
        i10 = 0
        MJ = 0
        '======================================
        For A = 0 To Dgw_d.Rows.Count - 1    '确定刷新总期数
            If Dgw_d.Rows(A).Cells(1).Value.ToString <> Nothing Then
                j10 = j10 + 1
            End If
        Next
        '======================================
        '======================================
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then  '选择统计期数
            QJ = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            QJ = j10
        Else
            QJ = Val(Cmb_d_q.Text)
        End If
        '======================================
        '=================================
        ReDim K(Balls) '出号次数
        Bar.Value = 0
        Bar.Visible = True
        ' Bar steps once per 100 rows, so 250 rows give Maximum 3 and N reaches only 2.
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        For A = 0 To Dgw_d.Rows.Count - 1
            i10 = i10 + 1 '计数
            Dim M_q As String = ""     '清空原变量
            Dim M_h As String = ""
            ' Rows with an empty result are skipped entirely, so miss counters do not advance for
            ' them.
            If Dgw_d.Rows(A).Cells(1).Value.ToString <> Nothing Then  '判断开奖网表格是否有该期号码
                MJ = 0
                M_q = Dgw_d.Rows(A).Cells(0).Value
                M_h = Dgw_d.Rows(A).Cells(1).Value
                J = J + 1
                ' B = 1, 4, 7 reads the first three two-character numbers separated by one
                ' character, e.g. "03 07 11 05 09" gives 03, 07 and 11.
                For B = 1 To 8 Step 3
                    ' MJ adds each number's miss before this draw updates it. A number drawn four
                    ' rows earlier has been incremented three times, so it adds 3.
                    MJ = MJ + M(Val(Mid(M_h, B, 2)))
                    If M(Val(Mid(M_h, B, 2))) >= M1(Val(Mid(M_h, B, 2))) Then
                        M1(Val(Mid(M_h, B, 2))) = M(Val(Mid(M_h, B, 2)))  ' 计算该号码的最大遗漏值
                    End If
                    ' KM marks the drawn numbers, and the loop below resets marked numbers to 0
                    ' instead of incrementing them.
                    M(Val(Mid(M_h, B, 2))) = KM
                Next

                For B = 1 To Balls  ' 计算各号码遗漏值
                    If M(B) <> KM Then
                        M(B) = M(B) + 1
                    Else
                        M(B) = 0  '如果为开奖号的话，则遗漏值自动设为0
                    End If
                Next

                ' Only the last QJ drawn rows are shown: with j10 = 200 and QJ = 50, J from 151 to
                ' 200 passes.
                If J > j10 - QJ Then '根据统计期数判断是否求值,预约开奖号则不统计
                    j6 = j6 + 1
                    Dgw_v.Rows.Add(M_q, M_h, MJ)  '  添加统计表的期号 号码 遗漏总值

                    For B = 1 To Balls
                        ' A zero miss means the number was drawn this period. K counts hits only
                        ' inside the displayed window, while M1 spans all rows.
                        If M(B) = 0 Then   '遗漏值为0的，显示红点
                            K(B) = K(B) + 1 '计算出号次数
                            Dgw_v.Rows(j6 - 1).Cells(B + 2).Value = "●"
                            Dgw_v.Rows(j6 - 1).Cells(B + 2).Style.ForeColor = Color.Red
                        Else
                            ' Misses of 358 or more are shown as ○ instead of a number.
                            If M(B) < 358 Then '小于358的遗漏值，则显示遗漏值
                                Dgw_v.Rows(j6 - 1).Cells(B + 2).Value = M(B)
                            Else
                                '不小于358的遗漏值，则显示○
                                Dgw_v.Rows(j6 - 1).Cells(B + 2).Value = "○"
                            End If
                        End If
                    Next
                End If

            End If
            '===============================
            If i10 Mod 100 = 0 Then '每循环一百次更新一次进度条
                N = N + 1
                Bar.Value = N
            End If
            '================================
        Next

        For A = 0 To Dgw_v.ColumnCount - 1 '取消所有列的排序功能
            Dgw_v.Columns(A).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(A).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        ' Sorting happens before the summary rows are added, so those rows stay at the bottom.
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending) '按第一列升序排列
        '================================
        '=============================
        Dgw_v.Rows.Add("开奖期", "[点击可模拟]")
        ' Repeating the 01–11 labels here puts headers next to the count and maximum rows below.
        Dgw_v.Rows.Add("统计期数", j6, "") '添加统计期数行

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Style.Alignment = DataGridViewContentAlignment.BottomRight

        For A = 3 To 13 '添加01-11行
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Value = (A - 2).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.BackColor = Color.Gainsboro
        Next
        '=============================
        '=============================
        Dgw_v.Rows.Add("", "", "次数→") '添加出号次数行

        For A = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Value = K(A - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.BackColor = Color.PaleGreen
        Next

        ' Historical maxima above 358 are shown as 0 in the maximum row.
        For A = 0 To M1.Length - 1
            If M1(A) > 358 Then
                M1(A) = 0
            End If
        Next
        '===============================
        '======================================
        Dgw_v.Rows.Add("", "历史最大遗漏") '添加最大值行

        For A = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Value = M1(A - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.BackColor = Color.Khaki
        Next

        '==============================
        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then
            ' Selecting the last row scrolls the grid to the summary rows.
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub


    Private Sub S_zs_ylwei()
        '遗漏_尾数分布'
        Dim A, B, J, M1, j8, Q1, Q2, Q5, ln4, ln5, W3, QJ As Integer
        Dim M() As Integer  '号码遗漏
        Dim M2() As Integer  '号码最大遗漏
        ' M3 is indexed by the number of distinct last digits in a draw, from 0 to 5.
        Dim M3() As Integer   '尾组长度次数
        Dim M4() As Integer  '出号次数
        Dim i9, j9 As Integer
        Dim WV, WJ, ZW, YV, WP As String

        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        ' This makes 16 columns: six fixed ones plus one for each last digit 0–9, written to cell
        ' B+6.
        Dim dgvc(15) As DataGridViewTextBoxColumn '组合name数组

        For i As Integer = 0 To dgvc.Length - 1  '循环创建组合名
            dgvc(i) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(dgvc(i)) '添加组合除号竖列
        Next

        Dgw_v.Columns(0).Width = 65   '设置表格大小
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(2).Width = 80
        Dgw_v.Columns(3).Width = 60
        Dgw_v.Columns(4).Width = 70
        Dgw_v.Columns(5).Width = 65

        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(5).DividerWidth = 2
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "尾组长度"
        Dgw_v.Columns(3).HeaderText = "尾组"
        Dgw_v.Columns(4).HeaderText = "出期尾及" & vbCrLf & "期尾对码"
        Dgw_v.Columns(5).HeaderText = "出尾遗漏"
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(3).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(5).DefaultCellStyle.BackColor = Color.LightSteelBlue

        For A = 6 To Dgw_v.ColumnCount - 1    '循环创建尾数列0---9
            Dgw_v.Columns(A).HeaderText = (A - 6).ToString
            Dgw_v.Columns(A).DefaultCellStyle.ForeColor = Color.Gray
        Next

        j8 = 0
        J = 0
        j9 = 0
        M1 = 0
        W3 = 0
        Q2 = 0
        Q5 = 0
        Q1 = 0
        For A = 0 To Dgw_d.RowCount - 1  '确定刷新总期数
            If Dgw_d.Rows(A).Cells(1).Value.ToString <> Nothing Then
                j8 = j8 + 1
            End If
        Next
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then  '选择统计期数
            QJ = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            QJ = j8
        Else
            QJ = Val(Cmb_d_q.Text)
        End If
        ' Digit arrays are sized 0–9 because miss is tracked per last digit, not per number.
        ReDim M(9)
        ReDim M2(9)
        ReDim M3(5)
        ReDim M4(9) '出号次数
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        '=========数组赋初值
        Dim Z(9) As Integer '期尾对码
        ' Z pairs each digit with the digit five away modulo 10, e.g. 7 pairs with 2.
        Z(0) = 5
        Z(1) = 6
        Z(2) = 7
        Z(3) = 8
        Z(4) = 9
        Z(5) = 0
        Z(6) = 1
        Z(7) = 2
        Z(8) = 3
        Z(9) = 4
        '============================
        WV = ""
        WJ = ""
        YV = ""
        ZW = ""
        WP = "01 02 03 04 05"
        For A = 0 To Dgw_d.RowCount - 1
            ln5 = ln5 + 1 '计数
            WV = "" '清空原变量
            WJ = ""
            YV = ""
            ZW = ""
            If A > 0 Then WP = Dgw_d.Rows(A - 1).Cells(1).Value.ToString  '上期开出号码
            If Dgw_d.Rows(A).Cells(1).Value.ToString <> Nothing Then  '判断开奖网表格是否有该期号码
                J = J + 1
                i9 = 0  '清尾组长度
                Q1 = 0  '清尾
                Q2 = 0  '清尾遗漏
                WV = Dgw_d.Rows(A).Cells(0).Value
                WJ = Dgw_d.Rows(A).Cells(1).Value
                ' The last character of the issue number gives the issue tail digit.
                M1 = Val(Mid(WV, WV.Length, 1)) '取期尾数
                W3 = Z(M1)
                Dim lp(9) As Integer
                ' B = 2, 5, 8, … takes the second character of each two-digit number, its last
                ' digit. For "02 07 11 05 09", lp marks 2, 7, 1, 5 and 9.
                For B = 2 To WJ.Length Step 3
                    lp(Val(Mid(WJ, B, 1))) = 1
                Next
                For B = 0 To 9
                    If lp(B) = 1 Then
                        ' With issue tail 7 and pair 2, that example draw gives ZW = "27" and Q1 =
                        ' 2, because digits are scanned upward.
                        If B = M1 Or B = W3 Then
                            Q1 = Q1 + 1
                            ZW = ZW & B.ToString  '记录期尾对码
                        End If
                        i9 = i9 + 1
                        ' Q2 sums the digits' misses before this draw resets them, in the same way
                        ' MJ works in the first method.
                        Q2 = Q2 + M(B)
                        If M(B) >= M2(B) Then
                            M2(B) = M(B)
                        End If
                        M(B) = KM
                        ' YV lists the distinct last digits in ascending order, so its length
                        ' equals i9; the example gives "12579".
                        YV = YV & B.ToString '遗漏数据
                    End If
                Next

                ' "--" marks a period where neither the issue tail nor its pair appeared, and such
                ' cells are greyed below.
                If ZW = Nothing Then ZW = "--"

                For B = 0 To 9  '开始计算遗漏值
                    If M(B) <> KM Then
                        M(B) = M(B) + 1
                    Else
                        M(B) = 0   '为开奖，则设置遗漏值为0
                    End If
                Next

                If J > j8 - QJ Then '根据统计期数判断是否求值,预约开奖号则不统计
                    j9 = j9 + 1
                    ' Length counts and Q5 cover only the displayed window.
                    M3(YV.Length) = M3(YV.Length) + 1 '统计期号尾组长度
                    If Q1 > 0 Then Q5 = Q5 + 1 '开出期尾计数

                    Dgw_v.Rows.Add(WV, WJ, i9, YV.PadLeft(6), ZW, Q2) '添加数据到DGW-V

                    If ZW = "--" Then Dgw_v.Rows(j9 - 1).Cells(4).Style.BackColor = Color.LightGray

                    For B = 0 To 9
                        If M(B) = 0 Then
                            M4(B) = M4(B) + 1
                            Dgw_v.Rows(j9 - 1).Cells(B + 6).Value = "●"
                            Dgw_v.Rows(j9 - 1).Cells(B + 6).Style.ForeColor = Color.Red
                        Else
                            If M(B) < 358 Then
                                Dgw_v.Rows(j9 - 1).Cells(B + 6).Value = M(B)
                            Else
                                Dgw_v.Rows(j9 - 1).Cells(B + 6).Value = "○"
                            End If
                        End If
                    Next
                End If
            End If
            '===============================
            If ln5 Mod 100 = 0 Then '每循环一百次更新一次进度条
                ln4 = ln4 + 1
                Bar.Value = ln4
            End If
            '=======================================================
        Next

        For A = 0 To Dgw_v.ColumnCount - 1 '取消所有列的排序功能
            Dgw_v.Columns(A).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending) '按第一列升序排列
        '统计尾组长度次数及比率
        WJ = ""
        For A = 3 To 5 '形成统计区文本
            ' Only lengths 3–5 are summarised, each as the length, its count and its percentage of
            ' j9 periods, one per line.
            WJ = WJ & A & "】" & M3(A).ToString.PadLeft(3) & Format(M3(A) / j9 * 100, "0").PadLeft(4) & "%" & vbCrLf
        Next
        Dgw_v.Rows.Add("开奖期", "【点击可模拟】", "长度/次/比率")
        ' This row holds the multi-line length summary and the share of periods containing the
        ' issue tail or its pair, so its height is raised to fit.
        Dgw_v.Rows.Add("统计期数:", j9, WJ, "", "开出率" & vbCrLf & Format(Q5 / j9 * 100, "0").PadLeft(2) & "%") '添加统计期数行
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 45
        For A = 6 To Dgw_v.ColumnCount - 1 '添加0-9行
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Value = (A - 6).ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.BackColor = Color.Gainsboro
        Next

        ' The count row holds M4, which counts hits per digit within the window.
        Dgw_v.Rows.Add("", "", "", "", "", "次数→") '添加出号次数行
        For A = 6 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Value = M4(A - 6)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.BackColor = Color.PaleGreen
        Next

        ' Unlike the first method, maxima are shown here without clearing values above 358.
        Dgw_v.Rows.Add("", "历史最大遗漏") '添加最大值行
        For A = 6 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Value = M2(A - 6)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(A).Style.BackColor = Color.Khaki
        Next

        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.RowCount > 0 Then
            ' Selecting the last row scrolls the grid to the summary rows.
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub

End Class
