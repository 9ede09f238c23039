''' <summary>One test for each job of the form, then the rules and error paths those jobs rest on.</summary>
Public Class FormJobs
    ''' <summary>
    ''' Exact text the form puts in the list when nothing matches; tests compare list items with it
    ''' as a whole string.
    ''' </summary>
    Const NotFound As String = "NO FILES WITH SELECTED EXTENSION WAS FOUND IN PATH"

    <Fact>
    Public Sub StartPresetsLastFolderFromIniBesideProgramAndShowsVersions()
        Dim sIni As String
        Using s As New Session
            ' Session's timer answers each modal box with OK when nothing is queued, so the first
            ' caption recorded is the box Load shows.
            Assert.Equal("The used program versions", s.Captions(0))
            ' Session reads Form.sInfo right after Show and before replacing it, so Loaded is what
            ' Load preset; with no ini beside the program it is empty.
            Assert.Equal("", s.Loaded)
            sIni = s.ProgramIni
        End Using
        ' An ini written beside the program between two sessions must become the next session's
        ' preset folder; Finally removes it so later sessions again start empty.
        IO.File.WriteAllText(sIni, "/data/club")
        Try
            Using s As New Session
                Assert.Equal("/data/club", s.Loaded)
            End Using
        Finally
            IO.File.Delete(sIni)
        End Try
    End Sub

    <Fact>
    Public Sub EachInputTypeSetsExtensionAndAllOtherOutputs()
        Using s As New Session
            Dim exts = {"pbn", "ppl", "txt", "lin", "dlm"}
            ' Each choice must leave every output box checked except that type's own, e.g. i = 2
            ' (txt) gives {True, True, False, True, True}.
            For i = 4 To 0 Step -1                      ' pbn last: it is checked at start
                s.Options(i).Checked = True
                Assert.Equal(exts(i), s.Form.sExtension)
                Assert.Equal(Session.AllBut(i), s.Outputs())
            Next
            s.Form.optFinesse.Checked = True
            ' Captions gather over the whole session, so this asserts the caption once in all,
            ' though txt was chosen both in the loop and here.
            Assert.Equal(1, s.Captions.Where(Function(c) c = "DF files will have check mark").Count())
        End Using
    End Sub

    <Fact>
    Public Sub CheckingTheInputTypesOwnOutputIsUndone()
        Using s As New Session
            For i = 0 To 4
                s.Options(i).Checked = True
                ' The form must undo this, keeping the outputs at AllBut(i).
                s.Boxes(i).CheckState = CheckState.Checked  ' as a click does
                Assert.Equal(Session.AllBut(i), s.Outputs())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RootFolderListsChosenTypeWithOrWithoutSubfolders()
        Using s As New Session
            Dim sAtRoot = s.Make("a.pbn"), sInSub = s.Make("sub/b.pbn")
            s.Make("c.ppl")
            s.Form.btnMultiple.PerformClick()
            ' Listed sorts ordinally, so the root file comes before the one under sub; c.ppl is
            ' left out because pbn is the input type.
            Assert.Equal({sAtRoot, sInSub}, s.Listed(True))
            Assert.True(s.Form.btnStart.Visible)
            ' A search writes the searched folder into the form's ini, which Session moved into
            ' the temporary folder.
            Assert.Equal(s.Folder, IO.File.ReadAllText(s.Form.sIniFileName))

            s.Form.chkIncludeSubfolders.Checked = False
            s.Form.chkAll.Checked = False
            s.Form.btnMultiple.PerformClick()
            ' Without subfolders only the root file is found, and with chkAll off it is listed but
            ' unchecked.
            Assert.Equal({sAtRoot}, s.Listed())
            Assert.Empty(s.Listed(True))
        End Using
    End Sub

    <Fact>
    Public Sub DeepFinesseChecksOnlyTextFilesWithAMarker()
        Using s As New Session
            s.Form.optFinesse.Checked = True
            Dim sDeal = s.Make("deal.txt", "[Board 1] Deal: N:AK.Q.J.T")
            Dim sLead = s.Make("sub/lead.txt", "Board 2" & vbCrLf & "Lead: S2")
            Dim sPlain = s.Make("plain.txt", "Contract: 4S, not after a line break; Lead mid-line")
            Dim sEmpty = s.Make("empty.txt")
            s.Form.btnMultiple.PerformClick()
            ' Every txt file is listed, even an empty one; only marked files end up checked.
            Assert.Equal({sDeal, sEmpty, sPlain, sLead}, s.Listed())
            ' deal.txt holds "Deal:" and lead.txt has "Lead:" at a line start; plain.txt, with
            ' "Lead" mid-line, and the empty file stay unchecked.
            Assert.Equal({sDeal, sLead}, s.Listed(True))
        End Using
    End Sub

    <Fact>
    Public Sub RootFolderWithoutMatchOrChoiceListsNothingToSend()
        Using s As New Session
            s.Form.optFinesse.Checked = True
            s.Make("a.pbn")
            s.Form.btnMultiple.PerformClick()
            ' A pbn file found while txt is the input counts as no match, and Start stays hidden.
            Assert.Equal({NotFound}, s.Listed())
            Assert.False(s.Form.btnStart.Visible)

            IO.File.Delete(s.Form.sIniFileName)
            ' With the ini gone the search shows a box; answering Cancel ends the search, leaves
            ' the list unchanged and writes no ini.
            s.Answer(Session.Press("Cancel"))
            s.Form.btnMultiple.PerformClick()
            Assert.Equal("Exiting find", s.Captions.Last())
            Assert.Equal({NotFound}, s.Listed())
            Assert.False(IO.File.Exists(s.Form.sIniFileName))

            s.Form.btnStop.PerformClick()               ' shows Start: the placeholder is still not sent
            s.Form.btnStart.PerformClick()
            ' Start must not hand the NotFound line on for converting.
            Assert.Empty(s.Sent())
        End Using
    End Sub

    <Fact>
    Public Sub SingleFileIsListedAndItsFolderKept()
        Using s As New Session
            s.Form.optFinesse.Checked = True
            Dim sTxt = s.Make("sub/notes.txt", "no marker here")
            s.Answer(Session.Pick(sTxt))
            s.Form.btnSingle.PerformClick()
            ' A picked txt file without a marker is listed with this suffix, unchecked, and Start
            ' stays hidden.
            Assert.Equal({sTxt & "             IS NOT A DEEP FINESSE FILE"}, s.Listed())
            Assert.Empty(s.Listed(True))
            Assert.False(s.Form.btnStart.Visible)
            ' The picked file's folder is saved, here the sub folder; the pbn pick below saves the
            ' start folder.
            Assert.Equal(IO.Path.Combine(s.Folder, "sub"), IO.File.ReadAllText(s.Form.sIniFileName))

            s.Form.optPBN.Checked = True
            Dim sPbn = s.Make("a.pbn")
            s.Answer(Session.Pick(sPbn))
            s.Form.btnSingle.PerformClick()
            Assert.Equal({sPbn}, s.Listed(True))
            Assert.True(s.Form.btnStart.Visible)
            Assert.Equal(s.Folder, IO.File.ReadAllText(s.Form.sIniFileName))
        End Using
    End Sub

    <Fact>
    Public Sub StartSendsOnlyCheckedFilesWithChosenTypes()
        Using s As New Session
            Dim sA = s.Make("a.pbn"), sB = s.Make("b.pbn")
            s.Form.btnMultiple.PerformClick()
            s.Form.myCheckedListbox.SetItemChecked(s.Form.myCheckedListbox.Items.IndexOf(sB), False)
            s.Form.btnStart.PerformClick()
            ' One printed line for each file sent, carrying the output types the form passed, the
            ' four besides pbn joined by ";" in box order.
            Assert.Equal({"KGBcodec stand-in: " & sA & " -> ppl;txt;lin;dlm"}, s.Sent())
            Assert.Equal("Ýou can select more files", s.Captions.Last())
            Assert.False(s.Form.btnStart.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithEmptyListOrNoOutputTypeSendsNothing()
        Using s As New Session
            ' Stop makes Start visible; Start on an empty list just shows the closing box.
            s.Form.btnStop.PerformClick()               ' Start shows before any search
            s.Form.btnStart.PerformClick()
            Assert.Equal("Ýou can select more files", s.Captions.Last())

            s.Make("a.pbn")
            s.Form.btnMultiple.PerformClick()
            For Each b In s.Boxes()
                b.Checked = False
            Next
            s.Form.btnStart.PerformClick()
            ' With no output box checked Start shows a box captioned "error" and sends nothing.
            Assert.Equal("error", s.Captions.Last())
            Assert.Empty(s.Sent())
        End Using
    End Sub

    <Fact>
    Public Sub EmergencyStopEndsRunAfterCurrentFile()
        Using s As New Session
            s.Make("a.pbn") : s.Make("b.pbn") : s.Make("c.pbn")
            s.Form.btnMultiple.PerformClick()
            ' The queued click runs only when the run yields, so the first file is sent and the
            ' other two are not.
            s.Form.BeginInvoke(Sub() s.Form.btnStop.PerformClick())    ' arrives at the run's first DoEvents
            s.Form.btnStart.PerformClick()
            Assert.Single(s.Sent())
            Assert.Equal("Manual stop", s.Captions.Last())
        End Using
    End Sub
End Class
