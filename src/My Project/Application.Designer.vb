Namespace My

    ' The compiler supplies Main for MyType WindowsForms; this names the form it opens.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.datecalc.Form1
        End Sub

    End Class

End Namespace
