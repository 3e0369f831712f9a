' Reads the form's check boxes when Button2 is clicked and applies them to the PrintCell1 control.
' Toolbar buttons 0–3 and tabs 0–2 are each enabled or disabled to match their box. When their
' boxes are ticked, the tab and toolbar icons are replaced with files from the images folder
' beside the executable. A preview is then opened. Nothing is applied when a box changes, only on
' each click.
Imports AxPrintLib
Public Class frmFeature

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '工具条有效性设置
        If chkToolBar1.Checked Then
            ' Both branches call the control, so an unticked box actively disables its button
            ' instead of leaving its earlier state; chkToolBar1 maps to index 0 and chkToolBar4 to
            ' index 3.
            PrintCell1.SetToolBarEnabled(0, True)
        Else
            PrintCell1.SetToolBarEnabled(0, False)
        End If
        If chkToolBar2.Checked Then
            PrintCell1.SetToolBarEnabled(1, True)
        Else
            PrintCell1.SetToolBarEnabled(1, False)
        End If
        If chkToolBar3.Checked Then
            PrintCell1.SetToolBarEnabled(2, True)
        Else
            PrintCell1.SetToolBarEnabled(2, False)
        End If
        If chkToolBar4.Checked Then
            PrintCell1.SetToolBarEnabled(3, True)
        Else
            PrintCell1.SetToolBarEnabled(3, False)
        End If
        'TAB页有效性设置
        If chkTab1.Checked Then
            PrintCell1.SetTabEnabled(0, True)
        Else
            PrintCell1.SetTabEnabled(0, False)
        End If

        If chkTab2.Checked Then
            PrintCell1.SetTabEnabled(1, True)
        Else
            PrintCell1.SetTabEnabled(1, False)
        End If
        If chkTab3.Checked Then
            PrintCell1.SetTabEnabled(2, True)
        Else
            PrintCell1.SetTabEnabled(2, False)
        End If
        'TAB页图标更换
        If chkIco1.Checked Then
            ' Icons change only when the box is ticked, and unticking it later does not restore
            ' the earlier icons. For example, a startup path of C:\App gives
            ' C:\App\images\306.ico.
            PrintCell1.SetTabPictureFile(0, Application.StartupPath & "\images\306.ico")
            PrintCell1.SetTabPictureFile(1, Application.StartupPath & "\images\240.ico")
            PrintCell1.SetTabPictureFile(2, Application.StartupPath & "\images\Setting.ico")
        End If
        '工具条图标更换
        If chkIco2.Checked Then
            ' Five toolbar images, at indices 0–4, are replaced, one more than the four buttons
            ' whose enabled state is set above.
            PrintCell1.SetToolBarPictureFile(0, Application.StartupPath & "\images\070.ico")
            PrintCell1.SetToolBarPictureFile(1, Application.StartupPath & "\images\240.ico")
            PrintCell1.SetToolBarPictureFile(2, Application.StartupPath & "\images\left.ico")
            PrintCell1.SetToolBarPictureFile(3, Application.StartupPath & "\images\right.ico")
            PrintCell1.SetToolBarPictureFile(4, Application.StartupPath & "\images\241.ico")
        End If
        ' Runs last, so the preview opens only after all of the enable and icon changes above have
        ' been made.
        PrintCell1.PreView(1)

    End Sub

    ''' <summary>
    ''' Nothing is applied on load, so the control keeps its own settings until Button2 is first
    ''' clicked.
    ''' </summary>
    Private Sub frmFeature_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
