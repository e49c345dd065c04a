Imports System.Linq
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
            ' A row begun through a binding source (the analysis window's grid is bound to one) and
            ' not yet ended.
            Dim v As DataRowView = f.KlnBindingSource.AddNew()
            v("s0") = "2026002" : v("s1") = "02 04 06 08 10"
            f.Kx5DataSet.khebei.AddkhebeiRow("24003", "11 10 09 08 07")
            f.Kx5DataSet.khebei.FindBys0("24001").s1 = "05 04 03 02 01"
            f.Kx5DataSet.khebei.FindBys0("24002").Delete()
            f.Kx5DataSet.kbj.FindBys0("2026001").s1 = "03 04 05 06 07"
            f.S_upMDB()
        End Using
        Assert.Equal({"24001=05 04 03 02 01", "24003=11 10 09 08 07"}, F_rows("khebei"))
        Assert.Equal({"2026001=03 04 05 06 07"}, F_rows("kbj"))
        Assert.Equal({"2026002=02 04 06 08 10"}, F_rows("kln"))
    End Sub

    <Fact>
    Public Sub Load_BackupFileMissing_TellsAndLoadsNothing()
        Dim bak As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "databkup.dll")
        Dim told As Boolean = False
        ' The message box is closed as a user would close it.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each b As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Text = "抱歉...").ToList()
                                   told = True : b.Close()
                               Next
                           End Sub
        ' The open forms turn Application.Exit back, so the test run goes on.
        Dim stay As FormClosingEventHandler = Sub(o, e) e.Cancel = e.CloseReason = CloseReason.ApplicationExitCall
        IO.File.Move(bak, bak & ".away")
        Using f As New Fm_start
            Dim forms As List(Of Form) = Application.OpenForms.Cast(Of Form).Concat({f}).Distinct().ToList()
            For Each o As Form In forms : AddHandler o.FormClosing, stay : Next
            Try
                t.Start()
                f.Show()
                Assert.True(told)
                Assert.False(f.Timer1.Enabled)
            Finally
                t.Dispose()
                For Each o As Form In forms : RemoveHandler o.FormClosing, stay : Next
                IO.File.Move(bak & ".away", bak)
            End Try
        End Using
    End Sub
End Class
