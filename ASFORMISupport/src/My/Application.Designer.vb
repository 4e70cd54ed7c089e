Namespace My

    ' The startup code Visual Basic generates for a Windows Forms program: Form1 is the main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ASFORMISupport.Form1
        End Sub
    End Class

End Namespace
