Imports System.Text.RegularExpressions

Public Class Fm_main
    Dim KFUN As New KFUN
    ' 1 = registered. Nothing sets it: registration always refuses (Fm_reg.Btn_rg1_Click).
    Public DKRS As Integer = 0

    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = KFUN.F_softIco(Fm_start.Lotkd)
        ' The lottery code is the entry of F_softFullName less 1.
        Cmb_lot.SelectedIndex = Fm_start.Lotkd - 1
        Fm_start.S_regSoft()
    End Sub

    Private Sub main_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The splash Fm_start is the application's main form, only hidden: closing it ends the program.
        Fm_start.Close()
    End Sub

    '=输入框关闭输入法,只收半角字符=
    Public Sub S_ime(ByVal t As TextBox)
        t.ImeMode = Windows.Forms.ImeMode.Disable
    End Sub

    '=显示所选彩种的最新一期开奖=
    Public Sub S_newDraw()
        Dim tb As DataTable = Fm_start.F_dbTb()(KFUN.F_reDataCode(Cmb_lot.Text))
        ' A row whose s1 is empty is the next issue, still undrawn.
        Dim rw() As DataRow = tb.Select("s1 <> ''", "s0 DESC")
        Lb_r.Text = "近期开奖."
        If rw.Length > 0 Then Lb_r.Text &= rw(0)("s0") & Space(1) & rw(0)("s1")
    End Sub

    Private Sub Cmb_lot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_lot.SelectedIndexChanged
        S_newDraw()
    End Sub

    '=从数据页更新所选彩种的开奖=
    Private Sub Tool_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_up.Click
        Dim code As Integer = KFUN.F_reDataCode(Cmb_lot.Text)
        Dim page As String
        Try
            page = New System.Net.WebClient().DownloadString(KFUN.F_upDataUrl(0)(code))
        Catch ex As Exception
            KFUN.S_MsgA("数据下载失败," & vbCrLf & "请检查网络连接后再试!")
            Exit Sub
        End Try
        ' A draw: an issue of 7 or more digits, then five two-digit numbers, with only non-digits
        ' (tags, spaces) between them.
        Dim ms As MatchCollection = Regex.Matches(page, "(\d{7,})\D+(\d{2})\D+(\d{2})\D+(\d{2})\D+(\d{2})\D+(\d{2})(?!\d)")
        If ms.Count = 0 Then
            KFUN.S_MsgA("数据页中没有找到开奖数据!")
            Exit Sub
        End If
        Dim tb As DataTable = Fm_start.F_dbTb()(code)
        For Each m As Match In ms
            If tb.Rows.Find(m.Groups(1).Value) Is Nothing Then
                tb.Rows.Add(m.Groups(1).Value, m.Groups(2).Value & " " & m.Groups(3).Value & " " & m.Groups(4).Value & " " & m.Groups(5).Value & " " & m.Groups(6).Value)
            End If
        Next
        Fm_start.S_upMDB()
        S_newDraw()
    End Sub

    Private Sub Tool_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_data.Click
        Fm_data.Show()
        ' Cmb_d_lot's SelectedIndexChanged loads the lottery.
        Fm_data.Cmb_d_lot.Text = Cmb_lot.Text
    End Sub

    Private Sub Tool_key_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_key.Click
        Fm_reg.Show()
    End Sub

    Private Sub Tool_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_about.Click
        Fm_about.ShowDialog()
    End Sub
End Class
