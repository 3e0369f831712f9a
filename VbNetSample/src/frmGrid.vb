' Loads a table chosen in ComboBox1 from the nwind.mdb Jet database under the application's DB
' folder into DataGrid2, then copies that grid into PrintCell1 and previews it. Load opens one
' shared connection and sets the combo index, which raises SelectedIndexChanged so fnInitOleDb
' binds the first table. Button1 sets page headers, footer and margins, calls fnInitFillGrid to
' copy the bound table into cells, and applies the checkbox options. A table must already be bound
' before printing, because fnInitFillGrid reads DataGrid2.DataSource.
Partial Public Class frmGrid
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    ''' <summary>
    ''' Opened once in Load and left open, so every later table query reuses it.
    ''' </summary>
    Private MyConn As System.Data.OleDb.OleDbConnection
    Private MyDa As System.Data.OleDb.OleDbDataAdapter
    Private MyDs As System.Data.DataSet

    Private Sub frmGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyConnstr As String
        MyConnstr = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" + Application.StartupPath + "\DB\nwind.mdb;Persist Security Info=False"
        MyConn = New System.Data.OleDb.OleDbConnection(MyConnstr)
        MyConn.Open()
        ' Changing the index raises SelectedIndexChanged, so the connection must already be open
        ' here.
        Me.ComboBox1.SelectedIndex = 0


    End Sub
    Private Function fnInitFillGrid()
        Dim i As Integer
        Dim colIndex As Integer
        Dim rowIndex As Integer
        Dim tmpdt As System.Data.DataTable
        Dim strColName As String
        Dim rowcnt As Integer
        Dim rowcntcolor As Integer
        ' Expects the DataTable bound by fnInitOleDb; with nothing bound, tmpdt is Nothing.
        tmpdt = DataGrid2.DataSource
        ' Row 0 holds column names, so data row r is printed on row r+1.
        Me.PrintCell1.SetRows(tmpdt.Rows.Count + 1)
        Me.PrintCell1.SetCols(tmpdt.Columns.Count)
        Me.PrintCell1.SetHeader(Me.DataGrid2.CaptionText.ToString, "L", "宋体", 12, 0, False, False, False, False)
        For i = 0 To tmpdt.Columns.Count - 1
            Me.PrintCell1.SetColWidth(i, 1600)
            strColName = tmpdt.Columns(i).ColumnName
            Me.PrintCell1.SetCellText(0, i, strColName, 1)
        Next i
        ' Runs to Rows.Count inclusive so the last printed row is also coloured. With 2 data rows,
        ' rows 0 and 2 get &HFF8080 and row 1 gets &HFF80FF, and the last pass exits before
        ' writing text.
        For rowIndex = 0 To tmpdt.Rows.Count
            If rowcntcolor Mod 2 = 0 Then
                Me.PrintCell1.SetRowBackColor(rowIndex, &HFF8080)
            Else
                Me.PrintCell1.SetRowBackColor(rowIndex, &HFF80FF)
            End If
            If rowIndex = tmpdt.Rows.Count Then Exit For
            rowcntcolor = rowcntcolor + 1
            For colIndex = 0 To tmpdt.Columns.Count - 1
                ' Text comes from the grid's cell in its current view, while the loop bounds come
                ' from the table.
                Me.PrintCell1.SetCellText(rowIndex + 1, colIndex, Me.DataGrid2.Item(rowIndex, colIndex).ToString, 1)
            Next colIndex
        Next rowIndex
    End Function
    Private Function fnInitOleDb(ByVal strTableName As String)
        Dim strSql As String
        ' Brackets keep a name with spaces as one identifier, and doubling "]" stops it ending the
        ' bracket early.
        strSql = "Select * from [" + strTableName.Replace("]", "]]") + "]"
        MyDa = New System.Data.OleDb.OleDbDataAdapter(strSql, MyConn)
        MyDs = New System.Data.DataSet(strTableName)
        MyDa.Fill(MyDs)
        DataGrid2.SetDataBinding(MyDs.Tables(0), "")
        ' The caption becomes the table title that fnInitFillGrid prints.
        DataGrid2.CaptionText = strTableName
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.PrintCell1.SetHeader("DataGrid表格数据打印演示", "C", "宋体", 18, 0, True, False, False, False)
        Me.PrintCell1.SetHeader("&D", "R", "宋体", 9, 0, False, False, False, False)
        Me.PrintCell1.SetFooter("&P" & "/" & "&S", "C", "宋体", 12, 0, True, False, False, False)
        Me.PrintCell1.SetUnit(1)
        Me.PrintCell1.SetBorder(12, 18, 12, 10)
        ' Runs before DrawGridLine, which takes its range from the counts set by SetRows and
        ' SetCols.
        fnInitFillGrid()
        If chkRow.Checked Then
            Me.PrintCell1.ShowTopHeader = True
        Else
            Me.PrintCell1.ShowTopHeader = False
        End If
        If chkCol.Checked Then
            Me.PrintCell1.ShowLeftHeader = True
        Else
            Me.PrintCell1.ShowLeftHeader = False
        End If
        If chkRowAlway.Checked Then
            Me.PrintCell1.ShowTopHeaderAlway = True
        Else
            Me.PrintCell1.ShowTopHeaderAlway = False
        End If
        If chkWidthCenter.Checked Then
            Me.PrintCell1.WidthCenter = True
        Else
            Me.PrintCell1.WidthCenter = False
        End If
        If chkHeightCenter.Checked Then
            Me.PrintCell1.HeightCenter = True
        Else
            Me.PrintCell1.HeightCenter = False
        End If
        If chkGrid.Checked Then
            Me.PrintCell1.ShowGrid = True
            ' Draws lines over every cell, from (0,0) to the last row and column.
            Me.PrintCell1.DrawGridLine(0, 0, (Me.PrintCell1.GetRows - 1), (Me.PrintCell1.GetCols - 1), 0, 1, 0)
        Else
            Me.PrintCell1.ShowGrid = False
        End If
        Me.PrintCell1.PreView(1)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        fnInitOleDb(Me.ComboBox1.SelectedItem.ToString)
    End Sub
End Class
