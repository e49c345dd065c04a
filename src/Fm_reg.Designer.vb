<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fm_reg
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.T_rg5 = New System.Windows.Forms.TextBox()
        Me.T_rg4 = New System.Windows.Forms.TextBox()
        Me.T_rg3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.T_rg2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.T_regcodes = New System.Windows.Forms.TextBox()
        Me.Btn_rg2 = New System.Windows.Forms.Button()
        Me.Btn_rg1 = New System.Windows.Forms.Button()
        Me.btn_help2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 275
        Me.Label7.Text = "【作者反馈】"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(85, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 274
        Me.Label6.Text = "【复制给作者】"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T_rg5
        '
        Me.T_rg5.Location = New System.Drawing.Point(257, 221)
        Me.T_rg5.MaxLength = 4
        Me.T_rg5.Name = "T_rg5"
        Me.T_rg5.Size = New System.Drawing.Size(33, 21)
        Me.T_rg5.TabIndex = 273
        Me.T_rg5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'T_rg4
        '
        Me.T_rg4.Location = New System.Drawing.Point(202, 221)
        Me.T_rg4.MaxLength = 4
        Me.T_rg4.Name = "T_rg4"
        Me.T_rg4.Size = New System.Drawing.Size(32, 21)
        Me.T_rg4.TabIndex = 272
        Me.T_rg4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'T_rg3
        '
        Me.T_rg3.Location = New System.Drawing.Point(147, 221)
        Me.T_rg3.MaxLength = 4
        Me.T_rg3.Name = "T_rg3"
        Me.T_rg3.Size = New System.Drawing.Size(32, 21)
        Me.T_rg3.TabIndex = 271
        Me.T_rg3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(182, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 268
        Me.Label5.Text = "—"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(237, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 269
        Me.Label4.Text = "—"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(127, 225)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 270
        Me.Label3.Text = "—"
        '
        'T_rg2
        '
        Me.T_rg2.Location = New System.Drawing.Point(92, 221)
        Me.T_rg2.MaxLength = 4
        Me.T_rg2.Name = "T_rg2"
        Me.T_rg2.Size = New System.Drawing.Size(32, 21)
        Me.T_rg2.TabIndex = 267
        Me.T_rg2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "注册序列号:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 265
        Me.Label1.Text = "注册申请号:"
        '
        'T_regcodes
        '
        Me.T_regcodes.BackColor = System.Drawing.Color.Gainsboro
        Me.T_regcodes.ForeColor = System.Drawing.Color.Red
        Me.T_regcodes.Location = New System.Drawing.Point(15, 185)
        Me.T_regcodes.MaxLength = 100
        Me.T_regcodes.Name = "T_regcodes"
        Me.T_regcodes.ReadOnly = True
        Me.T_regcodes.Size = New System.Drawing.Size(275, 21)
        Me.T_regcodes.TabIndex = 264
        Me.T_regcodes.Text = "K-N5012304544978104811537412154245"
        '
        'Btn_rg2
        '
        Me.Btn_rg2.Location = New System.Drawing.Point(159, 259)
        Me.Btn_rg2.Name = "Btn_rg2"
        Me.Btn_rg2.Size = New System.Drawing.Size(80, 28)
        Me.Btn_rg2.TabIndex = 263
        Me.Btn_rg2.Text = "继续试用(&N)"
        Me.Btn_rg2.UseVisualStyleBackColor = True
        '
        'Btn_rg1
        '
        Me.Btn_rg1.Enabled = False
        Me.Btn_rg1.ForeColor = System.Drawing.Color.Red
        Me.Btn_rg1.Location = New System.Drawing.Point(63, 259)
        Me.Btn_rg1.Name = "Btn_rg1"
        Me.Btn_rg1.Size = New System.Drawing.Size(80, 28)
        Me.Btn_rg1.TabIndex = 262
        Me.Btn_rg1.Text = "现在注册(&R)"
        Me.Btn_rg1.UseVisualStyleBackColor = True
        '
        'btn_help2
        '
        Me.btn_help2.AutoSize = True
        Me.btn_help2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_help2.ForeColor = System.Drawing.Color.Blue
        Me.btn_help2.Location = New System.Drawing.Point(19, 121)
        Me.btn_help2.Name = "btn_help2"
        Me.btn_help2.Size = New System.Drawing.Size(131, 12)
        Me.btn_help2.TabIndex = 354
        Me.btn_help2.Text = "4.点击查阅注册方法..."
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(13, 10)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(278, 2)
        Me.TextBox1.TabIndex = 353
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.DimGray
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(13, 148)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(278, 2)
        Me.TextBox3.TabIndex = 352
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.DimGray
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(290, 11)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(2, 139)
        Me.TextBox2.TabIndex = 351
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(11, 10)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(2, 140)
        Me.TextBox4.TabIndex = 350
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(269, 84)
        Me.Label8.TabIndex = 349
        Me.Label8.Text = "说明：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1.常规注册版：同一机器，一次注册，永久使用；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2.加密锁版：不限机器，永久使用；" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3.所有版本，均永久免费升级；"
        '
        'Fm_reg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 296)
        Me.Controls.Add(Me.btn_help2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.T_rg5)
        Me.Controls.Add(Me.T_rg4)
        Me.Controls.Add(Me.T_rg3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.T_rg2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.T_regcodes)
        Me.Controls.Add(Me.Btn_rg2)
        Me.Controls.Add(Me.Btn_rg1)
        Me.DoubleBuffered = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Fm_reg"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "程序注册..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents T_rg5 As System.Windows.Forms.TextBox
    Friend WithEvents T_rg4 As System.Windows.Forms.TextBox
    Friend WithEvents T_rg3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T_rg2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents T_regcodes As System.Windows.Forms.TextBox
    Friend WithEvents Btn_rg2 As System.Windows.Forms.Button
    Friend WithEvents Btn_rg1 As System.Windows.Forms.Button
    Friend WithEvents btn_help2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
