Partial Class frmApplication
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 来清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '必需的 Windows 窗体设计器变量。
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    Friend WithEvents PrintCell1 As AxPrintLib.AxPrintCell
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmApplication))
        Me.PrintCell1 = New AxPrintLib.AxPrintCell
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.PrintCell1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintCell1
        '
        Me.PrintCell1.Enabled = True
        Me.PrintCell1.Location = New System.Drawing.Point(24, 16)
        Me.PrintCell1.Name = "PrintCell1"
        Me.PrintCell1.OcxState = CType(resources.GetObject("PrintCell1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PrintCell1.Size = New System.Drawing.Size(32, 32)
        Me.PrintCell1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(80, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "简历预览(&V)"
        '
        'frmApplication
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(266, 71)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button1, Me.PrintCell1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApplication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PrintCell Demo For Vb.Net"
        CType(Me.PrintCell1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
