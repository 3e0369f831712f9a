''' <summary>
''' Builds a one-page résumé form on the PrintCell1 control and opens its preview when Button1 is
''' clicked. fnInitApplication makes every call on that one control in a fixed order: first the grid
''' size, unit and margins, then column widths and row heights, then merged regions, label text and
''' title font, a picture, and finally grid lines. Cells are addressed as row, then column, and each
''' label in a merged region is written to that region's top-left cell.
''' </summary>
Public Class frmApplication
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Private Function fnInitApplication()
        Dim i As Integer, j As Integer
        ' Last row and column indices, one less than the 10 rows and 13 columns set below; the
        ' merge and grid-line calls use them as the far edges.
        Dim intMaxRow As Integer = 9, intMaxCol As Integer = 12

        '设置行列数     
        PrintCell1.SetRows(10)
        PrintCell1.SetCols(13)
        '设置度量单位
        PrintCell1.SetUnit(1)
        '设置页面的页边距
        PrintCell1.SetBorder(10, 20, 10, 20)
        '设置各行列的大小
        PrintCell1.SetColWidth(0, 1200)
        PrintCell1.SetColWidth(1, 1200)

        PrintCell1.SetColWidth(3, 400)
        PrintCell1.SetColWidth(4, 400)
        PrintCell1.SetColWidth(6, 1200)
        PrintCell1.SetColWidth(7, 400)
        PrintCell1.SetColWidth(8, 400)

        PrintCell1.SetRowHeight(0, 1200)
        PrintCell1.SetRowHeight(1, 600)
        PrintCell1.SetRowHeight(2, 600)
        PrintCell1.SetRowHeight(3, 600)
        PrintCell1.SetRowHeight(4, 600)
        PrintCell1.SetRowHeight(5, 1200)
        PrintCell1.SetRowHeight(6, 600)
        PrintCell1.SetRowHeight(7, 4200)
        PrintCell1.SetRowHeight(8, 600)
        PrintCell1.SetRowHeight(9, 3000)
        '合并单元格
        PrintCell1.MergeCells(0, 0, 0, intMaxCol)

        PrintCell1.MergeCells(1, 1, 1, 2)
        PrintCell1.MergeCells(1, 3, 1, 4)
        PrintCell1.MergeCells(1, 5, 1, 6)
        PrintCell1.MergeCells(1, 7, 1, 8)
        PrintCell1.MergeCells(1, 9, 1, 10)
        ' Reserves rows 1–4 of columns 11–12 as one block, whose top-left cell (1,11) receives the
        ' picture further down.
        PrintCell1.MergeCells(1, 11, 4, intMaxCol)

        ' The address label in column 0 spans rows 2–4, so the postal code, e-mail, phone and fax
        ' rows sit beside it.
        PrintCell1.MergeCells(2, 0, 4, 0)
        PrintCell1.MergeCells(2, 1, 2, 10)

        PrintCell1.MergeCells(3, 2, 3, 5)
        PrintCell1.MergeCells(3, 7, 3, 10)
        PrintCell1.MergeCells(4, 2, 4, 5)
        PrintCell1.MergeCells(4, 7, 4, 10)

        PrintCell1.MergeCells(5, 1, 5, intMaxCol)
        PrintCell1.MergeCells(6, 1, 6, 5)
        PrintCell1.MergeCells(6, 6, 6, intMaxCol)
        ' Column 0 of rows 6 and 7 becomes one label cell: row 6 holds the headings and the tall
        ' row 7 (height 4200) holds the entries.
        PrintCell1.MergeCells(6, 0, 7, 0)
        PrintCell1.MergeCells(7, 1, 7, 5)
        PrintCell1.MergeCells(7, 6, 7, intMaxCol)
        PrintCell1.MergeCells(8, 1, 8, 5)
        PrintCell1.MergeCells(8, 6, 8, 9)
        PrintCell1.MergeCells(8, 10, 8, intMaxCol)

        PrintCell1.MergeCells(8, 0, 9, 0)
        PrintCell1.MergeCells(9, 1, 9, 5)
        PrintCell1.MergeCells(9, 6, 9, 9)
        PrintCell1.MergeCells(9, 10, 9, intMaxCol)

        '设置单元格内容
        '第一列
        PrintCell1.SetCellText(0, 0, "个人简历", 4)
        PrintCell1.SetCellText(1, 0, "姓名", 4)
        PrintCell1.SetCellText(1, 3, "性别", 4)
        PrintCell1.SetCellText(1, 7, "年龄", 4)
        PrintCell1.SetCellText(2, 0, "地 址", 4)
        PrintCell1.SetCellText(3, 1, "邮政编码", 4)
        PrintCell1.SetCellText(3, 6, "电子邮件", 4)
        PrintCell1.SetCellText(4, 1, "电    话", 4)
        PrintCell1.SetCellText(4, 6, "传    真", 4)
        PrintCell1.SetCellText(5, 0, "应聘" & vbCrLf & vbCrLf & "职位", 4)
        PrintCell1.SetCellText(6, 0, "教 育", 4)
        PrintCell1.SetCellText(6, 1, "时  间", 4)
        PrintCell1.SetCellText(6, 6, "工作单位", 4)
        ' Line breaks between the characters stack this label vertically inside the column 0 cell
        ' that spans rows 8–9.
        PrintCell1.SetCellText(8, 0, "工" & vbCrLf & vbCrLf & "作" & vbCrLf & vbCrLf & "经" & vbCrLf & vbCrLf & "历", 4)
        PrintCell1.SetCellText(8, 1, "时  间", 4)
        PrintCell1.SetCellText(8, 6, "工作单位", 4)
        PrintCell1.SetCellText(8, 10, "职务", 4)

        ' 标题设置
        PrintCell1.SetCellFontSize(0, 0, 22)
        PrintCell1.SetCellFontStyle(0, 0, 1)

        PrintCell1.SetCellPictureFile(1, 11, Application.StartupPath & "\images\title.ico", 4)


        ' Lines are drawn over the whole 0..9 by 0..12 range, then cleared on row 0, which leaves
        ' the title without a border; swapping the two calls would redraw them.
        PrintCell1.DrawGridLine(0, 0, intMaxRow, intMaxCol, 0, 1, 0)
        PrintCell1.ClearGridLine(0, 0, 0, intMaxCol)
        PrintCell1.PreView(1)

    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        fnInitApplication()

    End Sub

    ''' <summary>
    ''' The handler is empty, so the grid is configured only when Button1 runs fnInitApplication.
    ''' </summary>
    Private Sub frmApplication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
