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
        Me.Ms_data = New System.Windows.Forms.MenuStrip
        Me.Tsm_zshi = New System.Windows.Forms.ToolStripMenuItem
        Me.Tsm_tj = New System.Windows.Forms.ToolStripMenuItem
        Me.Tsm_xt = New System.Windows.Forms.ToolStripMenuItem
        Me.Tsm_jh = New System.Windows.Forms.ToolStripMenuItem
        Me.Ss_data = New System.Windows.Forms.StatusStrip
        Me.Bar = New System.Windows.Forms.ToolStripProgressBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Cmb_d_q = New System.Windows.Forms.ComboBox
        Me.Dgw_c = New System.Windows.Forms.DataGridView
        Me.Col_qh = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Col_kjh = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dgw_v = New System.Windows.Forms.DataGridView
        Me.Ms_data.SuspendLayout()
        Me.Ss_data.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Dgw_c, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgw_v, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Ms_data
        '
        Me.Ms_data.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsm_zshi, Me.Tsm_tj, Me.Tsm_xt, Me.Tsm_jh})
        Me.Ms_data.Location = New System.Drawing.Point(0, 0)
        Me.Ms_data.Name = "Ms_data"
        Me.Ms_data.Size = New System.Drawing.Size(1000, 24)
        Me.Ms_data.TabIndex = 0
        '
        'Tsm_zshi .. Tsm_jh: each item is named after the view it runs (see S_menu_Click)
        '
        Me.Tsm_zshi.Name = "Tsm_zshi"
        Me.Tsm_zshi.Text = "走势图"
        Me.Tsm_zshi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() { _
            New System.Windows.Forms.ToolStripMenuItem("大小走势", Nothing, AddressOf S_menu_Click, "S_zshi_dx"), _
            New System.Windows.Forms.ToolStripMenuItem("奇质大传个数走势", Nothing, AddressOf S_menu_Click, "S_zshi_nums"), _
            New System.Windows.Forms.ToolStripMenuItem("奇偶走势", Nothing, AddressOf S_menu_Click, "S_zshi_jr"), _
            New System.Windows.Forms.ToolStripMenuItem("质合走势", Nothing, AddressOf S_menu_Click, "S_zshi_zh"), _
            New System.Windows.Forms.ToolStripMenuItem("012路走势", Nothing, AddressOf S_menu_Click, "S_zshi_012"), _
            New System.Windows.Forms.ToolStripMenuItem("跨度走势", Nothing, AddressOf S_menu_Click, "S_zshi_kua"), _
            New System.Windows.Forms.ToolStripMenuItem("和值走势", Nothing, AddressOf S_menu_Click, "S_zshi_he"), _
            New System.Windows.Forms.ToolStripMenuItem("和尾走势", Nothing, AddressOf S_menu_Click, "S_zshi_hew"), _
            New System.Windows.Forms.ToolStripMenuItem("两位合走势", Nothing, AddressOf S_menu_Click, "S_zshi_dwhew"), _
            New System.Windows.Forms.ToolStripMenuItem("两位差走势", Nothing, AddressOf S_menu_Click, "S_zshi_dwca"), _
            New System.Windows.Forms.ToolStripMenuItem("积尾和走势", Nothing, AddressOf S_menu_Click, "S_zshi_jwhew"), _
            New System.Windows.Forms.ToolStripMenuItem("位积和走势", Nothing, AddressOf S_menu_Click, "S_zshi_weijihew")})
        Me.Tsm_tj.Name = "Tsm_tj"
        Me.Tsm_tj.Text = "号码统计"
        Me.Tsm_tj.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() { _
            New System.Windows.Forms.ToolStripMenuItem("号码统计", Nothing, AddressOf S_menu_Click, "S_TJ_allnum"), _
            New System.Windows.Forms.ToolStripMenuItem("百位号码", Nothing, AddressOf S_menu_Click, "S_TJ_Bainum"), _
            New System.Windows.Forms.ToolStripMenuItem("十位号码", Nothing, AddressOf S_menu_Click, "S_TJ_Shinum"), _
            New System.Windows.Forms.ToolStripMenuItem("个位号码", Nothing, AddressOf S_menu_Click, "S_TJ_Genum"), _
            New System.Windows.Forms.ToolStripMenuItem("开奖和值", Nothing, AddressOf S_menu_Click, "S_TJ_He"), _
            New System.Windows.Forms.ToolStripMenuItem("开奖和尾", Nothing, AddressOf S_menu_Click, "S_TJ_Hew"), _
            New System.Windows.Forms.ToolStripMenuItem("开奖跨度", Nothing, AddressOf S_menu_Click, "S_TJ_Kuadu"), _
            New System.Windows.Forms.ToolStripMenuItem("开奖码型", Nothing, AddressOf S_menu_Click, "S_TJ_makind"), _
            New System.Windows.Forms.ToolStripMenuItem("历史重开", Nothing, AddressOf S_menu_Click, "S_TJ_hiscwei")})
        Me.Tsm_xt.Name = "Tsm_xt"
        Me.Tsm_xt.Text = "形态统计"
        Me.Tsm_xt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() { _
            New System.Windows.Forms.ToolStripMenuItem("大小形态", Nothing, AddressOf S_menu_Click, "S_TJ_xtDX"), _
            New System.Windows.Forms.ToolStripMenuItem("质合形态", Nothing, AddressOf S_menu_Click, "S_TJ_xtZH"), _
            New System.Windows.Forms.ToolStripMenuItem("奇偶形态", Nothing, AddressOf S_menu_Click, "S_TJ_xtJR"), _
            New System.Windows.Forms.ToolStripMenuItem("012路余数", Nothing, AddressOf S_menu_Click, "S_TJ_xt012"), _
            New System.Windows.Forms.ToolStripMenuItem("百/十差", Nothing, AddressOf S_menu_Click, "S_TJ_WeiCa1"), _
            New System.Windows.Forms.ToolStripMenuItem("十/个差", Nothing, AddressOf S_menu_Click, "S_TJ_WeiCa2"), _
            New System.Windows.Forms.ToolStripMenuItem("百/个差", Nothing, AddressOf S_menu_Click, "S_TJ_WeiCa3"), _
            New System.Windows.Forms.ToolStripMenuItem("百/十和", Nothing, AddressOf S_menu_Click, "S_TJ_WeiHe1"), _
            New System.Windows.Forms.ToolStripMenuItem("十/个和", Nothing, AddressOf S_menu_Click, "S_TJ_WeiHe2"), _
            New System.Windows.Forms.ToolStripMenuItem("百/个和", Nothing, AddressOf S_menu_Click, "S_TJ_WeiHe3")})
        Me.Tsm_jh.Name = "Tsm_jh"
        Me.Tsm_jh.Text = "检验预测"
        Me.Tsm_jh.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() { _
            New System.Windows.Forms.ToolStripMenuItem("一键中奖验证", Nothing, AddressOf S_menu_Click, "S_JH_Onekey"), _
            New System.Windows.Forms.ToolStripMenuItem("杀号胆码预测", Nothing, AddressOf S_menu_Click, "S_YC_RC")})
        '
        'Ss_data
        '
        Me.Ss_data.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Bar})
        Me.Ss_data.Location = New System.Drawing.Point(0, 618)
        Me.Ss_data.Name = "Ss_data"
        Me.Ss_data.Size = New System.Drawing.Size(1000, 22)
        Me.Ss_data.TabIndex = 3
        '
        'Bar
        '
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(200, 16)
        Me.Bar.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Cmb_d_q)
        Me.Panel1.Controls.Add(Me.Dgw_c)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 594)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.Text = "统计期数:"
        '
        'Cmb_d_q
        '
        Me.Cmb_d_q.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_d_q.FormattingEnabled = True
        Me.Cmb_d_q.Items.AddRange(New Object() {"-----", "全部", "30", "50", "100", "200"})
        Me.Cmb_d_q.Location = New System.Drawing.Point(70, 6)
        Me.Cmb_d_q.Name = "Cmb_d_q"
        Me.Cmb_d_q.Size = New System.Drawing.Size(114, 20)
        Me.Cmb_d_q.TabIndex = 0
        '
        'Dgw_c
        '
        Me.Dgw_c.AllowUserToAddRows = False
        Me.Dgw_c.AllowUserToDeleteRows = False
        Me.Dgw_c.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dgw_c.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_qh, Me.Col_kjh})
        Me.Dgw_c.Location = New System.Drawing.Point(6, 34)
        Me.Dgw_c.Name = "Dgw_c"
        Me.Dgw_c.ReadOnly = True
        Me.Dgw_c.RowHeadersVisible = False
        Me.Dgw_c.Size = New System.Drawing.Size(178, 554)
        Me.Dgw_c.TabIndex = 1
        '
        'Col_qh
        '
        Me.Col_qh.HeaderText = "期号"
        Me.Col_qh.Name = "Col_qh"
        Me.Col_qh.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_qh.Width = 95
        '
        'Col_kjh
        '
        Me.Col_kjh.HeaderText = "开奖号"
        Me.Col_kjh.Name = "Col_kjh"
        Me.Col_kjh.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_kjh.Width = 60
        '
        'Dgw_v
        '
        Me.Dgw_v.AllowUserToAddRows = False
        Me.Dgw_v.AllowUserToDeleteRows = False
        Me.Dgw_v.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgw_v.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgw_v.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgw_v.Location = New System.Drawing.Point(190, 24)
        Me.Dgw_v.Name = "Dgw_v"
        Me.Dgw_v.ReadOnly = True
        Me.Dgw_v.RowHeadersVisible = False
        Me.Dgw_v.Size = New System.Drawing.Size(810, 594)
        Me.Dgw_v.TabIndex = 2
        '
        'Fm_data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Dgw_v)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Ss_data)
        Me.Controls.Add(Me.Ms_data)
        Me.MainMenuStrip = Me.Ms_data
        Me.Name = "Fm_data"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "数据分析"
        Me.Ms_data.ResumeLayout(False)
        Me.Ms_data.PerformLayout()
        Me.Ss_data.ResumeLayout(False)
        Me.Ss_data.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Dgw_c, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgw_v, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Ms_data As System.Windows.Forms.MenuStrip
    Friend WithEvents Tsm_zshi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsm_tj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsm_xt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsm_jh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ss_data As System.Windows.Forms.StatusStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Col_qh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_kjh As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
