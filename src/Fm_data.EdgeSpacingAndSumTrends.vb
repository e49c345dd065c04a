' Builds omission tables in the Dgw_v grid from the draws listed in Dgw_d (period in column 0,
' result text in column 1). Each routine reduces every draw to one category value: an edge spacing
' from KFUN.F_bju, a spacing from KFUN.F_jianqu, or one of eight digit sums and products cut to
' their last digit. It keeps, for each value, the number of draws since it last appeared. Counting
' starts at the oldest draw, but only the last draws chosen in Cmb_d_q are shown. Each routine
' rebuilds Dgw_v from scratch, steps the Bar progress bar and appends summary rows of labels, hit
' counts and longest past gaps.
Imports System.Data.OleDb
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

#Region "-----遗漏统计-----"

#Region "-----遗漏统计-----边距统计-----"
    ''' <summary>
    ''' Builds the edge-spacing table, where each draw maps to one value from 0 to zl that picks its
    ''' column. Dgw_v is cleared first, so whatever it showed before is replaced.
    ''' </summary>
    Private Sub S_zs_bianju() '-----边距统计-----
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim I, K, zl, zls As Integer
        ' zl is the highest category value, so there are zl+1 value columns; zls is passed on to
        ' KFUN.F_bju. Any Datacode not above 0 takes the 10-position branch.
        If Datacode > 0 Then '-- 3d/p3/p5
            zl = 6  '--列数,开奖号码的种类数
            zls = 5  '--循环数,开奖号码位数
        Else '-- 10位盘--快乐8十球玩法
            zl = 10  '--列数,开奖号码的种类数
            zls = 4  '--循环数,开奖号码位数
        End If

        '-----定义DataGridView的列-----
        Dim c(zl + 3) As DataGridViewTextBoxColumn
        ' c has zl+4 slots: period, result, spacing, then zl+1 value columns. With zl = 6 the grid
        ' gets 10 columns, the last seven labelled 0 to 6.
        For I = 0 To c.Length - 1
            c(I) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(c(I))
        Next

        '-----设定列的表头-----
        Dgw_v.Columns(0).Width = 65 : Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1 : Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).HeaderText = "期号" : Dgw_v.Columns(1).HeaderText = "开奖结果"
        ' Forces the form to repaint now, so the new headers appear before the long loop below
        ' runs.
        Me.Update() '重新生成Datagridview

        Dgw_v.Columns(2).DividerWidth = 1 : Dgw_v.Columns(2).HeaderText = "边距"
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        For I = 3 To Dgw_v.ColumnCount - 1 '从第4列开始，设置表头名称和颜色
            Dgw_v.Columns(I).HeaderText = (I - 3).ToString
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.Gray
        Next

        '----遗漏统计--
        Dim N1, N2, SR As Integer
        Dim N3, N4, N5, N6 As Integer
        N1 = 0 : N2 = 0 : N4 = 0 : N5 = 0 : N6 = 0 : N3 = 0
        ' N1 counts source rows whose result text is not empty, since VB compares Nothing as an
        ' empty string. ToString is called straight on the cell value, so every row's result cell
        ' must hold a value.
        For I = 0 To Dgw_d.RowCount - 1 '计算实际期数
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then N1 = N1 + 1
        Next
        ' SR is the display window: 50 by default, every counted draw for 全部, otherwise the chosen
        ' number. Val turns non-numeric text into 0, which leaves no data rows shown.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            SR = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            SR = N1
        Else
            SR = Val(Cmb_d_q.Text)
        End If
        Bar.Value = 0 : Bar.Visible = True '设置进度条
        ' One bar step per 100 source rows. For example, 250 rows give Maximum = 3 and the loop
        ' reaches 2, so Value stays within range.
        Bar.Maximum = CInt(Int(Dgw_d.RowCount / 100) + 1)
        ' Y holds each value's current run of draws since it last appeared, and F counts hits
        ' inside the display window only. J keeps the longest run that ended in a hit. All three
        ' are indexed 0..zl, so F_bju must return a value in that range.
        Dim Y() As Integer : ReDim Y(zl)   '--期数,
        Dim F() As Integer : ReDim F(zl)   '--出现次数,初值=0
        Dim J() As Integer : ReDim J(zl)   '--历史最大遗漏,初值=0
        Dim qh As String = ""
        Dim ks As String = ""

        For I = 0 To Dgw_d.RowCount - 1
            N3 = 0 : N5 = N5 + 1 '---遗漏统计---
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                N2 = N2 + 1
                qh = Dgw_d.Rows(I).Cells(0).Value
                ks = Dgw_d.Rows(I).Cells(1).Value
                ' Only 3D/P3/P5 results are sorted before the spacing is taken; 10-position
                ' results are used as read.
                If Datacode > 0 Then ks = KFUN.F_sortstr(ks, 1) '3d/p3/p5--开奖号大小号排序/2位合一
                N3 = KFUN.F_bju(ks, zls)
                ' The gap is recorded before its run is reset, so J only counts gaps closed by a
                ' hit. A still-open run longer than J is not included.
                If Y(N3) >= J(N3) Then J(N3) = Y(N3)
                ' KM marks the slot that hit this draw, so the loop below resets that slot to 0
                ' and steps every other slot by one. This relies on no running count being equal
                ' to KM. Example: Y(2) = 3 and the draw gives 5, so Y(2) becomes 4 and Y(5)
                ' becomes 0.
                Y(N3) = KM '--统计边距为当前为初值
                For K = 0 To Y.Length - 1
                    If Y(K) <> KM Then
                        Y(K) = Y(K) + 1
                    Else
                        Y(K) = 0
                    End If
                Next


                ' Only the last SR non-empty draws are listed, while Y runs from the first draw,
                ' so the gaps shown include earlier history. With N1 = 120 and SR = 50, draws 71
                ' to 120 are listed; an SR above N1 lists them all.
                If N2 > N1 - SR Then
                    N4 = N4 + 1
                    ' PadLeft(2) keeps single-digit spacings two characters wide for alignment.
                    Dgw_v.Rows.Add(qh, ks, N3.ToString.PadLeft(2))
                    For K = 0 To Y.Length - 1
                        If Y(K) = 0 Then
                            F(K) = F(K) + 1
                            ' N4 - 1 is the row just added, since the grid was emptied and rows
                            ' are appended in order before any sort.
                            Dgw_v.Rows(N4 - 1).Cells(K + 3).Value = "●"
                            Dgw_v.Rows(N4 - 1).Cells(K + 3).Style.ForeColor = Color.Red
                        Else
                            ' Runs of 358 or more show as ○ rather than a number.
                            If Y(K) < 358 Then
                                Dgw_v.Rows(N4 - 1).Cells(K + 3).Value = Y(K)
                            Else
                                Dgw_v.Rows(N4 - 1).Cells(K + 3).Value = "○"
                            End If
                        End If
                    Next
                End If

            End If
            ' N5 counts every source row, empty ones included, so the bar follows raw rows rather
            ' than draws.
            If N5 Mod 100 = 0 Then '-进度条显示
                N6 = N6 + 1
                Bar.Value = N6
            End If
        Next
        Bar.Value = 0 : Bar.Visible = False

        '----DataGridView属性设置----
        For I = 0 To Dgw_v.ColumnCount - 1 '-----datagridview禁止排序-----
            Dgw_v.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        ' The sort runs before the summary rows are appended, so those rows stay at the bottom.
        Dgw_v.Sort(Dgw_v.Columns(0), ComponentModel.ListSortDirection.Ascending)
        Dgw_v.Rows.Add("开奖期", "【点击可模拟】")
        ' This row puts N4, the number of draws shown, in column 1 and repeats the value labels
        ' under the value columns.
        Dgw_v.Rows.Add("统计期数", N4)
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = (I - 3).ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next
        Dgw_v.Rows.Add("", "", "次数→")
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = F(I - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next
        For I = 0 To J.Length - 1
            ' Longest gaps above 358 are reported as 0, while exactly 358 is kept.
            If J(I) > 358 Then J(I) = 0 '去掉重合期
        Next
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = J(I - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Khaki
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next

        ' Four summary rows were just added, so this always holds. Making the last row current
        ' scrolls the grid to the bottom.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
#End Region

#Region "-----遗漏统计-----间距统计-----"
    ''' <summary>
    ''' Builds the same kind of table as S_zs_bianju, but the category is KFUN.F_jianqu(ks, 0, 1).
    ''' Only Datacode = 0 gives 10 as the highest value.
    ''' </summary>
    Private Sub S_zs_jianju() '遗漏统计
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim I, K As Integer
        Dim zl As Integer = 0   '--列数
        If Datacode = 0 Then  '--快乐8 10位盘
            zl = 10   '--开奖号码种类数
        Else                  '--P3/3D/P5
            zl = 6    '--开奖号码种类数
        End If

        '-----定义DataGridView的列-----
        Dim c(zl + 3) As DataGridViewTextBoxColumn
        For I = 0 To c.Length - 1
            c(I) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(c(I))
        Next

        '-----设定列的表头-----
        Dgw_v.Columns(0).Width = 65 : Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1 : Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).HeaderText = "期号" : Dgw_v.Columns(1).HeaderText = "开奖结果"
        Me.Update() '重新生成Datagridview

        Dgw_v.Columns(2).DividerWidth = 1 : Dgw_v.Columns(2).HeaderText = "间距"
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        For I = 3 To Dgw_v.ColumnCount - 1 '从第4列开始，设置表头名称和颜色
            Dgw_v.Columns(I).HeaderText = (I - 3).ToString
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.Gray
        Next

        '----遗漏统计--
        Dim N1, N2, SR As Integer
        Dim N3, N4, N5, N6 As Integer
        N1 = 0 : N2 = 0 : N4 = 0 : N5 = 0 : N6 = 0 : N3 = 0
        For I = 0 To Dgw_d.RowCount - 1 '计算实际期数
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then N1 = N1 + 1
        Next
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            SR = 50   '  初始设定值
        ElseIf Cmb_d_q.Text = "全部" Then
            SR = N1   '  直接赋值当前记录期数
        Else
            SR = Val(Cmb_d_q.Text)
        End If
        Bar.Value = 0 : Bar.Visible = True '设置进度条
        Bar.Maximum = CInt(Int(Dgw_d.RowCount / 100) + 1)
        ' The arrays again span 0..zl, so F_jianqu must return a value in that range or Y(N3)
        ' fails.
        Dim Y() As Integer : ReDim Y(zl)   '--期数,
        Dim F() As Integer : ReDim F(zl)   '--出现次数,初值=0
        Dim J() As Integer : ReDim J(zl)   '--历史最大遗漏,初值=0
        Dim qh As String = ""
        Dim ks As String = ""
        For I = 0 To Dgw_d.RowCount - 1
            N3 = 0 : N5 = N5 + 1 '---遗漏统计---
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                N2 = N2 + 1
                qh = Dgw_d.Rows(I).Cells(0).Value
                ks = Dgw_d.Rows(I).Cells(1).Value
                ' Every result is sorted here whatever Datacode is, unlike the edge-spacing table.
                ks = KFUN.F_sortstr(ks, 1)
                N3 = KFUN.F_jianqu(ks, 0, 1)
                ' As in the edge-spacing table, a gap is recorded only when a hit closes it,
                ' before KM resets the slot.
                If Y(N3) >= J(N3) Then J(N3) = Y(N3)
                Y(N3) = KM '--统计间距为当前为初值
                For K = 0 To Y.Length - 1
                    If Y(K) <> KM Then
                        Y(K) = Y(K) + 1
                    Else
                        Y(K) = 0
                    End If
                Next


                ' Same window rule: only draws after the first N1 - SR non-empty ones get a row.
                If N2 > N1 - SR Then
                    N4 = N4 + 1
                    Dgw_v.Rows.Add(qh, ks, N3.ToString.PadLeft(2))
                    For K = 0 To Y.Length - 1
                        If Y(K) = 0 Then
                            F(K) = F(K) + 1
                            Dgw_v.Rows(N4 - 1).Cells(K + 3).Value = "●"
                            Dgw_v.Rows(N4 - 1).Cells(K + 3).Style.ForeColor = Color.Red
                        Else
                            If Y(K) < 358 Then
                                Dgw_v.Rows(N4 - 1).Cells(K + 3).Value = Y(K)
                            Else
                                Dgw_v.Rows(N4 - 1).Cells(K + 3).Value = "○"
                            End If
                        End If
                    Next
                End If

            End If
            If N5 Mod 100 = 0 Then '-进度条显示
                N6 = N6 + 1
                Bar.Value = N6
            End If
        Next
        Bar.Value = 0 : Bar.Visible = False

        '----DataGridView属性设置----
        For I = 0 To Dgw_v.ColumnCount - 1 '-----datagridview禁止排序-----
            Dgw_v.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        ' Sorting by period happens before the summary rows, which keeps them last.
        Dgw_v.Sort(Dgw_v.Columns(0), ComponentModel.ListSortDirection.Ascending)
        Dgw_v.Rows.Add("开奖期", "【点击可模拟】")
        Dgw_v.Rows.Add("统计期数", N4)
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = (I - 3).ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next
        Dgw_v.Rows.Add("", "", "次数→")
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = F(I - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next
        For I = 0 To J.Length - 1
            ' Values above 358 become 0, matching the edge-spacing table.
            If J(I) > 358 Then J(I) = 0 '去掉重合期
        Next
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = J(I - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Khaki
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next

        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)

    End Sub
#End Region

#Region "-----遗漏统计-----5-9-选择-----"
    ''' <summary>
    ''' s picks the tracked value and matches the headers in str, so any s outside 0 to 7 fails at
    ''' str(s). X = 1 sorts the result digits first. Each value is cut to its last digit, which
    ''' fixes the columns at ten, labelled 0 to 9.
    ''' </summary>
    Private Sub S_zs_allhe(ByVal s As Integer, ByVal X As Integer) '--遗漏统计=和值,尾差值,乘积,间距
        Dim I, K As Integer
        Dim N1, N2, SR, N3, N6, N7, N8, N9 As Integer

        Dim zl As Integer = 10 '--列数
        Dim zh As String = "", ks As String = "", TI As String = ""
        Dim Y(9) As Integer  '-- 遗漏值统计
        Dim F(9) As Integer  '-- 出现次数统计
        Dim J(9) As Integer  '-- 最大遗漏统计

        '---清空DataGridView的行及列---
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        '-----定义DataGridView的列-----
        Dim c(zl + 2) As DataGridViewTextBoxColumn
        ' zl + 3 columns are made: period, result, derived value, then ten columns for 0 to 9.
        For I = 0 To c.Length - 1
            c(I) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(c(I))
        Next

        If X = 1 Then  '---复选
            If Datacode > 0 Then '-- 3d/p3/p5
                TI = "开奖结果" & vbCrLf & "[大小顺序]"
            Else                 '-- 10位,只有大小顺序
                TI = "开奖结果"
            End If
        Else    '--单选
            If Datacode > 0 Then '-- 3d/p3/p5
                TI = "开奖结果" & vbCrLf & "[出号顺序]"
            Else                 '-- 10位,只有大小顺序
                TI = "开奖结果"
            End If
        End If
        '-----设定列的表头-----
        Dgw_v.Columns(0).Width = 65 : Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(2).Width = 65
        Dgw_v.Columns(0).HeaderText = "期号" : Dgw_v.Columns(1).HeaderText = "开奖号"
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1 : Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue

        Dim str(7) As String
        str(0) = "开奖合"
        str(1) = "首/尾合"
        str(2) = "前3位合"
        str(3) = "中3位合"
        str(4) = "后3位合"
        str(5) = "1/5尾差"
        str(6) = "尾位积合"
        str(7) = "间距合"
        Dgw_v.Columns(2).HeaderText = str(s)
        '---定义表头--
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(I).HeaderText = (I - 3).ToString
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.Gray
        Next

        For I = 0 To Dgw_v.ColumnCount - 1 '-----datagridview禁止排序-----
            Dgw_v.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The sort runs here on the still-empty grid, before any draw rows are added.
        Dgw_v.Sort(Dgw_v.Columns(0), ComponentModel.ListSortDirection.Ascending)


        '----遗漏统计--
        N1 = 0 : N2 = 0 : N6 = 0 : N7 = 0 : N9 = 0 : N8 = 0
        For I = 0 To Dgw_d.RowCount - 1  '-- 计算实际期数
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then N1 = N1 + 1
        Next

        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            SR = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            SR = N1
        Else
            SR = Val(Cmb_d_q.Text)
        End If
        Bar.Value = 0 : Bar.Visible = True '设置进度条
        Bar.Maximum = CInt(Int(Dgw_d.RowCount / 100) + 1)
        '----计算期数
        For I = 0 To Dgw_d.RowCount - 1
            N6 = N6 + 1
            zh = "" : ks = "" : N3 = 0
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                N2 = N2 + 1
                zh = Dgw_d.Rows(I).Cells(0).Value
                ks = Dgw_d.Rows(I).Cells(1).Value
                If X = 1 Then ks = KFUN.F_sortstr(ks, 1) '-- 复选位时,排序号码顺序
                ' Digits are read at character positions 2, 5, 8, 11 and 14, one every third
                ' character. Mid past the end gives an empty string and Val turns it into 0, so a
                ' missing fifth digit counts as 0.
                If s = 0 Then '--和值
                    ' Example: digits 3, 8, 5, 9, 6 sum to 31, which the Mod below turns into 1.
                    For K = 2 To ks.Length Step 3 : N3 = N3 + Val(Mid(ks, K, 1)) : Next
                ElseIf s = 1 Then '-首尾位相加
                    N3 = Val(Mid(ks, 2, 1)) + Val(Mid(ks, 14, 1))
                ElseIf s = 2 Then  '前3位和值
                    For K = 2 To 8 Step 3 : N3 = N3 + Val(Mid(ks, K, 1)) : Next
                ElseIf s = 3 Then  '中3位和值
                    For K = 5 To 11 Step 3 : N3 = N3 + Val(Mid(ks, K, 1)) : Next
                ElseIf s = 4 Then  '后3位和值
                    For K = 8 To 14 Step 3 : N3 = N3 + Val(Mid(ks, K, 1)) : Next
                ElseIf s = 5 Then  '第1,5位 相减
                    ' With first digit 3 and fifth digit 6, this gives 3.
                    N3 = Math.Abs(Val(Mid(ks, 2, 1)) - Val(Mid(ks, 14, 1)))
                ElseIf s = 6 Then   '1-5位乘积
                    N3 = KFUN.F_WeiWeijihe(ks, 1, 1)
                ElseIf s = 7 Then   '2个号码不相同的间距
                    N3 = KFUN.F_jianqu(ks, 1, 1)
                End If
                '------------------------------
                N3 = N3 Mod 10   '--去掉10/100位只保留个位
                If Y(N3) >= J(N3) Then J(N3) = Y(N3)
                Y(N3) = KM '--统计边距为当前为初值
                For K = 0 To Y.Length - 1
                    If Y(K) <> KM Then
                        Y(K) = Y(K) + 1
                    Else
                        Y(K) = 0
                    End If
                Next

                ' Same window as the other tables; N7 counts the rows shown and marks the row just
                ' added.
                If N2 > N1 - SR Then
                    N7 = N7 + 1
                    Dgw_v.Rows.Add(zh, ks, N3)
                    For K = 0 To 9
                        If Y(K) = 0 Then
                            F(K) = F(K) + 1
                            Dgw_v.Rows(N7 - 1).Cells(K + 3).Value = "●"
                        Else
                            If Y(K) < 358 Then
                                Dgw_v.Rows(N7 - 1).Cells(K + 3).Value = Y(K)
                            Else
                                Dgw_v.Rows(N7 - 1).Cells(K + 3).Value = "○"
                            End If
                        End If
                    Next
                End If

            End If
            If N6 Mod 100 = 0 Then '-进度条显示
                N9 = N9 + 1
                Bar.Value = N9
            End If
        Next
        '---标红
        For I = 0 To Dgw_v.RowCount - 1
            For K = 3 To Dgw_v.ColumnCount - 1
                ' This pass must run before the summary rows are added. The 开奖期 row leaves columns
                ' 3 onward without values, and ToString on such a cell would fail.
                If Dgw_v.Rows(I).Cells(K).Value.ToString = "●" Then
                    Dgw_v.Rows(I).Cells(K).Style.ForeColor = Color.Red
                End If
            Next
        Next
        '-- 最大遗漏大于358的设为0 
        For I = 0 To J.Length - 1
            ' Gaps above 358 are reported as 0, as in the other two tables.
            If J(I) > 358 Then J(I) = 0
        Next
        Bar.Value = 0 : Bar.Visible = False

        ' The summary rows follow the same order as the other tables: a marker row, the label row
        ' with N7, hit counts, then longest gaps.
        Dgw_v.Rows.Add("开奖期", "可模拟")
        Dgw_v.Rows.Add("统计期数", N7)
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = (I - 3).ToString
        Next
        Dgw_v.Rows.Add("", "", "次数→")
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next
        For I = 3 To Dgw_v.ColumnCount - 1 '--出现次数
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = F(I - 3)
        Next
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For I = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Value = J(I - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Khaki
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
        Next

        ' Always true after the summary rows; moving the current cell scrolls to the bottom.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)


    End Sub
#End Region

#End Region

End Class
