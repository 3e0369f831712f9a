''' <summary>
''' Each test opens a sample form, changes it as a user would, and checks the print windows or the
''' PrintCell control. The click that opens a modal window runs inside WhenShown, which hands the
''' window to a check and closes it. Values are captured inside those checks and asserted only after
''' WhenShown returns.
''' </summary>
Public Class SampleTests

    <Fact>
    Public Sub ResumePreviewShowsTheLaidOutForm()
        Using form As New VbNetSample.frmApplication
            form.Show()
            Dim cell As AxPrintLib.AxPrintCell = Find(form, "PrintCell1")
            Dim pageShown As Boolean = False
            ' The page image can only be seen while the preview is open, so it is captured here
            ' and asserted afterwards.
            Assert.True(WhenShown("Print preview",
                Sub(preview) pageShown = CType(Find(preview, "page"), PictureBox).Image IsNot Nothing,
                Sub() CType(Find(form, "Button1"), Button).PerformClick()))
            Assert.True(pageShown)
            ' 10 and 13 are the sizes fnInitApplication passes to SetRows and SetCols.
            Assert.Equal(10, cell.GetRows())
            Assert.Equal(13, cell.GetCols())
            Assert.Equal("个人简历", cell.GetCellText(0, 0))
        End Using
    End Sub

    <Fact>
    Public Sub PreviewOptionsDisableButtonsAndTabsAndSetIcons()
        Using form As New VbNetSample.frmFeature
            form.Show()
            CType(Find(form, "chkToolBar3"), CheckBox).Checked = False
            CType(Find(form, "chkTab2"), CheckBox).Checked = False
            CType(Find(form, "chkIco1"), CheckBox).Checked = True
            CType(Find(form, "chkIco2"), CheckBox).Checked = True
            Dim buttons As Boolean() = Nothing, tabs As Boolean() = Nothing
            Dim icons As Boolean = False
            Assert.True(WhenShown("Print preview",
                Sub(preview)
                    Dim toolBar As ToolStrip = Find(preview, "toolBar")
                    ' With chkToolBar3 unchecked, only the item at index 2 is expected to be
                    ' disabled.
                    buttons = {toolBar.Items(0).Enabled, toolBar.Items(2).Enabled, toolBar.Items(3).Enabled}
                    icons = toolBar.Items(4).Image IsNot Nothing
                    ' Print setup opens from toolbar item 0 inside the preview's check, so the
                    ' preview stays open while the setup window is checked.
                    Assert.True(WhenShown("Print setup",
                        Sub(setup)
                            Dim pages = CType(Find(setup, "tabs"), TabControl).TabPages
                            tabs = {pages(0).Enabled, pages(1).Enabled}
                            ' The test passes only if both the toolbar image and the first tab's
                            ' image index are set.
                            icons = icons And pages(0).ImageIndex >= 0
                        End Sub,
                        Sub() toolBar.Items(0).PerformClick()))
                End Sub,
                Sub() CType(Find(form, "Button2"), Button).PerformClick()))
            Assert.Equal({True, False, True}, buttons)
            Assert.Equal({True, False}, tabs)
            Assert.True(icons)
        End Using
    End Sub

    <Fact>
    Public Sub MainToolBarOpensTheSamplesShowsAboutAndExits()
        Dim main As New VbNetSample.frmMain
        main.Show()
        Dim bar As ToolBar = Find(main, "toolBar1")
        ClickToolBar(bar, 1)
        ClickToolBar(bar, 2)
        ' Form names are captured before closing, because closed forms drop out of OpenForms.
        Dim opened = Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name).ToList()
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x IsNot main).ToList()
            f.Close()
        Next
        Assert.Contains("frmFeature", opened)
        Assert.Contains("frmApplication", opened)
        ' The check is empty: only the window's opening matters.
        Assert.True(WhenShown("About PrintCell", Sub(about) Return, Sub() ClickToolBar(bar, 3)))
        ClickToolBar(bar, 4)
        ' Toolbar button 4 is expected to close and dispose the main form.
        Assert.True(main.IsDisposed)
    End Sub

End Class
