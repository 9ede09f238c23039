Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BridgeFileConverter.BridgeFileConverterForm
        End Sub
    End Class
End Namespace
