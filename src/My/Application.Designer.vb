Namespace My

    Partial Friend Class MyApplication

        ' frm_Main is the default instance from My.Forms, the one the modules reach.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FR_Interpreter.My.MyProject.Forms.frm_Main
        End Sub
    End Class
End Namespace
