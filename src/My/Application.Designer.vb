Option Strict On
Option Explicit On

Namespace My

    ' Démarrage par My.Application : FrmPrinc est la fenêtre principale
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.RegExplore.FrmPrinc
        End Sub

    End Class

End Namespace
