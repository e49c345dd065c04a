<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fm_start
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
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Kx5DataSet = New dortanix.kx5DataSet
        Me.K155BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.K155TableAdapter = New dortanix.kx5DataSetTableAdapters.k155TableAdapter
        Me.TableAdapterManager = New dortanix.kx5DataSetTableAdapters.TableAdapterManager
        Me.KbjTableAdapter = New dortanix.kx5DataSetTableAdapters.kbjTableAdapter
        Me.KgdTableAdapter = New dortanix.kx5DataSetTableAdapters.kgdTableAdapter
        Me.KgxTableAdapter = New dortanix.kx5DataSetTableAdapters.kgxTableAdapter
        Me.KhbTableAdapter = New dortanix.kx5DataSetTableAdapters.khbTableAdapter
        Me.KjsTableAdapter = New dortanix.kx5DataSetTableAdapters.kjsTableAdapter
        Me.KjxTableAdapter = New dortanix.kx5DataSetTableAdapters.kjxTableAdapter
        Me.KlnTableAdapter = New dortanix.kx5DataSetTableAdapters.klnTableAdapter
        Me.KsdTableAdapter = New dortanix.kx5DataSetTableAdapters.ksdTableAdapter
        Me.KshTableAdapter = New dortanix.kx5DataSetTableAdapters.kshTableAdapter
        Me.KsxTableAdapter = New dortanix.kx5DataSetTableAdapters.ksxTableAdapter
        Me.KtjTableAdapter = New dortanix.kx5DataSetTableAdapters.ktjTableAdapter
        Me.KbjBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KgdBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KgxBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KhbBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KjsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KjxBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KlnBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KsdBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KshBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KsxBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KtjBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KhebeiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KhebeiTableAdapter = New dortanix.kx5DataSetTableAdapters.khebeiTableAdapter
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.Kx5DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.K155BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KbjBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KgdBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KgxBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KhbBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KjsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KjxBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KlnBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KsdBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KshBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KsxBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KtjBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KhebeiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'Kx5DataSet
        '
        Me.Kx5DataSet.DataSetName = "kx5DataSet"
        Me.Kx5DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'K155BindingSource
        '
        Me.K155BindingSource.DataMember = "k155"
        Me.K155BindingSource.DataSource = Me.Kx5DataSet
        '
        'K155TableAdapter
        '
        Me.K155TableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.k155TableAdapter = Me.K155TableAdapter
        Me.TableAdapterManager.kbjTableAdapter = Me.KbjTableAdapter
        Me.TableAdapterManager.kgdTableAdapter = Me.KgdTableAdapter
        Me.TableAdapterManager.kgxTableAdapter = Me.KgxTableAdapter
        Me.TableAdapterManager.khbTableAdapter = Me.KhbTableAdapter
        Me.TableAdapterManager.khebeiTableAdapter = Me.KhebeiTableAdapter
        Me.TableAdapterManager.kjsTableAdapter = Me.KjsTableAdapter
        Me.TableAdapterManager.kjxTableAdapter = Me.KjxTableAdapter
        Me.TableAdapterManager.klnTableAdapter = Me.KlnTableAdapter
        Me.TableAdapterManager.ksdTableAdapter = Me.KsdTableAdapter
        Me.TableAdapterManager.kshTableAdapter = Me.KshTableAdapter
        Me.TableAdapterManager.ksxTableAdapter = Me.KsxTableAdapter
        Me.TableAdapterManager.ktjTableAdapter = Me.KtjTableAdapter
        Me.TableAdapterManager.UpdateOrder = dortanix.kx5DataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'KbjTableAdapter
        '
        Me.KbjTableAdapter.ClearBeforeFill = True
        '
        'KgdTableAdapter
        '
        Me.KgdTableAdapter.ClearBeforeFill = True
        '
        'KgxTableAdapter
        '
        Me.KgxTableAdapter.ClearBeforeFill = True
        '
        'KhbTableAdapter
        '
        Me.KhbTableAdapter.ClearBeforeFill = True
        '
        'KjsTableAdapter
        '
        Me.KjsTableAdapter.ClearBeforeFill = True
        '
        'KjxTableAdapter
        '
        Me.KjxTableAdapter.ClearBeforeFill = True
        '
        'KlnTableAdapter
        '
        Me.KlnTableAdapter.ClearBeforeFill = True
        '
        'KsdTableAdapter
        '
        Me.KsdTableAdapter.ClearBeforeFill = True
        '
        'KshTableAdapter
        '
        Me.KshTableAdapter.ClearBeforeFill = True
        '
        'KsxTableAdapter
        '
        Me.KsxTableAdapter.ClearBeforeFill = True
        '
        'KtjTableAdapter
        '
        Me.KtjTableAdapter.ClearBeforeFill = True
        '
        'KbjBindingSource
        '
        Me.KbjBindingSource.DataMember = "kbj"
        Me.KbjBindingSource.DataSource = Me.Kx5DataSet
        '
        'KgdBindingSource
        '
        Me.KgdBindingSource.DataMember = "kgd"
        Me.KgdBindingSource.DataSource = Me.Kx5DataSet
        '
        'KgxBindingSource
        '
        Me.KgxBindingSource.DataMember = "kgx"
        Me.KgxBindingSource.DataSource = Me.Kx5DataSet
        '
        'KhbBindingSource
        '
        Me.KhbBindingSource.DataMember = "khb"
        Me.KhbBindingSource.DataSource = Me.Kx5DataSet
        '
        'KjsBindingSource
        '
        Me.KjsBindingSource.DataMember = "kjs"
        Me.KjsBindingSource.DataSource = Me.Kx5DataSet
        '
        'KjxBindingSource
        '
        Me.KjxBindingSource.DataMember = "kjx"
        Me.KjxBindingSource.DataSource = Me.Kx5DataSet
        '
        'KlnBindingSource
        '
        Me.KlnBindingSource.DataMember = "kln"
        Me.KlnBindingSource.DataSource = Me.Kx5DataSet
        '
        'KsdBindingSource
        '
        Me.KsdBindingSource.DataMember = "ksd"
        Me.KsdBindingSource.DataSource = Me.Kx5DataSet
        '
        'KshBindingSource
        '
        Me.KshBindingSource.DataMember = "ksh"
        Me.KshBindingSource.DataSource = Me.Kx5DataSet
        '
        'KsxBindingSource
        '
        Me.KsxBindingSource.DataMember = "ksx"
        Me.KsxBindingSource.DataSource = Me.Kx5DataSet
        '
        'KtjBindingSource
        '
        Me.KtjBindingSource.DataMember = "ktj"
        Me.KtjBindingSource.DataSource = Me.Kx5DataSet
        '
        'KhebeiBindingSource
        '
        Me.KhebeiBindingSource.DataMember = "khebei"
        Me.KhebeiBindingSource.DataSource = Me.Kx5DataSet
        '
        'KhebeiTableAdapter
        '
        Me.KhebeiTableAdapter.ClearBeforeFill = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.kStart
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(330, 230)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Fm_start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(330, 230)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Fm_start"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "kltcallsdhuadongchina"
        CType(Me.Kx5DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.K155BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KbjBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KgdBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KgxBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KhbBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KjsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KjxBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KlnBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KsdBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KshBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KsxBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KtjBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KhebeiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Kx5DataSet As dortanix.kx5DataSet
    Friend WithEvents K155BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents K155TableAdapter As dortanix.kx5DataSetTableAdapters.k155TableAdapter
    Friend WithEvents TableAdapterManager As dortanix.kx5DataSetTableAdapters.TableAdapterManager
    Friend WithEvents KbjTableAdapter As dortanix.kx5DataSetTableAdapters.kbjTableAdapter
    Friend WithEvents KbjBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KgdTableAdapter As dortanix.kx5DataSetTableAdapters.kgdTableAdapter
    Friend WithEvents KgdBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KgxTableAdapter As dortanix.kx5DataSetTableAdapters.kgxTableAdapter
    Friend WithEvents KgxBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KhbTableAdapter As dortanix.kx5DataSetTableAdapters.khbTableAdapter
    Friend WithEvents KhbBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KjsTableAdapter As dortanix.kx5DataSetTableAdapters.kjsTableAdapter
    Friend WithEvents KjsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KjxTableAdapter As dortanix.kx5DataSetTableAdapters.kjxTableAdapter
    Friend WithEvents KjxBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KlnTableAdapter As dortanix.kx5DataSetTableAdapters.klnTableAdapter
    Friend WithEvents KlnBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KsdTableAdapter As dortanix.kx5DataSetTableAdapters.ksdTableAdapter
    Friend WithEvents KsdBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KshTableAdapter As dortanix.kx5DataSetTableAdapters.kshTableAdapter
    Friend WithEvents KshBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KsxTableAdapter As dortanix.kx5DataSetTableAdapters.ksxTableAdapter
    Friend WithEvents KsxBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KtjTableAdapter As dortanix.kx5DataSetTableAdapters.ktjTableAdapter
    Friend WithEvents KtjBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KhebeiBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KhebeiTableAdapter As dortanix.kx5DataSetTableAdapters.khebeiTableAdapter
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
