Imports dortanix

''' <summary>The start: Fm_start's Load, its version check and the data it fills and saves.</summary>
Public Class StartTests
    Public Sub New()
        S_init()
    End Sub

    <Fact>
    Public Sub Load_OlderVersionServed_NoNoticeAndTheStartGoesOn()
        ' A notice would be a modal MsgBox, and Show would not come back.
        S_page("softupdate/sfvsion.htm", "<p>kfj 大亨福建11选5高级算号器 v8.90<br>" & vbLf)
        Using f As New Fm_start
            f.Show()
            Assert.True(f.Timer1.Enabled)
        End Using
        Assert.Equal("大亨福建11选5高级算号器 v8.95", dortanix.My.MyProject.Forms.Fm_main.Text)
    End Sub

    <Fact>
    Public Sub Load_FillsTheTablesFromTheDatabase()
        F_exec("INSERT INTO `kjs` (`s0`, `s1`) VALUES (?, ?)", "2026001", "01 05 09 10 11")
        F_exec("INSERT INTO `kgd` (`s0`, `s1`) VALUES (?, ?)", "2026121401", "11 02 07 04 09")
        F_exec("INSERT INTO `kgd` (`s0`, `s1`) VALUES (?, NULL)", "2026121402")
        Using f As New Fm_start
            f.Show()
            Assert.Equal("01 05 09 10 11", f.Kx5DataSet.kjs.FindBys0("2026001").s1)
            Assert.Equal(2, f.Kx5DataSet.kgd.Count)
            Assert.True(f.Kx5DataSet.kgd.FindBys0("2026121402").Iss1Null)
            ' The tables are handed out in lottery-code order: 广东11选5 is code 2.
            Assert.Same(f.Kx5DataSet.kgd, f.F_dbTb()(2))
        End Using
    End Sub

    <Fact>
    Public Sub S_upMDB_WritesAddedChangedAndDeletedRows()
        F_exec("INSERT INTO `khebei` (`s0`, `s1`) VALUES (?, ?)", "24001", "01 02 03 04 05")
        F_exec("INSERT INTO `khebei` (`s0`, `s1`) VALUES (?, ?)", "24002", "06 07 08 09 10")
        F_exec("INSERT INTO `kbj` (`s0`, `s1`) VALUES (?, NULL)", "2026001")
        Using f As New Fm_start
            f.Show()
            f.Kx5DataSet.khebei.AddkhebeiRow("24003", "11 10 09 08 07")
            f.Kx5DataSet.khebei.FindBys0("24001").s1 = "05 04 03 02 01"
            f.Kx5DataSet.khebei.FindBys0("24002").Delete()
            f.Kx5DataSet.kbj.FindBys0("2026001").s1 = "03 04 05 06 07"
            f.S_upMDB()
        End Using
        Assert.Equal({"24001=05 04 03 02 01", "24003=11 10 09 08 07"}, F_rows("khebei"))
        Assert.Equal({"2026001=03 04 05 06 07"}, F_rows("kbj"))
    End Sub
End Class
