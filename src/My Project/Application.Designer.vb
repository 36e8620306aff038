Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PDFEngine4.fDetection
        End Sub

    End Class

End Namespace
