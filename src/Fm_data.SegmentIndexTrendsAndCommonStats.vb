' Builds three trend and statistics tables in the Dgw_v grid, using KFUN helpers for the per-draw
' measures. S_zs_haoDuan and S_zs_ToHeart follow one pattern. They count the drawn rows of Dgw_d
' and take from Cmb_d_q how many of the latest to show. They then walk every row in grid order,
' keeping a miss counter per value column that the KM marker resets on a hit, and add grid rows
' only for the shown window. Finally they sort by period and append summary rows. S_TJ_offen
' instead computes 21 numeric measures for each draw row already in Dgw_v and writes them into its
' value columns. All three move the shared Bar progress bar one step per 100 rows and end by
' selecting the last row.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    '******052*********
    '********************
#Region "走势统计您"
    '分段
    Private Sub S_zs_haoDuan()
        ' Clearing both rows and columns rebuilds Dgw_v from scratch; rows added below are later
        ' addressed as Rows(ii - 1), which holds only because the grid starts empty.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0

        Dim a, b As Integer
        Dim s(4) As String
        ' Datacode 0 splits 01-15 into five segments of three; any other value splits 01-11
        ' unevenly. The labels head columns 3 to 7 and are repeated in the 统计期数 summary row.
        If Datacode = 0 Then
            s(0) = "A段 (01-03)"
            s(1) = "B段 (04-06)"
            s(2) = "C段 (07-09)"
            s(3) = "D段 (10-12)"
            s(4) = "E段 (13-15)"
        Else
            s(0) = "A段 (01-02)"
            s(1) = "B段 (03-04)"
            s(2) = "C段 (05-07)"
            s(3) = "D段 (08-09)"
            s(4) = "E段 (10-11)"
        End If

        ' Maps a nonzero count s6(b) from 1 to 10 to a circled digit; index 0 is never displayed
        ' because a zero count takes the miss branch.
        Dim s4(10) As String
        s4(0) = ""
        s4(1) = "①"
        s4(2) = "②"
        s4(3) = "③"
        s4(4) = "④"
        s4(5) = "⑤"
        s4(6) = "⑥"
        s4(7) = "⑦"
        s4(8) = "⑧"
        s4(9) = "⑨"
        s4(10) = "⑩"
        ' Eight columns: period, draw, empty-segment count, then one column per segment at index b
        ' + 3.
        Dim c(7) As DataGridViewTextBoxColumn
        For a = 0 To c.Length - 1
            c(a) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(c(a))
        Next

        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(2).Width = 50
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(2).DividerWidth = 1

        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque

        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"

        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(2).HeaderText = "空段数"
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        For a = 0 To s.Length - 1
            Dgw_v.Columns(a + 3).HeaderText = s(a)
            Dgw_v.Columns(a + 3).DefaultCellStyle.ForeColor = Color.Gray
        Next

        Dim bh, n, m As Integer, ii, jj, c1, jd As Integer
        Dim s6(4), zhoushu(4), kg As Integer
        ii = 0 '提示总数
        jj = 0 '详细总数
        kg = 0 '空个数
        c1 = 0
        n = 0 '对比是否相同
        ' c1 counts rows with a non-empty draw; the window test n > c1 - m below uses it so that
        ' only the last m drawn rows are displayed.
        For a = 0 To Dgw_d.RowCount - 1
            If Not Dgw_d.Rows(a).Cells(1).Value.ToString = Nothing Then
                c1 += 1
            End If
        Next
        '选择资料
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            ' No choice or the placeholder shows 50 periods; otherwise Val of the text gives the
            ' count, so text without leading digits yields 0 and no rows are displayed.
            m = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            m = c1
        Else
            m = Val(Cmb_d_q.Text)
        End If
        '进度条
        Bar.Value = 0
        Bar.Visible = True
        ' One bar step per 100 rows plus one spare, e.g. 250 rows gives Maximum 3 and the loop
        ' moves the bar to 2, so Value stays within Maximum.
        Bar.Maximum = Int(CDbl(Dgw_d.RowCount) / 100) + 1
        Dim iqi As String = ""
        Dim zhsss As String = ""
        Dim Yl(4) As Integer '遗漏
        Dim K1(4) As Integer

        For a = 0 To Dgw_d.RowCount - 1
            kg = 0
            bh += 1

            If Not Dgw_d.Rows(a).Cells(1).Value.ToString = Nothing Then
                n += 1
                iqi = Dgw_d.Rows(a).Cells(0).Value
                zhsss = Dgw_d.Rows(a).Cells(1).Value
                ' For any Datacode other than 0 the draw is sorted before segmenting and is also
                ' displayed sorted; Datacode 0 draws are used as stored.
                If Datacode > 0 Then zhsss = KFUN.F_sortstr(zhsss, 1)
                jj = KFUN.F_haoDuan(zhsss, Datacode, 1)
                ' F_haoDuan mode 1 gives the empty-segment count and mode 0 an indexable
                ' per-segment result; s6 is declared outside the loop and only slots 0 to KK6 are
                ' overwritten here.
                Dim KK6 As Integer = KFUN.F_haoDuan(zhsss, Datacode, 0).length - 1
                For b = 0 To KK6
                    s6(b) = KFUN.F_haoDuan(zhsss, Datacode, 0)(b)
                Next
                ' A nonzero s6(b) marks segment b as hit: the miss run that just ended is folded
                ' into the record K1, then KM flags the slot so the next loop sets it to 0.
                For b = 0 To s6.Length - 1
                    If s6(b) <> Nothing Then
                        If Yl(b) > K1(b) Then K1(b) = Yl(b)
                        Yl(b) = KM
                    End If
                Next

                ' Hit slots go from KM to 0 and every other slot grows by one; e.g. a segment
                ' missed in three rows then hit reads 1, 2, 3, then 0, and K1 becomes at least 3.
                ' The counters run over every drawn row, so the first displayed row already
                ' carries misses from hidden history.
                For b = 0 To Yl.Length - 1
                    If Yl(b) <> KM Then
                        Yl(b) = Yl(b) + 1
                    Else
                        Yl(b) = 0
                    End If
                Next
                '-------------------------
                If n > c1 - m Then
                    ii += 1
                    Dgw_v.Rows.Add(iqi, zhsss, jj)
                    For b = 0 To s6.Length - 1
                        If s6(b) <> Nothing Then
                            zhoushu(b) += 1
                            ' Hit cells show the circled count in red; miss cells show the running
                            ' miss, or ○ once it reaches 358 or more.
                            Dgw_v.Rows(ii - 1).Cells(b + 3).Value = s4(s6(b))
                            Dgw_v.Rows(ii - 1).Cells(b + 3).Style.ForeColor = Color.Red

                        Else
                            If Yl(b) < 358 Then
                                Dgw_v.Rows(ii - 1).Cells(b + 3).Value = Yl(b)
                            Else
                                Dgw_v.Rows(ii - 1).Cells(b + 3).Value = "○"
                            End If
                        End If
                    Next
                End If
            End If
            '进度条
            If bh Mod 100 = 0 Then
                jd += 1
                Bar.Value = jd
            End If
        Next

        Bar.Value = 0
        Bar.Visible = False
        For a = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(a).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(a).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        ' Sorting before the summary rows are added keeps those rows at the bottom of the grid.
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        '增加信息行----------------------
        Dgw_v.Rows.Add("开奖期", "【点击可模拟】")
        ' 统计期数 holds the number of displayed rows, and its segment cells repeat the segment labels
        ' as a footer.
        Dgw_v.Rows.Add("统计期数", ii)
        '---------------
        For a = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Value = s(a - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.ForeColor = Color.Black
        Next

        ' This row gives, per segment, how many displayed rows hit it.
        Dgw_v.Rows.Add("", "② 该段出号个数", "次数→")
        For a = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Value = zhoushu(a - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.ForeColor = Color.Black
        Next
        '遗漏实现
        For a = 0 To K1.Length - 1
            ' K1 takes a run's length only when the segment is hit again, and a record above 358
            ' is shown as 0, matching the ○ cutoff.
            If K1(a) > 358 Then K1(a) = 0
        Next
        Dgw_v.Rows.Add("", "历史最大遗漏")

        For a = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Value = K1(a - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.BackColor = Color.Khaki
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.ForeColor = Color.Black
        Next
        ' Selecting a cell in the last summary row scrolls the grid to the bottom.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

    '走势
    Private Sub S_zs_ToHeart(ByVal s As Integer)
        ' s picks the index: 0 向心, 1 对称, 2 聚合, 3 同位波动, 4 综合复杂; any other value leaves the header
        ' blank and k1 at 0 for every row.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim sj, s1, ss As String
        Dim bjm As String = "01 02 03 04 05"
        sj = ""
        s1 = ""
        ss = ""
        If s = 0 Then sj = "向心指数"
        If s = 1 Then sj = "对称指数"
        If s = 2 Then sj = "聚合指数"
        If s = 3 Then sj = "同位波动指数"
        If s = 4 Then sj = "综合复杂指数"


        ' Six columns: period, draw, index value, then columns 3 to 5 headed 0, 1 and 2, one for
        ' each possible index value.
        Dim c(5) As DataGridViewTextBoxColumn
        Dim a, b As Integer
        For a = 0 To c.Length - 1
            c(a) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(c(a))
        Next

        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(2).Width = 65

        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(2).DividerWidth = 1

        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque

        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"

        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(2).HeaderText = sj
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        For a = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(a).HeaderText = (a - 3).ToString
            Dgw_v.Columns(a).DefaultCellStyle.ForeColor = Color.Gray
        Next

        Dim bh, n As Integer
        Dim jj, kk As Integer
        Dim k1 As Integer
        jj = 0 '提示总数
        kk = 0 '详细总数
        bh = 0 '对比是否相同
        k1 = 0
        For a = 0 To Dgw_d.RowCount - 1
            If Not Dgw_d.Rows(a).Cells(1).Value.ToString = Nothing Then
                jj += 1
            End If
        Next
        ' Same window rule as the segment view: 50 by default, every drawn row for 全部, otherwise
        ' Val of the text.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            n = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            n = jj
        Else
            n = Val(Cmb_d_q.Text)
        End If
        Dim rex As Integer
        Dim n1 As Integer
        '进度条
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(CDbl(Dgw_d.RowCount) / 100) + 1
        Dim fenw(2) As Integer
        Dim zuida(2) As Integer
        Dim zhoushu(2) As Integer
        For a = 0 To Dgw_d.RowCount - 1
            k1 = 0
            bh += 1
            ' The previous draw for 同位波动 and 综合复杂 comes from the nearest row above that holds a
            ' draw; the first row uses the fixed 01 02 03 04 05.
            If a > 0 Then
                If Dgw_d.Rows(a - 1).Cells(1).Value.ToString <> Nothing Then bjm = Dgw_d.Rows(a - 1).Cells(1).Value.ToString
            End If

            If Not Dgw_d.Rows(a).Cells(1).Value.ToString = Nothing Then
                kk += 1

                s1 = Dgw_d.Rows(a).Cells(0).Value
                ss = Dgw_d.Rows(a).Cells(1).Value
                ss = KFUN.F_sortstr(ss, 1)
                bjm = KFUN.F_sortstr(bjm, 1)
                ' k1 indexes fenw, zuida and zhoushu, which have only slots 0 to 2, and there
                ' are only three value columns, so each index function must return 0, 1 or 2.
                If s = 0 Then k1 = KFUN.F_ToHeart(ss, Datacode)
                If s = 1 Then k1 = KFUN.F_symmetry(ss, Datacode)
                If s = 2 Then k1 = KFUN.F_Polymerize(ss, Datacode)
                If s = 3 Then k1 = KFUN.F_boli(ss, bjm, Datacode)
                If s = 4 Then k1 = KFUN.F_Acss(ss, bjm, Datacode)
                ' Same miss bookkeeping as the segment view, but only slot k1 is hit per row, so
                ' exactly one of the three value columns reads 0, shown as ●, in every displayed
                ' row.
                If fenw(k1) > zuida(k1) Then zuida(k1) = fenw(k1)
                fenw(k1) = KM

                For b = 0 To fenw.Length - 1
                    If fenw(b) <> KM Then
                        fenw(b) = fenw(b) + 1
                    Else
                        fenw(b) = 0
                    End If
                Next

                ' rex counts displayed rows and doubles as the index of the row just added.
                If kk > jj - n Then
                    rex += 1
                    Dgw_v.Rows.Add(s1, ss, k1)
                    For b = 0 To fenw.Length - 1
                        If fenw(b) = 0 Then
                            zhoushu(b) += 1
                            Dgw_v.Rows(rex - 1).Cells(b + 3).Value = "●"
                            Dgw_v.Rows(rex - 1).Cells(b + 3).Style.ForeColor = Color.Red
                        Else
                            If fenw(b) < 358 Then
                                Dgw_v.Rows(rex - 1).Cells(b + 3).Value = fenw(b)
                            Else
                                Dgw_v.Rows(rex - 1).Cells(b + 3).Value = "○"
                            End If
                        End If
                    Next
                End If
            End If
            '进度条
            If bh Mod 100 = 0 Then
                n1 += 1
                Bar.Value = n1
            End If
        Next
        '************************
        Bar.Value = 0
        Bar.Visible = False
        For a = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(a).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(a).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Dgw_v.Rows.Add("开奖期", "【点击可模拟】")
        Dgw_v.Rows.Add("统计期数", rex)
        For a = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Value = a - 3
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.ForeColor = Color.Black
        Next

        Dgw_v.Rows.Add("", "", "次数→")

        For a = 3 To Dgw_v.ColumnCount - 1
            ' Count, then share of displayed rows rounded to a whole percent: 12 hits in 50 rows
            ' gives "12   24%".
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Value = zhoushu(a - 3) & Space(3) & Format(zhoushu(a - 3) / rex * 100, "0").PadLeft(2) & "%"
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.ForeColor = Color.Black
        Next
        For a = 0 To zuida.Length - 1
            ' Records above 358 are shown as 0, matching the ○ cutoff used for running misses.
            If zuida(a) > 358 Then zuida(a) = 0
        Next

        Dgw_v.Rows.Add("", "历史最大遗漏")

        For a = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Value = zuida(a - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.BackColor = Color.Khaki
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(a).Style.ForeColor = Color.Black
        Next
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

    '走势统计
    Private Sub S_TJ_offen()

        ' The rest of this method depends on Dgw_v already holding one draw per row in column 1,
        ' and on the value columns from index 2 numbering no more than the 21 labels in sj.
        S_addcolumn_zs(22, 1)
        Dim bw As Integer
        Dim aa, bb, cc, gg As Integer
        ' bw is the big/small threshold for 大和 and 小和: numbers above 7 count as big for Datacode
        ' 0, above 5 otherwise.
        If Datacode = 0 Then
            bw = 7
        Else
            bw = 5
        End If

        Dim sj(20) As String
        sj(0) = "边距"
        sj(1) = "间距"
        sj(2) = "散度"
        sj(3) = "偏度"
        sj(4) = "和值"
        sj(5) = "尾和"
        sj(6) = "奇和"
        sj(7) = "偶和"
        sj(8) = "质和"
        sj(9) = "合和"
        sj(10) = "大和"
        sj(11) = "小和"
        sj(12) = "尾组"
        sj(13) = "连数"
        sj(14) = "连组"
        sj(15) = "大邻"
        sj(16) = "小邻"
        sj(17) = "尾位积合"
        sj(18) = "向心"
        sj(19) = "对称"
        sj(20) = "聚合"

        ' Four-bit patterns marking which adjacent gaps equal 1. Index 0 has no consecutive pair,
        ' indices 1 to 10 hold one unbroken run, and 11 to 15 hold two separate runs; that index
        ' range decides 连组 below.
        Dim aa1(15) As String
        aa1(0) = "0000"
        aa1(1) = "1111"
        aa1(2) = "0001"
        aa1(3) = "0010"
        aa1(4) = "1000"
        aa1(5) = "0011"
        aa1(6) = "0100"
        aa1(7) = "0110"
        aa1(8) = "0111"
        aa1(9) = "1100"
        aa1(10) = "1110"
        aa1(11) = "0101"
        aa1(12) = "1001"
        aa1(13) = "1010"
        aa1(14) = "1011"
        aa1(15) = "1101"

        For aa = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(aa).HeaderText = sj(aa - 2)
        Next
        ' Splits the width left after columns 0 and 1, less one pixel per column, across the value
        ' columns; e.g. a 1000-pixel grid with widths 65 and 110 and 23 columns gives CInt(802 /
        ' 21) = 38. Only every other value column gets this width and the blue style.
        gg = CInt((Dgw_v.Width - (Dgw_v.Columns(0).Width + Dgw_v.Columns(1).Width) - Dgw_v.ColumnCount) / (Dgw_v.ColumnCount - 2))
        For aa = 2 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Columns(aa).DefaultCellStyle.BackColor = Color.LightBlue
            Dgw_v.Columns(aa).DefaultCellStyle.ForeColor = Color.Blue
            Dgw_v.Columns(aa).Width = gg
        Next
        ' Dividers follow 偏度, 大和, 连数 and 小邻 to group the measures visually.
        Dgw_v.Columns(5).DividerWidth = 1
        Dgw_v.Columns(12).DividerWidth = 1
        Dgw_v.Columns(15).DividerWidth = 1
        Dgw_v.Columns(18).DividerWidth = 1
        '计算
        gg = 0
        bb = 0
        '进度条
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(CDbl(Dgw_v.RowCount) / 100) + 1

        For aa = 0 To Dgw_v.RowCount - 1
            bb = bb + 1
            Dim s1 As String = Dgw_v.Rows(aa).Cells(1).Value
            s1 = KFUN.F_sortstr(s1, 1)
            Dim sxs As String = ""
            Dim sxs_qt As String = ""
            ' sxs is the previous row's draw, or empty for the first row; among the values
            ' written, only 偏度 reads it.
            If aa > 0 Then
                If Dgw_v.Rows(aa - 1).Cells(1).Value.ToString <> Nothing Then
                    sxs = Dgw_v.Rows(aa - 1).Cells(1).Value
                End If
            End If
            sxs = KFUN.F_sortstr(sxs, 1)
            Dim fenw(4), fenw_qt(4) As Integer
            Dim k1 As Integer = 0
            Dim k2 As Integer = Balls
            ' Draws are two-digit numbers separated by single spaces, so each number starts every
            ' third character: "01 05 07 10 13" fills fenw with 1, 5, 7, 10, 13.
            For cc = 1 To s1.Length Step 3
                Dim q1 As Integer = Val(Mid(s1, cc, 2))
                k1 = k1 + 1
                fenw(k1 - 1) = q1
            Next
            k1 = 0
            For cc = 1 To sxs.Length Step 3
                Dim q1 As Integer = Val(Mid(sxs, cc, 2))
                k1 = k1 + 1
                fenw_qt(k1 - 1) = q1
            Next
            Dim sj1(20) As Integer
            '分段分布
            k1 = 0
            ' k2 starts at Balls and drops to the smallest difference between any two numbers,
            ' while k1 rises to the largest adjacent difference; the example's gaps are 4, 2, 3,
            ' 3, so 大邻 = 4 and 小邻 = 2.
            For dd = 0 To fenw.Length - 2
                For cc = 1 To fenw.Length - 1
                    If cc > dd Then
                        Dim K3 As Integer = fenw(cc) - fenw(dd)
                        If K3 < k2 Then k2 = K3
                    End If
                    If cc - dd = 1 Then
                        Dim K3 As Integer = fenw(cc) - fenw(dd)
                        If K3 > k1 Then k1 = K3
                    End If
                Next
            Next
            sj1(15) = k1
            sj1(16) = k2

            '边距
            If Datacode = 0 Then
                sj1(0) = KFUN.F_bju(s1, 4)
            Else
                sj1(0) = KFUN.F_bju(s1, 5)
            End If
            '间距
            sj1(1) = KFUN.F_jianqu(s1, 0, 1)
            '散度
            sj1(2) = KFUN.F_scatter(s1, 1)
            '偏度
            sj1(3) = KFUN.F_slant(s1, sxs, 1)
            '和值
            For dd = 0 To fenw.Length - 1
                ' 和值 for the example is 36.
                sj1(4) = sj1(4) + fenw(dd)
            Next
            '尾和
            For dd = 2 To s1.Length Step 3
                ' Units digits sit at character positions 2, 5, 8 and so on; the example gives
                ' 1+5+7+0+3 = 16.
                sj1(5) += Val(Mid(s1, dd, 1))
            Next

            ' 奇和 sums the odd numbers, 26 in the example, and 偶和 is the remainder of the total,
            ' 10.
            For dd = 0 To fenw.Length - 1
                If fenw(dd) Mod 2 = 1 Then sj1(6) = sj1(6) + fenw(dd)
            Next
            '偶和
            sj1(7) = sj1(4) - sj1(6)
            '质和值
            For dd = 0 To fenw.Length - 1
                ' 质和 sums the numbers for which F_zh_int returns 1, and 合和 takes the rest of the
                ' total.
                If KFUN.F_zh_int(fenw(dd)) = 1 Then sj1(8) += fenw(dd)
            Next
            '合和
            sj1(9) = sj1(4) - sj1(8)
            '大和
            For dd = 0 To fenw.Length - 1
                ' With bw = 7 the example's big numbers are 10 and 13, so 大和 = 23 and 小和 = 13.
                If fenw(dd) > bw Then sj1(10) += fenw(dd)
            Next
            '小和
            sj1(11) = sj1(4) - sj1(10)
            '尾组
            Dim sw(9) As Integer
            ' sw flags each units digit seen, and 尾组 counts the distinct ones: 5 in the example.
            For dd = 2 To s1.Length Step 3
                Dim a1 As Integer = Val(Mid(s1, dd, 1))
                sw(a1) = 1
            Next
            For dd = 0 To 9
                If sw(dd) > 0 Then sj1(12) += 1
            Next
            '连数
            k1 = 0
            ' 连数 counts adjacent gaps of exactly 1; the example has none, while 03 04 05 08 09 has
            ' three.
            For dd = 0 To fenw.Length - 2
                Dim k4 As Integer = fenw(dd + 1) - fenw(dd)
                If k4 = 1 Then k1 = k1 + 1
                sxs_qt &= k4.ToString
            Next
            sj1(13) = k1
            '连组
            Dim bbq As Integer = 0
            Dim cc1 As String = ""

            ' cc1 holds one bit per adjacent gap; 03 04 05 08 09 gives "1101", index 15, so 连组 =
            ' 2. A pattern not found in aa1, such as one from a draw of another length, leaves bbq
            ' at 0 and 连组 at 0.
            For dd = 0 To fenw.Length - 2
                If fenw(dd + 1) - fenw(dd) = 1 Then
                    cc1 &= "1"
                Else
                    cc1 &= "0"
                End If
            Next

            For dd = 0 To aa1.Length - 1
                If cc1 = aa1(dd) Then
                    bbq = dd
                    Exit For
                End If
            Next
            If bbq = 0 Then
                sj1(14) = 0
            ElseIf bbq > 0 And bbq < 11 Then
                sj1(14) = 1
            Else
                sj1(14) = 2
            End If
            '最大邻位-----------最小邻位
            Dim XX As Integer = 0

            If Datacode = 0 Then
                XX = 4
            Else
                XX = 5
            End If
            '尾位积合数
            sj1(17) = KFUN.F_WeiWeijihe(s1, 1, 1)
            '向心
            sj1(18) = KFUN.F_ToHeart(s1, Datacode)
            '对称
            sj1(19) = KFUN.F_symmetry(s1, Datacode)
            '聚合
            sj1(20) = KFUN.F_Polymerize(s1, Datacode)
            '写入资料
            For cc = 2 To Dgw_v.ColumnCount - 1
                ' Values fill columns 2 onward in sj order, matching the headers set above.
                Dgw_v.Rows(aa).Cells(cc).Value = sj1(cc - 2).ToString
            Next
            '进度条
            If bb Mod 100 = 0 Then
                gg += 1
                Bar.Value = gg
            End If
        Next
        '统计
        Dgw_v.Rows.Add()
        ' A footer row repeats the measure names and is made taller to fit them.
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 55
        For aa = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Value = sj(aa - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(aa).Style.BackColor = Color.LightGray
        Next
        '--------------------

        Bar.Value = 0
        Bar.Visible = False

        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)

    End Sub

#End Region
End Class
