<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fm_sets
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btn_fd = New System.Windows.Forms.Button()
        Me.Tbx_rset = New System.Windows.Forms.TextBox()
        Me.Tbx_cudir = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Tbx_currLot = New System.Windows.Forms.TextBox()
        Me.Cmb_DefaultLot = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(185, 234)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 28)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "确定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Btn_fd
        '
        Me.Btn_fd.FlatAppearance.BorderSize = 0
        Me.Btn_fd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lime
        Me.Btn_fd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_fd.ForeColor = System.Drawing.Color.Blue
        Me.Btn_fd.Location = New System.Drawing.Point(334, 52)
        Me.Btn_fd.Name = "Btn_fd"
        Me.Btn_fd.Size = New System.Drawing.Size(60, 22)
        Me.Btn_fd.TabIndex = 13
        Me.Btn_fd.Text = "浏览..."
        Me.Btn_fd.UseVisualStyleBackColor = True
        '
        'Tbx_rset
        '
        Me.Tbx_rset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tbx_rset.Location = New System.Drawing.Point(88, 53)
        Me.Tbx_rset.Name = "Tbx_rset"
        Me.Tbx_rset.ReadOnly = True
        Me.Tbx_rset.Size = New System.Drawing.Size(240, 21)
        Me.Tbx_rset.TabIndex = 12
        '
        'Tbx_cudir
        '
        Me.Tbx_cudir.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tbx_cudir.Location = New System.Drawing.Point(88, 21)
        Me.Tbx_cudir.Name = "Tbx_cudir"
        Me.Tbx_cudir.ReadOnly = True
        Me.Tbx_cudir.Size = New System.Drawing.Size(306, 21)
        Me.Tbx_cudir.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(20, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "重新设为："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "当前目录："
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Btn_fd)
        Me.GroupBox1.Controls.Add(Me.Tbx_cudir)
        Me.GroupBox1.Controls.Add(Me.Tbx_rset)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(15, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(414, 88)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "默认保存文件位置"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Tbx_currLot)
        Me.GroupBox2.Controls.Add(Me.Cmb_DefaultLot)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(15, 119)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(414, 95)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "程序启动后默认显示彩种"
        '
        'Tbx_currLot
        '
        Me.Tbx_currLot.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tbx_currLot.Location = New System.Drawing.Point(108, 26)
        Me.Tbx_currLot.Name = "Tbx_currLot"
        Me.Tbx_currLot.ReadOnly = True
        Me.Tbx_currLot.Size = New System.Drawing.Size(133, 21)
        Me.Tbx_currLot.TabIndex = 651
        '
        'Cmb_DefaultLot
        '
        Me.Cmb_DefaultLot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_DefaultLot.FormattingEnabled = True
        Me.Cmb_DefaultLot.Items.AddRange(New Object() {"", "安徽快3", "福建快3", "广西快3", "甘肃快3", "贵州快3", "河北快3", "河南快3", "湖北快3", "吉林快3", "江苏快3", "江西快3", "上海快3", "内蒙快3", "青海快3"})
        Me.Cmb_DefaultLot.Location = New System.Drawing.Point(108, 59)
        Me.Cmb_DefaultLot.Name = "Cmb_DefaultLot"
        Me.Cmb_DefaultLot.Size = New System.Drawing.Size(133, 20)
        Me.Cmb_DefaultLot.TabIndex = 650
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "当前默认彩种："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(20, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "重设默认彩彩："
        '
        'Fm_sets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 276)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Fm_sets"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "设置"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Btn_fd As System.Windows.Forms.Button
    Friend WithEvents Tbx_rset As System.Windows.Forms.TextBox
    Friend WithEvents Tbx_cudir As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Tbx_currLot As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_DefaultLot As System.Windows.Forms.ComboBox
End Class
