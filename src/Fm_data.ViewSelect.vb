' Sends each tree-view selection on the form to a drawing, statistics or forecast routine.
' AfterSelect first ignores the four group-header captions. It then compares the node's caption
' with a fixed set of strings and calls the mapped routine, with index arguments that pick a
' variant. Finally it writes the caption into lb_wn_data. Routines are reached only through
' caption text, so renaming a node in the tree cuts it off from its routine.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every selection change and maps by exact string equality on e.Node.Text, not by node
    ''' position or Tag.
    ''' </summary>
    Private Sub TVW_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TVW.AfterSelect
        ' upNodes(3) gives four slots, indices 0 to 3, one for each header caption filled below.
        Dim upNodes(3) As String
        Dim i As Integer
        upNodes(0) = "走势"
        upNodes(1) = "统计"
        upNodes(2) = "预测"
        upNodes(3) = "---------------"
        ' Header captions return before the label update, so selecting a header leaves lb_wn_data
        ' showing the previous view.
        For i = 0 To upNodes.Length - 1
            If e.Node.Text = upNodes(i) Then Exit Sub
        Next
        ' Each following line is a separate If statement, so every line is tested even after an
        ' earlier match, while inside one line the Else If chain stops at its first match. A
        ' caption that matches nothing only changes the label.
        If e.Node.Text = "开奖走势" Then S_zs_jb()
        If e.Node.Text = "开奖遗漏" Then S_zs_yl()
        If e.Node.Text = "出尾遗漏" Then S_zs_ylwei()
        If e.Node.Text = "前二直选遗漏" Then S_zs_ylq2() Else If e.Node.Text = "前三直选遗漏" Then S_zs_ylq3()
        If e.Node.Text = "前二组选遗漏" Then S_zs_ylq2zux() Else If e.Node.Text = "前三组选遗漏" Then S_zs_ylq3zux()
        If e.Node.Text = "常规个数" Then Call S_zs_numsA() Else If e.Node.Text = "特殊个数" Then Call S_zs_numsB() Else If e.Node.Text = "冷温热号" Then Call S_zs_CWH()
        If e.Node.Text = "AC值走势" Then S_zs_ac() Else If e.Node.Text = "跨度走势" Then S_zs_kuadu() Else If e.Node.Text = "散度走势" Then S_zs_scatter() Else If e.Node.Text = "偏度走势" Then S_zs_slant()
        If e.Node.Text = "间距走势" Then S_zs_jianju() Else If e.Node.Text = "边距走势" Then S_zs_bianju()
        ' The first argument picks variant 0 to 7 in caption order, and second argument 0 serves
        ' both the plain caption and its 开奖顺序 twin; for example 中3位合 calls S_zs_allhe(3, 0).
        If e.Node.Text = "开奖合" Or e.Node.Text = "开奖顺序合" Then S_zs_allhe(0, 0) Else If e.Node.Text = "首尾合" Or e.Node.Text = "开奖顺序首尾合" Then S_zs_allhe(1, 0) Else If e.Node.Text = "前3位合" Or e.Node.Text = "开奖顺序前3位合" Then S_zs_allhe(2, 0) Else If e.Node.Text = "中3位合" Or e.Node.Text = "开奖顺序中3位合" Then S_zs_allhe(3, 0) Else If e.Node.Text = "后3位合" Or e.Node.Text = "开奖顺序后3位合" Then S_zs_allhe(4, 0) Else If e.Node.Text = "1/5尾差" Or e.Node.Text = "开奖顺序1/5尾差" Then S_zs_allhe(5, 0) Else If e.Node.Text = "尾位积合" Or e.Node.Text = "开奖顺序尾位积合" Then S_zs_allhe(6, 0) Else If e.Node.Text = "间距合" Or e.Node.Text = "开奖顺序间距合" Then S_zs_allhe(7, 0)
        If e.Node.Text = "2/4位差" Or e.Node.Text = "开奖顺序2/4位差" Then S_zs_24ca(0) Else If e.Node.Text = "大小顺序2/4位差" Then S_zs_24ca(1)
        ' The 大小顺序 captions reuse indices 1 to 7 with second argument 1, and index 0 has no 大小顺序
        ' caption here.
        If e.Node.Text = "大小顺序首尾合" Then S_zs_allhe(1, 1) Else If e.Node.Text = "大小顺序前3位合" Then S_zs_allhe(2, 1) Else If e.Node.Text = "大小顺序中3位合" Then S_zs_allhe(3, 1) Else If e.Node.Text = "大小顺序后3位合" Then S_zs_allhe(4, 1) Else If e.Node.Text = "大小顺序1/5尾差" Then S_zs_allhe(5, 1) Else If e.Node.Text = "大小顺序尾位积合" Then S_zs_allhe(6, 1) Else If e.Node.Text = "大小顺序间距合" Then S_zs_allhe(7, 1)
        If e.Node.Text = "和值分组" Then S_zs_heDuan() Else If e.Node.Text = "号码分段" Then S_zs_haoDuan()
        If e.Node.Text = "向心指数" Then S_zs_ToHeart(0) Else If e.Node.Text = "对称指数" Then S_zs_ToHeart(1) Else If e.Node.Text = "聚合指数" Then S_zs_ToHeart(2) Else If e.Node.Text = "同位波动指数" Then S_zs_ToHeart(3) Else If e.Node.Text = "综合复杂指数" Then S_zs_ToHeart(4)
        ' Unlike the lines above, the plain caption goes with 大小顺序五行 to argument 0, and 开奖顺序五行
        ' gets 1.
        If e.Node.Text = "五行" Or e.Node.Text = "大小顺序五行" Then S_zs_wx(0) Else If e.Node.Text = "开奖顺序五行" Then S_zs_wx(1)
        If e.Node.Text = "常规" Then S_TJ_offen()
        ' Arguments are the width (2, 3 or 4), then 0 for plain or 开奖顺序 and 1 for 大小顺序, then 0 for
        ' 和 captions and 1 for 合 captions; so 大小顺序三位合 below becomes (3, 1, 1).
        If e.Node.Text = "两位和" Or e.Node.Text = "开奖顺序两位和" Then Call S_TJ_weiHe(2, 0, 0) Else If e.Node.Text = "三位和" Or e.Node.Text = "开奖顺序三位和" Then Call S_TJ_weiHe(3, 0, 0) Else If e.Node.Text = "四位和" Or e.Node.Text = "开奖顺序四位和" Then Call S_TJ_weiHe(4, 0, 0)
        If e.Node.Text = "两位合" Or e.Node.Text = "开奖顺序两位合" Then Call S_TJ_weiHe(2, 0, 1) Else If e.Node.Text = "三位合" Or e.Node.Text = "开奖顺序三位合" Then Call S_TJ_weiHe(3, 0, 1) Else If e.Node.Text = "四位合" Or e.Node.Text = "开奖顺序四位合" Then Call S_TJ_weiHe(4, 0, 1)
        If e.Node.Text = "大小顺序两位和" Then Call S_TJ_weiHe(2, 1, 0) Else If e.Node.Text = "大小顺序三位和" Then Call S_TJ_weiHe(3, 1, 0) Else If e.Node.Text = "大小顺序四位和" Then Call S_TJ_weiHe(4, 1, 0)
        If e.Node.Text = "大小顺序两位合" Then Call S_TJ_weiHe(2, 1, 1) Else If e.Node.Text = "大小顺序三位合" Then Call S_TJ_weiHe(3, 1, 1) Else If e.Node.Text = "大小顺序四位合" Then Call S_TJ_weiHe(4, 1, 1)
        ' The 遗漏 captions use the same three-argument scheme as S_TJ_weiHe.
        If e.Node.Text = "两位遗漏和" Or e.Node.Text = "开奖顺序两位遗漏和" Then S_TJ_weiylHe(2, 0, 0) Else If e.Node.Text = "三位遗漏和" Or e.Node.Text = "开奖顺序三位遗漏和" Then S_TJ_weiylHe(3, 0, 0) Else If e.Node.Text = "四位遗漏和" Or e.Node.Text = "开奖顺序四位遗漏和" Then S_TJ_weiylHe(4, 0, 0)
        If e.Node.Text = "两位遗漏合" Or e.Node.Text = "开奖顺序两位遗漏合" Then S_TJ_weiylHe(2, 0, 1) Else If e.Node.Text = "三位遗漏合" Or e.Node.Text = "开奖顺序三位遗漏合" Then S_TJ_weiylHe(3, 0, 1) Else If e.Node.Text = "四位遗漏合" Or e.Node.Text = "开奖顺序四位遗漏合" Then S_TJ_weiylHe(4, 0, 1)
        If e.Node.Text = "大小顺序两位遗漏和" Then S_TJ_weiylHe(2, 1, 0) Else If e.Node.Text = "大小顺序三位遗漏和" Then S_TJ_weiylHe(3, 1, 0) Else If e.Node.Text = "大小顺序四位遗漏和" Then S_TJ_weiylHe(4, 1, 0)
        If e.Node.Text = "大小顺序两位遗漏合" Then S_TJ_weiylHe(2, 1, 1) Else If e.Node.Text = "大小顺序三位遗漏合" Then S_TJ_weiylHe(3, 1, 1) Else If e.Node.Text = "大小顺序四位遗漏合" Then S_TJ_weiylHe(4, 1, 1)
        If e.Node.Text = "和值" Then S_TJ_he()
        If e.Node.Text = "跨度" Then S_TJ_kuadu() Else If e.Node.Text = "散度" Then S_TJ_Scatter() Else If e.Node.Text = "偏度" Then S_TJ_Slant() Else If e.Node.Text = "AC值" Then S_TJ_AC()
        If e.Node.Text = "号码次数" Then S_TJ_nc()
        If e.Node.Text = "号尾次数" Then S_TJ_Wnc()
        ' These statistics routines take 10 for the plain and 开奖顺序 captions and 1 for 大小顺序, not
        ' the 0/1 used by the trend routines.
        If e.Node.Text = "2/4位差统计" Or e.Node.Text = "开奖顺序2/4位差统计" Then S_TJ_24ca(10) Else If e.Node.Text = "大小顺序2/4位差统计" Then S_TJ_24ca(1)
        If e.Node.Text = "1/5尾差统计" Or e.Node.Text = "开奖顺序1/5尾差统计" Then S_TJ_15weica(10) Else If e.Node.Text = "大小顺序1/5尾差统计" Then S_TJ_15weica(1)
        ' The first index follows a different order from S_zs_allhe: 前3位 is 1, 中3位 2, 后3位 3, 首尾 4
        ' and 开奖合 5. So 中3位合统计 calls S_TJ_allhw(2, 10).
        If e.Node.Text = "首尾合统计" Or e.Node.Text = "开奖顺序首尾合统计" Then S_TJ_allhw(4, 10) Else If e.Node.Text = "前3位合统计" Or e.Node.Text = "开奖顺序前3位合统计" Then S_TJ_allhw(1, 10) Else If e.Node.Text = "中3位合统计" Or e.Node.Text = "开奖顺序中3位合统计" Then S_TJ_allhw(2, 10) Else If e.Node.Text = "后3位合统计" Or e.Node.Text = "开奖顺序后3位合统计" Then S_TJ_allhw(3, 10) Else If e.Node.Text = "开奖合统计" Or e.Node.Text = "开奖顺序合统计" Then S_TJ_allhw(5, 10)
        If e.Node.Text = "尾组重现" Or e.Node.Text = "尾组重现统计" Then S_TJ_hiscwei() Else If e.Node.Text = "奖号重现" Or e.Node.Text = "任选五重现" Then S_TJ_HisX(0) Else If e.Node.Text = "前二直选重现" Then S_TJ_HisX(1) Else If e.Node.Text = "前二组选重现" Then S_TJ_HisX(2) Else If e.Node.Text = "前三直选重现" Then S_TJ_HisX(3) Else If e.Node.Text = "前三组选重现" Then S_TJ_HisX(4)
        ' Only indices 1 to 4 have 大小顺序 captions, so there is no 大小顺序 call with index 5.
        If e.Node.Text = "大小顺序首尾合统计" Then S_TJ_allhw(4, 1) Else If e.Node.Text = "大小顺序前3位合统计" Then S_TJ_allhw(1, 1) Else If e.Node.Text = "大小顺序中3位合统计" Then S_TJ_allhw(2, 1) Else If e.Node.Text = "大小顺序后3位合统计" Then S_TJ_allhw(3, 1)
        If e.Node.Text = "第1-5项" Then S_YC_N1a5() Else If e.Node.Text = "第6-10项" Then S_YC_N6a10() Else If e.Node.Text = "第11-15项" Then S_YC_N11a15()
        If e.Node.Text = "任选预测项总容错" Then S_JH_RC()
        ' The Else binds to the inner If on Datacode, so Datacode matters only when this caption
        ' matched: 0 runs S_YC_KeyaWard_155 and any other value runs S_YC_KeyaWard_115.
        If e.Node.Text = "一键中奖验证结果" Then If Datacode = 0 Then S_YC_KeyaWard_155() Else S_YC_KeyaWard_115()
        If e.Node.Text = "直选预测项容错" Then S_YC_CX3_weikill()
        If e.Node.Text = "TEST" Then S_TEST()
        ' Runs for every non-header caption, whether or not a routine was called.
        lb_wn_data.Text = "当前显示:" & e.Node.Text
    End Sub

End Class
