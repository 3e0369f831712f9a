Partial Class frmMain
	Inherits System.Windows.Forms.Form

	Friend WithEvents TB2 As System.Windows.Forms.ToolBarButton
	Friend WithEvents TB5 As System.Windows.Forms.ToolBarButton
	Friend WithEvents TB1 As System.Windows.Forms.ToolBarButton
	Friend WithEvents toolBar1 As System.Windows.Forms.ToolBar
	Friend WithEvents imgList As System.Windows.Forms.ImageList
	Friend WithEvents label1 As System.Windows.Forms.Label
	Friend WithEvents TB6 As System.Windows.Forms.ToolBarButton
	Friend WithEvents PrintCell1 As AxPrintLib.AxPrintCell
	Friend WithEvents linkLabel1 As System.Windows.Forms.LinkLabel
	Friend WithEvents TB7 As System.Windows.Forms.ToolBarButton

	Private components As System.ComponentModel.IContainer

	''' <summary>
	'''  Clean up any resources being used.
	''' </summary>
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		Me.label1 = New System.Windows.Forms.Label
		Me.imgList = New System.Windows.Forms.ImageList(Me.components)
		Me.toolBar1 = New System.Windows.Forms.ToolBar
		Me.TB1 = New System.Windows.Forms.ToolBarButton
		Me.TB2 = New System.Windows.Forms.ToolBarButton
		Me.TB5 = New System.Windows.Forms.ToolBarButton
		Me.TB6 = New System.Windows.Forms.ToolBarButton
		Me.TB7 = New System.Windows.Forms.ToolBarButton
		Me.linkLabel1 = New System.Windows.Forms.LinkLabel
		Me.PrintCell1 = New AxPrintLib.AxPrintCell
		CType(Me.PrintCell1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		' 
		' label1
		' 
		Me.label1.Location = New System.Drawing.Point(0, 56)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(424, 32)
		Me.label1.TabIndex = 3
		Me.label1.Text = "If you have any questions regarding this product use,please feel free to contact " & _
			"us at:"
		' 
		' imgList
		' 
		Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
		Me.imgList.ImageSize = New System.Drawing.Size(32, 32)
		Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imgList.TransparentColor = System.Drawing.Color.Transparent
		' 
		' toolBar1
		' 
		Me.toolBar1.AllowDrop = True
		Me.toolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
		Me.toolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.TB1, Me.TB2, Me.TB5, Me.TB6, Me.TB7})
		Me.toolBar1.DropDownArrows = True
		Me.toolBar1.ImageList = Me.imgList
		Me.toolBar1.Name = "toolBar1"
		Me.toolBar1.ShowToolTips = True
		Me.toolBar1.Size = New System.Drawing.Size(418, 41)
		Me.toolBar1.TabIndex = 4
		' 
		' TB1
		' 
		Me.TB1.ImageIndex = 1
		Me.TB1.Tag = "Grid"
		' 
		' TB2
		' 
		Me.TB2.ImageIndex = 0
		Me.TB2.Tag = "Feature"
		' 
		' TB5
		' 
		Me.TB5.ImageIndex = 2
		Me.TB5.Tag = "Application"
		' 
		' TB6
		' 
		Me.TB6.ImageIndex = 5
		Me.TB6.Tag = "About"
		' 
		' TB7
		' 
		Me.TB7.ImageIndex = 6
		Me.TB7.Tag = "Exit"
		' 
		' linkLabel1
		' 
		Me.linkLabel1.Location = New System.Drawing.Point(160, 72)
		Me.linkLabel1.Name = "linkLabel1"
		Me.linkLabel1.Size = New System.Drawing.Size(152, 16)
		Me.linkLabel1.TabIndex = 5
		Me.linkLabel1.TabStop = True
		Me.linkLabel1.Text = "support@vendor.example"
		' 
		' PrintCell1
		' 
		Me.PrintCell1.Enabled = True
		Me.PrintCell1.Location = New System.Drawing.Point(40, 56)
		Me.PrintCell1.Name = "PrintCell1"
		Me.PrintCell1.OcxState = CType(resources.GetObject("PrintCell1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.PrintCell1.Size = New System.Drawing.Size(32, 32)
		Me.PrintCell1.TabIndex = 6
		' 
		' frmMain
		' 
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(418, 93)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.PrintCell1, Me.linkLabel1, Me.label1, Me.toolBar1})
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMain"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "PrintCell Demo For Vb.Net"
		CType(Me.PrintCell1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
