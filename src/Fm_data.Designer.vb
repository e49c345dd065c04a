<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fm_data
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lb_wn_data = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Bar = New System.Windows.Forms.ToolStripProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmb_d_q = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmb_d_lot = New System.Windows.Forms.ComboBox()
        Me.TVW = New System.Windows.Forms.TreeView()
        Me.Dgw_d = New System.Windows.Forms.DataGridView()
        Me.Dgw_v = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Dgw_d, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgw_v, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lb_wn_data, Me.Bar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 618)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lb_wn_data
        '
        Me.lb_wn_data.Name = "lb_wn_data"
        Me.lb_wn_data.Size = New System.Drawing.Size(107, 17)
        Me.lb_wn_data.Text = "当前显示:开奖走势"
        '
        'Bar
        '
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(200, 16)
        Me.Bar.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Cmb_d_q)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Cmb_d_lot)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 34)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(190, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "期数:"
        '
        'Cmb_d_q
        '
        Me.Cmb_d_q.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_d_q.FormattingEnabled = True
        Me.Cmb_d_q.Items.AddRange(New Object() {"-----", "30", "50", "100", "200", "全部"})
        Me.Cmb_d_q.Location = New System.Drawing.Point(227, 7)
        Me.Cmb_d_q.Name = "Cmb_d_q"
        Me.Cmb_d_q.Size = New System.Drawing.Size(70, 20)
        Me.Cmb_d_q.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "彩种:"
        '
        'Cmb_d_lot
        '
        Me.Cmb_d_lot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_d_lot.FormattingEnabled = True
        Me.Cmb_d_lot.Items.AddRange(New Object() {"华东15选5", "上海11选5", "广东11选5", "江苏11选5", "江西11选5", "山东11选5", "北京11选5", "天津11选5", "湖北11选5", "福建11选5", "广西11选5", "辽宁11选5", "河北11选5"})
        Me.Cmb_d_lot.Location = New System.Drawing.Point(47, 7)
        Me.Cmb_d_lot.Name = "Cmb_d_lot"
        Me.Cmb_d_lot.Size = New System.Drawing.Size(121, 20)
        Me.Cmb_d_lot.TabIndex = 1
        '
        'TVW
        '
        Me.TVW.Dock = System.Windows.Forms.DockStyle.Left
        Me.TVW.HideSelection = False
        Me.TVW.Location = New System.Drawing.Point(0, 34)
        Me.TVW.Name = "TVW"
        Me.TVW.Size = New System.Drawing.Size(170, 584)
        Me.TVW.TabIndex = 1
        '
        'Dgw_d
        '
        Me.Dgw_d.AllowUserToAddRows = False
        Me.Dgw_d.AllowUserToDeleteRows = False
        Me.Dgw_d.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgw_d.Dock = System.Windows.Forms.DockStyle.Right
        Me.Dgw_d.Location = New System.Drawing.Point(790, 34)
        Me.Dgw_d.Name = "Dgw_d"
        Me.Dgw_d.ReadOnly = True
        Me.Dgw_d.RowHeadersVisible = False
        Me.Dgw_d.RowTemplate.Height = 23
        Me.Dgw_d.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dgw_d.Size = New System.Drawing.Size(210, 584)
        Me.Dgw_d.TabIndex = 3
        '
        'Dgw_v
        '
        Me.Dgw_v.AllowUserToAddRows = False
        Me.Dgw_v.AllowUserToDeleteRows = False
        Me.Dgw_v.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgw_v.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgw_v.Location = New System.Drawing.Point(170, 34)
        Me.Dgw_v.Name = "Dgw_v"
        Me.Dgw_v.ReadOnly = True
        Me.Dgw_v.RowTemplate.Height = 23
        Me.Dgw_v.Size = New System.Drawing.Size(620, 584)
        Me.Dgw_v.TabIndex = 2
        '
        'Fm_data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Dgw_v)
        Me.Controls.Add(Me.Dgw_d)
        Me.Controls.Add(Me.TVW)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "Fm_data"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "数据分析"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Dgw_d, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgw_v, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
