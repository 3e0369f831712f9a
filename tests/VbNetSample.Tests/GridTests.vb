''' <summary>
''' Opens frmGrid and checks that its grid starts on Categories with 8 rows, then selects
''' OrderDetails and clicks Button1; while the print preview is open, its toolbar's page label is
''' read. PrintCell1 should then hold a header row of column names plus one row per data row, over
''' two pages.
''' </summary>
Public Class GridTests

    <Fact>
    Public Sub GridPrintoutHoldsTheChosenTable()
        Using form As New VbNetSample.frmGrid
            form.Show()
            Dim grid As DataGrid = Find(form, "DataGrid2")
            Assert.Equal("Categories", grid.CaptionText)
            Assert.Equal(8, CType(grid.DataSource, DataTable).Rows.Count)
            CType(Find(form, "ComboBox1"), ComboBox).SelectedItem = "OrderDetails"
            ' The data source is read after OrderDetails is selected, so the counts and first
            ' value below are compared with that table.
            Dim table As DataTable = grid.DataSource
            Dim pages As String = Nothing
            Assert.True(WhenShown("Print preview",
                Sub(preview) pages = CType(Find(preview, "toolBar"), ToolStrip).Items(5).Text,
                Sub() CType(Find(form, "Button1"), Button).PerformClick()))
            Dim cell As AxPrintLib.AxPrintCell = Find(form, "PrintCell1")
            Assert.Equal(table.Rows.Count + 1, cell.GetRows())
            Assert.Equal(table.Columns.Count, cell.GetCols())
            Assert.Equal("OrderID", cell.GetCellText(0, 0))
            Assert.Equal("Discount", cell.GetCellText(0, 4))
            Assert.Equal(table.Rows(0)(0).ToString(), cell.GetCellText(1, 0))
            Assert.Equal("Page 1 / 2", pages)
        End Using
    End Sub

End Class
