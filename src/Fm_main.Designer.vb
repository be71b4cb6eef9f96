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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Tsb_update = New System.Windows.Forms.ToolStripButton
        Me.Tsb_save = New System.Windows.Forms.ToolStripButton
        Me.Tsb_import = New System.Windows.Forms.ToolStripButton
        Me.Tsb_data = New System.Windows.Forms.ToolStripButton
        Me.Tsb_award = New System.Windows.Forms.ToolStripButton
        Me.Tsb_sets = New System.Windows.Forms.ToolStripButton
        Me.Tsb_regs = New System.Windows.Forms.ToolStripButton
        Me.Tsb_about = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Cmb_lot = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Cmb_q = New System.Windows.Forms.ComboBox
        Me.Lb_r = New System.Windows.Forms.Label
        Me.Dgw_d = New System.Windows.Forms.DataGridView
        Me.Tabfit = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Chk_s1 = New System.Windows.Forms.CheckBox
        Me.Chk_s2 = New System.Windows.Forms.CheckBox
        Me.Chk_s3 = New System.Windows.Forms.CheckBox
        Me.Chk_s4 = New System.Windows.Forms.CheckBox
        Me.Btn_filter = New System.Windows.Forms.Button
        Me.Dgw_zu = New System.Windows.Forms.DataGridView
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Dgw_d, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabfit.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Dgw_zu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsb_update, Me.Tsb_save, Me.Tsb_import, Me.Tsb_data, Me.Tsb_award, Me.Tsb_sets, Me.Tsb_regs, Me.Tsb_about})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(640, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'Tsb_update .. Tsb_about
        '
        Me.Tsb_update.Name = "Tsb_update"
        Me.Tsb_update.Text = "更新数据"
        Me.Tsb_save.Name = "Tsb_save"
        Me.Tsb_save.Text = "保存投注"
        Me.Tsb_import.Name = "Tsb_import"
        Me.Tsb_import.Text = "导入投注"
        Me.Tsb_data.Name = "Tsb_data"
        Me.Tsb_data.Text = "数据分析"
        Me.Tsb_award.Name = "Tsb_award"
        Me.Tsb_award.Text = "中奖查询"
        Me.Tsb_sets.Name = "Tsb_sets"
        Me.Tsb_sets.Text = "设置"
        Me.Tsb_regs.Name = "Tsb_regs"
        Me.Tsb_regs.Text = "注册"
        Me.Tsb_about.Name = "Tsb_about"
        Me.Tsb_about.Text = "关于"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Cmb_lot)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Cmb_q)
        Me.Panel1.Controls.Add(Me.Lb_r)
        Me.Panel1.Controls.Add(Me.Dgw_d)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(250, 435)
        Me.Panel1.TabIndex = 1
        '
        'Cmb_lot
        '
        Me.Cmb_lot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_lot.Items.AddRange(New Object() {"安徽快3", "内蒙快3", "福建快3", "广西快3", "甘肃快3", "贵州快3", "河北快3", "河南快3", "湖北快3", "吉林快3", "江苏快3", "江西快3", "上海快3", "青海快3"})
        Me.Cmb_lot.Location = New System.Drawing.Point(8, 8)
        Me.Cmb_lot.Name = "Cmb_lot"
        Me.Cmb_lot.Size = New System.Drawing.Size(100, 20)
        Me.Cmb_lot.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(114, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "期号"
        '
        'Cmb_q
        '
        Me.Cmb_q.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_q.Location = New System.Drawing.Point(146, 8)
        Me.Cmb_q.Name = "Cmb_q"
        Me.Cmb_q.Size = New System.Drawing.Size(98, 20)
        Me.Cmb_q.TabIndex = 1
        '
        'Lb_r
        '
        Me.Lb_r.ForeColor = System.Drawing.Color.Red
        Me.Lb_r.Location = New System.Drawing.Point(8, 36)
        Me.Lb_r.Name = "Lb_r"
        Me.Lb_r.Size = New System.Drawing.Size(236, 16)
        Me.Lb_r.Text = "近期开奖[未注册]"
        '
        'Dgw_d
        '
        Me.Dgw_d.AllowUserToAddRows = False
        Me.Dgw_d.AllowUserToDeleteRows = False
        Me.Dgw_d.ReadOnly = True
        Me.Dgw_d.RowHeadersVisible = False
        Me.Dgw_d.Location = New System.Drawing.Point(8, 56)
        Me.Dgw_d.Name = "Dgw_d"
        Me.Dgw_d.Size = New System.Drawing.Size(236, 370)
        Me.Dgw_d.TabIndex = 2
        '
        'Tabfit
        '
        Me.Tabfit.Controls.Add(Me.TabPage1)
        Me.Tabfit.Location = New System.Drawing.Point(256, 31)
        Me.Tabfit.Name = "Tabfit"
        Me.Tabfit.Size = New System.Drawing.Size(240, 120)
        Me.Tabfit.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Chk_s1)
        Me.TabPage1.Controls.Add(Me.Chk_s2)
        Me.TabPage1.Controls.Add(Me.Chk_s3)
        Me.TabPage1.Controls.Add(Me.Chk_s4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "形态"
        '
        'Chk_s1 .. Chk_s4
        '
        Me.Chk_s1.Location = New System.Drawing.Point(10, 10)
        Me.Chk_s1.Name = "Chk_s1"
        Me.Chk_s1.Size = New System.Drawing.Size(80, 20)
        Me.Chk_s1.Text = "三同"
        Me.Chk_s2.Location = New System.Drawing.Point(100, 10)
        Me.Chk_s2.Name = "Chk_s2"
        Me.Chk_s2.Size = New System.Drawing.Size(80, 20)
        Me.Chk_s2.Text = "三异"
        Me.Chk_s3.Location = New System.Drawing.Point(10, 40)
        Me.Chk_s3.Name = "Chk_s3"
        Me.Chk_s3.Size = New System.Drawing.Size(80, 20)
        Me.Chk_s3.Text = "三连"
        Me.Chk_s4.Location = New System.Drawing.Point(100, 40)
        Me.Chk_s4.Name = "Chk_s4"
        Me.Chk_s4.Size = New System.Drawing.Size(80, 20)
        Me.Chk_s4.Text = "二同"
        '
        'Btn_filter
        '
        Me.Btn_filter.Location = New System.Drawing.Point(256, 158)
        Me.Btn_filter.Name = "Btn_filter"
        Me.Btn_filter.Size = New System.Drawing.Size(240, 26)
        Me.Btn_filter.TabIndex = 3
        Me.Btn_filter.Text = "过滤投注"
        '
        'Dgw_zu
        '
        Me.Dgw_zu.AllowUserToAddRows = False
        Me.Dgw_zu.ReadOnly = True
        Me.Dgw_zu.Location = New System.Drawing.Point(502, 31)
        Me.Dgw_zu.Name = "Dgw_zu"
        Me.Dgw_zu.Size = New System.Drawing.Size(130, 420)
        Me.Dgw_zu.TabIndex = 4
        '
        'Timer2
        '
        Me.Timer2.Interval = 60000
        '
        'Fm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 460)
        Me.Controls.Add(Me.Dgw_zu)
        Me.Controls.Add(Me.Btn_filter)
        Me.Controls.Add(Me.Tabfit)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Fm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Dgw_d, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabfit.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Dgw_zu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Tsb_update As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_save As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_import As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_data As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_award As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_sets As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_regs As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsb_about As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Cmb_lot As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmb_q As System.Windows.Forms.ComboBox
    Friend WithEvents Lb_r As System.Windows.Forms.Label
    Friend WithEvents Dgw_d As System.Windows.Forms.DataGridView
    Friend WithEvents Tabfit As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Chk_s1 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_s2 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_s3 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_s4 As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_filter As System.Windows.Forms.Button
    Friend WithEvents Dgw_zu As System.Windows.Forms.DataGridView
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
