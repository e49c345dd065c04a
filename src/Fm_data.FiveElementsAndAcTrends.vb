' Builds two gap-trend tables in the Dgw_v grid from the draw rows held in Dgw_d: S_zs_wx turns
' each draw into five values 0 to 4 through KFUN.F_WX, and S_zs_ac turns each draw into one AC
' value through KFUN.F_AC. Both methods rebuild Dgw_v from scratch, count the non-empty draws,
' take the display window from Cmb_d_q and walk Dgw_d once in order. During that walk they keep,
' for each value, the number of draws since it last appeared. Every draw updates these counters,
' but only the last Qishu draws become visible rows. Afterwards summary rows with hit counts and
' the longest finished gap are appended, using the form's Bar, Datacode and KM state.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 五行走势
    ''' </summary>
    ''' <param name="KD">区分大小序列</param>
    Private Sub S_zs_wx(ByVal KD As Integer)
        ' Clearing both counts empties the grid, so the 27 columns below are the only ones present
        ' and row c1 - 1 is always the row just added for the current displayed draw.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        ' Upper bound 26 gives 27 columns: 0 for the issue, 1 for the draw text, then five groups
        ' of five (2-6, 7-11, 12-16, 17-21, 22-26), one group per entry of the F_WX result, each
        ' with one column per value 0 to 4.
        Dim column(26) As DataGridViewTextBoxColumn
        Dim R, Ci, c1, Qishu, Open_q, Wxs, Bc, Tongji, Wxc As Integer
        Dim Opens, Opens_s, Retin As String
        ' Each Num_ array is indexed by value 0 to 4 for one result position. The bare arrays hold
        ' the running gap, meaning draws since that value last appeared there. The 1 arrays count
        ' hits inside the displayed window, and the 2 arrays keep the largest gap seen at the
        ' moment a value hit.
        Dim Num_jin(), Num_mu(), Num_shui(), Num_huo(), Num_tu() As Integer
        Dim Num_jin1(), Num_mu1(), Num_shui1(), Num_huo1(), Num_tu1() As Integer
        Dim Num_jin2(), Num_mu2(), Num_shui2(), Num_huo2(), Num_tu2() As Integer
        Dim wx(), wx1() As Integer

        ' Create the columns.
        For Ci = 0 To column.Length - 1
            column(Ci) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(column(Ci))
        Next
        Open_q = 0
        Qishu = 0
        Ci = 0
        Bc = 0
        Tongji = 0
        c1 = 0
        Wxc = 0
        ' Wxs is the second argument handed to KFUN.F_WX: 3 when Datacode is 0, otherwise 2.
        If Datacode = 0 Then
            Wxs = 3
        Else
            Wxs = 2
        End If
        Opens = ""
        Opens_s = ""
        Retin = "01 02 03 04 05"
        ReDim Num_jin(4), Num_mu(4), Num_shui(4), Num_huo(4), Num_tu(4)
        ReDim Num_jin1(4), Num_mu1(4), Num_shui1(4), Num_huo1(4), Num_tu1(4)
        ReDim Num_jin2(4), Num_mu2(4), Num_shui2(4), Num_huo2(4), Num_tu2(4)

        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).HeaderText = "期号"
        If KD = 1 Then
            Dgw_v.Columns(1).HeaderText = "开奖结果" & vbCrLf & "[大小顺序]"
        Else
            Dgw_v.Columns(1).HeaderText = "开奖结果" & vbCrLf & "[开奖顺序]"
        End If
        ' Dividers on columns 1, 6, 11, 16, 21 and 26 mark the right edge of the draw column and
        ' of each five-column group.
        For R = 1 To Dgw_v.Columns.Count - 1 Step 5
            Dgw_v.Columns(R).DividerWidth = 1
        Next
        For R = 2 To Dgw_v.Columns.Count - 1 Step 5
            Dgw_v.Columns(R).HeaderText = "金"
            Dgw_v.Columns(R + 1).HeaderText = "木"
            Dgw_v.Columns(R + 2).HeaderText = "水"
            Dgw_v.Columns(R + 3).HeaderText = "火"
            Dgw_v.Columns(R + 4).HeaderText = "土"
        Next
        For R = 2 To Dgw_v.Columns.Count - 1
            Dgw_v.Columns(R).DefaultCellStyle.ForeColor = Color.Gray
        Next

        ' Groups two and four (columns 7-11 and 17-21) get a light blue background, so
        ' neighbouring groups alternate.
        For R = 7 To 11
            Dgw_v.Columns(R).DefaultCellStyle.BackColor = Color.LightBlue
            Dgw_v.Columns(R + 10).DefaultCellStyle.BackColor = Color.LightBlue
        Next

        For R = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(R).SortMode = DataGridViewColumnSortMode.NotSortable '如果不是数字则不要象文本列优先排序  
        Next
        ' This sort runs while the grid is still empty; NotSortable only blocks header clicks, not
        ' a programmatic Sort call.
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        '***********************************************************************************
        '计算数据量
        For R = 0 To Dgw_d.RowCount - 1
            ' A row counts as a draw only when its cell 1 text is non-empty, because VB string
            ' comparison treats Nothing as an empty string. Cell 1 must still hold a value on
            ' every row, since ToString is called on it.
            If Dgw_d.Rows(R).Cells(1).Value.ToString <> Nothing Then Open_q = Open_q + 1 '取数据的期数
        Next
        ' Qishu is how many of the latest draws to display: 50 when the combo is blank or "-----",
        ' every draw for "全部", otherwise Val of the text. Non-numeric text therefore gives 0, and
        ' then no draw rows are shown.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            Qishu = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            Qishu = Open_q
        Else
            Qishu = Val(Cmb_d_q.Text)
        End If
        Bar.Value = 0
        Bar.Visible = True
        ' The bar advances one step per 100 source rows, and the +1 keeps Bc within range. For
        ' example, 250 rows gives a Maximum of 3 while Bc only reaches 2.
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1

        For R = 0 To Dgw_d.RowCount - 1
            ' Tongji counts every source row, empty or not, so progress follows Dgw_d rows rather
            ' than draws.
            Tongji = Tongji + 1
            Opens = "" : Opens_s = ""
            Wxc = 0

            If Dgw_d.Rows(R).Cells(1).Value.ToString <> Nothing Then
                Ci = Ci + 1 '取数据的期数
                Opens = Dgw_d.Rows(R).Cells(0).Value
                Opens_s = Dgw_d.Rows(R).Cells(1).Value
                ' With KD = 1 the draw text is reordered by F_sortstr before both the grid and
                ' F_WX see it, which matches the header chosen above.
                If KD = 1 Then
                    Opens_s = KFUN.F_sortstr(Opens_s, 1) '改为大小排序
                End If

                ' The ReDim size is discarded, because wx takes whatever array F_WX returns. That
                ' array must hold exactly five entries, each 0 to 4, or the Num_ indexing here and
                ' the display loop below (For R1 = 0 To wx.Length - 1) go out of range.
                ReDim wx(4), wx1(4) : wx = KFUN.F_WX(Opens_s, Wxs, 0)

                ' Before resetting, the gap that the hitting value just ended is stored if it is
                ' at least the recorded maximum. Only finished gaps are recorded, so a value still
                ' missing at the last draw does not affect the maximum.
                If Num_jin(wx(0)) < Num_jin2(wx(0)) Then
                Else
                    Num_jin2(wx(0)) = Num_jin(wx(0))
                End If
                If Num_mu(wx(1)) < Num_mu2(wx(1)) Then
                Else
                    Num_mu2(wx(1)) = Num_mu(wx(1))
                End If
                If Num_shui(wx(2)) < Num_shui2(wx(2)) Then
                Else
                    Num_shui2(wx(2)) = Num_shui(wx(2))
                End If
                If Num_huo(wx(3)) < Num_huo2(wx(3)) Then
                Else
                    Num_huo2(wx(3)) = Num_huo(wx(3))
                End If
                If Num_tu(wx(4)) < Num_tu2(wx(4)) Then
                Else
                    Num_tu2(wx(4)) = Num_tu(wx(4))
                End If

                ' Each hitting value is marked with KM, then the loop sets marked entries to 0 and
                ' ages every other entry by one. For example, if position 0 yields 2 and Num_jin
                ' is {3,1,4,0,2}, it becomes {4,2,0,1,3}. This depends on no real gap ever
                ' equalling KM.
                Num_jin(wx(0)) = KM : Num_mu(wx(1)) = KM : Num_shui(wx(2)) = KM : Num_huo(wx(3)) = KM : Num_tu(wx(4)) = KM
                For R1 As Integer = 0 To 4
                    If Num_jin(R1) <> KM Then
                        Num_jin(R1) = Num_jin(R1) + 1
                    Else
                        Num_jin(R1) = 0
                    End If
                    If Num_mu(R1) <> KM Then
                        Num_mu(R1) = Num_mu(R1) + 1
                    Else
                        Num_mu(R1) = 0
                    End If
                    If Num_shui(R1) <> KM Then
                        Num_shui(R1) = Num_shui(R1) + 1
                    Else
                        Num_shui(R1) = 0
                    End If
                    If Num_huo(R1) <> KM Then
                        Num_huo(R1) = Num_huo(R1) + 1
                    Else
                        Num_huo(R1) = 0
                    End If
                    If Num_tu(R1) <> KM Then
                        Num_tu(R1) = Num_tu(R1) + 1
                    Else
                        Num_tu(R1) = 0
                    End If
                Next

                ' Only the last Qishu draws are shown, but earlier ones still feed the gap and
                ' maximum counters. For example, 120 draws with Qishu 50 shows draws 71 to 120. If
                ' Qishu exceeds the draw count, every draw is shown.
                If Ci <= (Open_q - Qishu) Then
                Else
                    c1 = c1 + 1
                    ' c1 - 1 indexes this new row because the grid started empty and rows are only
                    ' appended here.
                    Dgw_v.Rows.Add(Opens, Opens_s)
                    For R1 = 0 To wx.Length - 1
                        ' A gap of 0 means the value hit on this draw, so a dot is shown and the
                        ' hit is counted. Gaps above 358 are shown as a hollow circle, and all
                        ' others as the number.
                        If Num_jin(R1) = 0 Then
                            Num_jin1(R1) = Num_jin1(R1) + 1
                            Dgw_v.Rows(c1 - 1).Cells((R1) + 2).Value = "●"
                        Else
                            If Num_jin(R1) > 358 Then
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 2).Value = "○"
                            Else
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 2).Value = Num_jin(R1)
                            End If
                        End If
                        If Num_mu(R1) = 0 Then
                            Num_mu1(R1) = Num_mu1(R1) + 1
                            Dgw_v.Rows(c1 - 1).Cells((R1) + 7).Value = "●"
                        Else
                            If Num_mu(R1) > 358 Then
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 7).Value = "○"
                            Else
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 7).Value = Num_mu(R1)
                            End If
                        End If
                        If Num_shui(R1) = 0 Then
                            Num_shui1(R1) = Num_shui1(R1) + 1
                            Dgw_v.Rows(c1 - 1).Cells((R1) + 12).Value = "●"
                        Else
                            If Num_shui(R1) > 358 Then
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 12).Value = "○"
                            Else
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 12).Value = Num_shui(R1)
                            End If
                        End If
                        If Num_huo(R1) = 0 Then
                            Num_huo1(R1) = Num_huo1(R1) + 1
                            Dgw_v.Rows(c1 - 1).Cells((R1) + 17).Value = "●"
                        Else
                            If Num_huo(R1) > 358 Then
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 17).Value = "○"
                            Else
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 17).Value = Num_huo(R1)
                            End If
                        End If
                        If Num_tu(R1) = 0 Then
                            Num_tu1(R1) = Num_tu1(R1) + 1
                            Dgw_v.Rows(c1 - 1).Cells((R1) + 22).Value = "●"
                        Else
                            If Num_tu(R1) > 358 Then
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 22).Value = "○"
                            Else
                                Dgw_v.Rows(c1 - 1).Cells((R1) + 22).Value = Num_tu(R1)
                            End If
                        End If

                    Next
                End If
            End If

            If Tongji Mod 100 = 0 Then
                Bc = Bc + 1
                Bar.Value = Bc
            End If
        Next

        '*连续最大历史遗漏显示
        For R = 0 To 4
            ' Maxima above 358 are reported as 0 in the summary row.
            If Num_jin2(R) > 358 Then
                Num_jin2(R) = 0
            End If
            If Num_mu2(R) > 358 Then
                Num_mu2(R) = 0
            End If
            If Num_shui2(R) > 358 Then
                Num_shui2(R) = 0
            End If
            If Num_huo2(R) > 358 Then
                Num_huo2(R) = 0
            End If
            If Num_tu2(R) > 358 Then
                Num_tu2(R) = 0
            End If
        Next

        Bar.Value = 0
        Bar.Visible = False

        ' Dots are coloured by their column's offset inside each group: yellow, dark goldenrod,
        ' blue, red, indigo. Is compares references, and it matches here because the cells were
        ' given the same interned string literal.
        For R = 0 To Dgw_v.RowCount - 1
            For R1 = 2 To Dgw_v.ColumnCount - 1 Step 5
                If Dgw_v.Rows(R).Cells(R1).Value Is "●" Then
                    Dgw_v.Rows(R).Cells(R1).Style.ForeColor = Color.Yellow
                End If
            Next
            For R1 = 3 To Dgw_v.ColumnCount - 1 Step 5
                If Dgw_v.Rows(R).Cells(R1).Value Is "●" Then
                    Dgw_v.Rows(R).Cells(R1).Style.ForeColor = Color.DarkGoldenrod
                End If
            Next
            For R1 = 4 To Dgw_v.ColumnCount - 1 Step 5
                If Dgw_v.Rows(R).Cells(R1).Value Is "●" Then
                    Dgw_v.Rows(R).Cells(R1).Style.ForeColor = Color.Blue
                End If
            Next
            For R1 = 5 To Dgw_v.ColumnCount - 1 Step 5
                If Dgw_v.Rows(R).Cells(R1).Value Is "●" Then
                    Dgw_v.Rows(R).Cells(R1).Style.ForeColor = Color.Red
                End If
            Next
            For R1 = 6 To Dgw_v.ColumnCount - 1 Step 5
                If Dgw_v.Rows(R).Cells(R1).Value Is "●" Then
                    Dgw_v.Rows(R).Cells(R1).Style.ForeColor = Color.Indigo
                End If
            Next

        Next

        '************************************************************计算最大遗漏值*************
        Dgw_v.Rows.Add("开奖期", "可模拟")
        ' A caption row comes first, then this row holding the displayed-draw count c1. Its value
        ' cells are relabelled with the five group labels, so they act as a second header above
        ' the totals.
        Dgw_v.Rows.Add("统计期数", c1) ''统计期数
        For R = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.BackColor = Color.Gainsboro
        Next
        For R = 7 To 11
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.ForeColor = Color.Red
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 10).Style.ForeColor = Color.Red
        Next
        For R = 2 To Dgw_v.ColumnCount - 1 Step 5
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Value = "金"
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 1).Value = "木"
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 2).Value = "水"
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 3).Value = "火"
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 4).Value = "土"
        Next

        ' Hit counts cover only the displayed window, unlike the maxima in the next row, which
        ' span every draw.
        Dgw_v.Rows.Add("", "次数→")
        For R = 0 To 4
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 2).Value = Num_jin1(R)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 7).Value = Num_mu1(R)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 12).Value = Num_shui1(R)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 17).Value = Num_huo1(R)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 22).Value = Num_tu1(R)
        Next
        For R = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.BackColor = Color.PaleGreen
        Next

        ' This row shows the longest finished gap per value over all draws, after the 358 rule
        ' above.
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For R = 0 To 4
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 2).Value = Num_jin2(R)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 7).Value = Num_mu2(R)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 12).Value = Num_shui2(R)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 17).Value = Num_huo2(R)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R + 22).Value = Num_tu2(R)
        Next
        For R = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.BackColor = Color.Khaki
        Next
        ' Making a last-row cell current scrolls the grid down to the summary rows.
        If Dgw_v.RowCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub
    ''' <summary>
    ''' 走势
    ''' </summary>
    Private Sub S_zs_ac()
        ' Rebuilds Dgw_v as an AC trend: one AC column plus one column per possible AC value,
        ' using the same gap counting as S_zs_wx but on a single value per draw.
        Dgw_v.RowCount = 0 '
        Dgw_v.ColumnCount = 0 '
        Dim column As Integer
        ' column is the largest AC value tracked: 5 when Datacode > 0, else 6. The grid gets 4 +
        ' column columns (issue, draw, AC, then values 0 to column), and each Num array holds
        ' column + 1 entries.
        If Datacode > 0 Then
            column = 5
        Else
            column = 6
        End If
        Dim column1(3 + column) As DataGridViewTextBoxColumn '定义列数组
        Dim R, C, ac, Qishu, KCS, Open_q, Ci, Bc As Integer
        Dim Num(), Num1(), Num2() As Integer
        Dim Opens, Opens_s As String
        For R = 0 To column1.Length - 1
            column1(R) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(column1(R))
        Next
        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        ' Update repaints the form immediately, so the new headers appear before the long loop
        ' runs.
        Me.Update()
        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(2).HeaderText = "AC值"
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        For R = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(R).HeaderText = CStr(R - 3)
            Dgw_v.Columns(R).DefaultCellStyle.ForeColor = Color.Gray
        Next
        Open_q = 0
        Ci = 0
        C = 0
        Bc = 0
        KCS = 0
        ac = 0 'ac值

        '***********************************************************************************
        '计算数据量
        For R = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(R).Cells(1).Value.ToString <> Nothing Then Open_q = Open_q + 1 '取数据的期数
        Next
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            Qishu = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            Qishu = Open_q
        Else
            Qishu = Val(Cmb_d_q.Text)
        End If
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        ' Num holds the running gap per AC value, Num1 the largest finished gap, and Num2 the hit
        ' count within the displayed window.
        ReDim Num(column), Num1(column), Num2(column)
        Opens = ""
        Opens_s = ""
        For R = 0 To Dgw_d.RowCount - 1
            ac = 0 : KCS = KCS + 1
            If Dgw_d.Rows(R).Cells(1).Value.ToString <> Nothing Then
                Ci = Ci + 1 '取数据的期数
                Opens = Dgw_d.Rows(R).Cells(0).Value
                Opens_s = Dgw_d.Rows(R).Cells(1).Value
                ' Here the reordering depends on Datacode rather than on a parameter.
                If Datacode > 0 Then
                    Opens_s = KFUN.F_sortstr(Opens_s, 1)
                End If
                ' F_AC must return a value from 0 to column, otherwise it indexes past the Num
                ' arrays.
                ac = KFUN.F_AC(Opens_s, 1, 5)
                ' The gap bookkeeping is the same as in S_zs_wx: store the finished gap if it
                ' reaches the maximum, mark the hit with KM, then zero it and age the rest.
                If Num(ac) < Num1(ac) Then
                Else
                    Num1(ac) = Num(ac)
                End If
                Num(ac) = KM
                For R1 = 0 To Num.Length - 1
                    If Num(R1) <> KM Then
                        Num(R1) = Num(R1) + 1
                    Else
                        Num(R1) = 0
                    End If
                Next
                ' As in S_zs_wx, earlier draws update the counters, but only the last Qishu draws
                ' get a row, indexed by C - 1.
                If Ci <= (Open_q - Qishu) Then
                Else
                    C = C + 1
                    Dgw_v.Rows.Add(Opens, Opens_s, ac)
                    For R1 = 0 To Num.Length - 1
                        If Num(R1) = 0 Then
                            Num2(R1) = Num2(R1) + 1
                            Dgw_v.Rows(C - 1).Cells((R1) + 3).Value = "●"
                            Dgw_v.Rows(C - 1).Cells((R1) + 3).Style.ForeColor = Color.Red
                        Else
                            ' Here a gap of exactly 358 already shows as the hollow circle, while
                            ' S_zs_wx only switches above 358.
                            If Num(R1) < 358 Then
                                Dgw_v.Rows(C - 1).Cells((R1) + 3).Value = Num(R1)
                            Else
                                Dgw_v.Rows(C - 1).Cells((R1) + 3).Value = "○"
                            End If

                        End If
                    Next
                End If

            End If

            If KCS Mod 100 = 0 Then
                Bc = Bc + 1
                Bar.Value = Bc
            End If

        Next
        Bar.Value = 0
        Bar.Visible = False
        For R = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(R).SortMode = DataGridViewColumnSortMode.NotSortable '如果不是数字则不要象文本列优先排序                     
            Dgw_v.Columns(R).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '居中对齐
        Next
        ' Sorting by issue happens before the summary rows are added, so those rows stay at the
        ' bottom. NotSortable, set just above, does not stop this call.
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        '***************************************************************************
        Dgw_v.Rows.Add("开奖期", "【点击可模拟】")
        ' The value cells of the count row are relabelled 0 to column, so they act as a second
        ' header.
        Dgw_v.Rows.Add("统计期数", C) ''统计期数
        For R = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Value = CStr(R - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.ForeColor = Color.Black
        Next

        ' Supplying three values puts the caption in column 2, beside the hit counts.
        Dgw_v.Rows.Add("", "", "次数→")
        For R = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Value = Num2(R - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.ForeColor = Color.Black
        Next

        '*连续最大历史遗漏显示
        For R = 0 To Num1.Length - 1
            ' As in S_zs_wx, maxima above 358 are shown as 0.
            If Num1(R) > 358 Then
                Num1(R) = 0
            End If
        Next

        ' Here the caption sits in column 1, unlike the hit-count row above.
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For R = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Value = Num1(R - 3)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.BackColor = Color.Khaki
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(R).Style.ForeColor = Color.Black
        Next
        ' Making a last-row cell current scrolls the grid down to the summary rows.
        If Dgw_v.RowCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub

End Class
