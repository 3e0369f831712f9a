Partial Public Class frmGrid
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    Friend WithEvents oleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConn As System.Data.OleDb.OleDbConnection
    Friend WithEvents oleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents oleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents oleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDs As System.Data.DataSet
    Friend WithEvents OleDbDa As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents PrintCell1 As AxPrintLib.AxPrintCell
    Friend WithEvents dataTable1 As System.Data.DataTable
    Friend WithEvents cmbTable As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    Friend WithEvents chkGrid As System.Windows.Forms.CheckBox
    Friend WithEvents chkWidthCenter As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkRow As System.Windows.Forms.CheckBox
    Friend WithEvents chkRowAlway As System.Windows.Forms.CheckBox
    Friend WithEvents chkHeightCenter As System.Windows.Forms.CheckBox
    Friend WithEvents chkCol As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGrid))
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.OleDbDa = New System.Data.OleDb.OleDbDataAdapter
        Me.oleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConn = New System.Data.OleDb.OleDbConnection
        Me.oleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.oleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.oleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDs = New System.Data.DataSet
        Me.dataTable1 = New System.Data.DataTable
        Me.cmbTable = New System.Windows.Forms.ComboBox
        Me.cmdPreview = New System.Windows.Forms.Button
        Me.PrintCell1 = New AxPrintLib.AxPrintCell
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.DataGrid2 = New System.Windows.Forms.DataGrid
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkGrid = New System.Windows.Forms.CheckBox
        Me.chkWidthCenter = New System.Windows.Forms.CheckBox
        Me.chkRow = New System.Windows.Forms.CheckBox
        Me.chkRowAlway = New System.Windows.Forms.CheckBox
        Me.chkHeightCenter = New System.Windows.Forms.CheckBox
        Me.chkCol = New System.Windows.Forms.CheckBox
        CType(Me.OleDbDs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintCell1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBox1
        '
        Me.groupBox1.Location = New System.Drawing.Point(8, 8)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(552, 56)
        Me.groupBox1.TabIndex = 1
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "外观"
        '
        'OleDbDa
        '
        Me.OleDbDa.DeleteCommand = Me.oleDbDeleteCommand1
        Me.OleDbDa.InsertCommand = Me.oleDbInsertCommand1
        Me.OleDbDa.SelectCommand = Me.oleDbSelectCommand1
        Me.OleDbDa.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Categories", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("CategoryID", "CategoryID"), New System.Data.Common.DataColumnMapping("CategoryName", "CategoryName"), New System.Data.Common.DataColumnMapping("Description", "Description"), New System.Data.Common.DataColumnMapping("Picture", "Picture")})})
        Me.OleDbDa.UpdateCommand = Me.oleDbUpdateCommand1
        '
        'oleDbDeleteCommand1
        '
        Me.oleDbDeleteCommand1.CommandText = "DELETE FROM Categories WHERE (CategoryID = ?) AND (CategoryName = ?) AND (Descrip" & _
                    "tion = ? OR ? IS NULL AND Description IS NULL) AND (Picture = ? OR ? IS NULL AN" & _
                    "D Picture IS NULL)"
        Me.oleDbDeleteCommand1.Connection = Me.OleDbConn
        Me.oleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CategoryID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CategoryName", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryName", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Picture", System.Data.OleDb.OleDbType.VarBinary, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Picture", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Picture1", System.Data.OleDb.OleDbType.VarBinary, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Picture", System.Data.DataRowVersion.Original, Nothing))
        '
        'oleDbInsertCommand1
        '
        Me.oleDbInsertCommand1.CommandText = "INSERT INTO Categories(CategoryName, Description, Picture) VALUES (?, ?, ?)"
        Me.oleDbInsertCommand1.Connection = Me.OleDbConn
        Me.oleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CategoryName", System.Data.OleDb.OleDbType.VarWChar, 15, "CategoryName"))
        Me.oleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.oleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Picture", System.Data.OleDb.OleDbType.VarBinary, 0, "Picture"))
        '
        'oleDbSelectCommand1
        '
        Me.oleDbSelectCommand1.CommandText = "SELECT CategoryID, CategoryName, Description, Picture FROM Categories"
        Me.oleDbSelectCommand1.Connection = Me.OleDbConn
        '
        'oleDbUpdateCommand1
        '
        Me.oleDbUpdateCommand1.CommandText = "UPDATE Categories SET CategoryName = ?, Description = ?, Picture = ? WHERE (Cate" & _
                    "goryID = ?) AND (CategoryName = ?) AND (Description = ? OR ? IS NULL AND Descri" & _
                    "ption IS NULL) AND (Picture = ? OR ? IS NULL AND Picture IS NULL)"
        Me.oleDbUpdateCommand1.Connection = Me.OleDbConn
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CategoryName", System.Data.OleDb.OleDbType.VarWChar, 15, "CategoryName"))
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Picture", System.Data.OleDb.OleDbType.VarBinary, 0, "Picture"))
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CategoryID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "CategoryID", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CategoryName", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CategoryName", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Description1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Description", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Picture", System.Data.OleDb.OleDbType.VarBinary, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Picture", System.Data.DataRowVersion.Original, Nothing))
        Me.oleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_Picture1", System.Data.OleDb.OleDbType.VarBinary, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Picture", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbDs
        '
        Me.OleDbDs.DataSetName = "NewDataSet"
        Me.OleDbDs.Locale = New System.Globalization.CultureInfo("zh-CN")
        Me.OleDbDs.Tables.AddRange(New System.Data.DataTable() {Me.dataTable1})
        '
        'dataTable1
        '
        Me.dataTable1.TableName = "Table1"
        '
        'cmbTable
        '
        Me.cmbTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTable.Items.AddRange(New Object() {"Categories", "Customers", "Employees", "OrderDetails", "Orders", "Products", "Shippers", "Suppliers"})
        Me.cmbTable.Location = New System.Drawing.Point(319, 79)
        Me.cmbTable.Name = "cmbTable"
        Me.cmbTable.Size = New System.Drawing.Size(144, 20)
        Me.cmbTable.TabIndex = 6
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(471, 79)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(72, 24)
        Me.cmdPreview.TabIndex = 5
        Me.cmdPreview.Text = "预览(&V)"
        '
        'PrintCell1
        '
        Me.PrintCell1.Enabled = True
        Me.PrintCell1.Location = New System.Drawing.Point(16, 56)
        Me.PrintCell1.Name = "PrintCell1"
        Me.PrintCell1.OcxState = CType(resources.GetObject("PrintCell1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PrintCell1.Size = New System.Drawing.Size(32, 32)
        Me.PrintCell1.TabIndex = 0
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"Categories", "Customers", "Employees", "OrderDetails", "Orders", "Products", "Shippers", "Suppliers"})
        Me.ComboBox1.Location = New System.Drawing.Point(320, 64)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(144, 20)
        Me.ComboBox1.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(472, 64)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "预览(&V)"
        '
        'DataGrid2
        '
        Me.DataGrid2.DataMember = ""
        Me.DataGrid2.DataSource = Me.dataTable1
        Me.DataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid2.Location = New System.Drawing.Point(8, 96)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.DataGrid2.Size = New System.Drawing.Size(552, 344)
        Me.DataGrid2.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkGrid, Me.chkWidthCenter, Me.chkRow, Me.chkRowAlway, Me.chkHeightCenter, Me.chkCol})
        Me.GroupBox2.Location = New System.Drawing.Point(8, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(552, 56)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "外观"
        '
        'chkGrid
        '
        Me.chkGrid.Location = New System.Drawing.Point(448, 24)
        Me.chkGrid.Name = "chkGrid"
        Me.chkGrid.Size = New System.Drawing.Size(96, 24)
        Me.chkGrid.TabIndex = 5
        Me.chkGrid.Text = "显示网格线"
        '
        'chkWidthCenter
        '
        Me.chkWidthCenter.Location = New System.Drawing.Point(280, 24)
        Me.chkWidthCenter.Name = "chkWidthCenter"
        Me.chkWidthCenter.Size = New System.Drawing.Size(80, 24)
        Me.chkWidthCenter.TabIndex = 3
        Me.chkWidthCenter.Text = "水平距中"
        '
        'chkRow
        '
        Me.chkRow.Checked = True
        Me.chkRow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRow.Location = New System.Drawing.Point(8, 24)
        Me.chkRow.Name = "chkRow"
        Me.chkRow.Size = New System.Drawing.Size(80, 24)
        Me.chkRow.TabIndex = 0
        Me.chkRow.Text = "显示行标"
        '
        'chkRowAlway
        '
        Me.chkRowAlway.Location = New System.Drawing.Point(168, 24)
        Me.chkRowAlway.Name = "chkRowAlway"
        Me.chkRowAlway.Size = New System.Drawing.Size(112, 24)
        Me.chkRowAlway.TabIndex = 2
        Me.chkRowAlway.Text = "每一页显示行标"
        '
        'chkHeightCenter
        '
        Me.chkHeightCenter.Location = New System.Drawing.Point(368, 24)
        Me.chkHeightCenter.Name = "chkHeightCenter"
        Me.chkHeightCenter.Size = New System.Drawing.Size(88, 24)
        Me.chkHeightCenter.TabIndex = 4
        Me.chkHeightCenter.Text = "垂直距中"
        '
        'chkCol
        '
        Me.chkCol.Checked = True
        Me.chkCol.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCol.Location = New System.Drawing.Point(88, 24)
        Me.chkCol.Name = "chkCol"
        Me.chkCol.Size = New System.Drawing.Size(88, 24)
        Me.chkCol.TabIndex = 1
        Me.chkCol.Text = "显示列标"
        '
        'frmGrid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(568, 445)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox2, Me.DataGrid2, Me.ComboBox1, Me.Button1, Me.PrintCell1})
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PrintCell Demo For Vb.Net"
        CType(Me.OleDbDs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintCell1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
