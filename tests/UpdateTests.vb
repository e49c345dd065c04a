Imports dortanix

''' <summary>The main window's data update: draw page → table → database.</summary>
Public Class UpdateTests
    Public Sub New()
        S_init()
    End Sub

    <Fact>
    Public Sub Tool_up_AddsOnlyTheNewIssuesAndSavesThem()
        F_exec("INSERT INTO `ksx` (`s0`, `s1`) VALUES (?, ?)", "2026121401", "01 02 03 04 05")
        ' The next issue, not drawn yet: it is neither the newest draw nor one the page adds.
        F_exec("INSERT INTO `ksx` (`s0`, `s1`) VALUES (?, NULL)", "2026121404")
        Dim start As Fm_start = F_start()
        start.KsxTableAdapter.Fill(start.Kx5DataSet.ksx)
        Dim main As Fm_main = dortanix.My.MyProject.Forms.Fm_main
        main.Cmb_lot.Text = "福建11选5"
        S_page("cjw11x5/view/11x5lh-5-fj11x5-11-3-30.html",
               "<tr><td>2026121401</td><td class=""b"">01</td><td>02</td><td>03</td><td>04</td><td>05</td></tr>" & vbLf &
               "<tr><td>2026121402</td> <td>11</td> <td>07</td> <td>03</td> <td>09</td> <td>05</td></tr>" & vbLf &
               "<tr><td>2026121403</td><td>04</td><td>10</td><td>08</td><td>06</td><td>02</td></tr>")
        main.Tool_up.PerformClick()
        Assert.Equal({"2026121401=01 02 03 04 05", "2026121402=11 07 03 09 05", "2026121403=04 10 08 06 02", "2026121404="}, F_rows("ksx"))
        Assert.Equal(4, start.Kx5DataSet.ksx.Count)
        Assert.Equal("近期开奖.2026121403 04 10 08 06 02", main.Lb_r.Text)
    End Sub
End Class
