Namespace My

    ' The start: My.Application opens the supplier window through its parameterless New().
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            ' Mono ends the program on an error in a window's event, where .NET on Windows lets it go on:
            ' the error is written to the console and the window stays.
            AddHandler Global.System.Windows.Forms.Application.ThreadException, Sub(sender, e) Console.Error.WriteLine(e.Exception)
            Me.MainForm = New Global.Proveedores.frm_Principal
        End Sub

    End Class

End Namespace
