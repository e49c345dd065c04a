<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fm_about
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Link_taobao = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Link_web = New System.Windows.Forms.LinkLabel()
        Me.Link_email = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.L0 = New System.Windows.Forms.Label()
        Me.Pbox_about = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.L_reg = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lb_vesion = New System.Windows.Forms.Label()
        Me.Lb_softname = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.Pbox_about, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Link_taobao
        '
        Me.Link_taobao.AutoSize = True
        Me.Link_taobao.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Link_taobao.Location = New System.Drawing.Point(109, 284)
        Me.Link_taobao.Name = "Link_taobao"
        Me.Link_taobao.Size = New System.Drawing.Size(143, 12)
        Me.Link_taobao.TabIndex = 311
        Me.Link_taobao.TabStop = True
        Me.Link_taobao.Text = "taobao.lotterytools.example"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(38, 263)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 307
        Me.Label11.Text = "▲明远邮箱:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 284)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 308
        Me.Label9.Text = "▲明远淘宝:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 242)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 12)
        Me.Label7.TabIndex = 310
        Me.Label7.Text = "▲明远官网:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(38, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 309
        Me.Label4.Text = "▲明远[QQ]:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(109, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(149, 60)
        Me.Label8.TabIndex = 305
        Me.Label8.Text = "     明远服务项目" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "●彩票算号器(预测、" & _
            "过滤)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "●彩票数据统计相关工具" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "●个性化彩票程序定制" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "●其它非彩票程序定制"
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(26, 143)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(2, 165)
        Me.TextBox5.TabIndex = 304
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(27, 143)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(240, 2)
        Me.TextBox1.TabIndex = 303
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.DimGray
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(27, 308)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(240, 2)
        Me.TextBox3.TabIndex = 302
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.DimGray
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(266, 144)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(2, 166)
        Me.TextBox4.TabIndex = 301
        '
        'Link_web
        '
        Me.Link_web.AutoSize = True
        Me.Link_web.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Link_web.Location = New System.Drawing.Point(109, 242)
        Me.Link_web.Name = "Link_web"
        Me.Link_web.Size = New System.Drawing.Size(89, 12)
        Me.Link_web.TabIndex = 299
        Me.Link_web.TabStop = True
        Me.Link_web.Text = "www.lotterytools.example"
        '
        'Link_email
        '
        Me.Link_email.AutoSize = True
        Me.Link_email.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.Link_email.Location = New System.Drawing.Point(109, 263)
        Me.Link_email.Name = "Link_email"
        Me.Link_email.Size = New System.Drawing.Size(107, 12)
        Me.Link_email.TabIndex = 300
        Me.Link_email.TabStop = True
        Me.Link_email.Text = "contact@lotterytools.example"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(109, 221)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 298
        Me.Label6.Text = "12345678"
        '
        'L0
        '
        Me.L0.AutoSize = True
        Me.L0.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.L0.ForeColor = System.Drawing.Color.Blue
        Me.L0.Location = New System.Drawing.Point(190, 170)
        Me.L0.Name = "L0"
        Me.L0.Size = New System.Drawing.Size(0, 12)
        Me.L0.TabIndex = 297
        Me.L0.Visible = False
        '
        'Pbox_about
        '
        Me.Pbox_about.Image = My.Resources.Resources.logo_ixlalin
        Me.Pbox_about.Location = New System.Drawing.Point(40, 158)
        Me.Pbox_about.Name = "Pbox_about"
        Me.Pbox_about.Size = New System.Drawing.Size(48, 48)
        Me.Pbox_about.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pbox_about.TabIndex = 296
        Me.Pbox_about.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.L_reg)
        Me.Panel1.Location = New System.Drawing.Point(105, 86)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(85, 25)
        Me.Panel1.TabIndex = 295
        '
        'L_reg
        '
        Me.L_reg.AutoSize = True
        Me.L_reg.BackColor = System.Drawing.Color.Silver
        Me.L_reg.ForeColor = System.Drawing.Color.Black
        Me.L_reg.Location = New System.Drawing.Point(5, 5)
        Me.L_reg.Name = "L_reg"
        Me.L_reg.Size = New System.Drawing.Size(71, 12)
        Me.L_reg.TabIndex = 221
        Me.L_reg.Text = "授权:未注册"
        Me.L_reg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(233, 19)
        Me.Label5.TabIndex = 294
        Me.Label5.Text = "(C) 2007-2015 明远工作室 保留所有权利。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label5.UseCompatibleTextRendering = True
        '
        'lb_vesion
        '
        Me.lb_vesion.Location = New System.Drawing.Point(127, 62)
        Me.lb_vesion.Name = "lb_vesion"
        Me.lb_vesion.Size = New System.Drawing.Size(40, 15)
        Me.lb_vesion.TabIndex = 293
        Me.lb_vesion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lb_vesion.UseCompatibleTextRendering = True
        '
        'Lb_softname
        '
        Me.Lb_softname.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Lb_softname.ForeColor = System.Drawing.Color.Blue
        Me.Lb_softname.Location = New System.Drawing.Point(72, 37)
        Me.Lb_softname.Name = "Lb_softname"
        Me.Lb_softname.Padding = New System.Windows.Forms.Padding(1, 2, 0, 0)
        Me.Lb_softname.Size = New System.Drawing.Size(150, 16)
        Me.Lb_softname.TabIndex = 292
        Me.Lb_softname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lb_softname.UseCompatibleTextRendering = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(78, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(138, 20)
        Me.Label1.TabIndex = 291
        Me.Label1.Text = "明远彩票算号器系列"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.UseCompatibleTextRendering = True
        '
        'Fm_about
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 323)
        Me.Controls.Add(Me.Link_taobao)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Link_web)
        Me.Controls.Add(Me.Link_email)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.L0)
        Me.Controls.Add(Me.Pbox_about)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lb_vesion)
        Me.Controls.Add(Me.Lb_softname)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Fm_about"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "关于..."
        CType(Me.Pbox_about, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Link_taobao As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Link_web As System.Windows.Forms.LinkLabel
    Friend WithEvents Link_email As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents L0 As System.Windows.Forms.Label
    Friend WithEvents Pbox_about As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents L_reg As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lb_vesion As System.Windows.Forms.Label
    Friend WithEvents Lb_softname As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
