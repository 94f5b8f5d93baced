Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PBrushVb8.frmPBrush
        End Sub
    End Class
End Namespace
