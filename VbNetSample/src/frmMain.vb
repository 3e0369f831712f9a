' Main toolbar window: each button's Tag picks an action, either opening a new non-modal demo
' form, calling About on PrintCell1, or closing this form, which ends Application.Run in Main.
Option Explicit
Imports system.IO
Imports System.Drawing.Printing
''' <summary>
''' Summary description for frmMain.
''' </summary>
Public Class frmMain

	<STAThread()> _
	Public Shared Sub Main()
		Application.Run(New frmMain())
	End Sub

	Public Sub New()

		InitializeComponent()

	End Sub

	Private Sub toolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolBar1.ButtonClick

		' A button whose Tag matches no case does nothing, and each click opens a fresh form
		' instance.
		Select Case e.Button.Tag

			Case "Application"
				Dim frm As New frmApplication
				frm.Show()
			Case "Feature"
				Dim frm As New frmFeature
				frm.Show()
			Case "Grid"
				Dim frm As New frmGrid
				frm.Show()
			Case "About"
				PrintCell1.About()
			Case "Exit"
				Me.Close()
		End Select

	End Sub

	Private Sub label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles label1.Click

	End Sub
End Class
