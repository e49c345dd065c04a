' Fills the form's trend grid for a chosen chart or statistic name, and supplies helpers that
' tally drawn numbers. S_changcLOT sends a display name to the routine that builds that view, then
' labels the view. S_zs_jb builds the draw-history chart: it reads each row's number string from
' Dgw_v, marks a hit in each drawn number's column and appends summary rows. F_CWH reads up to
' seven rows of Dgw_d above a given issue and splits the numbers into three frequency bands;
' F_TSameX5 counts the numbers two draws share. Number strings are read as two-digit values spaced
' three characters apart, and the shared Bar shows progress during long fills.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Progress indicator shared by the chart builders. S_zs_jb shows it, advances it once per 100
    ''' rows and hides it when done.
    ''' </summary>
    Friend WithEvents Bar As System.Windows.Forms.ToolStripProgressBar

#Region "历史走势"
    ''' <summary>
    ''' Each group of tests is a separate If block, so every name is checked against all groups. A
    ''' name that matches none leaves the grid untouched but still updates the caption at the end.
    ''' Most names come in a plain form and a 开奖顺序 form that make the same call, while the 大小顺序
    ''' forms pass a different argument.
    ''' </summary>
    Private Sub S_changcLOT(ByVal str As String)
        If str = "开奖走势" Then S_zs_jb()
        If str = "开奖遗漏" Then
            S_zs_yl()
        End If

        If str = "出尾遗漏" Then S_zs_ylwei()
        If str = "前二直选遗漏" Then
            S_zs_ylq2()
        ElseIf str = "前三直选遗漏" Then
            S_zs_ylq3()
        End If
        If str = "前二组选遗漏" Then
            S_zs_ylq2zux()
        ElseIf str = "前三组选遗漏" Then
            S_zs_ylq3zux()
        End If

        If str = "常规个数" Then
            S_zs_numsA()
        ElseIf str = "特殊个数" Then
            S_zs_numsB()
        ElseIf str = "冷温热号" Then
            S_zs_CWH()
        End If

        If str = "AC值走势" Then
            S_zs_ac()
        ElseIf str = "跨度走势" Then
            S_zs_kuadu()
        ElseIf str = "散度走势" Then
            S_zs_scatter()
        ElseIf str = "偏度走势" Then
            S_zs_slant()
        End If
        If str = "间距走势" Then
            S_zs_jianju()
        ElseIf str = "边距走势" Then
            S_zs_bianju()
        End If
        If str = "开奖合" Or str = "开奖顺序合" Then
            S_zs_allhe(0, 0)
        ElseIf str = "首尾合" Or str = "开奖顺序首尾合" Then
            S_zs_allhe(1, 0)
        ElseIf str = "前3位合" Or str = "开奖顺序前3位合" Then
            S_zs_allhe(2, 0)
        ElseIf str = "中3位合" Or str = "开奖顺序中3位合" Then
            S_zs_allhe(3, 0)
        ElseIf str = "后3位合" Or str = "开奖顺序后3位合" Then
            S_zs_allhe(4, 0)
        ElseIf str = "1/5尾差" Or str = "开奖顺序1/5尾差" Then
            S_zs_allhe(5, 0)
        ElseIf str = "尾位积合" Or str = "开奖顺序尾位积合" Then
            S_zs_allhe(6, 0)
        ElseIf str = "间距合" Or str = "开奖顺序间距合" Then
            S_zs_allhe(7, 0)
        End If
        If str = "2/4位差" Or str = "开奖顺序2/4位差" Then
            S_zs_24ca(0)
        ElseIf str = "大小顺序2/4位差" Then
            S_zs_24ca(1)
        End If
        If str = "大小顺序首尾合" Then
            S_zs_allhe(1, 1)
        ElseIf str = "大小顺序前3位合" Then
            S_zs_allhe(2, 1)
        ElseIf str = "大小顺序中3位合" Then
            S_zs_allhe(3, 1)
        ElseIf str = "大小顺序后3位合" Then
            S_zs_allhe(4, 1)
        ElseIf str = "大小顺序1/5尾差" Then
            S_zs_allhe(5, 1)
        ElseIf str = "大小顺序尾位积合" Then
            S_zs_allhe(6, 1)
        ElseIf str = "大小顺序间距合" Then
            S_zs_allhe(7, 1)
        End If

        If str = "和值分组" Then
            S_zs_heDuan()
        ElseIf str = "号码分段" Then
            S_zs_haoDuan()
        End If

        If str = "向心指数" Then
            S_zs_ToHeart(0)
        ElseIf str = "对称指数" Then
            S_zs_ToHeart(1)
        ElseIf str = "聚合指数" Then
            S_zs_ToHeart(2)
        ElseIf str = "同位波动指数" Then
            S_zs_ToHeart(3)
        ElseIf str = "综合复杂指数" Then
            S_zs_ToHeart(4)
        End If
        ' Here the plain name pairs with the 大小顺序 form (argument 0), and only the 开奖顺序 form passes
        ' 1. This is the reverse of the grouping used for the 合 charts above.
        If str = "五行" Or str = "大小顺序五行" Then
            S_zs_wx(0)
        ElseIf str = "开奖顺序五行" Then
            S_zs_wx(1)
        End If

        If str = "常规" Then
            S_TJ_offen()
        End If
        If str = "两位和" Or str = "开奖顺序两位和" Then
            S_TJ_weiHe(2, 0, 0)
        ElseIf str = "三位和" Or str = "开奖顺序三位和" Then
            S_TJ_weiHe(3, 0, 0)
        ElseIf str = "四位和" Or str = "开奖顺序四位和" Then
            S_TJ_weiHe(4, 0, 0)
        End If
        If str = "两位合" Or str = "开奖顺序两位合" Then
            S_TJ_weiHe(2, 0, 1)
        ElseIf str = "三位合" Or str = "开奖顺序三位合" Then
            S_TJ_weiHe(3, 0, 1)
        ElseIf str = "四位合" Or str = "开奖顺序四位合" Then
            S_TJ_weiHe(4, 0, 1)
        End If
        If str = "大小顺序两位和" Then
            S_TJ_weiHe(2, 1, 0)
        ElseIf str = "大小顺序三位和" Then
            S_TJ_weiHe(3, 1, 0)
        ElseIf str = "大小顺序四位和" Then
            S_TJ_weiHe(4, 1, 0)
        End If
        If str = "大小顺序两位合" Then
            S_TJ_weiHe(2, 1, 1)
        ElseIf str = "大小顺序三位合" Then
            S_TJ_weiHe(3, 1, 1)
        ElseIf str = "大小顺序四位合" Then
            S_TJ_weiHe(4, 1, 1)
        End If
        If str = "两位遗漏和" Or str = "开奖顺序两位遗漏和" Then
            S_TJ_weiylHe(2, 0, 0)
        ElseIf str = "三位遗漏和" Or str = "开奖顺序三位遗漏和" Then
            S_TJ_weiylHe(3, 0, 0)
        ElseIf str = "四位遗漏和" Or str = "开奖顺序四位遗漏和" Then
            S_TJ_weiylHe(4, 0, 0)
        End If
        If str = "两位遗漏合" Or str = "开奖顺序两位遗漏合" Then
            S_TJ_weiylHe(2, 0, 1)
        ElseIf str = "三位遗漏合" Or str = "开奖顺序三位遗漏合" Then
            S_TJ_weiylHe(3, 0, 1)
        ElseIf str = "四位遗漏合" Or str = "开奖顺序四位遗漏合" Then
            S_TJ_weiylHe(4, 0, 1)
        End If
        If str = "大小顺序两位遗漏和" Then
            S_TJ_weiylHe(2, 1, 0)
        ElseIf str = "大小顺序三位遗漏和" Then
            S_TJ_weiylHe(3, 1, 0)
        ElseIf str = "大小顺序四位遗漏和" Then
            S_TJ_weiylHe(4, 1, 0)
        End If
        If str = "大小顺序两位遗漏合" Then
            S_TJ_weiylHe(2, 1, 1)
        ElseIf str = "大小顺序三位遗漏合" Then
            S_TJ_weiylHe(3, 1, 1)
        ElseIf str = "大小顺序四位遗漏合" Then
            S_TJ_weiylHe(4, 1, 1)
        End If

        If str = "和值" Then
            S_TJ_he()
        End If
        If str = "跨度" Then
            S_TJ_kuadu()
        ElseIf str = "散度" Then
            S_TJ_Scatter()
        ElseIf str = "偏度" Then
            S_TJ_Slant()
        ElseIf str = "AC值" Then
            S_TJ_AC()
        End If
        If str = "号码次数" Then
            S_TJ_nc()
        End If
        If str = "号尾次数" Then
            S_TJ_Wnc()
        End If

        ' These statistics routines take 10 for the plain and 开奖顺序 names and 1 for the 大小顺序 names.
        If str = "2/4位差统计" Or str = "开奖顺序2/4位差统计" Then
            S_TJ_24ca(10)
        ElseIf str = "大小顺序2/4位差统计" Then
            S_TJ_24ca(1)
        End If
        If str = "1/5尾差统计" Or str = "开奖顺序1/5尾差统计" Then
            S_TJ_15weica(10)
        ElseIf str = "大小顺序1/5尾差统计" Then
            S_TJ_15weica(1)
        End If
        ' The first argument numbering here differs from S_zs_allhe: 首尾合 is 4 and 开奖合 is 5.
        If str = "首尾合统计" Or str = "开奖顺序首尾合统计" Then
            S_TJ_allhw(4, 10)
        ElseIf str = "前3位合统计" Or str = "开奖顺序前3位合统计" Then
            S_TJ_allhw(1, 10)
        ElseIf str = "中3位合统计" Or str = "开奖顺序中3位合统计" Then
            S_TJ_allhw(2, 10)
        ElseIf str = "后3位合统计" Or str = "开奖顺序后3位合统计" Then
            S_TJ_allhw(3, 10)
        ElseIf str = "开奖合统计" Or str = "开奖顺序合统计" Then
            S_TJ_allhw(5, 10)
        End If
        If str = "尾组重现" Or str = "尾组重现统计" Then S_TJ_hiscwei()
        If str = "奖号重现" Or str = "任选五重现" Then
            S_TJ_HisX(0)
        ElseIf str = "前二直选重现" Then
            S_TJ_HisX(1)
        ElseIf str = "前二组选重现" Then
            S_TJ_HisX(2)
        ElseIf str = "前三直选重现" Then
            S_TJ_HisX(3)
        ElseIf str = "前三组选重现" Then
            S_TJ_HisX(4)
        End If
        If str = "大小顺序首尾合统计" Then
            S_TJ_allhw(4, 1)
        ElseIf str = "大小顺序前3位合统计" Then
            S_TJ_allhw(1, 1)
        ElseIf str = "大小顺序中3位合统计" Then
            S_TJ_allhw(2, 1)
        ElseIf str = "大小顺序后3位合统计" Then
            S_TJ_allhw(3, 1)
        End If
        If str = "第1-5项" Then
            S_YC_N1a5()
        ElseIf str = "第6-10项" Then
            S_YC_N6a10()
        ElseIf str = "第11-15项" Then
            S_YC_N11a15()
        ElseIf str = "任选预测项总容错" Then
            S_JH_RC()
        ElseIf str = "一键中奖验证结果" Then
            ' Datacode 0 is the 15-number game (Balls = 15). Any other value takes the 11-number
            ' branch.
            If Datacode = 0 Then
                S_YC_KeyaWard_155()
            Else
                S_YC_KeyaWard_115()
            End If
        ElseIf str = "直选预测项容错" Then
            S_YC_CX3_weikill()
        End If
        If str = "TEST" Then S_TEST()
        ' The caption is set after the dispatch, whether or not any name matched.
        lb_wn_data.Text = "当前显示:" & str
    End Sub
    '>>>>>==============计算冷温热号
    Private Function F_CWH(ByVal strq As String)
        ' Returns a three-element String array of space-separated two-digit numbers: index 0 holds
        ' numbers seen fewer than twice in the window, 1 those seen exactly twice, and 2 those
        ' seen more than twice. The window is up to seven rows of Dgw_d above the row whose first
        ' cell equals strq.
        Dim str(2) As String
        Dim u As Integer, c As Integer
        Dim startRowid As Integer = 0 '起始行
        Dim lenRowid As Integer = 0 '计算行数

        Dim wei As Integer

        ' shuzu is indexed by the number itself, up to Balls, the highest number in the game.
        Dim str1a As String = ""
        Dim shuzu() As Integer
        Dim sarr() As String
        ' Finds the first row after row 0 whose issue cell equals strq and starts from the row
        ' just above it, so that draw itself is left out. If the only match is on row 0, or
        ' nothing matches, startRowid stays 0 and only row 0 is read.
        For u = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(u).Cells(0).Value = strq Then
                If u > 0 Then
                    startRowid = u - 1
                    Exit For
                End If
            End If
        Next
        ReDim shuzu(Balls)
        ReDim sarr(2)
        ' Walks toward row 0 and stops after seven rows, using fewer rows when the start is near
        ' the top. Example: a start at row 10 reads rows 10 down to 4.
        For u = startRowid To 0 Step -1
            lenRowid = lenRowid + 1
            If lenRowid <= 7 Then
                str1a = Dgw_d.Rows(u).Cells(1).Value.ToString

                ' Values sit at character positions 1, 4, 7 and so on, so "01 05 11" gives 1, 5
                ' and 11. Each value must be between 0 and Balls to index shuzu.
                For c = 1 To str1a.Length Step 3
                    wei = Val(Mid(str1a, c, 2))
                    shuzu(wei) = shuzu(wei) + 1 '出现的号码加1
                Next

            Else
                Exit For
            End If
        Next
        ' Index 0 of shuzu is skipped. Example: a number drawn in three of the seven rows goes
        ' into sarr(2), and one never drawn goes into sarr(0).
        For u = 1 To Balls
            If shuzu(u) < 2 Then
                sarr(0) = sarr(0) & u.ToString("00") & " "
            ElseIf shuzu(u) = 2 Then
                sarr(1) = sarr(1) & u.ToString("00") & " "
            ElseIf shuzu(u) > 2 Then
                sarr(2) = sarr(2) & u.ToString("00") & " "
            End If
        Next

        ' Elements start as Nothing and gain text only through concatenation. Trim drops the
        ' trailing space and turns an empty band into an empty string.
        For u = 0 To sarr.Length - 1
            sarr(u) = Trim(sarr(u))
        Next

        Return sarr

    End Function

#End Region

    ''' <summary>
    ''' 对比
    ''' </summary>
    Public Function F_TSameX5(ByVal str1 As String, ByVal str2 As String)
        ' Returns how many distinct numbers appear in both strings, using the same three-character
        ' spacing. Example: "01 02 03" against "03 04 01" gives 2. A number repeated in str2 is
        ' counted once, because a slot already set to 2 no longer equals 1. Values must lie in
        ' 0–15, and 0 is never counted because the tally loop starts at 1.
        Dim c As Integer
        Dim dns As Integer = 0
        Dim shuzu(15) As Integer
        For c = 1 To str1.Length Step 3
            shuzu(Val(Mid(str1, c, 2))) = 1 '出现的号码设置为1,两组都出现则设置为2
        Next
        For c = 1 To str2.Length Step 3
            If shuzu(Val(Mid(str2, c, 2))) = 1 Then
                shuzu(Val(Mid(str2, c, 2))) = 2
            End If
        Next

        For c = 1 To shuzu.Length - 1
            If shuzu(c) = 2 Then
                dns = dns + 1
            End If
        Next

        Return dns

    End Function

#Region "走势图:  历史开奖"
    ''' <summary>
    ''' After S_addcolumn_zs, the columns from index 2 onward stand for numbers 1, 2, 3 and so on.
    ''' Number w is therefore drawn in column w + 1, and each drawn number's cell gets a red ●.
    ''' </summary>
    Private Sub S_zs_jb()
        S_addcolumn_zs(Balls + 1, 10)
        Dim u As Integer, c As Integer, w As Integer, y As Integer

        Dim pp As Integer = 0
        Dim dns As Integer = 0

        '提取数组
        Dim nar() As Integer
        For c = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(c).HeaderText = (c - 1).ToString("#00")

        Next
        Bar.Value = 0
        Bar.Visible = True
        ' The bar moves one step per 100 rows. For example, 250 rows give a maximum of 3, and the
        ' bar reaches 2.
        Bar.Maximum = Int(Dgw_v.RowCount / 100) + 1
        ReDim nar(Balls)

        For u = 0 To Dgw_v.RowCount - 1
            dns += 1
            Dim str1 As String = Dgw_v.Rows(u).Cells(1).Value.ToString
            ' na holds one row's numbers in slots 1 to 5. Unused slots stay 0 and never match a
            ' column number, since those start at 1.
            Dim na(5) As Integer
            Dim ind As Integer = 0

            For c = 1 To str1.Length Step 3
                Dim nar0 As Integer = Val(Mid(str1, c, 2))
                ind += 1
                na(ind) = nar0
                '号码出现次数
                nar(nar0) = nar(nar0) + 1

            Next
            For w = 1 To Balls + 1
                For y = 1 To na.Length - 1
                    If na(y) = w Then
                        Dgw_v.Rows(u).Cells(w + 1).Value = "●"
                        Dgw_v.Rows(u).Cells(w + 1).Style.ForeColor = Color.Red

                    End If
                Next
            Next
            If dns Mod 100 = 0 Then
                pp += 1
                Bar.Value = pp
            End If

        Next

        ' The summary rows are added after the loop, so dns does not count them. They are a
        ' placeholder row, a row with the period count and the number labels, and then a row of
        ' per-number totals taken from nar.
        Dgw_v.Rows.Add("开奖期", "[点击可模拟]")
        Dgw_v.Rows.Add("统计期数", dns)
        For u = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(u).Value = (u - 1).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(u).Style.BackColor = Color.Gainsboro
        Next

        Dgw_v.Rows.Add("", "次数")
        For u = 2 To Dgw_v.ColumnCount - 1
            ' Column u shows the total for number u − 1, matching the header layout.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(u).Value = nar(u - 1)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(u).Style.BackColor = Color.PaleGreen
        Next


        Bar.Value = 0
        Bar.Visible = False
        ' Making a cell in the last row current scrolls the grid so the totals are in view.
        If Dgw_v.RowCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If

    End Sub

#End Region

End Class
