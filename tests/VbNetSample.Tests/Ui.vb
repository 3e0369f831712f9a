''' <summary>Drives the forms as a user does: clicks, then handles the window that opens.</summary>
Friend Module Ui

    Public Function Find(ByVal parent As Control, ByVal name As String) As Control
        Return parent.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Runs click; when a window titled title opens, hands it to check, then closes it. Returns
    ''' whether it opened. A failure in check is thrown once click has returned.
    ''' </summary>
    Public Function WhenShown(ByVal title As String, ByVal check As Action(Of Form), ByVal click As Action) As Boolean
        Dim shown As Boolean = False
        Dim failure As Exception = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub(s, e)
                    For Each form As Form In Application.OpenForms
                        If form.Text <> title OrElse Not form.Visible Then Continue For
                        timer.Stop()
                        shown = True
                        Try
                            check(form)
                        Catch ex As Exception
                            failure = ex
                        End Try
                        form.Close()
                        Return
                    Next
                End Sub
            timer.Start()
            click()
        End Using
        If failure IsNot Nothing Then Throw failure
        Return shown
    End Function

    ''' <summary>Clicks the toolbar button at index, as ToolBar does for a mouse click.</summary>
    Public Sub ClickToolBar(ByVal bar As ToolBar, ByVal index As Integer)
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(bar, New Object() {New ToolBarButtonClickEventArgs(bar.Buttons(index))})
    End Sub

End Module
