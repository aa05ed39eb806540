' Each test gets a new default frm_Main, the instance that the modules work on.
Public MustInherit Class MainFormTest
    Implements IDisposable

    Protected ReadOnly Form As frm_Main

    Protected Sub New()
        Global.FR_Interpreter.My.MyProject.Forms.frm_Main = Nothing
        Form = Global.FR_Interpreter.My.MyProject.Forms.frm_Main
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class
