Namespace My

    'Start der Anwendung: Form_Updater ist das Hauptformular
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Updater.Form_Updater
        End Sub

    End Class

End Namespace
