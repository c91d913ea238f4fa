Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Run opens this form; closing it ends the program.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.VProDiagnostic.frmDiagnosticRules
        End Sub
    End Class
End Namespace
