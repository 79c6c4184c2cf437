Namespace My

    Partial Friend Class MyApplication

        ' Module1 works on Form1's default instance, so that instance is the main form.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DaltaTo.Form1
        End Sub

    End Class

End Namespace
