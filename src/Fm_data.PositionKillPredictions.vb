' Builds a back-test of per-position kill predictions in the Dgw_v grid from the draw history in
' Dgw_d, where cell 0 holds the issue and cell 1 the drawn result. For each draw in the chosen
' window, S_YC_CX3_weikill joins the three previous results and strips repeated characters. It
' then asks F_gs_weikill for a kill string for each of the three positions and marks each string
' against the matching two-character field of the draw. Miss counts, hit and miss runs and their
' distributions accumulate in local arrays across the loop. They are written out as eight summary
' rows appended below the draws, and KJHSDAKW decides whether the latest rows show their
' predictions.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    REM ------------------------- 常规------------------------------------------------
    Private Sub S_YC_CX3_weikill()
        ''-------------位杀验证
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim I As Integer
        Dim J As Integer
        Dim M As Integer
        Dim N As Integer
        Dim Ar As Integer
        Dim Br As Integer
        Dim gs1 As Integer
        Dim RS1 As Integer
        Dim RS2 As Integer
        Dim rs3 As Integer
        Dim ss1 As Integer
        Dim wzh As Integer
        Dim wzh1 As Integer
        Dim DW_lx_Q As Integer
        M = 0
        ' Scans upward for the last row with a filled result; DW_lx_Q becomes the row after it,
        ' the next issue. If that filled row is the grid's final row, no row follows it and the
        ' scan moves on to the next filled row above; if nothing qualifies, DW_lx_Q stays 0.
        For I = Dgw_d.RowCount - 1 To 0 Step -1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                If I + 1 <= Dgw_d.RowCount - 1 Then
                    DW_lx_Q = I + 1
                    Exit For
                End If
            End If
        Next I
        ' Ten columns: issue, result, three pairs of kill string and verdict in columns 2 to 7,
        ' then the two miss counters in 8 and 9, which later code reaches as ColumnCount - 2 and
        ' ColumnCount - 1.
        Dim DG_C(9) As DataGridViewTextBoxColumn
        For I = 0 To DG_C.Length - 1
            DG_C(I) = New DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(DG_C(I))
        Next
        Dgw_v.Columns(0).Width = 60
        Dgw_v.Columns(1).Width = 100
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "第1位杀"
        Dgw_v.Columns(4).HeaderText = "第2位杀"
        Dgw_v.Columns(6).HeaderText = "第3位杀"
        '合统计
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).HeaderText = "前2直选容错"
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).HeaderText = "前3直选容错"
        Dgw_v.Columns(Dgw_v.ColumnCount - 2).DefaultCellStyle.BackColor = Color.LightCyan
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).DefaultCellStyle.BackColor = Color.LightBlue
        ' Steps over the kill columns 2, 4 and 6; the verdict column beside each is I + 1.
        For I = 2 To Dgw_v.ColumnCount - 3 Step 2
            Dgw_v.Columns(I + 1).DividerWidth = 1
            Dgw_v.Columns(I + 1).Width = 45
            Dgw_v.Columns(I + 1).HeaderText = "验证"
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.Blue
            Dgw_v.Columns(I).DefaultCellStyle.BackColor = Color.LightBlue
            Dgw_v.Columns(I + 1).DefaultCellStyle.ForeColor = Color.Red
        Next I

        Dim wks As Integer
        Dim z1 As String
        Dim wy1, Wy2 As String
        Dim wy_x1, wy_x2, wy_x3 As String
        Dim z_zh1 As String
        wks = 0

        wy1 = ""
        Wy2 = ""
        z1 = "815945766788423467842978651289197267495245158738927558597165971637852427572737324568975256782366824678653799"
        z_zh1 = ""
        ' z_zh1 fills column 2 of the hidden rows written when KJHSDAKW is not 1.
        If KJHSDAKW = 0 Then z_zh1 = "[注册]"

        ' Header clicks cannot reorder rows, so the summary rows appended at the end stay in place
        ' and the offsets from RowCount used for them hold.
        For I = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next I
        Dgw_v.Sort(Dgw_v.Columns(0), ComponentModel.ListSortDirection.Ascending)
        '--------按指定方式排序
        For I = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then wks = wks + 1
        Next I
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            RS1 = 50
        Else
            If Cmb_d_q.Text = "全部" Then
                RS1 = wks
            Else
                RS1 = Val(Cmb_d_q.Text)
            End If
        End If

        ' The bar moves one step per 100 loop passes, so its maximum is the row count divided by
        ' 100, plus one.
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        ' gsx counts rows by misses in positions 1 and 2 (0 to 2), and gs33 by misses over all
        ' three (0 to 3). Per position, Gs_ok counts hits, Gs_S and Gs_dui are the current miss
        ' and hit runs, and Gs_Smax and Gs_S0 are the longest of each.
        Dim gs33(3) As Integer
        Dim gsx(2), Gs_ok(2), Gs_S(2), Gs_S0(2), Gs_dui(2), Gs_Smax(2) As Integer
        For I = 0 To DW_lx_Q
            N = N + 1
            M = M + 1
            wy1 = ""
            Wy2 = ""
            gs1 = 0
            rs3 = 0
            ' Rows before the window are skipped: with wks = 200 and RS1 = 50, work starts when M
            ' reaches 151, which is I = 150.
            If M > wks - RS1 Then
                ' The kill source is the previous result followed by the results three rows and
                ' two rows back.
                If I > 2 Then z1 = Dgw_d.Rows(I - 1).Cells(1).Value.ToString &
                                   Dgw_d.Rows(I - 3).Cells(1).Value.ToString &
                                   Dgw_d.Rows(I - 2).Cells(1).Value.ToString
                z1 = KFUN.F_StrN(z1) ''除去组合字符串到步长之中的重复字符
                wy1 = Dgw_d.Rows(I).Cells(0).Value.ToString                                   ''取期号
                Wy2 = Dgw_d.Rows(I).Cells(1).Value.ToString                                   ''取期号结果
                ' Fields start at characters 1, 4 and 7, so a result such as "03,07,11" splits
                ' into "03", "07" and "11".
                wy_x1 = Mid(Wy2, 1, 2) : wy_x2 = Mid(Wy2, 4, 2) : wy_x3 = Mid(Wy2, 7, 2)      ''结果分解
                Dim zsj(5) As String
                ' Even slots hold the kill strings for positions 1 to 3. The odd slot after each
                ' holds its verdict: "×" when F_numYN returns 1 for that string and the drawn
                ' field, "√" otherwise.
                zsj(0) = F_gs_weikill(z1, 1)
                zsj(2) = F_gs_weikill(z1, 2)
                zsj(4) = F_gs_weikill(z1, 3)
                ss1 = 0
                If KFUN.F_numYN(zsj(0), wy_x1) = 1 Then ss1 = 1
                If ss1 > 0 Then zsj(1) = "×" Else zsj(1) = "√"
                ss1 = 0
                If KFUN.F_numYN(zsj(2), wy_x2) = 1 Then ss1 = 1
                If ss1 > 0 Then zsj(3) = "×" Else zsj(3) = "√"
                ss1 = 0
                If KFUN.F_numYN(zsj(4), wy_x3) = 1 Then ss1 = 1
                If ss1 > 0 Then zsj(5) = "×" Else zsj(5) = "√"
                ' A row without a draw has no verdicts and leaves the runs as they are.
                If Wy2 <> Nothing Then
                    For wzh = 1 To zsj.Length - 1 Step 2
                        ' wzh values 1, 3 and 5 map to positions 0, 1 and 2; gs1 counts "×" only
                        ' in the first two positions, while rs3 counts it in all three.
                        wzh1 = (wzh + 1) / 2 - 1
                        If wzh <= 3 And zsj(wzh) = "×" Then gs1 = gs1 + 1
                        If zsj(wzh) = "×" Then
                            rs3 = rs3 + 1
                            ' A miss closes the current run of hits; Gs_S0 keeps the longest run seen.
                            ' A run still open after the last row is closed after the loop.
                            If Gs_dui(wzh1) < Gs_S0(wzh1) Then Else Gs_S0(wzh1) = Gs_dui(wzh1)
                            Gs_dui(wzh1) = 0
                            Gs_S(wzh1) = Gs_S(wzh1) + 1
                        Else
                            ' A hit closes the current run of misses; Gs_Smax keeps the longest.
                            If Gs_S(wzh1) < Gs_Smax(wzh1) Then Else Gs_Smax(wzh1) = Gs_S(wzh1)
                            Gs_S(wzh1) = 0
                            Gs_dui(wzh1) = Gs_dui(wzh1) + 1
                        End If
                    Next wzh
                End If
                ' When KJHSDAKW is 1, every drawn row in the window is shown in full, and only the
                ' next issue, row DW_lx_Q, appears with its kill strings and "?" verdicts.
                If KJHSDAKW = 1 Then
                    If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then      ''显示已开项
                        Dgw_v.Rows.Add(wy1, Wy2)           ''期号、结果
                        RS2 = RS2 + 1
                        Dgw_v.Rows(Dgw_v.RowCount - 1).
                            Cells(Dgw_v.ColumnCount - 2).Value = gs1
                        Dgw_v.Rows(Dgw_v.RowCount - 1).
                            Cells(Dgw_v.ColumnCount - 1).Value = rs3
                        For Ar = 2 To Dgw_v.ColumnCount - 3
                            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Ar).Value = zsj(Ar - 2)
                        Next
                        ' gs1 and rs3 are used as indexes, and their ranges of 0 to 2 and 0 to 3
                        ' match the array bounds.
                        gsx(gs1) = gsx(gs1) + 1
                        gs33(rs3) = gs33(rs3) + 1
                    ElseIf I = DW_lx_Q Then   ''隐藏未开项
                        Dgw_v.Rows.Add(wy1, Wy2)           ''期号、结果
                        For Ar = 2 To Dgw_v.ColumnCount - 3 Step 2
                            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Ar).Value = zsj(Ar - 2)
                            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Ar + 1).Value = "?"
                        Next
                    End If
                Else
                    ' Otherwise, rows from DW_lx_Q - 2 to DW_lx_Q show only issue, result and
                    ' z_zh1, hiding their predictions; earlier rows are shown in full if drawn, or
                    ' with kill strings and "?" if not.
                    If I < DW_lx_Q - 2 Then                                         ''隐藏上下两行未开项目
                        If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then      ''显示已开项
                            Dgw_v.Rows.Add(wy1, Wy2)           ''期号、结果
                            RS2 = RS2 + 1
                            Dgw_v.Rows(Dgw_v.RowCount - 1).
                                Cells(Dgw_v.ColumnCount - 2).Value = gs1
                            Dgw_v.Rows(Dgw_v.RowCount - 1).
                                Cells(Dgw_v.ColumnCount - 1).Value = rs3
                            For Ar = 2 To Dgw_v.ColumnCount - 3
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Ar).Value = zsj(Ar - 2)
                            Next
                            gsx(gs1) = gsx(gs1) + 1
                            gs33(rs3) = gs33(rs3) + 1
                        Else
                            Dgw_v.Rows.Add(wy1, Wy2)           ''期号、结果
                            For Ar = 2 To Dgw_v.ColumnCount - 3 Step 2
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Ar).Value = zsj(Ar - 2)
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(Ar + 1).Value = "?"
                            Next
                        End If
                    Else
                        Dgw_v.Rows.Add(wy1, Wy2, z_zh1)
                    End If
                End If   '---------隐藏上下两行  kjhsdakw
            End If
            ' N counts every pass, including skipped ones, so the bar tracks the whole scan.
            If N Mod 100 = 0 Then
                J = J + 1
                Bar.Value = J
            End If
        Next I
        ' Close the runs still open after the last draw.
        For wzh1 = 0 To Gs_S.Length - 1
            If Gs_dui(wzh1) >= Gs_S0(wzh1) Then Gs_S0(wzh1) = Gs_dui(wzh1)
            If Gs_S(wzh1) >= Gs_Smax(wzh1) Then Gs_Smax(wzh1) = Gs_S(wzh1)
        Next
        Bar.Value = 0
        Bar.Visible = False
        ' Highlights the last row the loop added, normally the one for the next issue DW_lx_Q.
        Dgw_v.Rows(Dgw_v.RowCount - 1).
                          DefaultCellStyle.BackColor = Color.PaleGreen
        ' A zero miss count in either counter column is shown in red.
        For I = 0 To Dgw_v.RowCount - 1
            If Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 2).Value = "0" Then
                Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 2).Style.ForeColor = Color.Red
            End If
            If Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 1).Value = "0" Then
                Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 1).Style.ForeColor = Color.Red
            End If
        Next
        ' Leaves out the last loop row. Each "√" in columns 3, 5 and 7 adds to Gs_ok at index (Br
        ' - 1) / 2 - 1, which gives 0, 1 and 2.
        For I = 0 To Dgw_v.RowCount - 2
            For Br = 3 To Dgw_v.ColumnCount - 3 Step 2
                If Dgw_v.Rows(I).Cells(Br).Value = "×" Then
                    Dgw_v.Rows(I).Cells(Br).Style.ForeColor = Color.Black
                    Dgw_v.Rows(I).Cells(Br).Style.BackColor = Color.LightGray
                ElseIf Dgw_v.Rows(I).Cells(Br).Value = "√" Then
                    Gs_ok((Br - 1) / 2 - 1) = Gs_ok((Br - 1) / 2 - 1) + 1
                End If
            Next Br
        Next I
        ' Eight summary rows follow: blank, totals, blank, hits, hit rate, blank, longest miss run
        ' and longest hit run. Later loops address them by their offset from RowCount.
        Dgw_v.Rows.Add()
        ' RS2, the number of fully shown draws, is the denominator for every percentage below.
        Dgw_v.Rows.Add("总体:", "统计期数")
        For I = 3 To Dgw_v.ColumnCount - 3 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).
                       Cells(I).Value = RS2
        Next
        Dgw_v.Rows(Dgw_v.RowCount - 1).
                Cells(Dgw_v.ColumnCount - 2).Value = RS2
        Dgw_v.Rows(Dgw_v.RowCount - 1).
                Cells(Dgw_v.ColumnCount - 1).Value = RS2

        Dgw_v.Rows(Dgw_v.RowCount - 1).
                Cells(Dgw_v.ColumnCount - 2).Style.ForeColor = Color.Red
        Dgw_v.Rows(Dgw_v.RowCount - 1).
                Cells(Dgw_v.ColumnCount - 1).Style.ForeColor = Color.Red

        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("当前:", "正确期数")
        For I = 3 To Dgw_v.ColumnCount - 3 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).
                          Cells(I).Value = Gs_ok((I - 1) / 2 - 1)
        Next
        ' Hit rate is rounded to a whole percent, so 45 hits with RS2 = 50 gives 90%. The division
        ' is done on Double, so an RS2 of zero raises no error.
        Dgw_v.Rows.Add("", "当前胜率")
        For I = 3 To Dgw_v.ColumnCount - 3 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).
            Value = Format((Gs_ok((I - 1) / 2 - 1) / RS2) * 100, "0").PadLeft(2) & "%"
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("", "最大连错")
        For I = 3 To Dgw_v.ColumnCount - 3 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).
                         Value = Gs_Smax((I - 1) / 2 - 1).ToString
        Next
        Dgw_v.Rows.Add("", "最大连对")
        For I = 3 To Dgw_v.ColumnCount - 3 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).
                         Value = Gs_S0((I - 1) / 2 - 1).ToString
        Next
        ss1 = 0
        ' RowCount - 5 to RowCount - 3 are the hits, hit-rate and blank rows; column 8 gets the
        ' gsx distribution for 0, 1 and 2 misses. With gsx(0) = 12 and RS2 = 50, the text is "0】
        ' 12  24%".
        For I = Dgw_v.RowCount - 5 To Dgw_v.RowCount - 3
            ss1 = ss1 + 1
            Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 2).Value = (ss1 - 1 & "】" &
                                 gsx(ss1 - 1).ToString.PadLeft(3) & Space(2) &
                                 (Format(gsx(ss1 - 1) / (RS2) * 100, "0")).PadLeft(2) & "%")
        Next
        ss1 = 0
        ' Column 9 reaches one row further, through the longest-miss row, to fit the gs33 counts
        ' for 0 to 3 misses.
        For I = Dgw_v.RowCount - 5 To Dgw_v.RowCount - 2
            ss1 = ss1 + 1
            Dgw_v.Rows(I).Cells(Dgw_v.ColumnCount - 1).Value = (ss1 - 1 & "】" &
                        gs33(ss1 - 1).ToString.PadLeft(3) & Space(2) &
                        (Format(gs33(ss1 - 1) / (RS2) * 100, "0")).PadLeft(2) & "%")
        Next
        ' RowCount - 1 down to RowCount - 8 covers exactly the eight summary rows.
        For I = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 8 Step -1
            For Br = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(I).Cells(Br).Style.BackColor = Color.Khaki
            Next Br
        Next I
        ' Selecting the first cell of the last row scrolls the grid down to the summary.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

End Class
