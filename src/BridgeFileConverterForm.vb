Public Class BridgeFileConverterForm
    ''' <summary>
    ''' Must match optPBN being checked by default in the designer.
    ''' </summary>
    Public sExtension As String = "pbn"             ' Desired bridge file types
    Public sInfo As String = ""
    Public sStartFolder As String
    Public bEmergencyStop As Boolean = False
    Public sDFitem(3) As String                     ' to indentify deep finesse files
    Public bOK As Boolean                           ' are at least to output file types selected
    Public bShowOnce As Boolean                     ' A properMgbox must be shown

    Public bInhibit As Boolean  ' used in receiving data from class when we call subs or functions to set values
    Public sIniFileName As String = "" ' inifilname

    Private Sub btnMultiple_Click(sender As Object, e As EventArgs) Handles btnMultiple.Click

        Dim sFileType As String
        Dim sAllFiles() As String
        Dim aAllDirinSubfolder() As String
        Dim counter As Integer
        Dim countfiles As Integer           ' quite many files
        Dim countDirs As Integer            ' not necessarily many directories

        '                                               initialize
        On Error GoTo 0
        ' Start stays hidden if the dialog is cancelled, even though the old list is still shown.
        btnStart.Visible = False                        '         noting can be converted yet
        sFileType = "*." & sExtension
        myFolderBrowserDialog.Description = "Select starting folder for search. If you click 'Cancel', data comes from an ini-file. " &
                                            "Also if you click 'Ok' immediately the same happens. Default folder is: " & sInfo & ". You can select another folder " &
                                            "and then click 'OK'."
        myFolderBrowserDialog.ShowNewFolderButton = False '     no wish to create new folders
        If sInfo <> "" Then myFolderBrowserDialog.SelectedPath = sInfo
        If (myFolderBrowserDialog.ShowDialog() = DialogResult.OK) Then '           response OK or cancel from user
            sStartFolder = myFolderBrowserDialog.SelectedPath      ' user selected a folder
            sInfo = sStartFolder '                                     set global variable
            System.IO.File.WriteAllText(sIniFileName, sInfo) '         and write ini file
        Else
            MsgBox("No folder selected", vbCritical + vbOKOnly, "Exiting find") '       wish to the exit
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor '                                            users may walk away

        myCheckedListbox.Items.Clear() '                                                 initialize output

        '                                                   get array over files
        If (chkIncludeSubfolders.CheckState = CheckState.Checked) Then '                repeat logic if looked subfolders (checked)
            '
            '                                 1. at startfolder
            '                                 2. and all suquent subdirectories
            '
            sAllFiles = System.IO.Directory.GetFiles(sStartFolder, sFileType, System.IO.SearchOption.AllDirectories)        ' get files subfolder
            aAllDirinSubfolder = System.IO.Directory.GetDirectories(sStartFolder) '         get all directories from startfolder
            countDirs = aAllDirinSubfolder.GetUpperBound(0) - 1 '
        Else
            sAllFiles = System.IO.Directory.GetFiles(sStartFolder, sFileType, System.IO.SearchOption.TopDirectoryOnly) '     get files start folder
            countDirs = 1 '                ' not used, initialised only
        End If

        ' Upper bound plus one is the array length. With no files found the bound is -1 and the
        ' count is 0.
        countfiles = sAllFiles.GetUpperBound(0) + 1  '                                     get number of filenames found

        Debug.WriteLineIf(True, "BridgeFileConverter")
        Debug.WriteLineIf(True, "btnMultiple, the input file names are shown in list box")
        Debug.WriteLineIf(True, "Next starting KGBcodec.dll")
        Debug.WriteLineIf(True, "")

        If (sExtension = "txt") Then ' ' text files seem to be EVERYWHERE. This check hopefully will identify deep finesse files
            myProgressBar.Minimum = 0
            myProgressBar.Maximum = Math.Max(countfiles - 1, 0) ' a negative maximum throws when no file is found
            myProgressBar.Visible = True
            For counter = 0 To countfiles - 1
                My.Application.DoEvents()
                myProgressBar.Value = counter
                If fCheckTextFile(sAllFiles(counter)) Then
                    myCheckedListbox.Items.Add(sAllFiles(counter), chkAll.Checked)
                Else
                    ' Text files without a marker are still listed but left unchecked, whatever
                    ' chkAll says, so the user can check them by hand.
                    myCheckedListbox.Items.Add(sAllFiles(counter), False)
                End If
            Next
            myProgressBar.Visible = False
        Else
            For counter = 0 To countfiles - 1
                myCheckedListbox.Items.Add(sAllFiles(counter), chkAll.Checked)
            Next
        End If


        If myCheckedListbox.Items.Count = 0 Then
            ' The placeholder keeps the list from looking empty. Start stays hidden, so the
            ' placeholder is never sent to the codec.
            myCheckedListbox.Items.Add("NO FILES WITH SELECTED EXTENSION WAS FOUND IN PATH")
        Else
            btnStart.Visible = True '              only show start conversion button if at least something found
        End If
        Cursor.Current = Cursors.Default '                                          restore cursor
    End Sub

    Private Sub optPBN_CheckedChanged(sender As Object, e As EventArgs) Handles optPBN.CheckedChanged
        sExtension = "pbn"
        bOK = fSetCheckBoxes(1)
    End Sub

    Private Sub optBaron_CheckedChanged(sender As Object, e As EventArgs) Handles optBaron.CheckedChanged
        sExtension = "ppl"
        bOK = fSetCheckBoxes(2)
    End Sub

    Private Sub optFinesse_CheckedChanged(sender As Object, e As EventArgs) Handles optFinesse.CheckedChanged
        Dim s As String
        s = ""
        ' bShowOnce is set only at form load, so the note appears once per program run.
        If bShowOnce Then
            s = s & vbCrLf & "Deep Finesse has file extension 'txt'."
            s = s & vbCrLf & "Thus we must try to separate DF files"
            s = s & vbCrLf & "from ordinary text files. This will"
            s = s & vbCrLf & "take some time and not necessarily"
            s = s & vbCrLf & "be perfect"
            s = s & vbCrLf
            s = s & vbCrLf
            s = s & vbCrLf & "This text will not be shown any more"
            s = s & vbCrLf & "before you restart the program."
            MsgBox(s, vbOKOnly + vbInformation, "DF files will have check mark")
        End If
        bShowOnce = False
        sExtension = "txt"
        bOK = fSetCheckBoxes(3)
    End Sub

    Private Sub optVueGraph_CheckedChanged(sender As Object, e As EventArgs) Handles optVueGraph.CheckedChanged
        sExtension = "lin"
        bOK = fSetCheckBoxes(4)
    End Sub

    Private Sub optDuplimate_CheckedChanged(sender As Object, e As EventArgs) Handles optDuplimate.CheckedChanged
        sExtension = "dlm"
        bOK = fSetCheckBoxes(5)
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        bEmergencyStop = True
        btnStart.Visible = True
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Dim counter As Integer
        Dim filesinlist As Integer
        Dim countconverted As Integer
        Dim sIn As String
        Dim sT As String

        bEmergencyStop = False
        ' DoEvents inside the loop below lets button clicks through, so hiding Start keeps a
        ' second click from starting a nested conversion run.
        btnStart.Visible = False ' '               hide button to avoid multiple clicks from user
        sT = fSetOutputStrings() '                  checks that at least one file type was chosen
        ' An empty string means no output type was chosen and a message was already shown, so
        ' nothing is sent to the codec.
        If sT.Length = 0 Then
            Exit Sub
        End If
        KGBcodec.baron.fKGBSendTypesToConvert(sT) ' tell class what output filetypes to create
        filesinlist = myCheckedListbox.Items.Count ' get number of files to be converted
        myProgressBar.Minimum = 0
        myProgressBar.Maximum = Math.Max(filesinlist - 1, 0) ' a negative maximum throws on an empty list
        myProgressBar.Visible = True
        For counter = 0 To filesinlist - 1
            ' The conversion runs on the UI thread. DoEvents lets the Stop click set
            ' bEmergencyStop, which is tested after each file.
            My.Application.DoEvents()
            myProgressBar.Value = counter
            If myCheckedListbox.GetItemCheckState(counter) = CheckState.Checked Then
                ' The item text is the full path as it was added to the list.
                sIn = CStr(myCheckedListbox.Items(counter)) '  the checked files are converted
                KGBcodec.baron.fKGBdealConvert(sIn)
                countconverted = countconverted + 1
            End If
            If bEmergencyStop Then Exit For
        Next
        If bEmergencyStop Then
            MsgBox("You pressed emergency stop. Only " & countconverted.ToString & " files " &
                                        " of " & filesinlist.ToString & vbCrLf & "were converted.", vbOKOnly + vbInformation, "Manual stop")
        Else
            If bOK Then
                MsgBox("Conversion successfull", vbOKOnly + vbInformation, "Ýou can select more files")
            Else
                MsgBox("Thanks for using BridgeFileConverter!" & vbCrLf & "If you find errors please report to" & vbCrLf & "support@mail.example", vbOKOnly + vbInformation, "Conversion OK")
            End If
        End If
        myProgressBar.Visible = False
        ' Start reappears only through a new file selection or the Stop button.
        btnStart.Visible = False
    End Sub

    Private Sub BridgeFileConverterForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim s1, s2 As String
        Dim dCompiled As Date
        Me.Text = "Bridge file converter. Frontend to KGBcodec.dll. © John Sample, Sampletown, 2017."
        bInhibit = True 'compiler warning 
        myProgressBar.Visible = False
        sDFitem(0) = "Deal:"                                            ' identify deep finesse file
        ' The line break in front of the last three markers makes them match only at the start of
        ' a line. "Deal:" may match anywhere, including the first line.
        sDFitem(1) = vbCrLf & "Contract:"
        sDFitem(2) = vbCrLf & "OnLead:"
        sDFitem(3) = vbCrLf & "Lead"
        bShowOnce = True
        dCompiled = FileDateTime(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe")
        s1 = "Data input frontend was compiled " & dCompiled.ToString("s", System.Globalization.CultureInfo.CreateSpecificCulture("en-US"))
        ' The "s" format ends in ":ss", so cutting three characters drops the seconds from the
        ' shown build time.
        s1 = s1.Substring(0, s1.Length - 3)
        s2 = KGBcodec.baron.fMyVersion()
        s2 = s2.Substring(0, s2.Length - 3)
        MsgBox(s1 & vbCrLf & vbCrLf & s2, vbOKOnly + vbInformation, "The used program versions")
        ' The ini file sits next to the program and holds only the last used folder as plain text.
        ' When it is missing, sInfo stays empty and no folder is preset.
        sIniFileName = My.Application.Info.DirectoryPath & "\" & "PBNCSV.ini"
        If System.IO.File.Exists(sIniFileName) Then
            sInfo = System.IO.File.ReadAllText(sIniFileName)
        End If
    End Sub

    Private Function fCheckTextFile(sNa As String) As Boolean
        Dim iItem As Integer
        Dim counter As Integer
        Dim nfree As Integer
        Dim ifull As Integer
        Dim sInFile As String

        fCheckTextFile = True ' make assumption is a Deep finesse text file
        ifull = CInt(FileLen(sNa)) ' 
        sInFile = Space(ifull)
        nfree = FreeFile()  '                                     get new file handle
        FileOpen(nfree, sNa, OpenMode.Binary, OpenAccess.Read) '       OPEN READ
        ' In Binary mode FileGet reads as many characters as the string already holds, so the
        ' buffer is first filled with Space to the file length. An empty file gives an empty
        ' string, and the check returns False.
        FileGet(nfree, sInFile) '                                 READ
        FileClose(nfree)

        counter = 0 '                                       init
        ' The bounds 0 To 3 must match the four markers filled in at form load.
        For iItem = 0 To 3
            Debug.WriteLineIf(False, " iTEM " & iItem.ToString & "  " & sDFitem(iItem))
            ' InStr returns 0 when a marker is absent and a 1-based position otherwise, so the sum
            ' stays 0 only if none of the four markers occurs. Any single marker marks the file as
            ' Deep Finesse.
            counter = counter + InStr(1, sInFile, sDFitem(iItem)) '          is deep finesse item present?
        Next
        If counter = 0 Then
            fCheckTextFile = False
        End If
    End Function

    Private Sub btnSingle_Click(sender As Object, e As EventArgs) Handles btnSingle.Click
        '
        '                                           select a single specific file to convert
        Dim sOutSt As String
        Dim iPos As Integer
        Dim iLa As Integer
        Dim bDFisOK As Boolean

        myOpenFileDialog.DefaultExt = sExtension '              preset extension
        myOpenFileDialog.Filter = "Some bridge file|*." & sExtension
        myOpenFileDialog.Multiselect = False
        myOpenFileDialog.FileName = "" '                        set no preference for filename
        If sInfo <> "" Then myOpenFileDialog.InitialDirectory = sInfo
        If (myOpenFileDialog.ShowDialog() = DialogResult.OK) Then ''    did user select file or not
            myCheckedListbox.Items.Clear() '                    initialize output
            iPos = InStrRev(myOpenFileDialog.FileName, ".")
            ' InStrRev gives a 1-based position, used here as a 0-based index, so the substring
            ' starts just after the dot. Example: for "C:\a\b.pbn" the dot is at 7, and
            ' Substring(7, 3) is "pbn". Only three characters after the last dot are compared.
            sOutSt = myOpenFileDialog.FileName.Substring(iPos, 3)
            Debug.WriteLineIf(False, "btnSingle, the input file extension is: " & sOutSt)

            Debug.WriteLineIf(True, "BridgeFileConverter")
            Debug.WriteLineIf(True, "btnSingle, the input file name is: " & myOpenFileDialog.FileName)
            Debug.WriteLineIf(True, "Next starting KGBcodec.dll")
            Debug.WriteLineIf(True, "")

            If (sOutSt.ToLower = "txt") Then ' 'check if deep finesse text file
                bDFisOK = fCheckTextFile(myOpenFileDialog.FileName)
                If bDFisOK Then
                    myCheckedListbox.Items.Add(myOpenFileDialog.FileName, chkAll.Checked)
                    btnStart.Visible = True ' '             enable start if something found
                Else
                    myCheckedListbox.Items.Add(myOpenFileDialog.FileName & "             IS NOT A DEEP FINESSE FILE", False)
                End If
            Else
                myCheckedListbox.Items.Add(myOpenFileDialog.FileName, chkAll.Checked)
                btnStart.Visible = True ' '             enable start if something found 
            End If
            iLa = myOpenFileDialog.FileName.LastIndexOf(System.IO.Path.DirectorySeparatorChar) ' save preferred directory for the ini file
            ' Example: "C:\a\b.pbn" gives "C:\a".
            sInfo = myOpenFileDialog.FileName.Substring(0, iLa) ' '      folder without the trailing separator
            System.IO.File.WriteAllText(sIniFileName, sInfo)
        End If
    End Sub

    ''' <summary>
    ''' iSe 1 to 5 follows the order pbn, ppl, txt, lin, dlm of the option handlers. Any other value
    ''' leaves all five output types checked. The result is always True.
    ''' </summary>
    Private Function fSetCheckBoxes(iSe As Integer) As Boolean
        ' use checkbox to indicate what file types to convert to
        fSetCheckBoxes = False
        chkPBN.Checked = True ' '                  show "that all output file types except
        chkFinesse.Checked = True ' '              the selectd input file type would be chosen
        chkVueGraph.Checked = True
        chkBaron.Checked = True
        chkDuplimate.Checked = True
        Select Case iSe
            Case 1 ' '           pbn selected as input type
                chkPBN.Checked = False
            Case 2
                chkBaron.Checked = False
            Case 3
                chkFinesse.Checked = False
            Case 4
                chkVueGraph.Checked = False
            Case 5
                chkDuplimate.Checked = False
        End Select
        fSetCheckBoxes = True
    End Function

    ''' <summary>
    ''' The output type equal to the selected input type is unchecked again at once. Setting False
    ''' on a box that is already unchecked raises no further event, so this does not loop.
    ''' </summary>
    Private Sub chkPBN_CheckedChanged(sender As Object, e As EventArgs) Handles chkPBN.CheckStateChanged
        '                       get smarter: if radiobutton checked and checkbox selected, remove checkbox
        If optPBN.Checked Then chkPBN.Checked = False
    End Sub

    Private Sub chkBaron_CheckedChanged(sender As Object, e As EventArgs) Handles chkBaron.CheckedChanged
        '                       get smarter: if radiobutton checked and checkbox selected, remove checkbox
        If optBaron.Checked Then chkBaron.Checked = False
    End Sub

    Private Sub chkFinesse_CheckedChanged(sender As Object, e As EventArgs) Handles chkFinesse.CheckedChanged
        '                       get smarter: if radiobutton checked and checkbox selected, remove checkbox
        If optFinesse.Checked Then chkFinesse.Checked = False
    End Sub

    Private Sub chkVueGraph_CheckedChanged(sender As Object, e As EventArgs) Handles chkVueGraph.CheckedChanged
        '                       get smarter: if radiobutton checked and checkbox selected, remove checkbox
        If optVueGraph.Checked Then chkVueGraph.Checked = False
    End Sub

    Private Sub chkDuplimate_CheckedChanged(sender As Object, e As EventArgs) Handles chkDuplimate.CheckedChanged
        '                       get smarter: if radiobutton checked and checkbox selected, remove checkbox
        If optDuplimate.Checked Then chkDuplimate.Checked = False
    End Sub
    Private Function fSetOutputStrings() As String
        Dim s As String
        s = ""
        If chkBaron.Checked Then s = s & ";ppl"
        If chkFinesse.Checked Then s = s & ";txt"
        If chkVueGraph.Checked Then s = s & ";lin"
        If chkDuplimate.Checked Then s = s & ";dlm"
        If chkPBN.Checked Then s = s & ";pbn"
        ' Every chosen type adds four characters, so any choice passes this test. Example: Baron
        ' and PBN checked give ";ppl;pbn", which is returned as "ppl;pbn". The order comes from
        ' the lines above, not from the order in which boxes were checked.
        If Len(s) > 2 Then
            s = s.Substring(1, Len(s) - 1) ' remove first ";" sign
        Else
            MsgBox("No output Files selected", vbCritical, "error")
        End If
        fSetOutputStrings = s
    End Function

End Class
