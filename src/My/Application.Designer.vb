Namespace My

    'The start of the program. The compiler supplies the rest of MyApplication for MyType
    'WindowsForms; the first command-line argument picks the tool to show.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Dim tool As String = ""
            If Me.CommandLineArgs.Count > 0 Then tool = Me.CommandLineArgs(0).ToLower()
            Select Case tool
                Case "pop"
                    Me.MainForm = Global.Populous_Tools.frmPop
                Case "scan"
                    Me.MainForm = Global.Populous_Tools.frmScan
                Case Else
                    Me.MainForm = Global.Populous_Tools.frmHDR
            End Select
        End Sub
    End Class
End Namespace
