<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fm_main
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
        Me.components = New System.ComponentModel.Container()
        Me.Ts1 = New System.Windows.Forms.ToolStrip()
        Me.Tool_key = New System.Windows.Forms.ToolStripButton()
        Me.Tool_about = New System.Windows.Forms.ToolStripButton()
        Me.Tool_up = New System.Windows.Forms.ToolStripButton()
        Me.Tool_data = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmb_lot = New System.Windows.Forms.ComboBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Lb_r = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Ts1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ts1
        '
        Me.Ts1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool_up, Me.Tool_data, Me.Tool_key, Me.Tool_about})
        Me.Ts1.Location = New System.Drawing.Point(0, 0)
        Me.Ts1.Name = "Ts1"
        Me.Ts1.Size = New System.Drawing.Size(464, 25)
        Me.Ts1.TabIndex = 0
        Me.Ts1.Text = "ToolStrip1"
        '
        'Tool_up
        '
        Me.Tool_up.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tool_up.Name = "Tool_up"
        Me.Tool_up.Size = New System.Drawing.Size(57, 22)
        Me.Tool_up.Text = "更新数据"
        '
        'Tool_data
        '
        Me.Tool_data.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tool_data.Name = "Tool_data"
        Me.Tool_data.Size = New System.Drawing.Size(57, 22)
        Me.Tool_data.Text = "数据分析"
        '
        'Tool_key
        '
        Me.Tool_key.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tool_key.Name = "Tool_key"
        Me.Tool_key.Size = New System.Drawing.Size(57, 22)
        Me.Tool_key.Text = "程序注册"
        '
        'Tool_about
        '
        Me.Tool_about.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Tool_about.Name = "Tool_about"
        Me.Tool_about.Size = New System.Drawing.Size(57, 22)
        Me.Tool_about.Text = "关于程序"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Cmb_lot)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 40)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "当前彩种:"
        '
        'Cmb_lot
        '
        Me.Cmb_lot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_lot.FormattingEnabled = True
        Me.Cmb_lot.Items.AddRange(New Object() {"华东15选5", "上海11选5", "广东11选5", "江苏11选5", "江西11选5", "山东11选5", "北京11选5", "天津11选5", "湖北11选5", "福建11选5", "广西11选5", "辽宁11选5", "河北11选5"})
        Me.Cmb_lot.Location = New System.Drawing.Point(77, 10)
        Me.Cmb_lot.Name = "Cmb_lot"
        Me.Cmb_lot.Size = New System.Drawing.Size(121, 20)
        Me.Cmb_lot.TabIndex = 1
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Lb_r)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 65)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(464, 56)
        Me.Panel10.TabIndex = 2
        '
        'Lb_r
        '
        Me.Lb_r.AutoSize = True
        Me.Lb_r.ForeColor = System.Drawing.Color.Red
        Me.Lb_r.Location = New System.Drawing.Point(12, 20)
        Me.Lb_r.Name = "Lb_r"
        Me.Lb_r.Size = New System.Drawing.Size(59, 12)
        Me.Lb_r.TabIndex = 0
        Me.Lb_r.Text = "近期开奖."
        '
        'Fm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 121)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Ts1)
        Me.MaximizeBox = False
        Me.Name = "Fm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Ts1.ResumeLayout(False)
        Me.Ts1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Ts1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tool_key As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_about As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_up As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_data As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmb_lot As System.Windows.Forms.ComboBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Lb_r As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
