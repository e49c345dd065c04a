' Four statistics views of the draw history: each one clears the shared grid Dgw_v and rebuilds it
' from the draws in column 1 of Dgw_d. Dgw_d is only read, so it must already be filled before any
' of them is called. Scatter, slant and AC share one counting scheme: a per-draw value is turned
' into a count, a maximum and current miss run, a maximum and current hit streak, and a frequency.
' The tail-group view instead lists recent draws by their set of last digits, with how often each
' set reappeared earlier. Datacode picks the range of values tracked, Cmb_d_q picks the tail-group
' window, and Bar shows progress in steps of 100 rows.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form


#Region "数字分布----------------------------------"
    ''' <summary>
    ''' Builds the scatter table, with one output row per scatter value from 1 to dwei, using the
    ''' value KFUN.F_scatter returns for each draw.
    ''' </summary>
    Private Sub S_TJ_Scatter()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0


        ' Eight columns. The last one only carries the sort hint in its header and gets no cell
        ' values, because Rows.Add below passes seven values.
        Dim n_Column(7) As DataGridViewTextBoxColumn
        Dim Column_Ming(7) As String
        Column_Ming(0) = "开奖散度"
        Column_Ming(1) = "出现次数"
        Column_Ming(2) = "最大遗漏"
        Column_Ming(3) = "当前遗漏"
        Column_Ming(4) = "最大连出"
        Column_Ming(5) = "当前连出"
        Column_Ming(6) = "开出频率"
        Column_Ming(7) = "[提醒:可点表格列头排序]"

        Dim i, ii As Integer
        Dim ta As Integer = 0
        Dim ts As Integer = 0
        Dim h, dwei As Integer

        ' Datacode 0 tracks scatter values 1 to 11, any other setting 1 to 7. A draw whose value
        ' is above this bound would index past the arrays.
        If Datacode = 0 Then
            dwei = 11
        Else
            dwei = 7
        End If

        ' Per value: dp is the hit count, dpmax the current miss run, dmax the longest finished
        ' miss run, dplian the current hit streak, and dlian the longest finished streak.
        Dim dmax(dwei), dpmax(dwei), dp(dwei), dlian(dwei), dplian(dwei) As Integer

        For i = 0 To n_Column.Length - 1
            n_Column(i) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(n_Column(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dgw_v.Columns(i).HeaderText = Column_Ming(i)
        Next
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        ' ColumnCount - 2 is column 6, the frequency column. The loop below sets width 95 on every
        ' column except the hint column.
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red

        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next

        Bar.Value = 0
        Bar.Visible = True
        ' The bar advances one step per 100 rows, so 250 rows gives a maximum of 3 and the bar
        ' reaches 2.
        Bar.Maximum = (Int(Dgw_d.RowCount / 100) + 1)

        Dim newdata As String

        For i = 0 To Dgw_d.Rows.Count - 1
            ts = ts + 1

            ' Empty draws are skipped for counting but were already added to ts, so they still
            ' lower every frequency.
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then

                newdata = Dgw_d.Rows(i).Cells(1).Value

                h = KFUN.F_scatter(newdata, 1)  '散度

                ' Declared inside the loop so that it starts as all zeros for each draw, with only
                ' the drawn value marked.
                Dim dpanduan(dwei) As Integer

                dp(h) = dp(h) + 1         '当前散度出的次数增加
                dpanduan(h) = 1

                ' Index 0 is never walked, so a value of 0 would be counted in dp but get no miss
                ' or streak tracking. Example for value 3 over hits H, miss, miss, H: the streak
                ' goes 1 then resets, the miss run goes 1, 2, then the second hit stores dmax = 2.
                For ii = 1 To dwei


                    If dpanduan(ii) = 1 Then
                        ' The longest miss run is updated only when the value hits again, so a
                        ' miss still in progress shows only in dpmax, the current-miss column.
                        If dpmax(ii) >= dmax(ii) Then dmax(ii) = dpmax(ii)
                        dpmax(ii) = 0
                        dplian(ii) = dplian(ii) + 1

                    ElseIf dpanduan(ii) = 0 Then
                        ' In the same way, a streak counts toward dlian only once it ends, so a
                        ' streak still running shows only in dplian.
                        If dplian(ii) >= dlian(ii) Then dlian(ii) = dplian(ii)
                        dplian(ii) = 0
                        dpmax(ii) = dpmax(ii) + 1

                    End If

                Next

            End If

            If ts Mod 100 = 0 Then '进度指示
                ta = ta + 1
                Bar.Value = ta
            End If

        Next


        For i = 1 To dwei
            Dim Shengyu_Value As String
            Dim ssxvalue As String = ""

            ' Share of all rows, ts included. For example, dp = 3 and ts = 100 formats as "03",
            ' then Val and PadLeft turn it into " 3%". Any share that formats as "00", zero
            ' included, shows as "-".
            Shengyu_Value = Format(dp(i) / ts * 100, "00")
            If Shengyu_Value = "00" Then
                ssxvalue = "-"
            Else
                Shengyu_Value = Val(Shengyu_Value).ToString.PadLeft(2)
                ssxvalue = Shengyu_Value & "%"
            End If

            ' The row's first cell is the value itself, so clicking a header to sort keeps every
            ' row intact.
            Dgw_v.Rows.Add(i, dp(i), dmax(i), dpmax(i), dlian(i), dplian(i), ssxvalue)
        Next

        Bar.Value = 0
        Bar.Visible = False

        ' Moves the selection to the last row, which scrolls the grid there.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
#End Region

#Region "数字分布----------------------------------"
    ''' <summary>
    ''' Slant table: the same layout and counters as the scatter view, but each draw's value comes
    ''' from KFUN.F_slant over the draw and the draw listed just before it.
    ''' </summary>
    Private Sub S_TJ_Slant()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0


        Dim n_Column(7) As DataGridViewTextBoxColumn
        Dim Column_Ming(7) As String
        Column_Ming(0) = "开奖偏度"
        Column_Ming(1) = "出现次数"
        Column_Ming(2) = "最大遗漏"
        Column_Ming(3) = "当前遗漏"
        Column_Ming(4) = "最大连出"
        Column_Ming(5) = "当前连出"
        Column_Ming(6) = "开出频率"
        Column_Ming(7) = "[提醒:可点表格列头排序]"

        Dim i, ii As Integer
        Dim ta As Integer = 0
        Dim ts As Integer = 0
        Dim h, dwei As Integer

        ' Datacode 0 tracks slant values 1 to 10, any other setting 1 to 6.
        If Datacode = 0 Then
            dwei = 10
        Else
            dwei = 6
        End If

        Dim dmax(dwei), dpmax(dwei), dp(dwei), dlian(dwei), dplian(dwei) As Integer

        For i = 0 To n_Column.Length - 1
            n_Column(i) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(n_Column(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dgw_v.Columns(i).HeaderText = Column_Ming(i)
        Next
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red

        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next

        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = (Int(Dgw_d.RowCount / 100) + 1)

        Dim newdata, newdata1 As String

        For i = 0 To Dgw_d.Rows.Count - 1
            ts = ts + 1

            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then

                newdata = Dgw_d.Rows(i).Cells(1).Value

                '排序
                newdata = KFUN.F_sortstr(newdata, 1)
                ' Baseline used as the "previous draw" for the first row, and also when the row
                ' above is empty.
                newdata1 = "01 02 03 04 05"
                If i > 0 Then
                    If Dgw_d.Rows(i - 1).Cells(1).Value.ToString <> Nothing Then newdata1 = Dgw_d.Rows(i - 1).Cells(1).Value
                End If
                ' Both draws go through the same KFUN.F_sortstr call before F_slant compares them.
                newdata1 = KFUN.F_sortstr(newdata1, 1)

                h = KFUN.F_slant(newdata, newdata1, 1)   '偏度

                Dim dpanduan(dwei) As Integer

                dp(h) = dp(h) + 1    '当前偏度出的次数增加
                dpanduan(h) = 1

                ' The same miss and streak bookkeeping as in S_TJ_Scatter, over indexes 1 to dwei.
                For ii = 1 To dwei
                    If dpanduan(ii) = 1 Then
                        If dpmax(ii) >= dmax(ii) Then dmax(ii) = dpmax(ii)
                        dpmax(ii) = 0
                        dplian(ii) = dplian(ii) + 1

                    ElseIf dpanduan(ii) = 0 Then
                        If dplian(ii) >= dlian(ii) Then dlian(ii) = dplian(ii)
                        dplian(ii) = 0
                        dpmax(ii) = dpmax(ii) + 1

                    End If

                Next

            End If

            If ts Mod 100 = 0 Then '进度指示
                ta = ta + 1
                Bar.Value = ta
            End If

        Next

        Dim Shengyu_Value As String

        For i = 1 To dwei
            Dim ssxvalue As String = ""
            Shengyu_Value = Format(dp(i) / ts * 100, "00")
            If Shengyu_Value = "00" Then
                ssxvalue = "-"
            Else
                Shengyu_Value = Val(Shengyu_Value).ToString.PadLeft(2)
                ssxvalue = Shengyu_Value & "%"
            End If

            Dgw_v.Rows.Add(i, dp(i), dmax(i), dpmax(i), dlian(i), dplian(i), ssxvalue)
        Next


        Bar.Value = 0
        Bar.Visible = False

        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
#End Region

#Region "数字分布----------------------------------"
    ''' <summary>
    ''' AC-value table. Unlike the other two views, it tracks value 0 and lists rows starting from
    ''' 0.
    ''' </summary>
    Private Sub S_TJ_AC()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0


        Dim n_Column(7) As DataGridViewTextBoxColumn
        Dim Column_Ming(7) As String
        Column_Ming(0) = "开奖AC值"
        Column_Ming(1) = "出现次数"
        Column_Ming(2) = "最大遗漏"
        Column_Ming(3) = "当前遗漏"
        Column_Ming(4) = "最大连出"
        Column_Ming(5) = "当前连出"
        Column_Ming(6) = "开出频率"
        Column_Ming(7) = "[提醒:可点表格列头排序]"

        Dim i, ii As Integer
        Dim ta As Integer = 0
        Dim ts As Integer = 0
        Dim h, dwei As Integer

        ' The test here is Datacode > 0, not = 0. A positive Datacode lists AC values 0 to 5, and
        ' any other value lists 0 to 6.
        If Datacode > 0 Then
            dwei = 5
        Else
            dwei = 6
        End If

        ' The arrays are fixed at indexes 0 to 6 whatever dwei is, so counts for 6 are still kept
        ' when only 0 to 5 are listed.
        Dim dmax(6), dpmax(6), dp(6), dlian(6), dplian(6) As Integer

        For i = 0 To n_Column.Length - 1
            n_Column(i) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(n_Column(i))
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Dgw_v.Columns(i).HeaderText = Column_Ming(i)
        Next
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red

        For i = 0 To Dgw_v.ColumnCount - 2
            Dgw_v.Columns(i).Width = 95
        Next

        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = (Int(Dgw_d.RowCount / 100) + 1)

        Dim newdata As String

        For i = 0 To Dgw_d.Rows.Count - 1
            ts = ts + 1

            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                newdata = Dgw_d.Rows(i).Cells(1).Value

                h = KFUN.F_AC(newdata, 1, 5)     'ac值

                Dim dpanduan(6) As Integer

                dp(h) = dp(h) + 1    '当前AC值出的次数增加
                dpanduan(h) = 1

                ' Walks all seven slots, 0 included, with the same hit and miss logic as the
                ' scatter view.
                For ii = 0 To 6
                    If dpanduan(ii) = 1 Then
                        If dpmax(ii) >= dmax(ii) Then dmax(ii) = dpmax(ii)
                        dpmax(ii) = 0
                        dplian(ii) = dplian(ii) + 1

                    ElseIf dpanduan(ii) = 0 Then
                        If dplian(ii) >= dlian(ii) Then dlian(ii) = dplian(ii)
                        dplian(ii) = 0
                        dpmax(ii) = dpmax(ii) + 1

                    End If
                Next

            End If

            If ts Mod 100 = 0 Then '进度指示
                ta = ta + 1
                Bar.Value = ta
            End If

        Next

        Dim Shengyu_Value As String

        ' The percentage and "-" rule match the scatter view. Here the rows run 0 to dwei, giving
        ' six or seven rows.
        For i = 0 To dwei
            Dim ssxvalue As String = ""
            Shengyu_Value = Format(dp(i) / ts * 100, "00")
            If Shengyu_Value = "00" Then
                ssxvalue = "-"
            Else
                Shengyu_Value = Val(Shengyu_Value).ToString.PadLeft(2)
                ssxvalue = Shengyu_Value & "%"
            End If

            Dgw_v.Rows.Add(i, dp(i), dmax(i), dpmax(i), dlian(i), dplian(i), ssxvalue)
        Next

        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
#End Region

#Region "尾组统计  -  "
    ''' <summary>
    ''' Tail-group view: for each of the last tq non-empty draws, it lists the distinct last digits,
    ''' then counts how many earlier listed draws had exactly the same digit set.
    ''' </summary>
    Private Sub S_TJ_hiscwei()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        Dim i, ii As Integer
        Dim ta As Integer = 0
        Dim ts As Integer = 0
        Dim tq, krs As Integer
        Dim ts1 As Integer = 0

        Dim itq As Integer = 0

        ts = 0
        ta = 0
        Dim shunpx(5) As DataGridViewTextBoxColumn


        For i = 0 To shunpx.Length - 1
            shunpx(i) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(shunpx(i))

        Next
        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 125
        Dgw_v.Columns(2).Width = 110
        Dgw_v.Columns(3).Width = 80
        Dgw_v.Columns(4).Width = 145

        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red

        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(3).DividerWidth = 1
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DividerWidth = 1

        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque

        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖号码"
        Dgw_v.Columns(2).HeaderText = "尾组长度"
        Dgw_v.Columns(3).HeaderText = "尾组"


        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(3).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Dgw_v.Columns(3).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' ts1 counts only non-empty draws, which is what the window below is measured against.
        For i = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then ts1 = ts1 + 1
        Next
        ' An empty box or "-----" gives 50 draws, "全部" (all) gives every non-empty draw, and
        ' anything else gives its numeric value.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            tq = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            tq = ts1
        Else
            tq = Val(Cmb_d_q.Text)
        End If


        Dim newdata, newdata1, newdata2, newdata4 As String
        Dim cdTJ(5) As Integer
        newdata = ""
        newdata1 = ""
        newdata2 = ""
        newdata4 = ""

        For i = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                ts = ts + 1
                newdata = Dgw_d.Rows(i).Cells(0).Value

                newdata1 = Dgw_d.Rows(i).Cells(1).Value

                Dim hum(9), tt As Integer

                ' Reads characters 2, 5, 8 and so on, the units digit of each two-digit number
                ' separated by single spaces. For "01 12 21 33 45" it reads 1, 2, 1, 3, 5.
                For ii = 2 To newdata1.Length Step 3
                    tt = Val(Mid(newdata1, ii, 1))
                    hum(tt) = 1
                Next


                newdata2 = ""
                ' Builds the distinct digits in ascending order, so the example gives "1235" with
                ' group length 4. The duplicate 1 collapses, so the order in the draw does not
                ' matter.
                For ii = 0 To 9

                    If hum(ii) = 1 Then newdata2 = newdata2 & ii.ToString

                Next

                ' Keeps only the last tq non-empty draws. With ts1 = 120 and tq = 50, that is
                ' draws 71 to 120.
                If ts > ts1 - tq Then
                    Dgw_v.Rows.Add(newdata, newdata1, newdata2.Length, newdata2.PadLeft(6))
                    ' The index is the group length, which is at most 5 for a five-number draw. A
                    ' longer group would run past the end of cdTJ.
                    cdTJ(newdata2.Length) = cdTJ(newdata2.Length) + 1
                End If

            End If
        Next


        Bar.Value = 0
        Bar.Visible = True
        ' The maximum is based on listed rows, because the repeat scan below loops over Dgw_v and
        ' not over Dgw_d.
        Bar.Maximum = (Int(Dgw_v.RowCount / 100) + 1)

        Dim itemp As Integer
        itemp = 0

        ' From newest to oldest, each row is compared with every row above it, which makes the
        ' cost grow with the square of the rows. When the loop ends, itq equals the number of
        ' listed draws.
        For ii = Dgw_v.RowCount - 1 To 0 Step -1

            itq = itq + 1
            krs = 0

            newdata4 = ""
            If ii - 1 >= 0 Then
                For i = ii - 1 To 0 Step -1

                    ' Trim is needed because column 3 holds the group padded to width 6. The match
                    ' is on the whole digit set, not on any overlap.
                    If Trim(Dgw_v.Rows(ii).Cells(3).Value.ToString) = Trim(Dgw_v.Rows(i).Cells(3).Value.ToString) Then


                        krs = krs + 1

                        ' Issue numbers are collected from nearest to farthest, each followed by a
                        ' comma, the last one included.
                        newdata4 = newdata4 & Dgw_v.Rows(i).Cells(0).Value & ","

                    End If


                Next
            End If


            ' itemp counts listed draws whose group appeared at least once earlier in the window.
            ' The oldest row never counts, because it has nothing above it.
            If krs > 0 Then itemp = itemp + 1
            Dgw_v.Rows(ii).Cells(4).Value = krs
            Dgw_v.Rows(ii).Cells(5).Value = newdata4

            If itq Mod 100 = 0 Then        '进度指示
                ta = ta + 1
                Bar.Value = ta
            End If
        Next

        For i = 0 To Dgw_v.RowCount - 1
            ' Column 4 holds the Integer krs assigned above, so this comparison is numeric.
            If Dgw_v.Rows(i).Cells(4).Value > 0 Then Dgw_v.Rows(i).Cells(4).Style.ForeColor = Color.Red
        Next


        ' Sorting is disabled so that clicking a header cannot move the summary rows added below,
        ' or reorder rows whose counts depend on their position.
        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        Dgw_v.Columns(Dgw_v.ColumnCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Both headers show the window size actually scanned, which can be smaller than tq when
        ' there are fewer draws.
        Dgw_v.Columns(4).HeaderText = "近【" & itq & "】期内" & vbCrLf & "本期尾组重现次数"
        Dgw_v.Columns(5).HeaderText = "近【" & itq & "】期内" & vbCrLf & "本期尾组重现期期号"

        newdata = ""
        newdata1 = ""

        ' Starts at length 3, so counts for shorter groups are kept in cdTJ but not listed.
        For ii = 3 To cdTJ.Length - 1
            ' Each line shows the length, its count padded to 4, and its share of itq. For
            ' example, 12 groups of length 4 among 50 draws shows "【4】:  12  24%".
            newdata = newdata & "【" & ii.ToString & "】:" & cdTJ(ii).ToString.PadLeft(4) & " " & Format(cdTJ(ii) / itq * 100, "0").PadLeft(3) & "%" & vbCrLf
        Next


        ' Share of listed draws that had at least one earlier repeat. For example, itemp = 20 and
        ' itq = 50 gives " 40%".
        newdata1 = Format(itemp / itq * 100, "0").PadLeft(3) & "%"

        ' A blank spacer row, left without the khaki coloring that the two rows after it get.
        Dgw_v.Rows.Add()

        Dgw_v.Rows.Add("数据:", "统计期数: " & itq, "长度/次数/比率", "", "重出比率", "          功能说明")

        Dgw_v.Rows.Add("", "", newdata, "", newdata1, "    检验当期开出尾组,在选定的开奖历史范围内是否整体重现。")

        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 45

        ' Colors exactly the last two rows: the summary header row and the data row.
        For ii = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 2 Step -1
            For i = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(ii).Cells(i).Style.BackColor = Color.Khaki
            Next

        Next

        Bar.Value = 0
        Bar.Visible = False

        ' Selects the first cell of the last summary row so that the summary is scrolled into
        ' view.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)

    End Sub
#End Region

End Class
