Public Class FormJobs
    <Fact>
    Public Sub InputTypeSetsExtensionAndOtherOutputs()
        Using s As New Session
            s.Form.optBaron.Checked = True
            Assert.Equal("ppl", s.Form.sExtension)
            Assert.Equal({True, False, True, True, True}, s.Outputs())
        End Using
    End Sub
End Class
