' Builds analysis tables in the Dgw_v grid from the draw rows in Dgw_d, where column 0 holds the
' period text and column 1 holds the result as two-character numbers spaced three characters
' apart. Both routines clear Dgw_v, read Cmb_d_q to decide how many of the latest drawn rows to
' show (50 by default, every drawn row for 全部, otherwise the typed number), and step Bar as a
' progress indicator while they scan. S_zs_CWH sorts each result's numbers into three classes
' using the lists from F_CWH and tallies how often each class count occurs. S_zs_numsA counts five
' properties per result and tracks, for each possible count, how many drawn rows have passed since
' it last occurred. Each routine then appends summary rows and makes the last row current.
Imports System.Data.OleDb
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists every period up to NMY with its result, the three number lists F_CWH gives for that
    ''' period, and how many of the result's numbers fall in each list, then appends per-count
    ''' tallies and percentages for the shown rows.
    ''' </summary>
    Private Sub S_zs_CWH()
        ' Clearing both rows and columns lets the routine rebuild the grid from nothing, whatever
        ' layout another routine left behind.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim I, J, L, N As Integer
        Dim NL As Integer = 0
        Dim NK As Integer = 0
        Dim NMY As Integer = 0
        Dim NZS As Integer = 0
        ' NMY becomes the index of the row right after the last drawn result. If that result is on
        ' the final grid row, NMY is that drawn row, the last one the main loop visits.
        For I = Dgw_d.RowCount - 1 To 0 Step -1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                If I + 1 <= Dgw_d.RowCount - 1 Then
                    NMY = I + 1
                    Exit For
                End If
            End If
        Next
        ' Col(7) has upper bound 7, so eight columns are created: period, result, then three
        ' list/count pairs.
        Dim Col(7) As System.Windows.Forms.DataGridViewTextBoxColumn
        For J = 0 To Col.Length - 1
            Col(J) = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(Col(J))       '预设列
        Next
        Dgw_v.Columns(0).Width = 60
        Dgw_v.Columns(1).Width = 120        'v开奖结果
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).Width = 140
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dim S_tit(7) As String
        S_tit(0) = "期号"
        S_tit(1) = "开奖结果"
        S_tit(2) = "冷号"
        S_tit(3) = "出"
        S_tit(4) = "温号"
        S_tit(5) = "出"
        S_tit(6) = "热号"
        S_tit(7) = "出"
        For L = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(L).HeaderText = S_tit(L)
            Dgw_v.Columns(L).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Styles the count columns 3, 5 and 7. Each pass steps two columns to skip over the list
        ' column between them.
        L = 3
        Do
            Dgw_v.Columns(L).DividerWidth = 1
            Dgw_v.Columns(L).Width = 45
            Dgw_v.Columns(L).DefaultCellStyle.ForeColor = Color.Blue
            Dgw_v.Columns(L).DefaultCellStyle.BackColor = Color.SkyBlue
            L += 2
        Loop Until L > 7
        Dim NYZ As Integer = 0
        Dim sum As Integer = 0
        Dim ndz As Integer = 0
        ' sum counts every drawn row in Dgw_d. Together with up_d it decides which of the rows
        ' visited below get shown.
        For I = 0 To Dgw_d.Rows.Count - 1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then sum = sum + 1
        Next
        Dim up_d As Integer
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            up_d = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            up_d = sum
        Else
            up_d = Val(Cmb_d_q.Text)
        End If
        Bar.Value = 0
        Bar.Visible = True
        ' Bar advances once per 100 visited rows, so its maximum is one step per hundred grid rows
        ' plus one. For example, 250 rows give a maximum of 3.
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        Dim cw(5), wh(5), hh(5) As Integer
        Dim l_hm, j_hm As String
        j_hm = ""
        l_hm = ""
        ' Rows after NMY are never visited, so at most one undrawn row past the last result is
        ' shown.
        For I = 0 To NMY
            ndz = ndz + 1
            j_hm = ""
            l_hm = ""
            Dim TC(2) As Integer
            Dim CNS(2) As String
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                NYZ = NYZ + 1
            End If
            l_hm = Dgw_d.Rows(I).Cells(0).Value.ToString
            j_hm = Dgw_d.Rows(I).Cells(1).Value.ToString
            ' Only rows from index 7 on are classified. TC stays all zero for earlier rows.
            If I >= 7 Then
                ' F_CWH(l_hm) is called once for the bound and again for each element, and CNS has
                ' three slots. The three strings land in the cold, warm and hot list columns in
                ' that order.
                For L = 0 To Me.F_CWH(l_hm).length - 1 : CNS(L) = Me.F_CWH(l_hm)(L) : Next
                ' Walks the result two characters at a time with a stride of 3. For example, "03
                ' 11 25" yields "03", "11" and "25", and each is matched against the tokens of the
                ' first two lists.
                For J = 1 To j_hm.Length Step 3
                    For N = 1 To CNS(0).Length Step 3
                        If Mid(j_hm, J, 2) = Mid(CNS(0), N, 2) Then TC(0) = TC(0) + 1
                    Next
                    For L = 1 To CNS(1).Length Step 3
                        If Mid(j_hm, J, 2) = Mid(CNS(1), L, 2) Then TC(1) = TC(1) + 1
                    Next
                    ' The hot count is whatever is left of five once the other two counts are
                    ' taken. It is recomputed after each token, so the value that holds is the one
                    ' after the last token. For example, cold 2 and warm 1 give hot 2.
                    TC(2) = 5 - TC(0) - TC(1)
                Next
            End If
            ' Shows a row once NYZ passes sum − up_d. For example, with sum = 120 and up_d = 50,
            ' rows are shown from the 71st drawn row on, plus any trailing undrawn row, because
            ' NYZ no longer grows after the last result.
            If NYZ > sum - up_d Then
                NL = NL + 1
                ' A row with no result yet is shown but left out of the tallies and gets "?"
                ' counts; the unclassified rows 0 to 6 are left out too.
                If j_hm <> Nothing And I >= 7 Then
                    ' Each tally array is indexed by a class count, so every count must fall
                    ' between 0 and 5.
                    cw(TC(0)) = cw(TC(0)) + 1
                    wh(TC(1)) = wh(TC(1)) + 1
                    hh(TC(2)) = hh(TC(2)) + 1
                End If
                If I >= 7 Then
                    If j_hm <> Nothing Then NK = NK + 1
                    ' The grid was emptied at the start and rows are only appended, so Rows(NL −
                    ' 1) below is the row just added.
                    Dgw_v.Rows.Add(l_hm, j_hm)
                    '----赋值[0--"冷号","温号","热号"]--从下到上
                    For L = 2 To 2 * 4 - 2 Step 2
                        ' L takes the values 2, 4 and 6, and L / 2 − 1 maps these to list indexes
                        ' 0, 1 and 2.
                        Dgw_v.Rows(NL - 1).Cells(L).Value = CNS(L / 2 - 1)
                    Next
                    If j_hm <> Nothing Then
                        For L = 3 To 2 * 4 - 1 Step 2
                            ' L takes the values 3, 5 and 7, and (L + 1) / 2 − 2 maps these to TC
                            ' indexes 0, 1 and 2.
                            Dgw_v.Rows(NL - 1).Cells(L).Value = TC((L + 1) / 2 - 2)
                        Next
                    Else
                        For L = 3 To 2 * 4 - 1 Step 2
                            Dgw_v.Rows(NL - 1).Cells(L).Value = "?"
                        Next
                    End If
                Else
                    ' Rows 0 to 6 are shown with placeholder dashes, since they get no lists or
                    ' counts.
                    Dgw_v.Rows.Add(l_hm, j_hm, "-", "", "-", "", "-")
                End If
            End If
            If ndz Mod 100 = 0 Then NZS = NZS + 1 : Bar.Value = NZS
        Next
        ' Left-aligns the three list columns in every row added so far. Only the summary rows
        ' added after this loop are not covered.
        For I = 0 To Dgw_v.RowCount - 1  '居左
            For L = 2 To 2 * 4 - 2 Step 2
                Dgw_v.Rows(I).Cells(L).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            Next
        Next
        ' Sorting on the period text puts the rows in ascending order of column 0, so the last row
        ' is the highest period after the sort.
        Dgw_v.Sort(Dgw_v.Columns(0), ComponentModel.ListSortDirection.Ascending)
        Bar.Value = 0
        Bar.Visible = False
        For L = 0 To Dgw_v.ColumnCount - 1
            ' Marks the last period row before any summary rows are appended below it.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.BackColor = Color.PaleGreen
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("总体", "统计期数")
        For L = 3 To Dgw_v.ColumnCount - 1 Step 2
            ' NK counts the tallied rows: classified, shown and drawn.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Value = NK
        Next
        Dim S_cw(5), S_wh(5), S_hh(5) As String
        ' NK, the tallied rows, is the denominator of the percentages. The guard avoids dividing by
        ' zero.
        If NK = 0 Then NK = 1
        ' Each text reads as count, times and percent for one class count, using NK as the base.
        For I = 0 To cw.Length - 1
            ' E.g. cw(2) = 12 with NK = 50 gives "2】  12   24%".
            S_cw(I) = I.ToString & "】" & cw(I).ToString.PadLeft(4) & Format(cw(I) / NK * 100, "0").PadLeft(5) & "%"
        Next
        For I = 0 To wh.Length - 1
            S_wh(I) = I.ToString & "】" & wh(I).ToString.PadLeft(4) & Format(wh(I) / NK * 100, "0").PadLeft(5) & "%"
        Next
        For I = 0 To hh.Length - 1
            S_hh(I) = I.ToString & "】" & hh(I).ToString.PadLeft(4) & Format(hh(I) / NK * 100, "0").PadLeft(5) & "%"
        Next
        NZS = 0
        ' Heads the six tally rows that follow. The list columns are labelled with the layout of
        ' the text built above.
        Dgw_v.Rows.Add("", "开出统计")
        For L = 2 To 2 * 4 - 2 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Value = "个数/次数/比率"
        Next
        Dgw_v.Rows.Add()    '底行
        Dgw_v.Rows.Add()    '底行
        Dgw_v.Rows.Add()    '底行
        Dgw_v.Rows.Add()    '底行
        Dgw_v.Rows.Add()    '底行
        Dgw_v.Rows.Add()    '底行
        ' Fills the six rows just added, one per class count 0 to 5, in the cold, warm and hot
        ' list columns.
        For I = Dgw_v.RowCount - 6 To Dgw_v.RowCount - 1
            NZS = NZS + 1
            Dgw_v.Rows(I).Cells(2).Value = S_cw(NZS - 1)
            Dgw_v.Rows(I).Cells(2).Style.ForeColor = Color.Blue
            Dgw_v.Rows(I).Cells(4).Value = S_wh(NZS - 1)
            Dgw_v.Rows(I).Cells(4).Style.ForeColor = Color.Blue
            Dgw_v.Rows(I).Cells(6).Value = S_hh(NZS - 1)
            Dgw_v.Rows(I).Cells(6).Style.ForeColor = Color.Blue
        Next
        ' Colours the last nine rows: the six tally rows, the 开出统计 row, the 统计期数 row and the blank
        ' row above it.
        For J = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 9 Step -1
            For N = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(J).Cells(N).Style.BackColor = Color.Khaki
            Next
        Next
        Dgw_v.Rows.Add() '底行
        For L = 0 To Dgw_v.ColumnCount - 1 : Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.BackColor = Color.PaleGreen : Next
        ' Repeats the list and count headers in a footer row, so the columns stay labelled at the
        ' bottom of a long table.
        For L = 2 To Dgw_v.ColumnCount - 1 : Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Value = S_tit(L) : Next
        If Dgw_v.ColumnCount > 0 Then
            ' Setting the current cell to the footer scrolls the grid down to it.
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' Scans all of Dgw_d in order and counts, for each drawn result, five properties that can each
    ''' range from 0 to 5. It shows the latest up_d drawn rows as gap values per property count,
    ''' followed by hit counts and longest-gap rows.
    ''' </summary>
    Private Sub S_zs_numsA()
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim I, L, J, N, NCS, NZXL, NGS As Integer
        ' The 32 columns are period and result, then five groups of six (2–7, 8–13, 14–19, 20–25,
        ' 26–31). Each group holds one property's counts 0 to 5.
        Dim Col(31) As DataGridViewTextBoxColumn
        For J = 0 To Col.Length - 1
            Col(J) = New System.Windows.Forms.DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(Col(J))       '预设列
        Next
        Dim H As Integer = 0
        Dim Ni As Integer = 0
        Dim mnz As Integer = 0
        Dim ndz As Integer = 0
        Dim ngd As Integer = 0
        Dim NYZ As Integer = 0
        ' NGS is the threshold a number must exceed to count toward TC(2). It depends on Datacode.
        If Datacode = 0 Then
            NGS = 7
        Else
            NGS = 5
        End If
        '数据准备
        Dim LM, S_hm As String
        LM = ""
        S_hm = ""
        ' Used as the previous result when the first drawn row is compared by F_TSameX5.
        Dim J_hm As String = "01 02 03 04 05"
        ' The plain arrays hold the current gap for each count, the _j arrays hold the largest gap
        ' seen, and js, jo, hz, sx and ys count hits in shown rows only.
        Dim ji(5), zhi(5), da(5), chuan(5), yu(5) As Integer
        Dim ji_j(5), zhi_j(5), da_j(5), chuan_j(5), yu_j(5) As Integer
        Dim js(5), jo(5), hz(5), sx(5), ys(5) As Integer
        '数据准备结束
        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110        'v开奖结果
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).HeaderText = "期号" : Dgw_v.Columns(1).HeaderText = "开奖结果"
        ' Sets a divider after column 1 and after the last column of each six-column group.
        For L = 1 To Dgw_v.Columns.Count - 1 Step 6 : Dgw_v.Columns(L).DividerWidth = 1 : Next
        ' Labels each group's columns 0 to 5. For example, column 6 gives 6 Mod 6 + 4 = 4, and
        ' column 8 gives 8 Mod 6 − 2 = 0.
        For L = 2 To Dgw_v.Columns.Count - 1
            If (L Mod 6) > 1 Then
                Dgw_v.Columns(L).HeaderText = (L Mod 6 - 2).ToString
            ElseIf (L Mod 6) < 2 Then
                Dgw_v.Columns(L).HeaderText = (L Mod 6 + 4).ToString
            End If
        Next
        Dgw_v.Columns(2).HeaderText = "奇" + Dgw_v.Columns(2).HeaderText
        Dgw_v.Columns(8).HeaderText = "质" + Dgw_v.Columns(8).HeaderText
        Dgw_v.Columns(14).HeaderText = "大" + Dgw_v.Columns(14).HeaderText
        Dgw_v.Columns(20).HeaderText = "传" + Dgw_v.Columns(20).HeaderText
        Dgw_v.Columns(26).HeaderText = "余" + Dgw_v.Columns(26).HeaderText
        For L = 2 To Dgw_v.Columns.Count - 1
            Dgw_v.Columns(L).DefaultCellStyle.ForeColor = Color.Gray
        Next
        ' Shades the second and fourth groups (columns 8–13 and 20–25) in light blue so the groups
        ' alternate.
        L = 8 : Do : Dgw_v.Columns(L).DefaultCellStyle.BackColor = Color.LightBlue : Dgw_v.Columns(L + 6 * 2).DefaultCellStyle.BackColor = Color.LightBlue : L += 1 : Loop Until L > 13
        For L = 0 To Dgw_v.ColumnCount - 1 : Dgw_v.Columns(L).SortMode = DataGridViewColumnSortMode.NotSortable : Next
        '排序
        Dgw_v.Sort(Dgw_v.Columns(0), ComponentModel.ListSortDirection.Ascending)
        '排序--end
        For I = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                mnz = mnz + 1
            End If
        Next
        Dim up_d As Integer
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            up_d = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            up_d = mnz
        Else
            up_d = Val(Cmb_d_q.Text)
        End If
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        ' Gap tracking runs over every drawn row, so gaps reflect the full history even when only
        ' the last up_d rows are displayed.
        For I = 0 To Dgw_d.RowCount - 1
            Ni = Ni + 1
            LM = ""
            S_hm = ""
            Dim TC(4) As Integer
            NZXL = 0
            ' J_hm only changes when the previous row has a result, so it holds the most recent
            ' earlier result.
            If I > 0 Then
                If Dgw_d.Rows(I - 1).Cells(1).Value.ToString <> Nothing Then
                    J_hm = Dgw_d.Rows(I - 1).Cells(1).Value
                End If
            End If
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                ngd = ngd + 1
                LM = Dgw_d.Rows(I).Cells(0).Value
                S_hm = Dgw_d.Rows(I).Cells(1).Value
                ' Reads each number as the value of its two-character token and adds it to the
                ' odd, F_zh_int, above-NGS and multiple-of-3 counts.
                For J = 1 To S_hm.Length Step 3
                    NCS = Val(Mid(S_hm, J, 2))
                    If NCS Mod 2 = 1 Then TC(0) = TC(0) + 1
                    If Me.KFUN.F_zh_int(NCS) = 1 Then TC(1) = TC(1) + 1
                    If NCS > NGS Then TC(2) = TC(2) + 1
                    If NCS Mod 3 = 0 Then TC(4) = TC(4) + 1
                Next
                ' TC(3) comes from comparing the previous result with this one. Like the other
                ' counts, it must lie between 0 and 5 to index the arrays.
                TC(3) = F_TSameX5(J_hm, S_hm)
                '历遗漏值记录
                If ji(TC(0)) >= ji_j(TC(0)) Then ji_j(TC(0)) = ji(TC(0))
                If zhi(TC(1)) >= zhi_j(TC(1)) Then zhi_j(TC(1)) = zhi(TC(1))
                If da(TC(2)) >= da_j(TC(2)) Then da_j(TC(2)) = da(TC(2))
                If chuan(TC(3)) >= chuan_j(TC(3)) Then chuan_j(TC(3)) = chuan(TC(3))
                If yu(TC(4)) >= yu_j(TC(4)) Then yu_j(TC(4)) = yu(TC(4))

                ' KM marks the slot hit in this row, and the following loop uses the mark to tell
                ' that slot apart from the rest.
                ji(TC(0)) = KM
                zhi(TC(1)) = KM
                da(TC(2)) = KM
                chuan(TC(3)) = KM
                yu(TC(4)) = KM
                ' Every marked slot drops to 0 and every other slot grows by one. For example, ji
                ' = [3, 0, 5, …] with two odd numbers gives ji(0) = 4, ji(1) = 1 and ji(2) = 0.
                For J = 0 To 5
                    If ji(J) <> KM Then ji(J) = ji(J) + 1 Else ji(J) = 0
                    If zhi(J) <> KM Then zhi(J) = zhi(J) + 1 Else zhi(J) = 0
                    If da(J) <> KM Then da(J) = da(J) + 1 Else da(J) = 0
                    If chuan(J) <> KM Then chuan(J) = chuan(J) + 1 Else chuan(J) = 0
                    If yu(J) <> KM Then yu(J) = yu(J) + 1 Else yu(J) = 0
                Next
                ' Only drawn rows are displayed, and ndz is both their count and the index of the
                ' next grid row, since the grid started empty.
                If ngd > mnz - up_d Then
                    ndz = ndz + 1
                    Dgw_v.Rows.Add(LM, S_hm)    '加行
                    For J = 0 To 5
                        ' A gap of 0 means this count occurred in the row. It is shown as ● and
                        ' tallied.
                        If ji(J) = 0 Then
                            js(J) += 1
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 2), DataGridViewTextBoxCell).Value = "●"
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 2), DataGridViewTextBoxCell).Style.ForeColor = Color.SeaGreen
                        Else
                            ' Gaps above 358 show as ○ instead of the number. The same rule
                            ' applies to all five groups.
                            If ji(J) > 358 Then
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 2), DataGridViewTextBoxCell).Value = "○"
                            Else
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 2), DataGridViewTextBoxCell).Value = ji(J)
                            End If
                        End If
                        If zhi(J) = 0 Then
                            jo(J) += 1
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 8), DataGridViewTextBoxCell).Value = "●"
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 8), DataGridViewTextBoxCell).Style.ForeColor = Color.Blue
                        Else
                            If zhi(J) > 358 Then
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 8), DataGridViewTextBoxCell).Value = "○"
                            Else
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 8), DataGridViewTextBoxCell).Value = zhi(J)
                            End If
                        End If
                        If da(J) = 0 Then
                            hz(J) += 1
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 14), DataGridViewTextBoxCell).Value = "●"
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 14), DataGridViewTextBoxCell).Style.ForeColor = Color.Red
                        Else
                            If da(J) > 358 Then
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 14), DataGridViewTextBoxCell).Value = "○"
                            Else
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 14), DataGridViewTextBoxCell).Value = da(J)
                            End If
                        End If
                        If chuan(J) = 0 Then
                            sx(J) += 1
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 20), DataGridViewTextBoxCell).Value = "●"
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 20), DataGridViewTextBoxCell).Style.ForeColor = Color.Black
                        Else
                            If chuan(J) > 358 Then
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 20), DataGridViewTextBoxCell).Value = "○"
                            Else
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 20), DataGridViewTextBoxCell).Value = chuan(J)
                            End If
                        End If
                        If yu(J) = 0 Then
                            ys(J) += 1
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 26), DataGridViewTextBoxCell).Value = "●"
                            CType(Dgw_v.Rows(ndz - 1).Cells(J + 26), DataGridViewTextBoxCell).Style.ForeColor = Color.BlueViolet
                        Else
                            If yu(J) > 358 Then
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 26), DataGridViewTextBoxCell).Value = "○"
                            Else
                                CType(Dgw_v.Rows(ndz - 1).Cells(J + 26), DataGridViewTextBoxCell).Value = yu(J)
                            End If
                        End If
                    Next
                End If
            End If
            ' Advances the progress bar once per 100 rows of Dgw_d.
            If Ni Mod 100 = 0 Then H = H + 1 : Bar.Value = H
        Next
        ' Nothing assigned to an Integer gives 0, so records above 358 show as 0 in the
        ' longest-gap row.
        For I = 0 To 5
            If ji_j(I) > 358 Then ji_j(I) = Nothing
            If zhi_j(I) > 358 Then zhi_j(I) = Nothing
            If da_j(I) > 358 Then da_j(I) = Nothing
            If chuan_j(I) > 358 Then chuan_j(I) = Nothing
            If yu_j(I) > 358 Then yu_j(I) = Nothing
        Next
        Bar.Value = 0
        Bar.Visible = False
        Dgw_v.Rows.Add("开奖期", "可模拟")
        ' The second column of this row shows how many rows were displayed.
        Dgw_v.Rows.Add("统计期数", ndz)
        For L = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.BackColor = Color.Gainsboro
        Next
        ' Colours the count labels of the two shaded groups red in this row.
        L = 8 : Do : Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.ForeColor = Color.Red : Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 6 * 2).Style.ForeColor = Color.Red : L += 1 : Loop Until L > 13
        ' Labels each group's columns 0 to 5 in the 统计期数 row added above.
        For L = 0 To 5
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 2).Value = L.ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 8).Value = L.ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 14).Value = L.ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 20).Value = L.ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 26).Value = L.ToString
        Next
        Dgw_v.Rows.Add("", "次数→")
        For L = 0 To 5
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 2).Value = js(L)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 8).Value = jo(L)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 14).Value = hz(L)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 20).Value = sx(L)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 26).Value = ys(L)
        Next
        For L = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.BackColor = Color.PaleGreen
        Next
        '历史遗漏
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For L = 0 To 5
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 2).Value = ji_j(L)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 8).Value = zhi_j(L)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 14).Value = da_j(L)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 20).Value = chuan_j(L)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L + 26).Value = yu_j(L)
        Next
        For L = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(L).Style.BackColor = Color.Khaki
        Next
        If Dgw_v.RowCount > 0 Then
            ' Making the last summary row current scrolls the grid to the bottom.
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub


End Class
