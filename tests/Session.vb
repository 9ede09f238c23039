''' <summary>
''' Opens the form as the program does, with its own temporary start folder and ini file, keeps what
''' reaches KGBcodec's standard output, and answers each modal box from a timer: the boxes after
''' the version message get the queued answers in the order they open, the others get OK.
''' </summary>
Friend Class Session
    Implements IDisposable
    Public ReadOnly Form As New BridgeFileConverterForm
    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Public ReadOnly Captions As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New HashSet(Of Form)
    Private ReadOnly Out As New IO.StringWriter
    Private ReadOnly OldOut As IO.TextWriter = Console.Out
    Private WithEvents Clock As New Timer With {.Interval = 20}

    Sub New()
        IO.Directory.CreateDirectory(Folder)
        Console.SetOut(Out)
        Clock.Start()
        Form.Show()
        Form.sInfo = Folder
        Form.sIniFileName = IO.Path.Combine(Folder, "PBNCSV.ini")
    End Sub

    ''' <summary>Queues answers for the next boxes, e.g. Press("Cancel").</summary>
    Sub Answer(ParamArray acts As Action(Of Form)())
        For Each act In acts
            Answers.Enqueue(act)
        Next
    End Sub

    Shared Function Press(sButton As String) As Action(Of Form)
        Return Sub(box) box.Controls.OfType(Of Button)().First(Function(b) b.Text = sButton).PerformClick()
    End Function

    ''' <summary>Types a path into the file dialog's file name box and opens it.</summary>
    Shared Function Pick(sPath As String) As Action(Of Form)
        Return Sub(box)
                   box.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sPath
                   Press("Open")(box)
               End Sub
    End Function

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        Dim box = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso Not Answered.Contains(f))
        If box Is Nothing Then Return
        Answered.Add(box)
        Captions.Add(box.Text)
        If Captions.Count > 1 AndAlso Answers.Count > 0 Then Answers.Dequeue()(box) Else Press("OK")(box)
    End Sub

    ''' <summary>The lines KGBcodec printed, one for each file handed to it.</summary>
    Function Sent() As String()
        Return Out.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>Output boxes in the order pbn, ppl, txt, lin, dlm.</summary>
    Function Outputs() As Boolean()
        Return {Form.chkPBN.Checked, Form.chkBaron.Checked, Form.chkFinesse.Checked, Form.chkVueGraph.Checked, Form.chkDuplimate.Checked}
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
        Form.Close()
        Console.SetOut(OldOut)
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
