Option Strict On
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        ' MainForm is the main form, so the program ends when it closes.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SlideLauncherTouchFree.MainForm
        End Sub
    End Class

End Namespace
