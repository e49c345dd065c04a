' Builds miss ("遗漏") tables in the Dgw_v grid from the draw history held in Dgw_d. Each Dgw_d row
' with a result in cell 1 is replayed in order. Per-number counters count the draws since each
' number last appeared and are reset when it is drawn. Only the last S6 valid draws become grid
' rows, where S6 comes from the Cmb_d_q selection. Summary rows are then appended: a label row, a
' hit-count row and a historical-maximum row. Bar shows progress while the history is replayed.
Imports System.ComponentModel
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Tracks each of the first three drawn numbers by position, with one counter set and one block
    ''' of 11 grid columns per position. Column 2 holds the sum of the three drawn numbers' misses
    ''' taken just before that draw.
    ''' </summary>
    Private Sub S_zs_ylq3()
        '历史全部,遗漏
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim ii, i, hs, S6, S5, S3, tz, nn As Integer
        Dim col(35) As DataGridViewTextBoxColumn
        Dim jg, j13(), j12(), j33() As Integer
        Dim KJ1, KJ2 As String
        ' Per position, old_z, old1_z and old2_z keep the largest miss a number had reached at the
        ' moment it was drawn.
        Dim old_z(), old1_z(), old2_z() As Integer
        ' Per position, these count how often each number was drawn within the displayed rows
        ' only.
        Dim z1_zhang(), z2_zhang(), z3_zhang() As Integer
        ' Creates 36 columns: issue, result, miss total, then three groups of 11 (3-13, 14-24,
        ' 25-35), separated by the wider dividers on columns 13 and 24.
        For ii = 0 To col.Length - 1
            col(ii) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(col(ii))
        Next
        Dgw_v.Columns(0).Width = 60
        Dgw_v.Columns(1).Width = 105
        Dgw_v.Columns(2).Width = 40
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(13).DividerWidth = 2
        Dgw_v.Columns(24).DividerWidth = 2
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "位遗" & vbCrLf & "总值"
        For i = 3 To 13
            Dgw_v.Columns(i).HeaderText = (i - 2).ToString("#00")
            Dgw_v.Columns(i + 11).HeaderText = (i - 2).ToString("#00")
            Dgw_v.Columns(i + 22).HeaderText = (i - 2).ToString("#00")
            Dgw_v.Columns(i + 11).DefaultCellStyle.BackColor = Color.LightBlue
            Dgw_v.Columns(i).DefaultCellStyle.ForeColor = Color.Gray
        Next
        ' ReDim zero-fills these arrays, so all counters and maxima start at 0 unless seeded
        ' below.
        ReDim j13(Balls), j12(Balls), j33(Balls)
        ReDim old_z(Balls), old1_z(Balls), old2_z(Balls)
        ' With Datacode 0, only the position-one counters start from fixed preset values instead
        ' of zero, so its totals and maxima include them.
        If Datacode = 0 Then
            j13(1) = 4
            j13(2) = 0
            j13(3) = 0
            j13(4) = 3
            j13(5) = 0
            j13(6) = 0
            j13(7) = 11
            j13(8) = 8
            j13(9) = 0
            j13(10) = 4
            j13(11) = 0
            j13(12) = 0
            j13(13) = 0
            j13(14) = 4
            j13(15) = 0
        Else
            For i = 1 To Balls
                j13(i) = 0
                j12(i) = 0
            Next
        End If
        S5 = 0
        tz = 0
        hs = 0
        ' Comparing a String with Nothing in VB treats Nothing as "", so tz counts rows whose
        ' result cell is non-empty.
        For i = 0 To Dgw_d.Rows.Count - 1
            '工作表的有效值数计数
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then tz = tz + 1
        Next
        '获取显示有效期数，即控制状况...0取50期
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            S6 = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            S6 = tz
        Else
            ' Val returns 0 for non-numeric text, which makes S6 = 0 so that no history rows are
            ' shown.
            S6 = Val(Cmb_d_q.Text)
        End If
        ReDim z1_zhang(Balls), z2_zhang(Balls), z3_zhang(Balls)
        Bar.Value = 0
        Bar.Visible = True
        ' One bar step per 100 source rows; e.g. 250 rows gives Maximum 3 and the bar reaches 2.
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        For i = 0 To Dgw_d.Rows.Count - 1
            hs = hs + 1
            KJ1 = ""
            KJ2 = ""
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                jg = 0
                KJ1 = Dgw_d.Rows(i).Cells(0).Value
                KJ2 = Dgw_d.Rows(i).Cells(1).Value
                S5 = S5 + 1
                ' Result text is read as two-digit fields at offsets 1, 4 and 7, so numbers must
                ' be zero-padded and separated by one character. jg uses the counters before this
                ' draw updates them.
                jg = jg + j13(Val(Mid(KJ2, 1, 2))) + j12(Val(Mid(KJ2, 4, 2))) + j33(Val(Mid(KJ2, 7, 2)))
                ' The running maximum is updated with the value just before the reset, so a miss
                ' streak still open after the last draw never reaches old_z.
                If j13(Val(Mid(KJ2, 1, 2))) < old_z(Val(Mid(KJ2, 1, 2))) Then
                Else
                    old_z(Val(Mid(KJ2, 1, 2))) = j13(Val(Mid(KJ2, 1, 2)))
                End If
                If j12(Val(Mid(KJ2, 4, 2))) < old1_z(Val(Mid(KJ2, 4, 2))) Then
                Else
                    old1_z(Val(Mid(KJ2, 4, 2))) = j12(Val(Mid(KJ2, 4, 2)))
                End If
                If j33(Val(Mid(KJ2, 7, 2))) < old2_z(Val(Mid(KJ2, 7, 2))) Then
                Else
                    old2_z(Val(Mid(KJ2, 7, 2))) = j33(Val(Mid(KJ2, 7, 2)))
                End If
                ' KM marks the numbers drawn this time. The loop below then turns KM into 0 and
                ' adds 1 to every other counter, so a drawn number is not incremented in the same
                ' pass.
                j13(Val(Mid(KJ2, 1, 2))) = KM
                j12(Val(Mid(KJ2, 4, 2))) = KM
                j33(Val(Mid(KJ2, 7, 2))) = KM
                ' Example: if 05 had a miss of 3 and is drawn, jg gains 3 and its counter becomes
                ' 0, while an undrawn number at 3 moves to 4.
                For ii = 1 To Balls
                    If j13(ii) <> KM Then
                        j13(ii) = j13(ii) + 1
                    Else
                        j13(ii) = 0
                    End If
                    If j12(ii) <> KM Then
                        j12(ii) = j12(ii) + 1
                    Else
                        j12(ii) = 0
                    End If
                    If j33(ii) <> KM Then
                        j33(ii) = j33(ii) + 1
                    Else
                        j33(ii) = 0
                    End If
                Next
                ' S5 is the 1-based index of the valid draw, so only the last S6 are shown; e.g.
                ' tz = 200 and S6 = 50 shows draws 151 to 200. If S6 ≥ tz, every draw is shown.
                If S5 > tz - S6 Then
                    S3 = S3 + 1
                    ' S3 - 1 is the index of the row just added, which the cell writes below rely
                    ' on.
                    Dgw_v.Rows.Add(KJ1, KJ2, jg)
                    ' Ball ii maps to columns ii+2, ii+13 and ii+24 in the three groups. A counter
                    ' of 0 means drawn this time and is shown as a coloured "●". Counters of 358
                    ' or more show "○" instead of the number.
                    For ii = 1 To Balls
                        If j13(ii) = 0 Then
                            z1_zhang(ii) = z1_zhang(ii) + 1
                            Dgw_v.Rows(S3 - 1).Cells(ii + 2).Value = "●"
                            Dgw_v.Rows(S3 - 1).Cells(ii + 2).Style.ForeColor = Color.Red
                        Else
                            If j13(ii) < 358 Then
                                Dgw_v.Rows(S3 - 1).Cells(ii + 2).Value = j13(ii)
                            Else
                                Dgw_v.Rows(S3 - 1).Cells(ii + 2).Value = "○"
                            End If
                        End If
                        If j12(ii) = 0 Then
                            z2_zhang(ii) = z2_zhang(ii) + 1
                            Dgw_v.Rows(S3 - 1).Cells(ii + 13).Value = "●"
                            Dgw_v.Rows(S3 - 1).Cells(ii + 13).Style.ForeColor = Color.Blue
                        Else
                            If j12(ii) < 358 Then
                                Dgw_v.Rows(S3 - 1).Cells(ii + 13).Value = j12(ii)
                            Else
                                Dgw_v.Rows(S3 - 1).Cells(ii + 13).Value = "○"
                            End If
                        End If
                        If j33(ii) = 0 Then
                            z3_zhang(ii) = z3_zhang(ii) + 1
                            Dgw_v.Rows(S3 - 1).Cells(ii + 24).Value = "●"
                            Dgw_v.Rows(S3 - 1).Cells(ii + 24).Style.ForeColor = Color.Red
                        Else
                            If j33(ii) < 358 Then
                                Dgw_v.Rows(S3 - 1).Cells(ii + 24).Value = j33(ii)
                            Else
                                Dgw_v.Rows(S3 - 1).Cells(ii + 24).Value = "○"
                            End If
                        End If
                    Next
                End If
            End If
            ' hs counts every source row, empty or not, so progress follows Dgw_d.RowCount.
            If hs Mod 100 = 0 Then
                nn = nn + 1
                Bar.Value = nn
            End If
        Next
        ' NotSortable only disables header-click sorting, so the programmatic Sort below still
        ' works. Sorting happens before the summary rows are added, so those rows stay at the
        ' bottom.
        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        Dgw_v.Sort(Dgw_v.Columns(0), ListSortDirection.Ascending)
        Dgw_v.Rows.Add("开奖期", "[点击可模拟]")
        Dgw_v.Rows.Add("统计期数", S3)
        For i = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = (i - 2).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Value = (i - 2).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 22).Value = (i - 2).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Style.ForeColor = Color.Red
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 22).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 22).Style.BackColor = Color.Gainsboro
        Next
        ' Row of per-number hit counts over the displayed draws.
        Dgw_v.Rows.Add("", "", "次数")
        For i = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = z1_zhang(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Value = z2_zhang(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 22).Value = z3_zhang(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Style.ForeColor = Color.Red
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 22).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 22).Style.BackColor = Color.PaleGreen
        Next
        ' Maxima above 358 are shown as 0, matching the "○" cut-off used in the body.
        For i = 0 To old_z.Length - 1
            If old_z(i) > 358 Then old_z(i) = 0
        Next
        For i = 0 To old1_z.Length - 1
            If old1_z(i) > 358 Then old1_z(i) = 0
        Next
        For i = 0 To old2_z.Length - 1
            If old2_z(i) > 358 Then old2_z(i) = 0
        Next
        ' Maxima are taken over the whole history, not just the displayed draws.
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For i = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = old_z(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Value = old1_z(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 22).Value = old2_z(i - 2)
        Next
        '只会给最后一行着色
        For i = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Khaki
        Next

        Bar.Value = 0
        Bar.Visible = False
        ' Selecting the last row's first cell scrolls the grid to the summary rows.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
    ''' <summary>
    ''' Single-group variant: one counter set and one block of 11 columns, shared by the first two
    ''' drawn numbers regardless of order or position.
    ''' </summary>
    Private Sub S_zs_ylq2zux()
        '历史全部,遗漏
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim ii, i, j, hs, S6, S5, S3, tz, nn As Integer
        Dim col(13) As DataGridViewTextBoxColumn
        ' j13 holds each number's current miss and j12 its largest miss reached when drawn.
        Dim jg, j13(), j12() As Integer
        Dim KJ1, KJ2 As String
        For ii = 0 To col.Length - 1
            col(ii) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(col(ii))
        Next
        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(2).Width = 65
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "遗漏总值"
        For i = 3 To 13
            Dgw_v.Columns(i).HeaderText = (i - 2).ToString("#00")
            Dgw_v.Columns(i).DefaultCellStyle.ForeColor = Color.Gray
        Next
        ReDim j13(Balls), j12(Balls)
        S5 = 0
        tz = 0
        hs = 0
        jg = 0
        For i = 0 To Dgw_d.Rows.Count - 1
            '工作表的有效值数计数
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then tz = tz + 1
        Next
        '获取显示有效期数，即控制状况...0取50期
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            S6 = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            S6 = tz
        Else
            S6 = Val(Cmb_d_q.Text)
        End If
        ' Hit counts over the displayed draws only.
        Dim z2_zhang(Balls) As Integer
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        For i = 0 To Dgw_d.Rows.Count - 1
            hs = hs + 1
            KJ1 = ""
            KJ2 = ""
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                jg = 0
                KJ1 = Dgw_d.Rows(i).Cells(0).Value
                KJ2 = Dgw_d.Rows(i).Cells(1).Value
                S5 = S5 + 1
                ' Step 3 from 1 To 5 gives j = 1 and 4, the offsets of the first two numbers in
                ' the result text. jg sums their misses before the update.
                For j = 1 To 5 Step 3
                    jg = jg + j13(Val(Mid(KJ2, j, 2)))
                    ' The maximum is recorded before the counter is overwritten, so a streak still
                    ' running after the final draw is not included.
                    If j13(Val(Mid(KJ2, j, 2))) < j12(Val(Mid(KJ2, j, 2))) Then
                    Else
                        j12(Val(Mid(KJ2, j, 2))) = j13(Val(Mid(KJ2, j, 2)))
                    End If
                    ' KM marks the number as drawn so the following loop sets it to 0 instead of
                    ' adding 1.
                    j13(Val(Mid(KJ2, j, 2))) = KM
                Next
                ' Example: for draw "03 07", 03 and 07 become 0 and every other counter rises by
                ' 1.
                For j = 1 To Balls
                    If j13(j) <> KM Then
                        j13(j) = j13(j) + 1
                    Else
                        j13(j) = 0
                    End If
                Next
                ' Same window as in S_zs_ylq3: only the last S6 valid draws get a grid row, placed
                ' at index S3 - 1.
                If S5 > tz - S6 Then
                    S3 = S3 + 1
                    Dgw_v.Rows.Add(KJ1, KJ2, jg)
                    For ii = 1 To Balls
                        If j13(ii) = 0 Then
                            z2_zhang(ii) = z2_zhang(ii) + 1
                            Dgw_v.Rows(S3 - 1).Cells(ii + 2).Value = "●"
                            Dgw_v.Rows(S3 - 1).Cells(ii + 2).Style.ForeColor = Color.Red
                        Else
                            ' Counters of 358 or more are shown as "○" rather than the number.
                            If j13(ii) < 358 Then
                                Dgw_v.Rows(S3 - 1).Cells(ii + 2).Value = j13(ii)
                            Else
                                Dgw_v.Rows(S3 - 1).Cells(ii + 2).Value = "○"
                            End If
                        End If
                    Next
                End If
            End If
            If hs Mod 100 = 0 Then
                nn = nn + 1
                Bar.Value = nn
            End If
        Next
        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        ' Sorted by issue before the summary rows are appended, so those rows remain last.
        Dgw_v.Sort(Dgw_v.Columns(0), ListSortDirection.Ascending)
        Dgw_v.Rows.Add("开奖期", "[点击可模拟]")
        Dgw_v.Rows.Add("统计期数", S3)
        For i = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = (i - 2).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Gainsboro
        Next
        ' Hit-count row for the displayed draws.
        Dgw_v.Rows.Add("", "", "次数→")
        For i = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = z2_zhang(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.PaleGreen
        Next
        ' Maxima above 358 are displayed as 0, consistent with the "○" cut-off.
        For i = 0 To j12.Length - 1
            If j12(i) > 358 Then j12(i) = 0
        Next
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For i = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = j12(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Khaki
        Next
        Bar.Value = 0
        Bar.Visible = False
        ' Moves the current cell to the last summary row so the grid scrolls to the bottom.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

End Class
