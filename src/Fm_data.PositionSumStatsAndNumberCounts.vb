' Fills the Dgw_v grid with statistics computed from the draw history in Dgw_d, whose column 0
' holds the issue and column 1 a result string read as two-character fields at every third
' character. S_TJ_weiylHe and S_TJ_weiHe build the same layout: one column per combination of 2, 3
' or 4 of the five positions, then a 重出 column counting cells equal to the row above, then a
' footer row that repeats the headers. Each combination cell is a sum, or its last digit, of
' per-position values. S_TJ_weiHe sums the drawn numbers themselves, while S_TJ_weiylHe sums, for
' each drawn number, a running count of draws since that number last appeared. S_TJ_nc instead
' gives one row per number from 1 to Balls with its count, its longest and current gaps, its
' longest and current runs, and its share of rows. All three rebuild Dgw_v from scratch and step
' the shared Bar progress bar once per 100 source rows.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums gap counters over position combinations. w sets the combination size (2, 3 or 4). s = 1
    ''' passes each result through KFUN.F_sortstr first. hw = 1 keeps only the last digit of each
    ''' sum.
    ''' </summary>
    Private Sub S_TJ_weiylHe(ByVal w As Integer, ByVal s As Integer, hw As Integer)
        ' Clearing rows and columns first means the rows added below start at index 0, so the row
        ' index e - 1 used later always addresses the row just added.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim a, b, c, d, e, f, PD, Tp As Integer
        Dim Mx As Integer = 0
        Dim p1, p2, p3 As Integer
        f = 0
        ' Mx is the number of combination columns: choosing 2 or 3 of 5 positions gives 10 each,
        ' and choosing 4 gives 5. Any other w leaves Mx at 0, so the grid has only three columns
        ' and no sums are written.
        If w = 2 Or w = 3 Then
            Mx = 10
        ElseIf w = 4 Then
            Mx = 5
        End If
        ' The array has Mx + 3 slots: issue, result, Mx combination columns and the 重出 column. For
        ' example, w = 4 gives 8 columns.
        Dim aa(Mx + 2) As DataGridViewTextBoxColumn
        For a = 0 To aa.Length - 1
            aa(a) = New DataGridViewTextBoxColumn
            Me.Dgw_v.Columns.Add(aa(a))
        Next
        Me.Dgw_v.Columns(0).Width = 65
        Me.Dgw_v.Columns(1).Width = 110
        Me.Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Me.Dgw_v.Columns(1).DividerWidth = 1
        Me.Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Me.Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Me.Dgw_v.Columns(0).HeaderText = "期号"
        Me.Dgw_v.Columns(1).HeaderText = "开奖结果"
        ' DW has Mx + 1 slots, but only DW(0) to DW(Mx - 1) are filled and read.
        Dim DW(Mx) As String
        ' Labels are produced in the same ascending nested order (a < b < c) that the value loops
        ' use later, so the k-th label names the k-th value written into a row.
        If w = 2 Then
            For a = 1 To 5
                For b = 1 To 5
                    If b > a Then
                        f += 1
                        DW(f - 1) = a.ToString & "+" & b.ToString
                    End If
                Next
            Next
        ElseIf w = 3 Then
            For a = 1 To 5
                For b = 1 To 5
                    For c = 1 To 5
                        If b > a And c > b Then
                            f += 1
                            DW(f - 1) = a.ToString & "+" & b.ToString & "+" & c.ToString
                        End If
                    Next
                Next
            Next
        ElseIf w = 4 Then
            For a = 1 To 5
                For b = 1 To 5
                    For c = 1 To 5
                        For d = 1 To 5
                            If b > a And c > b And d > c Then
                                f += 1
                                DW(f - 1) = a.ToString & "+" & b.ToString & "+" & c.ToString & "+" & d.ToString
                            End If
                        Next
                    Next
                Next
            Next
        End If
        For b = 2 To Me.Dgw_v.ColumnCount - 2
            Me.Dgw_v.Columns(b).HeaderText = DW(b - 2)
        Next
        Me.Dgw_v.Columns(Me.Dgw_v.ColumnCount - 1).HeaderText = "重出"
        Me.Dgw_v.Columns(Me.Dgw_v.ColumnCount - 2).DividerWidth = 1
        Me.Dgw_v.Columns(Me.Dgw_v.ColumnCount - 1).DefaultCellStyle.ForeColor = Color.Blue
        Dim TJ, J As Integer
        Dim Ks As Integer
        c = 0
        d = 0
        e = 0
        ' c counts the rows whose result text is not empty. VB treats a string compared with
        ' Nothing as the empty string. c is the reference for the row window below.
        For a = 0 To Me.Dgw_d.RowCount - 1
            If Me.Dgw_d.Rows(a).Cells(1).Value.ToString <> Nothing Then c += 1
        Next
        ' Ks is how many of the latest non-empty rows to display: 50 by default, all of them for
        ' 全部, otherwise the number typed. Text that Val reads as 0 shows no rows.
        If Me.Cmb_d_q.Text = Nothing Or Me.Cmb_d_q.Text = "-----" Then
            Ks = 50
        ElseIf Me.Cmb_d_q.Text = "全部" Then
            Ks = c
        Else
            Ks = Val(Me.Cmb_d_q.Text)
        End If
        Me.Bar.Value = 0
        Me.Bar.Visible = True
        ' One bar step is made per 100 source rows. With 250 rows the maximum is 3 and the bar
        ' reaches 2, so the value stays in range.
        Me.Bar.Maximum = Int(Me.Dgw_d.RowCount / 100) + 1
        Dim Q, M As String
        Q = ""
        M = ""
        e = 0
        ' DG is indexed by number 1 to 15 and counts draws since that number was last marked. It
        ' starts from fixed seed values, and index 0 is never touched.
        Dim DG(15) As Integer
        DG(1) = 3
        DG(2) = 9
        DG(3) = 1
        DG(4) = 3
        DG(5) = 7
        DG(6) = 13
        DG(7) = 0
        DG(8) = 4
        DG(9) = 2
        DG(10) = 0
        DG(11) = 0
        DG(12) = 0
        DG(13) = 0
        DG(14) = 3
        DG(15) = 8
        Dim Dx(), KHM(), QT(), Dxa(), KMa(), QTa() As Integer
        For a = 0 To Me.Dgw_d.RowCount - 1
            Q = ""
            M = ""
            ' J counts every source row, blank ones included, and drives only the progress bar.
            J += 1
            If Me.Dgw_d.Rows(a).Cells(1).Value.ToString <> Nothing Then
                d += 1
                Q = Me.Dgw_d.Rows(a).Cells(0).Value
                M = Me.Dgw_d.Rows(a).Cells(1).Value
                If s = 1 Then
                    ' The string returned by KFUN.F_sortstr is used for parsing and is also the
                    ' value shown in the result column.
                    M = KFUN.F_sortstr(M, 1)
                End If
                ' Reallocating per row clears the KM marks and the captured values left by the
                ' previous row.
                ReDim Dx(15)
                ReDim KHM(4)
                ReDim QT(5)
                p1 = 0
                p2 = 0
                ' b takes 1, 4, 7, 10, 13, so exactly five two-character fields are read. Each
                ' value is used as an index into Dx, so it must lie between 0 and 15.
                For b = 1 To 14 Step 3
                    PD = Val(Mid(M, b, 2))
                    p1 += 1
                    Dx(PD) = KM
                    QT(p1) = PD
                Next
                p1 = 0
                ' Each position captures DG of its number before DG is updated. If number 7 sits
                ' in position 2 with DG(7) = 4, then KHM(1) = 4, and afterwards DG(7) becomes 0.
                For b = 1 To QT.Length - 1
                    If Dx(QT(b)) = KM Then
                        p1 += 1
                        KHM(p1 - 1) = DG(QT(b))
                    End If
                Next
                ' This update must come after the capture above; reversing the order would make
                ' every drawn number contribute 0.
                For b = 1 To Dx.Length - 1
                    If Dx(b) = KM Then
                        DG(b) = 0
                    Else
                        DG(b) += 1
                    End If
                Next


                ' Only the last Ks non-empty rows are added. With c = 300 and Ks = 50, rows with d
                ' from 251 to 300 appear. If Ks exceeds c, every row qualifies.
                If d > c - Ks Then
                    e += 1
                    ' e counts the added rows, so e - 1 is the index of the row just added.
                    Me.Dgw_v.Rows.Add(Q, M)
                    p2 = 0
                    p1 = 0
                    ' p1 runs across all combinations of the row, so the value for combination p1
                    ' lands in column p1 + 1, starting at column 2. With KHM = {4, 0, 12, 3, 7},
                    ' pair 1+3 gives 4 + 12 = 16.
                    If w = 2 Then
                        For a1 = 0 To 4
                            p2 = 0
                            For b1 = 0 To 4
                                If b1 > a1 Then
                                    p1 += 1
                                    p2 = KHM(a1) + KHM(b1)
                                    ' With hw = 1 only the last digit is kept, so 16 becomes 6.
                                    If hw = 1 Then p2 = p2 Mod 10
                                    Me.Dgw_v.Rows(e - 1).Cells(p1 + 1).Value = p2
                                End If
                            Next
                        Next
                    ElseIf w = 3 Then
                        ' Triples use the same scheme. For example, 1+2+3 with the values above
                        ' gives 4 + 0 + 12 = 16 in column 2.
                        For a1 = 0 To 4
                            p2 = 0
                            For b1 = 0 To 4
                                For c1 = 0 To 4
                                    If b1 > a1 And c1 > b1 Then
                                        p1 += 1
                                        p2 = KHM(a1) + KHM(b1) + KHM(c1)
                                        If hw = 1 Then p2 = p2 Mod 10
                                        Me.Dgw_v.Rows(e - 1).Cells(p1 + 1).Value = p2
                                    End If
                                Next
                            Next
                        Next
                    End If
                    ' This is a separate If rather than an ElseIf. Since w holds a single value,
                    ' still only one branch runs.
                    If w = 4 Then

                        For a1 = 0 To 4
                            p2 = 0
                            For b1 = 0 To 4
                                For c1 = 0 To 4
                                    For d1 = 0 To 4
                                        If b1 > a1 And c1 > b1 And d1 > c1 Then
                                            p1 += 1
                                            p2 = KHM(a1) + KHM(b1) + KHM(c1) + KHM(d1)
                                            If hw = 1 Then p2 = p2 Mod 10
                                            Me.Dgw_v.Rows(e - 1).Cells(p1 + 1).Value = p2
                                        End If
                                    Next
                                Next
                            Next
                        Next
                    End If
                End If

            End If


            ' Bar.Value rises by one every 100 source rows, matching the maximum set above.
            If J Mod 100 = 0 Then
                Tp += 1
                Me.Bar.Value = Tp
            End If
        Next
        ' Each row is compared with the row above it in every combination column. Matching cells
        ' turn red and are counted into 重出. Row 0 has no row above, so its 重出 cell stays empty.
        ' The comparison uses the row order before the sort below.
        If Me.Dgw_v.RowCount > 0 Then
            For a = 1 To Me.Dgw_v.RowCount - 1
                f = 0
                ' The loop stops before the last column, so the 重出 column itself is never
                ' compared.
                For b = 2 To Me.Dgw_v.ColumnCount - 2
                    If Me.Dgw_v.Rows(a).Cells(b).Value = Me.Dgw_v.Rows(a - 1).Cells(b).Value Then
                        f += 1
                        Me.Dgw_v.Rows(a).Cells(b).Style.ForeColor = Color.Red
                    End If
                Next
                Me.Dgw_v.Rows(a).Cells(Me.Dgw_v.ColumnCount - 1).Value = f
                If f > 0 Then
                    Me.Dgw_v.Rows(a).Cells(Me.Dgw_v.ColumnCount - 1).Style.ForeColor = Color.Red
                    Me.Dgw_v.Rows(a).Cells(Me.Dgw_v.ColumnCount - 1).Style.Font = New Font("宋体", 9, FontStyle.Bold)
                End If

            Next
        End If
        For a = 0 To Me.Dgw_v.ColumnCount - 1
            Me.Dgw_v.Columns(a).SortMode = DataGridViewColumnSortMode.NotSortable
            Me.Dgw_v.Columns(a).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        ' Rows are sorted by issue in ascending order after turning off user sorting. The footer
        ' is added only afterwards, so it stays at the bottom.
        Me.Dgw_v.Sort(Me.Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Me.Dgw_v.Rows.Add()
        ' The footer repeats each combination label under its column and shades every cell from
        ' column 2 onward. The last column gets the 重出 label on the following line instead of a DW
        ' entry.
        For b = 2 To Me.Dgw_v.ColumnCount - 1
            If b < Me.Dgw_v.ColumnCount - 1 Then
                Me.Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(b).Value = DW(b - 2)
            End If
            Me.Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(b).Style.BackColor = Color.Gainsboro
        Next
        Me.Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(Me.Dgw_v.ColumnCount - 1).Value = "重出"
        Me.Bar.Value = 0
        Me.Bar.Visible = False
        ' Selecting the first cell of the footer scrolls the grid to its end.
        If Me.Dgw_v.RowCount > 0 Then
            Me.Dgw_v.CurrentCell = Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub
    ''' <summary>
    ''' Builds the same layout as S_TJ_weiylHe, but each sum uses the numbers drawn at the chosen
    ''' positions rather than gap counters. The parameters w, S and hw have the same roles.
    ''' </summary>
    Private Sub S_TJ_weiHe(ByVal w As Integer, ByVal S As Integer, hw As Integer)
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim a, b, c, d, e, f, PD, Tp As Integer
        Dim Mx As Integer = 0
        f = 0
        If w = 2 Or w = 3 Then
            Mx = 10
        ElseIf w = 4 Then
            Mx = 5
        End If
        Dim aa(Mx + 2) As DataGridViewTextBoxColumn
        For a = 0 To aa.Length - 1
            aa(a) = New DataGridViewTextBoxColumn
            Me.Dgw_v.Columns.Add(aa(a))
        Next
        Me.Dgw_v.Columns(0).Width = 65
        Me.Dgw_v.Columns(1).Width = 110
        Me.Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Me.Dgw_v.Columns(1).DividerWidth = 1
        Me.Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Me.Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Me.Dgw_v.Columns(0).HeaderText = "期号"
        Me.Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dim DW(Mx) As String
        If w = 2 Then
            For a = 1 To 5
                For b = 1 To 5
                    If b > a Then
                        f += 1
                        DW(f - 1) = a.ToString & "+" & b.ToString
                    End If
                Next
            Next
        ElseIf w = 3 Then
            For a = 1 To 5
                For b = 1 To 5
                    For c = 1 To 5
                        If b > a And c > b Then
                            f += 1
                            DW(f - 1) = a.ToString & "+" & b.ToString & "+" & c.ToString
                        End If
                    Next
                Next
            Next
        ElseIf w = 4 Then
            For a = 1 To 5
                For b = 1 To 5
                    For c = 1 To 5
                        For d = 1 To 5
                            If b > a And c > b And d > c Then
                                f += 1
                                DW(f - 1) = a.ToString & "+" & b.ToString & "+" & c.ToString & "+" & d.ToString
                            End If
                        Next
                    Next
                Next
            Next
        End If
        For b = 2 To Me.Dgw_v.ColumnCount - 2
            Me.Dgw_v.Columns(b).HeaderText = DW(b - 2)
        Next
        Me.Dgw_v.Columns(Me.Dgw_v.ColumnCount - 1).HeaderText = "重出"
        Me.Dgw_v.Columns(Me.Dgw_v.ColumnCount - 2).DividerWidth = 1
        Me.Dgw_v.Columns(Me.Dgw_v.ColumnCount - 1).DefaultCellStyle.ForeColor = Color.Blue
        Dim TJ, J As Integer
        Dim Ks As Integer
        c = 0
        d = 0
        e = 0
        For a = 0 To Me.Dgw_d.RowCount - 1
            If Me.Dgw_d.Rows(a).Cells(1).Value.ToString <> Nothing Then c += 1
        Next
        If Me.Cmb_d_q.Text = Nothing Or Me.Cmb_d_q.Text = "-----" Then
            Ks = 50
        ElseIf Me.Cmb_d_q.Text = "全部" Then
            Ks = c
        Else
            Ks = Val(Me.Cmb_d_q.Text)
        End If
        Me.Bar.Value = 0
        Me.Bar.Visible = True
        Me.Bar.Maximum = Int(Me.Dgw_d.RowCount / 100) + 1
        Dim Q, M As String
        Q = ""
        M = ""
        e = 0
        ' No gap state is kept here; each row's sums depend only on that row's own numbers.
        Dim Dx(), Dx2(), KHM(), KHM2() As Integer
        For a = 0 To Me.Dgw_d.RowCount - 1
            Q = ""
            M = ""
            J += 1
            If Me.Dgw_d.Rows(a).Cells(1).Value.ToString <> Nothing Then
                d += 1
                Q = Me.Dgw_d.Rows(a).Cells(0).Value
                M = Me.Dgw_d.Rows(a).Cells(1).Value
                If S = 1 Then
                    M = KFUN.F_sortstr(M, 1)
                End If
                ' KHM(0) to KHM(4) receive the five fields in position order. For a result reading
                ' 03 07 11 02 09, pair 1+2 gives 3 + 7 = 10, which becomes 0 when hw = 1.
                ReDim KHM(4)
                Dim p1, p2 As Integer
                p1 = 0
                p2 = 0
                For b = 1 To 14 Step 3
                    PD = Val(Mid(M, b, 2))
                    p1 += 1
                    KHM(p1 - 1) = PD
                Next
                p1 = 0
                ' The same last-Ks window applies. Sums are computed only for displayed rows,
                ' because no state carries between rows.
                If d > c - Ks Then
                    e += 1
                    Me.Dgw_v.Rows.Add(Q, M)
                    p2 = 0
                    p1 = 0
                    If w = 2 Then
                        For a1 = 0 To 4
                            p2 = 0
                            For b1 = 0 To 4
                                If b1 > a1 Then
                                    p1 += 1
                                    p2 = KHM(a1) + KHM(b1)
                                    If hw = 1 Then p2 = p2 Mod 10
                                    Me.Dgw_v.Rows(e - 1).Cells(p1 + 1).Value = p2
                                End If
                            Next
                        Next
                    ElseIf w = 3 Then
                        For a1 = 0 To 4
                            p2 = 0
                            For b1 = 0 To 4
                                For c1 = 0 To 4
                                    If b1 > a1 And c1 > b1 Then
                                        p1 += 1
                                        p2 = KHM(a1) + KHM(b1) + KHM(c1)
                                        If hw = 1 Then p2 = p2 Mod 10
                                        Me.Dgw_v.Rows(e - 1).Cells(p1 + 1).Value = p2
                                    End If
                                Next
                            Next
                        Next
                    End If
                    If w = 4 Then
                        For a1 = 0 To 4
                            p2 = 0
                            For b1 = 0 To 4
                                For c1 = 0 To 4
                                    For d1 = 0 To 4
                                        If b1 > a1 And c1 > b1 And d1 > c1 Then
                                            p1 += 1
                                            p2 = KHM(a1) + KHM(b1) + KHM(c1) + KHM(d1)
                                            If hw = 1 Then p2 = p2 Mod 10
                                            Me.Dgw_v.Rows(e - 1).Cells(p1 + 1).Value = p2
                                        End If
                                    Next
                                Next
                            Next
                        Next
                    End If
                End If

            End If


            If J Mod 100 = 0 Then
                Tp += 1
                Me.Bar.Value = Tp
            End If
        Next
        ' The repeat counting, footer and final selection work exactly as in S_TJ_weiylHe.
        If Me.Dgw_v.RowCount > 0 Then
            For a = 1 To Me.Dgw_v.RowCount - 1
                f = 0
                For b = 2 To Me.Dgw_v.ColumnCount - 2
                    If Me.Dgw_v.Rows(a).Cells(b).Value = Me.Dgw_v.Rows(a - 1).Cells(b).Value Then
                        f += 1
                        Me.Dgw_v.Rows(a).Cells(b).Style.ForeColor = Color.Red
                    End If
                Next
                Me.Dgw_v.Rows(a).Cells(Me.Dgw_v.ColumnCount - 1).Value = f
                If f > 0 Then
                    Me.Dgw_v.Rows(a).Cells(Me.Dgw_v.ColumnCount - 1).Style.ForeColor = Color.Red
                    Me.Dgw_v.Rows(a).Cells(Me.Dgw_v.ColumnCount - 1).Style.Font = New Font("宋体", 9, FontStyle.Bold)
                End If

            Next
        End If
        For a = 0 To Me.Dgw_v.ColumnCount - 1
            Me.Dgw_v.Columns(a).SortMode = DataGridViewColumnSortMode.NotSortable
            Me.Dgw_v.Columns(a).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Me.Dgw_v.Sort(Me.Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Me.Dgw_v.Rows.Add()
        For b = 2 To Me.Dgw_v.ColumnCount - 1
            If b < Me.Dgw_v.ColumnCount - 1 Then
                Me.Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(b).Value = DW(b - 2)
            End If
            Me.Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(b).Style.BackColor = Color.Gainsboro
        Next
        Me.Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(Me.Dgw_v.ColumnCount - 1).Value = "重出"
        Me.Bar.Value = 0
        Me.Bar.Visible = False
        If Me.Dgw_v.RowCount > 0 Then
            Me.Dgw_v.CurrentCell = Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub
    ''' <summary>
    ''' Lists per-number statistics over every non-empty row. Its columns keep the grid's default
    ''' sorting, which the last header mentions.
    ''' </summary>
    Private Sub S_TJ_nc()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        ' Repainting right after the clear shows the empty grid before the long scan starts.
        Me.Update()
        Dim aa(7) As DataGridViewTextBoxColumn
        Dim a As Integer
        Dim Tp As Integer = 0
        Dim b As Integer
        Dim c As Integer = 0
        Dim Hm() As Integer
        Dim name(7) As String
        name(0) = "开奖号码"
        name(1) = "出现次数"
        name(2) = "最大遗漏"
        name(3) = "当前遗漏"
        name(4) = "最大连出"
        name(5) = "当前连出"
        name(6) = "出号频率"
        name(7) = "[提醒:可点表格列头排序]"
        Dim YL(), SM(), ZDYL(), LC(), ZDLC() As Integer
        For a = 0 To aa.Length - 1
            aa(a) = New DataGridViewTextBoxColumn
            Me.Dgw_v.Columns.Add(aa(a))
            Me.Dgw_v.Columns(a).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.Dgw_v.Columns(a).HeaderText = name(a)
        Next
        Me.Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.Bisque
        Me.Dgw_v.Columns(0).DefaultCellStyle.ForeColor = Color.Red
        Me.Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Me.Dgw_v.Columns(4).DefaultCellStyle.BackColor = Color.LightSteelBlue
        ' The second-to-last column is the frequency column and is shown in red.
        Me.Dgw_v.Columns(Me.Dgw_v.ColumnCount - 2).DefaultCellStyle.ForeColor = Color.Red
        For a = 0 To Me.Dgw_v.ColumnCount - 2
            Me.Dgw_v.Columns(a).Width = 95
        Next
        Me.Bar.Value = 0
        Me.Bar.Visible = True
        Me.Bar.Maximum = Int(Me.Dgw_d.RowCount / 100) + 1
        ' All counters are indexed by number, so slot a belongs to number a and slot 0 is never
        ' reported.
        ReDim Hm(Balls)
        ReDim ZDYL(Balls)
        ReDim YL(Balls)
        ReDim LC(Balls)
        ReDim ZDLC(Balls)
        ' c counts every source row, blank ones included, and later serves as the denominator of
        ' the frequency.
        For a = 0 To Me.Dgw_d.Rows.Count - 1
            c += 1
            If Me.Dgw_d.Rows(a).Cells(1).Value.ToString <> Nothing Then
                Dim Qs As String = Me.Dgw_d.Rows(a).Cells(1).Value
                Dim Yes(Balls) As Integer
                ' Fields are read every third character across the whole string, so results with
                ' more than five numbers are counted too. Each value must be between 0 and Balls.
                For b = 1 To Qs.Length Step 3
                    Dim PD As Integer = Val(Mid(Qs, b, 2))
                    Hm(PD) += 1
                    Yes(PD) = 1
                Next
                ' For each number, a hit ends its gap and extends its run, while a miss ends its
                ' run and extends its gap.
                For b = 1 To Balls
                    If Yes(b) = 1 Then
                        ' The longest gap is recorded only when a gap closes. A gap still open at
                        ' the last row shows only in the current-gap column.
                        If YL(b) >= ZDYL(b) Then ZDYL(b) = YL(b)
                        YL(b) = 0
                        LC(b) += 1
                    ElseIf Yes(b) = 0 Then
                        ' Likewise, the longest run is recorded only when a run breaks, so an
                        ' ongoing run appears only as the current run.
                        If LC(b) >= ZDLC(b) Then ZDLC(b) = LC(b)
                        LC(b) = 0
                        YL(b) += 1
                    End If
                Next
            End If
            If c Mod 100 = 0 Then
                Tp += 1
                Me.Bar.Value = Tp
            End If
        Next
        For a = 1 To Balls
            Dim Str As String
            Dim XSLV As String = ""
            ' Rounded to two digits: 37 of 300 gives 12.33, which becomes 12%. 5 of 300 gives 02,
            ' which becomes " 2%". 1 of 300 rounds to 00, which is shown as "-".
            Str = Format(Hm(a) / c * 100, "00")
            If Str = "00" Then
                XSLV = "-"
            Else
                Str = Val(Str).ToString.PadLeft(2)
                XSLV = Str & "%"
            End If
            ' Counts go in as integers while the frequency goes in as text. The number is padded
            ' to two digits, such as 07.
            Me.Dgw_v.Rows.Add(a.ToString("#00"), Hm(a), ZDYL(a), YL(a), ZDLC(a), LC(a), XSLV)
        Next
        Me.Bar.Value = 0
        Me.Bar.Visible = False
        ' The last row is selected so that the grid scrolls to its end.
        If Me.Dgw_v.ColumnCount > 0 Then
            Me.Dgw_v.CurrentCell = Dgw_v.Rows(Me.Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub
End Class
