Imports dortanix

''' <summary>The main window's dialogs: registration (always refuses) and about.</summary>
Public Class MainTests
    Public Sub New()
        S_init()
    End Sub

    <Fact>
    Public Sub Fm_reg_RegisterButtonOnlyWhenAllFourBoxesHoldFourCharacters()
        Using f As New Fm_reg
            f.T_rg2.Text = "ABCD" : f.T_rg3.Text = "1234" : f.T_rg4.Text = "EFGH"
            f.T_rg5.Text = "567"
            Assert.False(f.Btn_rg1.Enabled)
            f.T_rg5.Text = "5678"
            Assert.True(f.Btn_rg1.Enabled)
            ' Fm_main.S_ime keeps each box free of the input method.
            Assert.Equal(ImeMode.Disable, f.T_rg5.ImeMode)
        End Using
    End Sub

    <Fact>
    Public Sub Fm_about_ShowsUnregistered()
        Using f As New Fm_about
            f.L_reg.Text = ""
            f.Show()
            Assert.Equal("授权:未注册", f.L_reg.Text)
            Assert.Equal("v8.95", f.lb_vesion.Text)
        End Using
    End Sub
End Class
