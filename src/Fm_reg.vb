''' <summary>
''' Runs a serial-number entry dialog with four text boxes. Each box's TextChanged handler calls
''' Fm_main.S_ime, then S_BtnEnb, then S_Tcheck, so the confirm button is enabled only when all four
''' boxes hold four characters, and a full box passes focus to the next one. Loading clears the
''' boxes, and the confirm button shows an error message box.
''' </summary>
Public Class Fm_reg
    Private Sub R_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Passing 1 only clears the boxes; passing 0 would also hide the form.
        S_Rfails(1)
        Btn_rg2.Select()
    End Sub

    Private Sub help2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_help2.Click
        Dim h2 As String = _
        "以下途径均可完成注册:" & vbCrLf & _
        "   1.工、农行(含网银)" & vbCrLf & _
        "   2.晨星淘宝店" & vbCrLf & _
        "   3.财富通" & vbCrLf & _
        "   4.支付宝" & vbCrLf & vbCrLf & _
        "账号及注册流程可查阅:" & vbCrLf & _
        "   a.官网 www.regsoft.example" & vbCrLf & _
        "   b.程序帮助文档" & vbCrLf
        ' The popup sits 330 pixels left of the form's right edge and 30 pixels below its top.
        Help.ShowPopup(Me, h2, New Point(Me.Right - 330, Me.Top + 30))
    End Sub
    Private Sub Btn_rg2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_rg2.Click
        ' Hiding keeps the form instance alive for the next time it is shown.
        Me.Hide()
    End Sub
    Private Sub S_Tcheck(ByVal s As Integer)
        ' Index 0 is left unused so that slots 1 to 4 match the s values passed by the handlers.
        Dim u(4) As TextBox
        u(1) = T_rg2 : u(2) = T_rg3 : u(3) = T_rg4 : u(4) = T_rg5
        If s <> 4 Then
            ' A full box s moves focus to box s+1 and selects that box's text so typing overwrites
            ' it. For s = 4 nothing moves.
            If u(s).TextLength = u(s).MaxLength Then
                If u(s + 1).Text <> "" Then u(s + 1).SelectAll()
                u(s + 1).Focus()
            ElseIf s = 4 Then
                If u(s).TextLength = u(s).MaxLength Then
                    If u(s).Text <> "" Then u(s).SelectAll()
                    u(s).Focus()
                End If
            End If
        End If
    End Sub
    Private Sub S_BtnEnb()
        If T_rg2.TextLength = 4 And T_rg3.TextLength = 4 And T_rg4.TextLength = 4 And T_rg5.TextLength = 4 Then Btn_rg1.Enabled = True : Btn_rg1.Focus() Else Btn_rg1.Enabled = False
    End Sub
    Private Sub S_Rfails(ByVal s As Integer)
        T_rg2.Text = "" : T_rg3.Text = "" : T_rg4.Text = "" : T_rg5.Text = "" : If s = 0 Then Me.Visible = False
    End Sub

    Private Sub T_rg2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_rg2.TextChanged
        ' S_BtnEnb runs before S_Tcheck, so filling the last box leaves focus on the enabled
        ' button.
        Fm_main.S_ime(T_rg2) : S_BtnEnb() : S_Tcheck(1)
    End Sub
    Private Sub T_rg3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_rg3.TextChanged
        Fm_main.S_ime(T_rg3) : S_BtnEnb() : S_Tcheck(2)
    End Sub
    Private Sub T_rg4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_rg4.TextChanged
        Fm_main.S_ime(T_rg4) : S_BtnEnb() : S_Tcheck(3)
    End Sub
    Private Sub T_rg5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_rg5.TextChanged
        Fm_main.S_ime(T_rg5) : S_BtnEnb() : S_Tcheck(4)
    End Sub

    Private Sub Btn_rg1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_rg1.Click
        MsgBox("操作有误:" & vbCrLf & vbCrLf & _
               "● 可能没有注意区分大小写;" & vbCrLf & _
               "● 也可能录入了错误的注册序列号!" & vbCrLf & _
               "● 如有必要,请与作者联系获得技术支持!" & vbCrLf & _
               "   欢迎您继续试用本程序!" & vbCrLf & vbCrLf & _
               "★ 特别提醒:" & vbCrLf & _
               "   如果您是注册用户," & vbCrLf & _
               "   请从您注册时登记的邮箱(一般是QQ邮箱)中收取正式版! ", MsgBoxStyle.Critical, "抱歉...")
    End Sub
End Class
