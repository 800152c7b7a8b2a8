Namespace My

    ' The compiler makes Sub Main and the rest of MyApplication for MyType WindowsForms.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Cijfers2.Form1
        End Sub

        ' Mono leaves the labels with a Fixed3D border blank unless text is drawn the compatible way.
        Protected Shared Shadows Function UseCompatibleTextRendering() As Boolean
            Return True
        End Function
    End Class
End Namespace
