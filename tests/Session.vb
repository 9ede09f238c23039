''' <summary>
''' Opens the form as the program does, with its own temporary start folder and ini file, keeps what
''' reaches KGBcodec's standard output, and answers each modal box from a timer with the next
''' queued answer, or with OK when none is queued.
''' </summary>
Friend Class Session
    Implements IDisposable
    Public ReadOnly Form As New BridgeFileConverterForm
    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Public ReadOnly Captions As New List(Of String)
    Public ReadOnly Loaded As String                    ' the folder that Load preset
    Public ReadOnly ProgramIni As String                ' the ini file that Load looked for
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New HashSet(Of Form)  ' boxes answered and still open
    Private ReadOnly Out As New IO.StringWriter
    Private ReadOnly OldOut As IO.TextWriter = Console.Out
    Private WithEvents Clock As New Timer With {.Interval = 20}

    Sub New()
        IO.Directory.CreateDirectory(Folder)
        Console.SetOut(Out)
        Clock.Start()
        Form.Show()
        Loaded = Form.sInfo
        ProgramIni = Form.sIniFileName
        Form.sInfo = Folder
        Form.sIniFileName = IO.Path.Combine(Folder, "PBNCSV.ini")
    End Sub

    ''' <summary>Queues the answer for the next box, e.g. Press("Cancel").</summary>
    Sub Answer(act As Action(Of Form))
        Answers.Enqueue(act)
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
        AddHandler box.VisibleChanged, Sub() Answered.Remove(box)  ' a dialog's form is hidden, then shown again
        Captions.Add(box.Text)
        If Answers.Count > 0 Then Answers.Dequeue()(box) Else Press("OK")(box)
    End Sub

    ''' <summary>Writes a file under the start folder and gives its full path.</summary>
    Function Make(sName As String, Optional sText As String = "") As String
        Dim sPath = IO.Path.Combine(Folder, sName)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(sPath))
        IO.File.WriteAllText(sPath, sText)
        Return sPath
    End Function

    ''' <summary>The list's items, or only its checked ones, in sorted order.</summary>
    Function Listed(Optional bCheckedOnly As Boolean = False) As String()
        Dim items As IEnumerable = If(bCheckedOnly, CType(Form.myCheckedListbox.CheckedItems, IEnumerable), Form.myCheckedListbox.Items)
        Return items.Cast(Of Object)().Select(Function(o) CStr(o)).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>The lines KGBcodec printed, one for each file handed to it.</summary>
    Function Sent() As String()
        Return Out.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>Input options and output boxes, both in the order pbn, ppl, txt, lin, dlm.</summary>
    Function Options() As RadioButton()
        Return {Form.optPBN, Form.optBaron, Form.optFinesse, Form.optVueGraph, Form.optDuplimate}
    End Function

    Function Boxes() As CheckBox()
        Return {Form.chkPBN, Form.chkBaron, Form.chkFinesse, Form.chkVueGraph, Form.chkDuplimate}
    End Function

    ''' <summary>Which boxes are checked; AllBut gives what they should be for an input type.</summary>
    Function Outputs() As Boolean()
        Return Boxes().Select(Function(b) b.Checked).ToArray()
    End Function

    Shared Function AllBut(iInput As Integer) As Boolean()
        Return Enumerable.Range(0, 5).Select(Function(i) i <> iInput).ToArray()
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
        Form.Close()
        Console.SetOut(OldOut)
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
