' Drives a form that shows lottery draw data as trend, statistics and prediction views. Choosing a
' lottery sets Datacode, rebinds Dgw_d to that lottery's draws, sorts them by issue and rebuilds
' the TVW tree. The tree's items differ depending on whether Datacode is 0. The current view's
' name is kept in lb_wn_data after a five-character prefix, and both combo handlers read it back
' to redraw that view. S_addcolumn_zs lays out the first two columns of Dgw_v from the last N
' draws in Dgw_d. Mouse-up on Dgw_v toggles marker dots in a marking row near its bottom.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text is "当前显示:" followed by the current view's name; the handlers recover the name with
    ''' Mid from character 6.
    ''' </summary>
    Friend WithEvents lb_wn_data As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Cmb_d_lot As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_d_q As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Draws of the chosen lottery: column 0 holds the issue number and column 1 the drawn numbers,
    ''' and rows with an empty column 1 are skipped when counting.
    ''' </summary>
    Friend WithEvents Dgw_d As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Holds three root groups (走势, 统计, 预测) whose children are view names; it is rebuilt on every
    ''' lottery change.
    ''' </summary>
    Friend WithEvents TVW As System.Windows.Forms.TreeView
    ''' <summary>
    ''' View grid: column 0 is the issue, column 1 the result, and the rest are filled per view.
    ''' </summary>
    Friend WithEvents Dgw_v As System.Windows.Forms.DataGridView

    Dim KFUN As New KFUN

    ''' <summary>
    ''' Decides which tree lists S_addvtreeiteam shows (0 or not) and whether the result header
    ''' carries an order note.
    ''' </summary>
    Public Datacode As Integer
    ''' <summary>
    ''' Set on lottery change: 15 when Datacode is 0, otherwise 11.
    ''' </summary>
    Private Balls As Integer
    ''' <summary>
    ''' Reset to 0 by fmrg_ch.
    ''' </summary>
    Private KJHSDAKW As Integer


    ''' <summary>
    ''' Toggles a magenta "●" in each selected cell of the marking row, but only while the current
    ''' view is one of the 52 names listed here. The marking row is RowCount-3 for 开奖走势 and
    ''' RowCount-4 for the others. Toggling starts at column c1, the first column whose cell in the
    ''' row just below is Gainsboro, or 0 if none is.
    ''' </summary>
    Private Sub Dgw_v_CellMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Dgw_v.CellMouseUp
        ' Runs on the mouse-up: Mono's grid raises CellClick before it selects the clicked cell.
        Dim x As Integer
        Dim s As Integer = 0
        Dim c1 As Integer = 0
        ' Example: for "当前显示:开奖走势" the first five characters are the prefix, so K becomes "开奖走势".
        Dim K As String = Mid(lb_wn_data.Text, 6, lb_wn_data.Text.Length)
        Dim mythvs(51) As String
        mythvs(0) = "开奖走势"
        mythvs(1) = "开奖遗漏"
        mythvs(2) = "出尾遗漏"
        mythvs(3) = "常规个数"
        mythvs(4) = "冷温热号"
        mythvs(5) = "AC值走势"
        mythvs(6) = "跨度走势"
        mythvs(7) = "散度走势"
        mythvs(8) = "偏度走势"
        mythvs(9) = "间距走势"
        mythvs(10) = "边距走势"
        mythvs(11) = "开奖合"
        mythvs(12) = "首尾合"
        mythvs(13) = "前3位合"
        mythvs(14) = "中3位合"
        mythvs(15) = "后3位合"
        mythvs(16) = "尾位积合"
        mythvs(17) = "间距合"
        mythvs(18) = "2/4位差"
        mythvs(19) = "1/5尾差"
        mythvs(20) = "前二直选遗漏"
        mythvs(21) = "前三直选遗漏"
        mythvs(22) = "开奖顺序尾位积合"
        mythvs(23) = "大小顺序尾位积合"
        mythvs(24) = "开奖顺序间距合"
        mythvs(25) = "大小顺序间距合"
        mythvs(26) = "开奖顺序合"
        mythvs(27) = "开奖顺序首尾合"
        mythvs(28) = "开奖顺序前3位合"
        mythvs(29) = "开奖顺序中3位合"
        mythvs(30) = "开奖顺序后3位合"
        mythvs(31) = "大小顺序首尾合"
        mythvs(32) = "大小顺序前3位合"
        mythvs(33) = "大小顺序中3位合"
        mythvs(34) = "大小顺序后3位合"
        mythvs(35) = "开奖顺序2/4位差"
        mythvs(36) = "大小顺序2/4位差"
        mythvs(37) = "开奖顺序1/5尾差"
        mythvs(38) = "大小顺序1/5尾差"
        mythvs(39) = "前二组选遗漏"
        mythvs(40) = "前三组选遗漏"

        mythvs(41) = "特殊个数"
        mythvs(42) = "向心指数"
        mythvs(43) = "对称指数"
        mythvs(44) = "聚合指数"
        mythvs(45) = "和值分组"
        mythvs(46) = "号码分段"

        mythvs(47) = "同位波动指数"
        mythvs(48) = "综合复杂指数"
        mythvs(49) = "五行"
        mythvs(50) = "开奖顺序五行"
        mythvs(51) = "大小顺序五行"

        ' s ends as 1 on a match and stays 0 otherwise; the first match exits the loop.
        For x = 0 To mythvs.Length - 1
            If K = mythvs(x) Then
                s = s + 1
                Exit For
            End If
        Next

        ' The marking row is the third (开奖走势) or fourth row from the bottom, so a grid with fewer
        ' rows has none.
        If s > 0 And Not Dgw_v.RowCount < If(K = "开奖走势", 3, 4) Then
            ' Example with 10 rows in the 开奖走势 view: row 8 is scanned for Gainsboro and row 7 is
            ' the marking row.
            For x = 0 To Dgw_v.ColumnCount - 1
                If K = "开奖走势" Then
                    If Dgw_v.Rows(Dgw_v.RowCount - 2).Cells(x).Style.BackColor = Color.Gainsboro Then
                        c1 = x
                        Exit For
                    End If
                Else
                    If Dgw_v.Rows(Dgw_v.RowCount - 3).Cells(x).Style.BackColor = Color.Gainsboro Then
                        c1 = x
                        Exit For
                    End If
                End If

            Next
        End If
        ' The same row-count test guards the negative row indices below, since RowCount-4 would be
        ' out of range with fewer than 4 rows.
        If Not Dgw_v.RowCount < If(K = "开奖走势", 3, 4) Then
            If s > 0 Then
                If K = "开奖走势" Then
                    For x = c1 To Dgw_v.ColumnCount - 1
                        ' An empty cell receives the dot and a filled one is cleared, so clicking
                        ' twice restores the cell. Deselecting means a later mouse-up only toggles
                        ' cells selected anew.
                        If Dgw_v.Rows(Dgw_v.RowCount - 3).Cells(x).Selected Then
                            If Dgw_v.Rows(Dgw_v.RowCount - 3).Cells(x).Value = Nothing Then
                                Dgw_v.Rows(Dgw_v.RowCount - 3).Cells(x).Value = "●"
                                Dgw_v.Rows(Dgw_v.RowCount - 3).Cells(x).Style.ForeColor = Color.Magenta
                                Dgw_v.Rows(Dgw_v.RowCount - 3).Cells(x).Selected = False
                            Else
                                Dgw_v.Rows(Dgw_v.RowCount - 3).Cells(x).Value = Nothing
                                Dgw_v.Rows(Dgw_v.RowCount - 3).Cells(x).Selected = False
                            End If

                        End If
                    Next
                Else
                    For x = c1 To Dgw_v.ColumnCount - 1
                        If Dgw_v.Rows(Dgw_v.RowCount - 4).Cells(x).Selected Then
                            If Dgw_v.Rows(Dgw_v.RowCount - 4).Cells(x).Value = Nothing Then
                                Dgw_v.Rows(Dgw_v.RowCount - 4).Cells(x).Value = "●"
                                Dgw_v.Rows(Dgw_v.RowCount - 4).Cells(x).Style.ForeColor = Color.Magenta
                                Dgw_v.Rows(Dgw_v.RowCount - 4).Cells(x).Selected = False
                            Else
                                Dgw_v.Rows(Dgw_v.RowCount - 4).Cells(x).Value = Nothing
                                Dgw_v.Rows(Dgw_v.RowCount - 4).Cells(x).Selected = False
                            End If

                        End If

                    Next
                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Changing the period count redraws the current view, named by the label text after its
    ''' prefix.
    ''' </summary>
    Private Sub Cmb_d_q_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_d_q.SelectedIndexChanged
        S_changcLOT(Mid(lb_wn_data.Text, 6, lb_wn_data.Text.Length))
    End Sub

    ''' <summary>
    ''' Order matters here: the data code must be set before S_DataSource indexes by it. The sort
    ''' must run before rows are read, and the tree must be rebuilt before the view name is searched
    ''' for in it.
    ''' </summary>
    Private Sub Cmb_d_lot_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_d_lot.SelectedIndexChanged

        Datacode = KFUN.F_reDataCode(Cmb_d_lot.Text)

        If Datacode = 0 Then
            Balls = 15
        Else
            Balls = 11
        End If

        S_DataSource()
        ' With no draws the user is told to update from the main form, the main form's lottery
        ' combo is synced to this one, and nothing else is rebuilt.
        If Dgw_d.RowCount < 1 Then
            KFUN.S_MsgA("所选彩种目前无任何开奖数据！" & vbCrLf & "最佳操作：" & vbCrLf & "    在主界面中更新数据到最新后再试！")
            Fm_main.Cmb_lot.Text = Cmb_d_lot.Text
            Exit Sub
        End If


        ' Ascending by issue, so later row scans meet the oldest draw first and the newest last.
        Dgw_d.Sort(Dgw_d.Columns(0), ComponentModel.ListSortDirection.Ascending)

        S_addvtreeiteam(Datacode)


        Dim i, h As Integer
        Dim s As Integer = 0
        Dim K As String

        K = Mid(lb_wn_data.Text, 6, lb_wn_data.Text.Length)
        ' Exit For leaves only the inner loop, so s counts how many groups contain the name; any
        ' non-zero count means the view still exists for this lottery.
        For i = 0 To TVW.Nodes.Count - 1
            For h = 0 To TVW.Nodes(i).Nodes.Count - 1
                If K = TVW.Nodes(i).Nodes(h).Text Then
                    s = s + 1
                    Exit For
                End If
            Next
        Next
        ' If the view exists it is redrawn as is; otherwise S_zs_jb runs and the label is reset to
        ' 开奖走势.
        If s > 0 Then
            S_changcLOT(K)
        Else
            S_zs_jb()
            lb_wn_data.Text = "当前显示:开奖走势"
        End If

    End Sub

    ''' <summary>
    ''' Shows the draws of the chosen lottery in Dgw_d; F_DataSource lists them by data code.
    ''' </summary>
    Private Sub S_DataSource()
        Dgw_d.DataSource = Fm_start.F_DataSource()(Datacode)
    End Sub

    ''' <summary>
    ''' Resets shared state on the main form (shows Tool_key, sets Lb_r text, zeroes DKRS) and this
    ''' form's KJHSDAKW.
    ''' </summary>
    Private Sub fmrg_ch()

        Fm_main.Tool_key.Visible = True
        Fm_main.Lb_r.Text = "近期开奖."
        Fm_main.DKRS = 0
        KJHSDAKW = 0

    End Sub

    ''' <summary>
    ''' Fills TVW from fixed lists: s = 0 uses mythvs, mythvt and mythvqt1, and any other value uses
    ''' mythvd, mythvq and mythvqt2. Separator strings are added as ordinary child nodes. The caller
    ''' passes Datacode.
    ''' </summary>
    Private Sub S_addvtreeiteam(ByVal s As Integer)
        TVW.Nodes.Clear()
        Dim mythvs(39) As String
        mythvs(0) = "开奖走势"
        mythvs(1) = "---------------"
        mythvs(2) = "开奖遗漏"
        mythvs(3) = "出尾遗漏"
        mythvs(4) = "---------------"
        mythvs(5) = "常规个数"
        mythvs(6) = "特殊个数"
        mythvs(7) = "冷温热号"
        mythvs(8) = "---------------"
        mythvs(9) = "AC值走势"
        mythvs(10) = "跨度走势"
        mythvs(11) = "散度走势"
        mythvs(12) = "偏度走势"
        mythvs(13) = "---------------"
        mythvs(14) = "间距走势"
        mythvs(15) = "边距走势"
        mythvs(16) = "---------------"
        mythvs(17) = "开奖合"
        mythvs(18) = "首尾合"
        mythvs(19) = "前3位合"
        mythvs(20) = "中3位合"
        mythvs(21) = "后3位合"
        mythvs(22) = "---------------"
        mythvs(23) = "尾位积合"
        mythvs(24) = "间距合"
        mythvs(25) = "---------------"
        mythvs(26) = "2/4位差"
        mythvs(27) = "1/5尾差"
        mythvs(28) = "---------------"
        mythvs(29) = "和值分组"
        mythvs(30) = "号码分段"
        mythvs(31) = "---------------"
        mythvs(32) = "向心指数"
        mythvs(33) = "对称指数"
        mythvs(34) = "聚合指数"
        mythvs(35) = "---------------"
        mythvs(36) = "同位波动指数"
        mythvs(37) = "综合复杂指数"
        mythvs(38) = "---------------"
        mythvs(39) = "五行"

        Dim mythvd(57) As String
        mythvd(0) = "开奖走势"
        mythvd(1) = "---------------"
        mythvd(2) = "开奖遗漏"
        mythvd(3) = "出尾遗漏"
        mythvd(4) = "---------------"
        mythvd(5) = "前二组选遗漏"
        mythvd(6) = "前三组选遗漏"
        mythvd(7) = "---------------"
        mythvd(8) = "前二直选遗漏"
        mythvd(9) = "前三直选遗漏"
        mythvd(10) = "---------------"
        mythvd(11) = "常规个数"
        mythvd(12) = "特殊个数"
        mythvd(13) = "冷温热号"
        mythvd(14) = "---------------"
        mythvd(15) = "AC值走势"
        mythvd(16) = "跨度走势"
        mythvd(17) = "散度走势"
        mythvd(18) = "偏度走势"
        mythvd(19) = "---------------"
        mythvd(20) = "间距走势"
        mythvd(21) = "边距走势"
        mythvd(22) = "---------------"
        mythvd(23) = "开奖顺序尾位积合"
        mythvd(24) = "大小顺序尾位积合"
        mythvd(25) = "---------------"
        mythvd(26) = "开奖顺序间距合"
        mythvd(27) = "大小顺序间距合"
        mythvd(28) = "---------------"
        mythvd(29) = "开奖顺序合"
        mythvd(30) = "开奖顺序首尾合"
        mythvd(31) = "开奖顺序前3位合"
        mythvd(32) = "开奖顺序中3位合"
        mythvd(33) = "开奖顺序后3位合"
        mythvd(34) = "---------------"
        mythvd(35) = "大小顺序首尾合"
        mythvd(36) = "大小顺序前3位合"
        mythvd(37) = "大小顺序中3位合"
        mythvd(38) = "大小顺序后3位合"
        mythvd(39) = "---------------"
        mythvd(40) = "开奖顺序2/4位差"
        mythvd(41) = "大小顺序2/4位差"
        mythvd(42) = "---------------"
        mythvd(43) = "开奖顺序1/5尾差"
        mythvd(44) = "大小顺序1/5尾差"
        mythvd(45) = "---------------"
        mythvd(46) = "和值分组"
        mythvd(47) = "号码分段"
        mythvd(48) = "---------------"
        mythvd(49) = "向心指数"
        mythvd(50) = "对称指数"
        mythvd(51) = "聚合指数"
        mythvd(52) = "---------------"
        mythvd(53) = "同位波动指数"
        mythvd(54) = "综合复杂指数"
        mythvd(55) = "---------------"
        mythvd(56) = "开奖顺序五行"
        mythvd(57) = "大小顺序五行"

        Dim mythvt(37) As String
        mythvt(0) = "常规"
        mythvt(1) = "---------------"
        mythvt(2) = "两位和"
        mythvt(3) = "三位和"
        mythvt(4) = "四位和"
        mythvt(5) = "---------------"
        mythvt(6) = "两位合"
        mythvt(7) = "三位合"
        mythvt(8) = "四位合"
        mythvt(9) = "---------------"
        mythvt(10) = "两位遗漏和"
        mythvt(11) = "三位遗漏和"
        mythvt(12) = "四位遗漏和"
        mythvt(13) = "---------------"
        mythvt(14) = "两位遗漏合"
        mythvt(15) = "三位遗漏合"
        mythvt(16) = "四位遗漏合"
        mythvt(17) = "---------------"
        mythvt(18) = "尾组重现"
        mythvt(19) = "奖号重现"
        mythvt(20) = "---------------"
        mythvt(21) = "和值"
        mythvt(22) = "AC值"
        mythvt(23) = "跨度"
        mythvt(24) = "散度"
        mythvt(25) = "偏度"
        mythvt(26) = "---------------"
        mythvt(27) = "号码次数"
        mythvt(28) = "号尾次数"
        mythvt(29) = "---------------"
        mythvt(30) = "2/4位差统计"
        mythvt(31) = "1/5尾差统计"
        mythvt(32) = "---------------"
        mythvt(33) = "开奖合统计"
        mythvt(34) = "首尾合统计"
        mythvt(35) = "前3位合统计"
        mythvt(36) = "中3位合统计"
        mythvt(37) = "后3位合统计"

        Dim mythvq(67) As String
        mythvq(0) = "常规"
        mythvq(1) = "---------------"
        mythvq(2) = "开奖顺序两位和"
        mythvq(3) = "开奖顺序三位和"
        mythvq(4) = "开奖顺序四位和"
        mythvq(5) = "---------------"
        mythvq(6) = "开奖顺序两位合"
        mythvq(7) = "开奖顺序三位合"
        mythvq(8) = "开奖顺序四位合"
        mythvq(9) = "---------------"
        mythvq(10) = "大小顺序两位和"
        mythvq(11) = "大小顺序三位和"
        mythvq(12) = "大小顺序四位和"
        mythvq(13) = "---------------"
        mythvq(14) = "大小顺序两位合"
        mythvq(15) = "大小顺序三位合"
        mythvq(16) = "大小顺序四位合"
        mythvq(17) = "---------------"
        mythvq(18) = "开奖顺序两位遗漏和"
        mythvq(19) = "开奖顺序三位遗漏和"
        mythvq(20) = "开奖顺序四位遗漏和"
        mythvq(21) = "---------------"
        mythvq(22) = "开奖顺序两位遗漏合"
        mythvq(23) = "开奖顺序三位遗漏合"
        mythvq(24) = "开奖顺序四位遗漏合"
        mythvq(25) = "---------------"
        mythvq(26) = "大小顺序两位遗漏和"
        mythvq(27) = "大小顺序三位遗漏和"
        mythvq(28) = "大小顺序四位遗漏和"
        mythvq(29) = "---------------"
        mythvq(30) = "大小顺序两位遗漏合"
        mythvq(31) = "大小顺序三位遗漏合"
        mythvq(32) = "大小顺序四位遗漏合"
        mythvq(33) = "---------------"
        mythvq(34) = "号码次数"
        mythvq(35) = "号尾次数"
        mythvq(36) = "---------------"
        mythvq(37) = "和值"
        mythvq(38) = "AC值"
        mythvq(39) = "跨度"
        mythvq(40) = "散度"
        mythvq(41) = "偏度"
        mythvq(42) = "---------------"
        mythvq(43) = "尾组重现统计"
        mythvq(44) = "任选五重现"
        mythvq(45) = "---------------"
        mythvq(46) = "前二直选重现"
        mythvq(47) = "前二组选重现"
        mythvq(48) = "---------------"
        mythvq(49) = "前三直选重现"
        mythvq(50) = "前三组选重现"
        mythvq(51) = "---------------"
        mythvq(52) = "开奖顺序1/5尾差统计"
        mythvq(53) = "开奖顺序2/4位差统计"
        mythvq(54) = "---------------"
        mythvq(55) = "大小顺序1/5尾差统计"
        mythvq(56) = "大小顺序2/4位差统计"
        mythvq(57) = "---------------"
        mythvq(58) = "开奖顺序合统计"
        mythvq(59) = "开奖顺序首尾合统计"
        mythvq(60) = "开奖顺序前3位合统计"
        mythvq(61) = "开奖顺序中3位合统计"
        mythvq(62) = "开奖顺序后3位合统计"
        mythvq(63) = "---------------"
        mythvq(64) = "大小顺序首尾合统计"
        mythvq(65) = "大小顺序前3位合统计"
        mythvq(66) = "大小顺序中3位合统计"
        mythvq(67) = "大小顺序后3位合统计"
        Dim mythvqt1(5) As String
        mythvqt1(0) = "第1-5项"
        mythvqt1(1) = "第6-10项"
        mythvqt1(2) = "第11-15项"
        mythvqt1(3) = "---------------"
        mythvqt1(4) = "任选预测项总容错"
        mythvqt1(5) = "一键中奖验证结果"
        Dim mythvqt2(7) As String
        mythvqt2(0) = "第1-5项"
        mythvqt2(1) = "第6-10项"
        mythvqt2(2) = "第11-15项"
        mythvqt2(3) = "---------------"
        mythvqt2(4) = "任选预测项总容错"
        mythvqt2(5) = "一键中奖验证结果"
        mythvqt2(6) = "---------------"
        mythvqt2(7) = "直选预测项容错"
        ' The three roots must be added in this order, because the loops below and the lookup in
        ' the lottery handler address them by index 0, 1 and 2.
        TVW.Nodes.Add("走势")
        TVW.Nodes.Add("统计")
        TVW.Nodes.Add("预测")
        Dim i As Integer
        If s = 0 Then
            For i = 0 To mythvs.Length - 1
                TVW.Nodes(0).Nodes.Add(mythvs(i))
            Next

            For i = 0 To mythvt.Length - 1
                TVW.Nodes(1).Nodes.Add(mythvt(i))
            Next

            For i = 0 To mythvqt1.Length - 1
                TVW.Nodes(2).Nodes.Add(mythvqt1(i))
            Next
        Else
            For i = 0 To mythvd.Length - 1
                TVW.Nodes(0).Nodes.Add(mythvd(i))
            Next

            For i = 0 To mythvq.Length - 1
                TVW.Nodes(1).Nodes.Add(mythvq(i))
            Next

            For i = 0 To mythvqt2.Length - 1
                TVW.Nodes(2).Nodes.Add(mythvqt2(i))
            Next
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds Dgw_v with colu + 1 text columns, since the array bound is colu, and fills only
    ''' columns 0 and 1. colu must be at least 1 because both columns are configured. Example: colu
    ''' = 20 gives 21 columns. s = 1 shows each result through KFUN.F_sortstr under a "[大小顺序]"
    ''' header; any other value, including the default 10, keeps draw order.
    ''' </summary>
    Private Sub S_addcolumn_zs(ByVal colu As Integer, Optional ByVal s As Integer = 10)
        Dim x, c, s1 As Integer
        s1 = 0
        c = 0

        ' Both counts are zeroed before the new columns are added, so no old rows or columns
        ' remain, and Me.Update repaints the cleared grid.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Me.Update()

        Dim COL(colu) As System.Windows.Forms.DataGridViewTextBoxColumn
        For x = 0 To COL.Length - 1
            COL(x) = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Dgw_v.Columns.Add(COL(x))
        Next
        Dgw_v.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None

        '设置列宽
        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red

        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque

        Dim STR1 As String = ""
        If s = 1 Then
            ' The order note is added only when Datacode is greater than 0; for Datacode 0 the
            ' header is plain in both modes.
            If Datacode > 0 Then
                STR1 = "开奖结果" & vbCrLf & "[大小顺序]"
            Else
                STR1 = "开奖结果"
            End If
        Else
            If Datacode > 0 Then
                STR1 = "开奖结果" & vbCrLf & "[出号顺序]"
            Else
                STR1 = "开奖结果"
            End If

        End If

        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = STR1


        ' s1 is the number of draws that have a result, the basis for picking the latest s2 below.
        For x = 0 To Dgw_d.RowCount - 1
            If Not Dgw_d.Rows(x).Cells(1).Value.ToString = Nothing Then
                s1 = s1 + 1
            End If
        Next

        Dim s2 As Integer
        ' s2 is how many recent draws to show: blank or "-----" gives 50, "全部" gives all s1, and
        ' other text goes through Val, so non-numeric text gives 0 and no rows.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            s2 = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            s2 = s1
        Else
            s2 = Val(Cmb_d_q.Text)
        End If

        Dim KJQH, KJHM As String

        KJQH = ""
        KJHM = ""
        For x = 0 To Dgw_d.Rows.Count - 1
            KJQH = ""
            KJHM = ""
            If Not Dgw_d.Rows(x).Cells(1).Value.ToString = Nothing Then
                c = c + 1
                KJQH = Dgw_d.Rows(x).Cells(0).Value

                KJHM = Dgw_d.Rows(x).Cells(1).Value
                If s = 1 Then KJHM = KFUN.F_sortstr(KJHM, 1)

                ' c numbers the result-bearing rows from 1, and rows with c > s1 - s2 are kept,
                ' which is the last s2 rows. Example: with s1 = 120 and s2 = 50, rows 71 to 120
                ' are added. If s2 is at least s1, every row is added.
                If c > s1 - s2 Then
                    Dgw_v.Rows.Add(KJQH, KJHM)
                End If
            End If

        Next
        ' Header clicks cannot re-sort, so row positions, and with them the marking row used on
        ' mouse-up, stay as laid out here.
        For x = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        ' Ascending by issue, so the newest draw ends up at the bottom of the result rows.
        Dgw_v.Sort(Dgw_v.Columns(0), ComponentModel.ListSortDirection.Ascending)
    End Sub

End Class
