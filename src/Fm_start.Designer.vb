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
        Me.TimerA = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.KftDataSet = New zenbevex.kftDataSet
        Me.KahBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KahTableAdapter = New zenbevex.kftDataSetTableAdapters.kahTableAdapter
        Me.TableAdapterManager = New zenbevex.kftDataSetTableAdapters.TableAdapterManager
        Me.KbjTableAdapter = New zenbevex.kftDataSetTableAdapters.kbjTableAdapter
        Me.KfjTableAdapter = New zenbevex.kftDataSetTableAdapters.kfjTableAdapter
        Me.KgsTableAdapter = New zenbevex.kftDataSetTableAdapters.kgsTableAdapter
        Me.KgxTableAdapter = New zenbevex.kftDataSetTableAdapters.kgxTableAdapter
        Me.KgzTableAdapter = New zenbevex.kftDataSetTableAdapters.kgzTableAdapter
        Me.KhebTableAdapter = New zenbevex.kftDataSetTableAdapters.khebTableAdapter
        Me.KhnTableAdapter = New zenbevex.kftDataSetTableAdapters.khnTableAdapter
        Me.KhubTableAdapter = New zenbevex.kftDataSetTableAdapters.khubTableAdapter
        Me.KjlTableAdapter = New zenbevex.kftDataSetTableAdapters.kjlTableAdapter
        Me.KjsTableAdapter = New zenbevex.kftDataSetTableAdapters.kjsTableAdapter
        Me.KjxTableAdapter = New zenbevex.kftDataSetTableAdapters.kjxTableAdapter
        Me.KshTableAdapter = New zenbevex.kftDataSetTableAdapters.kshTableAdapter
        Me.KbjBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KfjBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KgsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KgxBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KgzBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KhebBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KhnBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KhubBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KjlBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KjsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KjxBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KshBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KftDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KahBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KbjBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KfjBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KgsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KgxBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KgzBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KhebBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KhnBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KhubBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KjlBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KjsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KjxBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KshBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerA
        '
        Me.TimerA.Enabled = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.kStart
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(330, 230)
        Me.PictureBox1.TabIndex = 624
        Me.PictureBox1.TabStop = False
        '
        'KftDataSet
        '
        Me.KftDataSet.DataSetName = "kftDataSet"
        Me.KftDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'KahBindingSource
        '
        Me.KahBindingSource.DataMember = "kah"
        Me.KahBindingSource.DataSource = Me.KftDataSet
        '
        'KahTableAdapter
        '
        Me.KahTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.kahTableAdapter = Me.KahTableAdapter
        Me.TableAdapterManager.kbjTableAdapter = Me.KbjTableAdapter
        Me.TableAdapterManager.kfjTableAdapter = Me.KfjTableAdapter
        Me.TableAdapterManager.kgsTableAdapter = Me.KgsTableAdapter
        Me.TableAdapterManager.kgxTableAdapter = Me.KgxTableAdapter
        Me.TableAdapterManager.kgzTableAdapter = Me.KgzTableAdapter
        Me.TableAdapterManager.khebTableAdapter = Me.KhebTableAdapter
        Me.TableAdapterManager.khnTableAdapter = Me.KhnTableAdapter
        Me.TableAdapterManager.khubTableAdapter = Me.KhubTableAdapter
        Me.TableAdapterManager.kjlTableAdapter = Me.KjlTableAdapter
        Me.TableAdapterManager.kjsTableAdapter = Me.KjsTableAdapter
        Me.TableAdapterManager.kjxTableAdapter = Me.KjxTableAdapter
        Me.TableAdapterManager.kshTableAdapter = Me.KshTableAdapter
        Me.TableAdapterManager.UpdateOrder = zenbevex.kftDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'KbjTableAdapter
        '
        Me.KbjTableAdapter.ClearBeforeFill = True
        '
        'KfjTableAdapter
        '
        Me.KfjTableAdapter.ClearBeforeFill = True
        '
        'KgsTableAdapter
        '
        Me.KgsTableAdapter.ClearBeforeFill = True
        '
        'KgxTableAdapter
        '
        Me.KgxTableAdapter.ClearBeforeFill = True
        '
        'KgzTableAdapter
        '
        Me.KgzTableAdapter.ClearBeforeFill = True
        '
        'KhebTableAdapter
        '
        Me.KhebTableAdapter.ClearBeforeFill = True
        '
        'KhnTableAdapter
        '
        Me.KhnTableAdapter.ClearBeforeFill = True
        '
        'KhubTableAdapter
        '
        Me.KhubTableAdapter.ClearBeforeFill = True
        '
        'KjlTableAdapter
        '
        Me.KjlTableAdapter.ClearBeforeFill = True
        '
        'KjsTableAdapter
        '
        Me.KjsTableAdapter.ClearBeforeFill = True
        '
        'KjxTableAdapter
        '
        Me.KjxTableAdapter.ClearBeforeFill = True
        '
        'KshTableAdapter
        '
        Me.KshTableAdapter.ClearBeforeFill = True
        '
        'KbjBindingSource
        '
        Me.KbjBindingSource.DataMember = "kbj"
        Me.KbjBindingSource.DataSource = Me.KftDataSet
        '
        'KfjBindingSource
        '
        Me.KfjBindingSource.DataMember = "kfj"
        Me.KfjBindingSource.DataSource = Me.KftDataSet
        '
        'KgsBindingSource
        '
        Me.KgsBindingSource.DataMember = "kgs"
        Me.KgsBindingSource.DataSource = Me.KftDataSet
        '
        'KgxBindingSource
        '
        Me.KgxBindingSource.DataMember = "kgx"
        Me.KgxBindingSource.DataSource = Me.KftDataSet
        '
        'KgzBindingSource
        '
        Me.KgzBindingSource.DataMember = "kgz"
        Me.KgzBindingSource.DataSource = Me.KftDataSet
        '
        'KhebBindingSource
        '
        Me.KhebBindingSource.DataMember = "kheb"
        Me.KhebBindingSource.DataSource = Me.KftDataSet
        '
        'KhnBindingSource
        '
        Me.KhnBindingSource.DataMember = "khn"
        Me.KhnBindingSource.DataSource = Me.KftDataSet
        '
        'KhubBindingSource
        '
        Me.KhubBindingSource.DataMember = "khub"
        Me.KhubBindingSource.DataSource = Me.KftDataSet
        '
        'KjlBindingSource
        '
        Me.KjlBindingSource.DataMember = "kjl"
        Me.KjlBindingSource.DataSource = Me.KftDataSet
        '
        'KjsBindingSource
        '
        Me.KjsBindingSource.DataMember = "kjs"
        Me.KjsBindingSource.DataSource = Me.KftDataSet
        '
        'KjxBindingSource
        '
        Me.KjxBindingSource.DataMember = "kjx"
        Me.KjxBindingSource.DataSource = Me.KftDataSet
        '
        'KshBindingSource
        '
        Me.KshBindingSource.DataMember = "ksh"
        Me.KshBindingSource.DataSource = Me.KftDataSet
        '
        'Fm_start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 230)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Fm_start"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FMFASTstart"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KftDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KahBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KbjBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KfjBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KgsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KgxBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KgzBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KhebBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KhnBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KhubBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KjlBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KjsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KjxBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KshBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerA As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KftDataSet As zenbevex.kftDataSet
    Friend WithEvents KahBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KahTableAdapter As zenbevex.kftDataSetTableAdapters.kahTableAdapter
    Friend WithEvents TableAdapterManager As zenbevex.kftDataSetTableAdapters.TableAdapterManager
    Friend WithEvents KbjTableAdapter As zenbevex.kftDataSetTableAdapters.kbjTableAdapter
    Friend WithEvents KbjBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KfjTableAdapter As zenbevex.kftDataSetTableAdapters.kfjTableAdapter
    Friend WithEvents KfjBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KgsTableAdapter As zenbevex.kftDataSetTableAdapters.kgsTableAdapter
    Friend WithEvents KgsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KgxTableAdapter As zenbevex.kftDataSetTableAdapters.kgxTableAdapter
    Friend WithEvents KgxBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KgzTableAdapter As zenbevex.kftDataSetTableAdapters.kgzTableAdapter
    Friend WithEvents KgzBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KhebTableAdapter As zenbevex.kftDataSetTableAdapters.khebTableAdapter
    Friend WithEvents KhebBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KhnTableAdapter As zenbevex.kftDataSetTableAdapters.khnTableAdapter
    Friend WithEvents KhnBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KhubTableAdapter As zenbevex.kftDataSetTableAdapters.khubTableAdapter
    Friend WithEvents KhubBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KjlTableAdapter As zenbevex.kftDataSetTableAdapters.kjlTableAdapter
    Friend WithEvents KjlBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KjsTableAdapter As zenbevex.kftDataSetTableAdapters.kjsTableAdapter
    Friend WithEvents KjsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KjxTableAdapter As zenbevex.kftDataSetTableAdapters.kjxTableAdapter
    Friend WithEvents KjxBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KshTableAdapter As zenbevex.kftDataSetTableAdapters.kshTableAdapter
    Friend WithEvents KshBindingSource As System.Windows.Forms.BindingSource
End Class
