' Builds three omission-trend tables in the Dgw_v grid from the draw history held in Dgw_d, one
' for each metric returned by KFUN.F_Kuadu, KFUN.F_scatter and KFUN.F_slant. Each method clears
' Dgw_v and lays out issue, result and metric columns, then one column per metric value. It then
' walks every Dgw_d row in order, getting the metric of each non-empty result and updating
' per-value counters of draws since the last hit. Only the newest draws, as many as Cmb_d_q asks
' for, become grid rows, while record gaps cover the whole history. All three share the form state
' Datacode, which sets the column count and whether results go through KFUN.F_sortstr first, along
' with the hit marker KM and the progress bar Bar.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

#Region "试机选"
    ''' <summary>
    ''' Fills Dgw_v with a trend of the value KFUN.F_Kuadu returns for each draw, followed by how
    ''' many draws have passed since each value last occurred. Counters run over all of Dgw_d, only
    ''' the last Qrow_ks draws are written as rows, and four summary rows follow the sort.
    ''' </summary>
    Private Sub S_zs_kuadu()
        With Dgw_v
            .RowCount = 0
            .ColumnCount = 0

            Dim Kct As Integer
            ' Kct is the column count and also the top metric value: 10 when Datacode > 0,
            ' otherwise 14. The counter arrays below get Kct + 1 slots, so F_Kuadu must return 0
            ' to Kct or the array lookups throw.
            If Datacode > 0 Then Kct = 10 Else Kct = 14
            Dim DgT_c(0 To Kct - 1) As DataGridViewTextBoxColumn
            Dim Ptr As Integer
            For Ptr = 0 To DgT_c.Length - 1
                DgT_c(Ptr) = New DataGridViewTextBoxColumn
                .Columns.Add(DgT_c(Ptr))
            Next
            .Columns(0).Width = 65
            .Columns(1).Width = 110
            .Columns(1).DefaultCellStyle.ForeColor = Color.Red

            .Columns(0).DividerWidth = 1
            .Columns(1).DividerWidth = 1
            .Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
            .Columns(1).DefaultCellStyle.BackColor = Color.Bisque

            .Columns(0).HeaderText = "期号"
            .Columns(1).HeaderText = "开奖结果"
            Me.Update()
            .Columns(2).DividerWidth = 1
            .Columns(2).HeaderText = "跨度"
            .Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
            .Columns(2).DefaultCellStyle.ForeColor = Color.Blue
            ' Metric columns start at index 3 and are labelled one above their index, so column 3
            ' reads "4" and the last column reads Kct; values 0 to 3 get no column.
            For Ptr = 3 To .ColumnCount - 1
                .Columns(Ptr).HeaderText = (Ptr + 1).ToString
                .Columns(Ptr).DefaultCellStyle.ForeColor = Color.Gray
            Next

            Dim Nrow As Integer
            Dim nrow_s As Integer
            Dim Qrow As Integer
            Dim Qrow_ks As Integer
            Dim Qc As Integer
            Dim Qc_ks As Integer

            nrow_s = 0
            Qrow = 0
            Qrow_ks = 0
            Qc = 0
            Qc_ks = 0
            Nrow = 0
            ' nrow_s counts rows that hold a result; an empty string compares equal to Nothing in
            ' Visual Basic, so such rows count as missing draws both here and in the main loop.
            For Ptr = 0 To Dgw_d.RowCount - 1
                If Dgw_d.Rows(Ptr).Cells(1).Value.ToString <> Nothing Then nrow_s = nrow_s + 1
            Next
            ' Qrow_ks is the display window: 50 when nothing or the placeholder is chosen, every
            ' counted draw for "全部", otherwise the number typed or picked.
            If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
                Qrow_ks = 50
            ElseIf Cmb_d_q.Text = "全部" Then
                Qrow_ks = nrow_s
            Else
                ' Val reads only leading digits, so "30期" gives 30 and text with no leading number
                ' gives 0, which shows no rows; a window larger than nrow_s shows every draw.
                Qrow_ks = Val(Cmb_d_q.Text)
            End If

            Bar.Value = 0
            Bar.Visible = True
            ' The bar steps once per 100 source rows, empty ones included; with 250 rows Maximum
            ' is Int(2.5) + 1 = 3 and the value reaches 2, so it never passes Maximum.
            Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1

            Dim Locc() As Integer
            Dim Maxv() As Integer
            Dim Lsv() As Integer

            ' Locc holds the current gap per metric value, Maxv the longest gap closed by a hit,
            ' and Lsv the hits inside the display window; all three are indexed by metric value,
            ' not by grid column.
            ReDim Locc(0 To DgT_c.Length)
            ReDim Maxv(0 To DgT_c.Length)
            ReDim Lsv(0 To DgT_c.Length)

            Dim Snum As String '期数
            Dim Bstr As String '数据结果
            Dim Knum As Integer '跨度数
            '遗漏统计计算
            Snum = ""
            Bstr = ""
            For Ptr = 0 To Dgw_d.RowCount - 1
                Knum = 0
                Qc = Qc + 1
                ' Only draws with a result are measured; empty rows still advance Qc for the bar
                ' but leave every gap unchanged.
                If Dgw_d.Rows(Ptr).Cells(1).Value.ToString <> Nothing Then
                    Qrow = Qrow + 1
                    Snum = Dgw_d.Rows(Ptr).Cells(0).Value
                    Bstr = Dgw_d.Rows(Ptr).Cells(1).Value
                    ' When Datacode > 0 the result is passed through KFUN.F_sortstr before
                    ' measuring, and that sorted form is also what column 1 shows.
                    If Datacode > 0 Then Bstr = KFUN.F_sortstr(Bstr, 1)
                    Knum = KFUN.F_Kuadu(Bstr, 1)
                    ' A hit ends the gap for this value, so the gap just closed is compared with
                    ' the record before it is reset; a gap still open when the data ends never
                    ' reaches Maxv.
                    If Locc(Knum) >= Maxv(Knum) Then Maxv(Knum) = Locc(Knum)
                    ' KM tags the hit slot for the pass below, which adds one to every other slot
                    ' and turns the tagged slot into 0. After the pass the hit value reads 0 and
                    ' the rest read draws since their last hit, which holds only while no real
                    ' count equals KM.
                    Locc(Knum) = KM
                    For Idx = 0 To Locc.Length - 1
                        If Locc(Idx) <> KM Then
                            Locc(Idx) = Locc(Idx) + 1
                        Else
                            Locc(Idx) = 0
                        End If
                    Next
                    ' Counting runs on every draw so gaps reflect the full history, but rows are
                    ' written only for the newest Qrow_ks. With nrow_s = 200 and Qrow_ks = 50,
                    ' draws with Qrow 151 to 200 appear.
                    If Qrow > nrow_s - Qrow_ks Then
                        Nrow = Nrow + 1
                        .Rows.Add(Snum, Bstr, Knum.ToString.PadLeft(2))
                        ' Value Idx goes to cell Idx - 1, under the header Idx, and Nrow - 1 is
                        ' the row just added because rows are appended in order before the sort.
                        For Idx = 4 To Locc.Length - 1 '跳过显示
                            If Locc(Idx) = 0 Then
                                Lsv(Idx) = Lsv(Idx) + 1
                                .Rows(Nrow - 1).Cells(Idx - 1).Value = "●"
                                .Rows(Nrow - 1).Cells(Idx - 1).Style.ForeColor = Color.Red
                            Else
                                ' Gaps of 358 or more show as "○" rather than as a number.
                                If Locc(Idx) < 358 Then
                                    .Rows(Nrow - 1).Cells(Idx - 1).Value = Locc(Idx)
                                Else
                                    .Rows(Nrow - 1).Cells(Idx - 1).Value = "○"
                                End If
                            End If
                        Next
                    End If
                End If
                If Qc Mod 100 = 0 Then
                    Qc_ks = Qc_ks + 1
                    Bar.Value = Qc_ks
                End If
            Next
            Bar.Value = 0
            Bar.Visible = False
            '关闭排序
            For Ptr = 0 To .ColumnCount - 1
                ' With NotSortable, clicking a header does not reorder rows, so the summary rows
                ' added after the coded sort stay at the end.
                .Columns(Ptr).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(Ptr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            ' 设置排序形式
            ' The sort runs before the summary rows are added, so those rows stay below the draws.
            .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            ' The second of these rows, holding Nrow, becomes the last row and is filled below
            ' with the value labels through .RowCount - 1.
            .Rows.Add("开奖期", "【点击可模拟】")
            .Rows.Add("统计期数", Nrow)

            '-----------------------------------------------------------
            '补充遗漏统计
            '-----------------------------------------------------------
            '现遗漏
            For Ptr = 3 To .ColumnCount - 1
                ' Repeats each column's value label in the count row, giving the summary block its
                ' own header line.
                .Rows(.RowCount - 1).Cells(Ptr).Value = (Ptr + 1).ToString
                .Rows(.RowCount - 1).Cells(Ptr).Style.BackColor = Color.Gainsboro
                .Rows(.RowCount - 1).Cells(Ptr).Style.ForeColor = Color.Black
            Next
            '历次遗漏次数统计
            .Rows.Add("", "", "次数→")
            ' Column c reads Lsv(c + 1), the same shift as its header, so each figure counts hits
            ' of that value among the displayed draws only.
            For Idx = 3 To .ColumnCount - 1
                .Rows(.RowCount - 1).Cells(Idx).Value = Lsv(Idx + 1)
                .Rows(.RowCount - 1).Cells(Idx).Style.BackColor = Color.PaleGreen
                .Rows(.RowCount - 1).Cells(Idx).Style.ForeColor = Color.Black
            Next
            '历史最大遗漏
            For Idx = 0 To Maxv.Length - 1
                ' Unlike Lsv, Maxv covers all of Dgw_d; any record above 358 is shown as 0.
                If Maxv(Idx) > 358 Then Maxv(Idx) = 0
            Next
            .Rows.Add("", "历史最大遗漏")
            For Idx = 3 To .ColumnCount - 1
                .Rows(.RowCount - 1).Cells(Idx).Value = Maxv(Idx + 1)
                .Rows(.RowCount - 1).Cells(Idx).Style.BackColor = Color.Khaki
                .Rows(.RowCount - 1).Cells(Idx).Style.ForeColor = Color.Black
            Next
            ' Making a cell in the last summary row current scrolls the grid so the summary rows
            ' are in view.
            If .RowCount > 0 Then .CurrentCell = .Rows(.RowCount - 1).Cells(0)
        End With
    End Sub
    ''' <summary>
    ''' Same layout and counting as S_zs_kuadu, but the metric comes from KFUN.F_scatter, and value
    ''' Idx sits in column Idx + 2.
    ''' </summary>
    Private Sub S_zs_scatter()
        With Dgw_v
            .RowCount = 0
            .ColumnCount = 0

            Dim Kct As Integer
            ' Kct + 3 columns are created and the counter arrays get Kct + 1 slots, so F_scatter
            ' must return 0 to Kct: 7 when Datacode > 0, otherwise 11.
            If Datacode > 0 Then Kct = 7 Else Kct = 11
            Dim DgT_c(0 To Kct + 2) As DataGridViewTextBoxColumn
            Dim Ptr As Integer
            For Ptr = 0 To DgT_c.Length - 1
                DgT_c(Ptr) = New DataGridViewTextBoxColumn
                .Columns.Add(DgT_c(Ptr))
            Next
            .Columns(0).Width = 65
            .Columns(1).Width = 110
            .Columns(1).DefaultCellStyle.ForeColor = Color.Red

            .Columns(0).DividerWidth = 1
            .Columns(1).DividerWidth = 1
            .Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
            .Columns(1).DefaultCellStyle.BackColor = Color.Bisque

            .Columns(0).HeaderText = "期号"
            .Columns(1).HeaderText = "开奖结果"
            Me.Update()
            .Columns(2).DividerWidth = 1
            .Columns(2).HeaderText = "散度"
            .Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
            .Columns(2).DefaultCellStyle.ForeColor = Color.Blue
            ' Column c is labelled c - 2, so columns 3 onward read 1 to Kct and value 0 has no
            ' column.
            For Ptr = 3 To .ColumnCount - 1
                .Columns(Ptr).HeaderText = (Ptr - 2).ToString
                .Columns(Ptr).DefaultCellStyle.ForeColor = Color.Gray
            Next

            Dim Nrow As Integer
            Dim nrow_s As Integer
            Dim Qrow As Integer
            Dim Qrow_ks As Integer
            Dim Qc As Integer
            Dim Qc_ks As Integer

            nrow_s = 0
            Qrow = 0
            Qrow_ks = 0
            Qc = 0
            Qc_ks = 0
            Nrow = 0
            For Ptr = 0 To Dgw_d.RowCount - 1
                If Dgw_d.Rows(Ptr).Cells(1).Value.ToString <> Nothing Then nrow_s = nrow_s + 1
            Next
            If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
                Qrow_ks = 50
            ElseIf Cmb_d_q.Text = "全部" Then
                Qrow_ks = nrow_s
            Else
                Qrow_ks = Val(Cmb_d_q.Text)
            End If

            Bar.Value = 0
            Bar.Visible = True
            Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1

            Dim Locc() As Integer
            Dim Maxv() As Integer
            Dim Lsv() As Integer

            ' Length - 3 gives an upper bound of Kct, matching the highest label.
            ReDim Locc(0 To DgT_c.Length - 3)
            ReDim Maxv(0 To DgT_c.Length - 3)
            ReDim Lsv(0 To DgT_c.Length - 3)

            Dim Snum As String '期数
            Dim Bstr As String '数据结果
            Dim Knum As Integer
            '遗漏统计计算
            Snum = ""
            Bstr = ""
            For Ptr = 0 To Dgw_d.RowCount - 1
                Knum = 0
                Qc = Qc + 1
                If Dgw_d.Rows(Ptr).Cells(1).Value.ToString <> Nothing Then
                    Qrow = Qrow + 1
                    Snum = Dgw_d.Rows(Ptr).Cells(0).Value
                    Bstr = Dgw_d.Rows(Ptr).Cells(1).Value
                    If Datacode > 0 Then Bstr = KFUN.F_sortstr(Bstr, 1)
                    Knum = KFUN.F_scatter(Bstr, 1)
                    If Locc(Knum) >= Maxv(Knum) Then Maxv(Knum) = Locc(Knum)
                    Locc(Knum) = KM
                    For Idx = 0 To Locc.Length - 1
                        If Locc(Idx) <> KM Then
                            Locc(Idx) = Locc(Idx) + 1
                        Else
                            Locc(Idx) = 0
                        End If
                    Next
                    If Qrow > nrow_s - Qrow_ks Then
                        Nrow = Nrow + 1
                        .Rows.Add(Snum, Bstr, Knum.ToString.PadLeft(2))
                        ' Starting at 1 leaves value 0 counted in Locc and Maxv but never shown,
                        ' and Lsv(0) stays 0.
                        For Idx = 1 To Locc.Length - 1 '跳过显示
                            If Locc(Idx) = 0 Then
                                Lsv(Idx) = Lsv(Idx) + 1
                                .Rows(Nrow - 1).Cells(Idx + 2).Value = "●"
                                .Rows(Nrow - 1).Cells(Idx + 2).Style.ForeColor = Color.Red
                            Else
                                If Locc(Idx) < 358 Then
                                    .Rows(Nrow - 1).Cells(Idx + 2).Value = Locc(Idx)
                                Else
                                    .Rows(Nrow - 1).Cells(Idx + 2).Value = "○"
                                End If
                            End If
                        Next
                    End If
                End If
                If Qc Mod 100 = 0 Then
                    Qc_ks = Qc_ks + 1
                    Bar.Value = Qc_ks
                End If
            Next
            Bar.Value = 0
            Bar.Visible = False
            '关闭排序
            For Ptr = 0 To .ColumnCount - 1
                .Columns(Ptr).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(Ptr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            ' 设置排序形式
            .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            .Rows.Add("开奖期", "【点击可模拟】")
            .Rows.Add("统计期数", Nrow)

            '-----------------------------------------------------------
            '补充遗漏统计
            '-----------------------------------------------------------
            '现遗漏
            For Ptr = 3 To .ColumnCount - 1
                .Rows(.RowCount - 1).Cells(Ptr).Value = (Ptr - 2).ToString
                .Rows(.RowCount - 1).Cells(Ptr).Style.BackColor = Color.Gainsboro
                .Rows(.RowCount - 1).Cells(Ptr).Style.ForeColor = Color.Black
            Next
            '历次遗漏次数统计
            .Rows.Add("", "", "次数→")
            For Idx = 3 To .ColumnCount - 1
                ' Lsv(c - 2) undoes the Idx + 2 cell offset of the draw rows, so each count sits
                ' under its own label.
                .Rows(.RowCount - 1).Cells(Idx).Value = Lsv(Idx - 2)
                .Rows(.RowCount - 1).Cells(Idx).Style.BackColor = Color.PaleGreen
                .Rows(.RowCount - 1).Cells(Idx).Style.ForeColor = Color.Black
            Next
            '历史最大遗漏
            For Idx = 0 To Maxv.Length - 1
                If Maxv(Idx) > 358 Then Maxv(Idx) = 0
            Next
            .Rows.Add("", "历史最大遗漏")
            For Idx = 3 To .ColumnCount - 1
                ' Maxv uses the same offset; its records come from all draws, not only the window.
                .Rows(.RowCount - 1).Cells(Idx).Value = Maxv(Idx - 2)
                .Rows(.RowCount - 1).Cells(Idx).Style.BackColor = Color.Khaki
                .Rows(.RowCount - 1).Cells(Idx).Style.ForeColor = Color.Black
            Next
            If .RowCount > 0 Then .CurrentCell = .Rows(.RowCount - 1).Cells(0)
        End With
    End Sub
    ''' <summary>
    ''' Same layout and counting as S_zs_kuadu, except that KFUN.F_slant takes each result together
    ''' with the one before it, so every pass first picks that earlier result.
    ''' </summary>
    Private Sub S_zs_slant()
        With Dgw_v
            .RowCount = 0
            .ColumnCount = 0

            Dim Kct As Integer
            ' Kct + 4 columns are made, and the counter arrays get Kct + 1 slots through Length -
            ' 4. F_slant must therefore return 0 to Kct: 6 when Datacode > 0, otherwise 10.
            If Datacode > 0 Then Kct = 6 Else Kct = 10
            Dim DgT_c(0 To Kct + 4 - 1) As DataGridViewTextBoxColumn
            Dim Ptr As Integer
            For Ptr = 0 To DgT_c.Length - 1
                DgT_c(Ptr) = New DataGridViewTextBoxColumn
                .Columns.Add(DgT_c(Ptr))
            Next
            .Columns(0).Width = 65
            .Columns(1).Width = 110
            .Columns(1).DefaultCellStyle.ForeColor = Color.Red

            .Columns(0).DividerWidth = 1
            .Columns(1).DividerWidth = 1
            .Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
            .Columns(1).DefaultCellStyle.BackColor = Color.Bisque

            .Columns(0).HeaderText = "期号"
            .Columns(1).HeaderText = "开奖结果"
            Me.Update()
            .Columns(2).DividerWidth = 1
            .Columns(2).HeaderText = "偏度"
            .Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
            .Columns(2).DefaultCellStyle.ForeColor = Color.Blue
            For Ptr = 3 To .ColumnCount - 1
                ' Labels start at 0 here, column c reading c - 3, so every value from 0 to Kct has
                ' a column.
                .Columns(Ptr).HeaderText = (Ptr - 3).ToString
                .Columns(Ptr).DefaultCellStyle.ForeColor = Color.Gray
            Next

            Dim Nrow As Integer
            Dim nrow_s As Integer
            Dim Qrow As Integer
            Dim Qrow_ks As Integer
            Dim Qc As Integer
            Dim Qc_ks As Integer

            nrow_s = 0
            Qrow = 0
            Qrow_ks = 0
            Qc = 0
            Qc_ks = 0
            Nrow = 0
            For Ptr = 0 To Dgw_d.RowCount - 1
                If Dgw_d.Rows(Ptr).Cells(1).Value.ToString <> Nothing Then nrow_s = nrow_s + 1
            Next
            If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
                Qrow_ks = 50
            ElseIf Cmb_d_q.Text = "全部" Then
                Qrow_ks = nrow_s
            Else
                Qrow_ks = Val(Cmb_d_q.Text)
            End If

            Bar.Value = 0
            Bar.Visible = True
            Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1

            Dim Locc() As Integer
            Dim Maxv() As Integer
            Dim Lsv() As Integer

            ReDim Locc(0 To DgT_c.Length - 4)
            ReDim Maxv(0 To DgT_c.Length - 4)
            ReDim Lsv(0 To DgT_c.Length - 4)

            Dim Snum As String '期数
            Dim Bstr As String '数据结果
            Dim Bstr_ks As String '数据设置径度
            Dim Knum As Integer
            '遗漏统计计算
            Snum = ""
            Bstr = ""
            ' Serves as the earlier result for the first row, which has no row above it.
            Bstr_ks = "01 02 03 04 05"
            For Ptr = 0 To Dgw_d.RowCount - 1
                Knum = 0
                Qc = Qc + 1
                ' Takes the result of the row just above. If that row is empty, Bstr_ks keeps the
                ' last non-empty result before it, so a gap in the data does not reset the
                ' comparison.
                If Ptr > 0 Then
                    If Dgw_d.Rows(Ptr - 1).Cells(1).Value.ToString <> Nothing Then Bstr_ks = Dgw_d.Rows(Ptr - 1).Cells(1).Value
                End If
                ' The earlier result gets the same F_sortstr treatment as the current one, so
                ' F_slant receives both in the same form.
                If Datacode > 0 Then Bstr_ks = KFUN.F_sortstr(Bstr_ks, 1)
                If Dgw_d.Rows(Ptr).Cells(1).Value.ToString <> Nothing Then
                    Qrow = Qrow + 1
                    Snum = Dgw_d.Rows(Ptr).Cells(0).Value
                    Bstr = Dgw_d.Rows(Ptr).Cells(1).Value
                    If Datacode > 0 Then Bstr = KFUN.F_sortstr(Bstr, 1)
                    ' The value returned indexes Locc directly, so it must lie within 0 to Kct.
                    Knum = KFUN.F_slant(Bstr, Bstr_ks, 1)
                    If Locc(Knum) >= Maxv(Knum) Then Maxv(Knum) = Locc(Knum)
                    Locc(Knum) = KM
                    For Idx = 0 To Locc.Length - 1
                        If Locc(Idx) <> KM Then
                            Locc(Idx) = Locc(Idx) + 1
                        Else
                            Locc(Idx) = 0
                        End If
                    Next
                    If Qrow > nrow_s - Qrow_ks Then
                        Nrow = Nrow + 1
                        .Rows.Add(Snum, Bstr, Knum.ToString.PadLeft(2))
                        ' Every value from 0 to Kct is shown, value Idx in cell Idx + 3.
                        For Idx = 0 To Locc.Length - 1
                            If Locc(Idx) = 0 Then
                                Lsv(Idx) = Lsv(Idx) + 1
                                .Rows(Nrow - 1).Cells(Idx + 3).Value = "●"
                                .Rows(Nrow - 1).Cells(Idx + 3).Style.ForeColor = Color.Red
                            Else
                                If Locc(Idx) < 358 Then
                                    .Rows(Nrow - 1).Cells(Idx + 3).Value = Locc(Idx)
                                Else
                                    .Rows(Nrow - 1).Cells(Idx + 3).Value = "○"
                                End If
                            End If
                        Next
                    End If
                End If
                If Qc Mod 100 = 0 Then
                    Qc_ks = Qc_ks + 1
                    Bar.Value = Qc_ks
                End If
            Next
            Bar.Value = 0
            Bar.Visible = False
            '关闭排序
            For Ptr = 0 To .ColumnCount - 1
                .Columns(Ptr).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(Ptr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            ' 设置排序形式
            .Sort(.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            .Rows.Add("开奖期", "【点击可模拟】")
            .Rows.Add("统计期数", Nrow)

            '-----------------------------------------------------------
            '补充遗漏统计
            '-----------------------------------------------------------
            '现遗漏
            For Ptr = 3 To .ColumnCount - 1
                .Rows(.RowCount - 1).Cells(Ptr).Value = (Ptr - 3).ToString
                .Rows(.RowCount - 1).Cells(Ptr).Style.BackColor = Color.Gainsboro
                .Rows(.RowCount - 1).Cells(Ptr).Style.ForeColor = Color.Black
            Next
            '历次遗漏次数统计
            .Rows.Add("", "", "次数→")
            For Idx = 3 To .ColumnCount - 1
                ' Lsv(c - 3) here and Maxv(c - 3) below undo the Idx + 3 cell offset of the draw
                ' rows.
                .Rows(.RowCount - 1).Cells(Idx).Value = Lsv(Idx - 3)
                .Rows(.RowCount - 1).Cells(Idx).Style.BackColor = Color.PaleGreen
                .Rows(.RowCount - 1).Cells(Idx).Style.ForeColor = Color.Black
            Next
            '历史最大遗漏
            For Idx = 0 To Maxv.Length - 1
                If Maxv(Idx) > 358 Then Maxv(Idx) = 0
            Next
            .Rows.Add("", "历史最大遗漏")
            For Idx = 3 To .ColumnCount - 1
                .Rows(.RowCount - 1).Cells(Idx).Value = Maxv(Idx - 3)
                .Rows(.RowCount - 1).Cells(Idx).Style.BackColor = Color.Khaki
                .Rows(.RowCount - 1).Cells(Idx).Style.ForeColor = Color.Black
            Next
            ' As in the other two methods, this brings the summary rows into view.
            If .RowCount > 0 Then .CurrentCell = .Rows(.RowCount - 1).Cells(0)
        End With
    End Sub
#End Region
End Class
