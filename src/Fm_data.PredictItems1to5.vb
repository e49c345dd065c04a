' Back-tests five kill rules (跨度, 散度, 间距和, 开奖合, 1/5位合) over the draw rows in Dgw_d and writes the
' results into Dgw_v. For each draw in the chosen window, the F_JH_*_A or _B functions produce one
' value per rule from a digit string built from earlier draws. That value is then compared with
' the draw's own value, giving × when they match and √ otherwise. Hit counts and the longest hit
' and miss runs are kept per rule. The row after the last draw gets predictions with "?" checks,
' and summary rows follow. Cmb_d_q sets the window size, and Bar advances once per 100 rows.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

#Region "牛人号-杀号-5"
#Region "杀跨度-散度-间距-开奖和-1/5和"
    ''' <summary>
    ''' 根据牛人贴杀-跨度、散度、间距、号码和、数位和
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_YC_N1a5()
        Dgw_v.RowCount = 0 : Dgw_v.ColumnCount = 0
        Dim i As Integer, ii As Integer, nn As Integer, n_sh As Integer = (0), n_ok As Integer = (0), n_cou As Integer = (0)
        Dim h As Integer = (0), hc As Integer = (0), t As Integer = (0), j As Integer = (0), Qp As Integer = (0)
        Dim data_No As Integer
        ' Scans upward for the last filled draw and sets data_No to the row after it. If that draw
        ' sits in the final row, the exit condition fails there, so the previous filled row stops
        ' the loop and data_No becomes the final row index. If no later row qualifies, data_No
        ' stays 0.
        For i = Dgw_d.RowCount - 1 To 0 Step -1
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                If i + 1 <= Dgw_d.RowCount - 1 Then data_No = i + 1 : Exit For
            End If
        Next
        ' The grid has twelve columns: issue number, result, then five pairs of kill value and
        ' check. Each pair sits at columns 2k and 2k+1 for k = 1..5, which the index arithmetic
        ' below relies on.
        Dim clo(11) As DataGridViewTextBoxColumn
        For i = 0 To clo.Length - 1
            clo(i) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(clo(i))
        Next
        Dgw_v.Columns(0).Width = 60 : Dgw_v.Columns(1).Width = 100
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque : Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red

        Dgw_v.Columns(0).DividerWidth = 1 : Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dim ch(4) As String
        ch(0) = "杀跨度" : ch(1) = "杀散度" : ch(2) = "杀间距和" : ch(3) = "杀开奖合" : ch(4) = "杀1/5位合"
        For i = 3 To Dgw_v.ColumnCount - 1 Step 2
            j += 1
            Dgw_v.Columns(i - 1).HeaderText = ch(j - 1)
            Dgw_v.Columns(i).HeaderText = "验证"
        Next

        For i = 2 To Dgw_v.ColumnCount - 2 Step 2
            Dgw_v.Columns(i + 1).DividerWidth = 1 : Dgw_v.Columns(i + 1).Width = 45
            Dgw_v.Columns(i + 1).HeaderText = "验证"
            Dgw_v.Columns(i).DefaultCellStyle.ForeColor = Color.Blue
            Dgw_v.Columns(i).DefaultCellStyle.BackColor = Color.LightBlue
            Dgw_v.Columns(i + 1).DefaultCellStyle.ForeColor = Color.Red
        Next
        Dim MN As String = ""
        Dim MH As String = ""
        ' This string is the input for the rows where i is 2 or less, where three earlier draws
        ' are not available. From i = 3 on, it is replaced before use.
        Dim NoN As String = "815945766788423467842978651289197267495245158738927558597165971637852427572737324568975256782366824678653799"
        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        ' Counting uses non-empty column-1 values only. The "<> Nothing" test on a string is also
        ' true for "" in VB.
        For i = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then n_cou = n_cou + 1
        Next
        ' The window is 50 draws when nothing is chosen, every filled draw for "全部", and otherwise
        ' the number in the box.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            n_sh = 50
        Else
            If Cmb_d_q.Text = "全部" Then
                n_sh = n_cou
            Else
                n_sh = Val(Cmb_d_q.Text)
            End If
        End If
        Bar.Value = 0 : Bar.Visible = True : Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        Dim kua(4) As Integer, sc(4) As Integer, hc_kua(4) As Integer, lh_kua(4) As Integer
        Dim maxbb(4) As Integer
        j = 0
        For i = 0 To data_No
            h = h + 1 : t = t + 1 : MN = "" : MH = ""
            ' t equals i + 1, so only the last n_sh rows are processed. For example, with n_cou =
            ' 200 and n_sh = 50, rows 150 onward are handled. Empty rows count in t but not in
            ' n_cou.
            If t > (n_cou - n_sh) Then
                ' The input concatenates the draws one, three and two rows back, in that order,
                ' before F_StrN is applied.
                If i > 2 Then NoN = Dgw_d.Rows(i - 1).Cells(1).Value.ToString & Dgw_d.Rows(i - 3).Cells(1).Value.ToString & Dgw_d.Rows(i - 2).Cells(1).Value.ToString
                NoN = Me.KFUN.F_StrN(NoN)
                Dim Ck(9) As String
                MN = Dgw_d.Rows(i).Cells(0).Value.ToString
                MH = Dgw_d.Rows(i).Cells(1).Value.ToString
                ' When Datacode > 0, the draw is reordered by F_sortstr, and the _B rule variants
                ' are used below instead of _A.
                If Datacode > 0 Then MH = Me.KFUN.F_sortstr(MH, 1)
                Dim mm As Integer = 0, ml As Integer = 0
                ' mm adds the character at positions 2, 5, 8, … of MH, taking one position per
                ' three-character group, and keeps the last digit. For example, digits 3, 5, 7, 1,
                ' 9 sum to 25, so mm = 5.
                For ii = 2 To MH.Length Step 3
                    mm += Val(Mid(MH, ii, 1))
                Next : mm = mm Mod 10
                ' ml adds the digits at positions 2 and 14, the first and fifth of those same
                ' positions. For example, 3 + 9 = 12 gives ml = 2.
                ml = Val(Mid(MH, 2, 1)) + Val(Mid(MH, 14, 1))
                ml = ml Mod 10
                If Datacode > 0 Then
                    Ck(0) = F_JH_kuadu_B(NoN)
                    Ck(2) = F_JH_scat_B(NoN)
                    Ck(4) = F_JH_jianju_B(NoN)
                    Ck(6) = F_JH_hew_B(NoN)
                    Ck(8) = F_JH_swhe_B(NoN)
                Else
                    Ck(0) = F_JH_kuadu_A(NoN)
                    Ck(2) = F_JH_scat_A(NoN)
                    Ck(4) = F_JH_jianju_A(NoN)
                    Ck(6) = F_JH_hew_A(NoN)
                    Ck(8) = F_JH_swhe_A(NoN)
                End If

                Qp = 0
                ' A rule's kill fails (×) when the actual value equals the value it said to kill,
                ' compared as strings. Otherwise it scores √.
                If Me.KFUN.F_Kuadu(MH, 1).ToString = Ck(0) Then Qp = 1
                If Qp > 0 Then Ck(1) = "×" Else Ck(1) = "√"
                Qp = 0
                If Me.KFUN.F_scatter(MH, 1).ToString = Ck(2) Then Qp = 1
                If Qp > 0 Then Ck(3) = "×" Else Ck(3) = "√"
                Qp = 0
                If Me.KFUN.F_jianqu(MH, 0, 1).ToString = Ck(4) Then Qp = 1
                If Qp > 0 Then Ck(5) = "×" Else Ck(5) = "√"

                Qp = 0
                If mm.ToString = Ck(6) Then Qp = 1
                If Qp > 0 Then Ck(7) = "×" Else Ck(7) = "√"
                Qp = 0
                If ml.ToString = Ck(8) Then Qp = 1
                If Qp > 0 Then Ck(9) = "×" Else Ck(9) = "√"
                ' kk maps check columns 1,3,5,7,9 to 0..4. sc and lh_kua track the current miss
                ' and hit runs. hc_kua and maxbb keep the longest run, updated when the opposite
                ' result ends it and, for the run still going at the last draw, after the loop.
                ' A row without a draw has no checks and leaves the runs as they are.
                If MH <> Nothing Then
                    For ii = 1 To Ck.Length - 1 Step 2
                        Dim kk As Integer
                        kk = (ii + 1) / 2 - 1
                        If Ck(ii) = "×" Then
                            If lh_kua(kk) >= maxbb(kk) Then maxbb(kk) = lh_kua(kk)
                            lh_kua(kk) = 0 : sc(kk) = sc(kk) + 1
                        Else
                            If sc(kk) >= hc_kua(kk) Then hc_kua(kk) = sc(kk)
                            sc(kk) = 0 : lh_kua(kk) = lh_kua(kk) + 1
                        End If
                    Next
                End If
                ' A filled draw gets all ten prediction and check cells, and n_ok counts it as a
                ' tested period.
                If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                    n_ok = n_ok + 1 : Dgw_v.Rows.Add(MN, MH)
                    For ii = 2 To Dgw_v.ColumnCount - 1
                        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(ii).Value = Ck(ii - 2)
                    Next
                Else
                    ' The row after the last draw shows only the predictions, with "?" in each
                    ' check cell. It is skipped when no earlier row exists in Dgw_v.
                    If i = data_No Then
                        Dgw_v.Rows.Add(MN, MH)
                        For ii = 2 To Dgw_v.ColumnCount - 2 Step 2
                            If Dgw_v.RowCount - 1 > 0 Then
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(ii).Value = Ck(ii - 2)
                                Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(ii + 1).Value = "?"
                            End If
                        Next
                    End If
                End If
            End If
            If (h Mod 100) = 0 Then
                j += 1 : Bar.Value = j
            End If
        Next
        ' Close the runs still open after the last draw.
        For ii = 0 To sc.Length - 1
            If lh_kua(ii) >= maxbb(ii) Then maxbb(ii) = lh_kua(ii)
            If sc(ii) >= hc_kua(ii) Then hc_kua(ii) = sc(ii)
        Next
        Bar.Value = 0 : Bar.Visible = False
        ' The last data row is coloured separately. A pending prediction there has "?" checks,
        ' which the hit counting below passes over.
        Dgw_v.Rows(Dgw_v.RowCount - 1).DefaultCellStyle.BackColor = Color.PaleGreen
        ' The check columns are 3, 5, …, 11. The index ((ii - 1) / 2) - 1 maps them to kua(0..4);
        ' for example, ii = 7 maps to kua(2).
        For i = 0 To Dgw_v.RowCount - 1
            For ii = 3 To Dgw_v.ColumnCount - 1 Step 2
                If Dgw_v.Rows(i).Cells(ii).Value = "×" Then
                    Dgw_v.Rows(i).Cells(ii).Style.ForeColor = Color.Black
                    Dgw_v.Rows(i).Cells(ii).Style.BackColor = Color.LightGray
                Else
                    If Dgw_v.Rows(i).Cells(ii).Value = "√" Then
                        kua(((ii - 1) / 2) - 1) = kua(((ii - 1) / 2) - 1) + 1
                    End If
                End If
            Next
        Next
        ' Repeats the header names as a row beneath the data, ahead of the summary block.
        j = 0 : Dgw_v.Rows.Add()
        For i = 3 To Dgw_v.ColumnCount - 1 Step 2
            j += 1 : Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i - 1).Value = ch(j - 1)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = "验证"
        Next
        For i = 1 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Gainsboro
        Next
        Dgw_v.Rows.Add("总体", "统计期数")
        For i = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = n_ok
        Next
        Dgw_v.Rows.Add()
        Dgw_v.Rows.Add("当前", "正确期数")
        For i = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = kua(((i - 1) / 2) - 1)
        Next
        Dgw_v.Rows.Add("", "当前胜率")
        For i = 3 To Dgw_v.ColumnCount - 1 Step 2
            ' The rate is hits divided by tested draws, as a rounded percentage. For example, 37
            ' of 50 gives " 74%" after padding to two characters.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = Format(((kua(((i - 1) / 2) - 1) / n_ok) * 100), "0").PadLeft(2) & "%"
        Next
        Dgw_v.Rows.Add() : Dgw_v.Rows.Add("", "最大连错")
        For i = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = hc_kua(((i - 1) / 2) - 1).ToString
        Next
        Dgw_v.Rows.Add("", "最大连对")
        For i = 3 To Dgw_v.ColumnCount - 1 Step 2
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = maxbb(((i - 1) / 2) - 1).ToString
        Next
        ' Shades the last seven rows, from 总体 down to 最大连对. The repeated header row keeps its
        ' Gainsboro colour.
        For i = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 7 Step -1
            For ii = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(i).Cells(ii).Style.BackColor = Color.Khaki
            Next
        Next
        ' Moves the current cell to the final summary row, so that row is the one shown.
        If Dgw_v.ColumnCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
#End Region
#End Region
End Class
