Partial Class frmFeature
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFeature))
        Me.PrintCell1 = New AxPrintLib.AxPrintCell
        Me.Button2 = New System.Windows.Forms.Button
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.chkIco2 = New System.Windows.Forms.CheckBox
        Me.chkIco1 = New System.Windows.Forms.CheckBox
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.chkTab3 = New System.Windows.Forms.CheckBox
        Me.chkTab2 = New System.Windows.Forms.CheckBox
        Me.chkTab1 = New System.Windows.Forms.CheckBox
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.chkToolBar4 = New System.Windows.Forms.CheckBox
        Me.chkToolBar3 = New System.Windows.Forms.CheckBox
        Me.chkToolBar2 = New System.Windows.Forms.CheckBox
        Me.chkToolBar1 = New System.Windows.Forms.CheckBox
        CType(Me.PrintCell1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox3.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintCell1
        '
        Me.PrintCell1.Enabled = True
        Me.PrintCell1.Location = New System.Drawing.Point(192, 224)
        Me.PrintCell1.Name = "PrintCell1"
        Me.PrintCell1.OcxState = CType(resources.GetObject("PrintCell1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PrintCell1.Size = New System.Drawing.Size(32, 32)
        Me.PrintCell1.TabIndex = 8
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(285, 227)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 29)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "预览(&V)"
        '
        'groupBox3
        '
        Me.groupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkIco2, Me.chkIco1})
        Me.groupBox3.Location = New System.Drawing.Point(16, 152)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(352, 56)
        Me.groupBox3.TabIndex = 11
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "图标更换"
        '
        'chkIco2
        '
        Me.chkIco2.Location = New System.Drawing.Point(128, 24)
        Me.chkIco2.Name = "chkIco2"
        Me.chkIco2.TabIndex = 2
        Me.chkIco2.Tag = "2"
        Me.chkIco2.Text = "工具条图标"
        '
        'chkIco1
        '
        Me.chkIco1.Location = New System.Drawing.Point(16, 24)
        Me.chkIco1.Name = "chkIco1"
        Me.chkIco1.Size = New System.Drawing.Size(80, 24)
        Me.chkIco1.TabIndex = 0
        Me.chkIco1.Tag = "0"
        Me.chkIco1.Text = "TAB页图标"
        '
        'groupBox2
        '
        Me.groupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkTab3, Me.chkTab2, Me.chkTab1})
        Me.groupBox2.Location = New System.Drawing.Point(16, 80)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(352, 56)
        Me.groupBox2.TabIndex = 10
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "TAB页有效性设置"
        '
        'chkTab3
        '
        Me.chkTab3.Checked = True
        Me.chkTab3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTab3.Location = New System.Drawing.Point(168, 24)
        Me.chkTab3.Name = "chkTab3"
        Me.chkTab3.Size = New System.Drawing.Size(80, 24)
        Me.chkTab3.TabIndex = 2
        Me.chkTab3.Tag = "2"
        Me.chkTab3.Text = "页眉/页脚"
        '
        'chkTab2
        '
        Me.chkTab2.Checked = True
        Me.chkTab2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTab2.Location = New System.Drawing.Point(96, 24)
        Me.chkTab2.Name = "chkTab2"
        Me.chkTab2.Size = New System.Drawing.Size(80, 24)
        Me.chkTab2.TabIndex = 1
        Me.chkTab2.Tag = "1"
        Me.chkTab2.Text = "外观"
        '
        'chkTab1
        '
        Me.chkTab1.Checked = True
        Me.chkTab1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTab1.Location = New System.Drawing.Point(16, 24)
        Me.chkTab1.Name = "chkTab1"
        Me.chkTab1.Size = New System.Drawing.Size(80, 24)
        Me.chkTab1.TabIndex = 0
        Me.chkTab1.Tag = "0"
        Me.chkTab1.Text = "打印"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkToolBar4, Me.chkToolBar3, Me.chkToolBar2, Me.chkToolBar1})
        Me.groupBox1.Location = New System.Drawing.Point(16, 8)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(352, 56)
        Me.groupBox1.TabIndex = 9
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "工具条有效性设置"
        '
        'chkToolBar4
        '
        Me.chkToolBar4.Checked = True
        Me.chkToolBar4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkToolBar4.Location = New System.Drawing.Point(248, 24)
        Me.chkToolBar4.Name = "chkToolBar4"
        Me.chkToolBar4.Size = New System.Drawing.Size(56, 24)
        Me.chkToolBar4.TabIndex = 3
        Me.chkToolBar4.Tag = "3"
        Me.chkToolBar4.Text = "下页"
        '
        'chkToolBar3
        '
        Me.chkToolBar3.Checked = True
        Me.chkToolBar3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkToolBar3.Location = New System.Drawing.Point(168, 24)
        Me.chkToolBar3.Name = "chkToolBar3"
        Me.chkToolBar3.Size = New System.Drawing.Size(80, 24)
        Me.chkToolBar3.TabIndex = 2
        Me.chkToolBar3.Tag = "2"
        Me.chkToolBar3.Text = "上页"
        '
        'chkToolBar2
        '
        Me.chkToolBar2.Checked = True
        Me.chkToolBar2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkToolBar2.Location = New System.Drawing.Point(96, 24)
        Me.chkToolBar2.Name = "chkToolBar2"
        Me.chkToolBar2.Size = New System.Drawing.Size(80, 24)
        Me.chkToolBar2.TabIndex = 1
        Me.chkToolBar2.Tag = "1"
        Me.chkToolBar2.Text = "打印"
        '
        'chkToolBar1
        '
        Me.chkToolBar1.Checked = True
        Me.chkToolBar1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkToolBar1.Location = New System.Drawing.Point(16, 24)
        Me.chkToolBar1.Name = "chkToolBar1"
        Me.chkToolBar1.Size = New System.Drawing.Size(80, 24)
        Me.chkToolBar1.TabIndex = 0
        Me.chkToolBar1.Tag = "0"
        Me.chkToolBar1.Text = "打印设置"
        '
        'frmFeature
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(386, 279)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.groupBox3, Me.groupBox2, Me.groupBox1, Me.PrintCell1, Me.Button2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFeature"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PrintCell Demo For Vb.Net"
        CType(Me.PrintCell1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkToolBar1 As System.Windows.Forms.CheckBox
    Friend WithEvents PrintCell1 As AxPrintLib.AxPrintCell
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents chkToolBar2 As System.Windows.Forms.CheckBox
    Friend WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIco2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkToolBar3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIco1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTab3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTab2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkToolBar4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTab1 As System.Windows.Forms.CheckBox
    Friend WithEvents groupBox1 As System.Windows.Forms.GroupBox

End Class
