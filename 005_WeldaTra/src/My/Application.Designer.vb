Namespace My
    ' The start: the splash is the main form, and AppState.frmSplsh is the instance that is shown.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Global.Support.AppState.frmSplsh = New Global.WeldaTra.frmSplash()
            Me.MainForm = Global.Support.AppState.frmSplsh
        End Sub
    End Class
End Namespace
