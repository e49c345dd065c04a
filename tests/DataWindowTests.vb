Imports System.Linq
Imports System.Reflection
Imports dortanix

''' <summary>The analysis window Fm_data, opened from the main window as the program does.</summary>
Public Class DataWindowTests
    Implements IDisposable
    Private Shared made As Boolean

    Public Sub New()
        S_init()
        If made Then Return
        made = True
        ' 120 made draws for 华东15选5 (k155) and 广西11选5 (kgx), then the next issue, undrawn.
        For i As Integer = 1 To 120
            F_exec("INSERT INTO `k155` (`s0`, `s1`) VALUES (?, ?)", F_issue(i, 15), F_draw(i, 15))
            F_exec("INSERT INTO `kgx` (`s0`, `s1`) VALUES (?, ?)", F_issue(i, 11), F_draw(i, 11))
        Next
        F_exec("INSERT INTO `kgx` (`s0`, `s1`) VALUES (?, NULL)", "2025121121")
        Dim start As Fm_start = F_start()
        start.K155TableAdapter.Fill(start.Kx5DataSet.k155)
        start.KgxTableAdapter.Fill(start.Kx5DataSet.kgx)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The grids' buffers are let go while the display is still there.
        dortanix.My.MyProject.Forms.Fm_data.Close()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    '=第i期的5个号码,从1..balls中取=
    Private Shared Function F_draw(ByVal i As Integer, ByVal balls As Integer) As String
        Dim s As New List(Of String)
        Dim r As New Random(i * balls)
        While s.Count < 5
            Dim v As String = (r.Next(balls) + 1).ToString("00")
            If Not s.Contains(v) Then s.Add(v)
        End While
        ' The 15-ball draws are stored in size order, the 11-ball ones in draw order.
        If balls = 15 Then s.Sort()
        Return String.Join(" ", s)
    End Function

    Private Shared Function F_issue(ByVal i As Integer, ByVal balls As Integer) As String
        Return (If(balls = 15, 2025000, 2025121000) + i).ToString
    End Function

    '=第i期的号码, 大小顺序=
    Private Shared Function F_nums(ByVal i As Integer, ByVal balls As Integer) As Integer()
        Return F_draw(i, balls).Split(" "c).Select(Function(v) CInt(v)).OrderBy(Function(v) v).ToArray()
    End Function

    Private Shared Function F_open(ByVal lot As String) As Fm_data
        Dim main As Fm_main = dortanix.My.MyProject.Forms.Fm_main
        main.Cmb_lot.Text = lot
        main.Tool_data.PerformClick()
        Return dortanix.My.MyProject.Forms.Fm_data
    End Function

    <Theory>
    <InlineData("华东15选5")>
    <InlineData("广西11选5")>
    Public Sub EveryViewOfTheThreeGroupsFillsTheGrid(ByVal lot As String)
        Dim f As Fm_data = F_open(lot)
        Dim bad As New List(Of String)
        For Each g As TreeNode In f.TVW.Nodes
            For Each n As TreeNode In g.Nodes
                If n.Text.StartsWith("---") Then Continue For
                Try
                    f.TVW.SelectedNode = n
                    If f.Dgw_v.RowCount = 0 Then bad.Add(g.Text & "/" & n.Text & ": empty")
                Catch ex As Exception
                    bad.Add(g.Text & "/" & n.Text & ": " & ex.GetType.Name & " " & ex.Message & " " & ex.StackTrace.Split(vbLf)(0))
                End Try
            Next
        Next
        Assert.Equal("", String.Join(vbLf, bad))
    End Sub

    '=在菜单中选中一个视图, 像用户点它一样=
    Private Shared Function F_view(ByVal f As Fm_data, ByVal text As String) As DataGridView
        f.TVW.SelectedNode = f.TVW.Nodes.Cast(Of TreeNode).SelectMany(Function(g) g.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = text)
        Return f.Dgw_v
    End Function

    Private Shared Function F_cell(ByVal v As DataGridView, ByVal r As Integer, ByVal c As Integer) As String
        Return If(v.Rows(r).Cells(c).Value, "").ToString
    End Function

    ' With the draw-count box left empty, the views show the last 50 draws: issues 71 to 120.
    <Theory>
    <InlineData("华东15选5", 15)>
    <InlineData("广西11选5", 11)>
    Public Sub TrendMarksEachShownDrawAndCountsTheNumbers(ByVal lot As String, ByVal balls As Integer)
        Dim v As DataGridView = F_view(F_open(lot), "开奖走势")
        Assert.Equal(50 + 3, v.RowCount)
        Dim count(balls) As Integer
        For i As Integer = 71 To 120
            Dim x As Integer() = F_nums(i, balls)
            Assert.Equal(F_issue(i, balls), F_cell(v, i - 71, 0))
            For n As Integer = 1 To balls
                Assert.Equal(If(x.Contains(n), "●", ""), F_cell(v, i - 71, n + 1))
            Next
            For Each n As Integer In x : count(n) += 1 : Next
        Next
        Assert.Equal("50", F_cell(v, v.RowCount - 2, 1))
        For n As Integer = 1 To balls
            Assert.Equal(count(n).ToString, F_cell(v, v.RowCount - 1, n + 1))
        Next
    End Sub

    ' 开奖遗漏 shows ● on the drawn numbers and elsewhere the draws since the number last came, all
    ' draws counted; 遗漏总值 sums the drawn numbers' gaps before the draw. 次数→ counts the shown
    ' hits, 历史最大遗漏 the longest gap a hit ended.
    <Theory>
    <InlineData("华东15选5", 15)>
    <InlineData("广西11选5", 11)>
    Public Sub MissTrendCountsTheDrawsSinceEachNumberCame(ByVal lot As String, ByVal balls As Integer)
        Dim v As DataGridView = F_view(F_open(lot), "开奖遗漏")
        Assert.Equal(50 + 4, v.RowCount)
        Dim last(balls), count(balls), most(balls) As Integer
        For i As Integer = 1 To 120
            Dim x As Integer() = F_nums(i, balls), sum As Integer = 0
            For Each n As Integer In x
                sum += i - 1 - last(n) : most(n) = Math.Max(most(n), i - 1 - last(n)) : last(n) = i
                If i > 70 Then count(n) += 1
            Next
            If i <= 70 Then Continue For
            Assert.Equal({F_issue(i, balls), sum.ToString}, {F_cell(v, i - 71, 0), F_cell(v, i - 71, 2)})
            For n As Integer = 1 To balls
                Assert.Equal(If(x.Contains(n), "●", (i - last(n)).ToString), F_cell(v, i - 71, n + 2))
            Next
        Next
        For n As Integer = 1 To balls
            Assert.Equal({count(n).ToString, most(n).ToString}, {F_cell(v, v.RowCount - 2, n + 2), F_cell(v, v.RowCount - 1, n + 2)})
        Next
    End Sub

    ' 号码次数 counts over every draw: per number its hits, longest ended absence and current absence.
    <Theory>
    <InlineData("华东15选5", 15)>
    <InlineData("广西11选5", 11)>
    Public Sub NumberCountsTallyAllDraws(ByVal lot As String, ByVal balls As Integer)
        Dim v As DataGridView = F_view(F_open(lot), "号码次数")
        Assert.Equal(balls, v.RowCount)
        For n As Integer = 1 To balls
            Dim hits As List(Of Integer) = Enumerable.Range(1, 120).Where(Function(i) F_nums(i, balls).Contains(n)).ToList()
            Dim gaps = hits.Select(Function(h, k) h - If(k = 0, 0, hits(k - 1)) - 1)
            Assert.Equal({n.ToString("00"), hits.Count.ToString, gaps.Max.ToString, (120 - hits.Last).ToString},
                         {F_cell(v, n - 1, 0), F_cell(v, n - 1, 1), F_cell(v, n - 1, 2), F_cell(v, n - 1, 3)})
        Next
    End Sub

    ' 第1-5项 kills a span, scatter, gap sum, units-digit sum and first/last units sum per issue: a
    ' drawn issue gets "×" where its own value equals the killed one, else "√".
    <Theory>
    <InlineData("华东15选5", 15)>
    <InlineData("广西11选5", 11)>
    Public Sub KillPredictionsAreCheckedAgainstTheDraw(ByVal lot As String, ByVal balls As Integer)
        Dim v As DataGridView = F_view(F_open(lot), "第1-5项")
        For i As Integer = 71 To 120
            Dim r As Integer = i - 71, x As Integer() = F_nums(i, balls)
            Dim span As Integer = x(4) - x(0)
            Dim scatter As Integer = x.Max(Function(a) x.Where(Function(b) b <> a).Min(Function(b) Math.Abs(a - b)))
            Dim own As Integer() = {span, scatter, span - 4, x.Sum(Function(a) a Mod 10) Mod 10, (x(0) + x(4)) Mod 10}
            Assert.Equal(F_issue(i, balls), F_cell(v, r, 0))
            Assert.Equal(String.Join(" ", x.Select(Function(a) a.ToString("00"))), F_cell(v, r, 1))
            For k As Integer = 0 To 4
                Assert.Equal(If(F_cell(v, r, 2 + 2 * k) = own(k).ToString, "×", "√"), F_cell(v, r, 3 + 2 * k))
            Next
        Next
    End Sub

    ' A click on the marking row (above the Gainsboro row) of a trend view dots the selected cells
    ' from the first number column on; a second click clears them.
    <Theory>
    <InlineData("开奖走势", 3)>
    <InlineData("跨度走势", 4)>
    Public Sub ClickOnTheMarkingRowTogglesADot(ByVal view As String, ByVal up As Integer)
        Dim v As DataGridView = F_view(F_open("广西11选5"), view)
        Dim r As Integer = v.RowCount - up, c As Integer = v.ColumnCount - 1
        Dim label As String = F_cell(v, r, 1)
        Assert.Contains("点击可模拟", label)
        For Each mark As String In {"●", ""}
            v.ClearSelection()
            v.Rows(r).Cells(1).Selected = True
            v.Rows(r).Cells(c).Selected = True
            GetType(DataGridView).GetMethod("OnCellMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, {New DataGridViewCellMouseEventArgs(c, r, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
            Assert.Equal(mark, F_cell(v, r, c))
            Assert.Equal(label, F_cell(v, r, 1))
        Next
    End Sub

    Private Shared Function F_int(ByVal v As String, ByVal lo As Integer, ByVal hi As Integer) As Boolean
        Dim n As Integer
        Return Integer.TryParse(v, n) AndAlso n.ToString = v AndAlso n >= lo AndAlso n <= hi
    End Function

    '=count1..count2个不同的号码"nn", 01..11, 从小到大, 以sep隔开=
    Private Shared Function F_balls(ByVal v As String, ByVal sep As Char, ByVal count1 As Integer, ByVal count2 As Integer) As Boolean
        Dim p As String() = v.Split(sep)
        Return p.Length >= count1 AndAlso p.Length <= count2 AndAlso p.All(Function(t) t Like "##" AndAlso F_int(CInt(t).ToString, 1, 11)) AndAlso
               p.Zip(p.Skip(1), Function(a, b) a < b).All(Function(ok) ok)
    End Function

    ' The 11-ball predictors (the _B functions, F_JH_Dan_115, F_gs_weikill) as the prediction views
    ' show them in columns 2, 4, 6 ...: each value must be one an 11-ball draw can have.
    <Fact>
    Public Sub ElevenBallPredictionsLieInElevenBallRanges()
        Dim checks As New Dictionary(Of String, Func(Of String, Boolean)()) From {
            {"第1-5项", {Function(s) F_int(s, 4, 10), Function(s) F_int(s, 1, 7), Function(s) F_int(s, 0, 6), Function(s) F_int(s, 0, 9), Function(s) F_int(s, 0, 9)}},
            {"第6-10项", {Function(s) F_int(s, 2, 8), Function(s) F_int(s, 0, 9), Function(s) F_balls(s, " "c, 1, 1) AndAlso F_int(CInt(s).ToString, 3, 9),
                          Function(s) s Like "###" AndAlso s(0) < s(1) AndAlso s(1) < s(2), Function(s) F_balls(s, "/"c, 2, 2)}},
            {"第11-15项", {Function(s) s Like "#:#" AndAlso AscW(s(0)) + AscW(s(2)) - 96 = 5,
                           Function(s) s Like "###" AndAlso s(0) <= "3"c AndAlso s(1) <= "4"c AndAlso s(2) <= "4"c AndAlso s.Sum(Function(ch) AscW(ch) - 48) = 5,
                           Function(s) F_balls(s, "/"c, 2, 2), Function(s) F_balls(s, " "c, 5, 5), Function(s) F_balls(s, " "c, 2, 2)}},
            {"直选预测项容错", {Function(s) F_balls(s, " "c, 1, 2), Function(s) F_balls(s, " "c, 1, 2), Function(s) F_balls(s, " "c, 1, 2)}}}
        Dim f As Fm_data = F_open("广西11选5")
        Dim bad As New List(Of String)
        For Each view As String In checks.Keys
            Dim v As DataGridView = F_view(f, view), rows As Integer = 0
            For r As Integer = 0 To v.RowCount - 1
                ' Issue rows; the last ones show "[注册]" instead of predictions while unregistered.
                If Not F_cell(v, r, 0).StartsWith("2025121") OrElse F_cell(v, r, 2) = "[注册]" Then Continue For
                rows += 1
                For k As Integer = 0 To checks(view).Length - 1
                    If Not checks(view)(k)(F_cell(v, r, 2 + 2 * k)) Then bad.Add(view & " " & F_cell(v, r, 0) & " col " & (2 + 2 * k) & ": " & F_cell(v, r, 2 + 2 * k))
                Next
            Next
            If rows < 48 Then bad.Add(view & ": " & rows & " rows")
        Next
        Assert.Equal("", String.Join(vbLf, bad))
    End Sub

    ' A prediction view's summary: 正确期数 counts the right checks of the checked draws, 最大连错 and
    ' 最大连对 the longest runs of wrong ("×", "0") and right checks, the run at the last draw
    ' included. Unregistered, some views hide the checks of their last draws behind "[注册]": their
    ' runs can be longer than the ones shown.
    <Theory>
    <InlineData("华东15选5", "第1-5项", 3, 11, 2)>
    <InlineData("广西11选5", "第1-5项", 3, 11, 2)>
    <InlineData("华东15选5", "第6-10项", 3, 11, 2)>
    <InlineData("广西11选5", "第6-10项", 3, 11, 2)>
    <InlineData("华东15选5", "第11-15项", 3, 11, 2)>
    <InlineData("广西11选5", "第11-15项", 3, 11, 2)>
    <InlineData("华东15选5", "任选预测项总容错", 2, 16, 1)>
    <InlineData("广西11选5", "任选预测项总容错", 2, 16, 1)>
    <InlineData("广西11选5", "直选预测项容错", 3, 7, 2)>
    Public Sub PredictionSummariesCountEveryCheckedDraw(ByVal lot As String, ByVal view As String, ByVal c1 As Integer, ByVal c2 As Integer, ByVal stp As Integer)
        Dim v As DataGridView = F_view(F_open(lot), view)
        Dim rows As List(Of Integer) = Enumerable.Range(0, v.RowCount).Where(Function(r) F_cell(v, r, 0).StartsWith("2025")).ToList()
        Dim label As Func(Of String, Integer) = Function(t) Enumerable.Range(0, v.RowCount).First(Function(r) F_cell(v, r, 1) = t)
        Dim hidden As Boolean = rows.Any(Function(r) F_cell(v, r, 2) = "[注册]")
        For c As Integer = c1 To c2 Step stp
            Dim checks As List(Of String) = rows.Select(Function(r) F_cell(v, r, c)).Where(Function(s) s <> "?" AndAlso s <> "").ToList()
            Dim longest(1) As Integer, run As Integer = 0, last As Integer = -1
            For Each s As String In checks
                Dim k As Integer = If(s = "×" OrElse s = "0", 0, 1)
                run = If(k = last, run + 1, 1) : last = k
                longest(k) = Math.Max(longest(k), run)
            Next
            Dim hits As Integer = checks.Where(Function(s) s <> "×" AndAlso s <> "0" AndAlso Val(s) <= 3).Count
            Assert.Equal(view & c & ":" & hits, view & c & ":" & F_cell(v, label("正确期数"), c))
            Dim shown As Integer() = {CInt(F_cell(v, label("最大连错"), c)), CInt(F_cell(v, label("最大连对"), c))}
            If hidden Then
                Assert.True(shown(0) >= longest(0) AndAlso shown(1) >= longest(1), view & c & ": " & String.Join(",", shown) & " < " & String.Join(",", longest))
            Else
                Assert.Equal(view & c & ":" & String.Join(",", longest), view & c & ":" & String.Join(",", shown))
            End If
        Next
    End Sub

    ' 冷温热号 sorts each draw's numbers into the cold, warm and hot groups of the 7 draws before it;
    ' the first 7 draws show "-". Over all draws, the summary counts per group the classified draws
    ' with 0 to 5 of their numbers in it, a drawn last issue included, and their share.
    <Theory>
    <InlineData("华东15选5")>
    <InlineData("广西11选5")>
    Public Sub ColdWarmHotCountsEveryClassifiedDraw(ByVal lot As String)
        Dim f As Fm_data = F_open(lot)
        Dim v As DataGridView = F_view(f, "冷温热号")
        f.Cmb_d_q.Text = "全部"
        Try
            Dim rows As List(Of Integer) = Enumerable.Range(0, v.RowCount).Where(Function(r) F_cell(v, r, 0).StartsWith("2025")).ToList()
            Assert.Equal(120, rows.Where(Function(r) F_cell(v, r, 1) <> "").Count)
            Dim counted As List(Of Integer) = rows.Where(Function(r) F_cell(v, r, 3) Like "#").ToList()
            Assert.Equal(113, counted.Count)
            Dim total As Integer = Enumerable.Range(0, v.RowCount).First(Function(r) F_cell(v, r, 1) = "统计期数")
            Dim first As Integer = Enumerable.Range(0, v.RowCount).First(Function(r) F_cell(v, r, 1) = "开出统计") + 1
            For g As Integer = 0 To 2
                Assert.Equal("113", F_cell(v, total, 3 + 2 * g))
                For k As Integer = 0 To 5
                    Dim n As Integer = counted.Where(Function(r) F_cell(v, r, 3 + 2 * g) = k.ToString).Count
                    Assert.Equal(k & "】" & n.ToString.PadLeft(4) & Format(n / 113 * 100, "0").PadLeft(5) & "%", F_cell(v, first + k, 2 + 2 * g))
                Next
            Next
        Finally
            f.Cmb_d_q.Text = "-----"
        End Try
    End Sub
End Class
