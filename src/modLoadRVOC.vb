' Turns one or two zipped job archives into the shared job list, and then into the step-by-step
' instruction list shown to the operator. It also loads single G-code jobs into frmMaster.Flash. A
' load extracts an archive into strRVOCDir1 or strRVOCDir2 and reads revo.ini to build Job
' records. When two files are chosen, their jobs are merged into one order. SetupCutterList then
' works out where each spindle's cutter changes, and SetupProcessList walks the jobs to queue RPM
' steps through IncRPM, so SetupCutterList must run after jobs is filled and before
' SetupProcessList. State is shared with the rest of the program through globals such as jobs,
' RPM, RPMCount, arrCutterH, arrCutterV, bolMultiPart and intCurrentJob, and the calibration and
' maintenance Load routines reuse the same RPM queue with fixed step sequences.
Imports System.IO

Module modLoadRVOC
    ''' <summary>
    ''' Calibration archives opened by LoadWaxCal and LoadHubCal; both live in the calfile folder
    ''' next to the executable.
    ''' </summary>
    Public FilePathCalRevo As String = My.Application.Info.DirectoryPath & "\calfile\revocal.rvoc"
    Public FilePathCalHub As String = My.Application.Info.DirectoryPath & "\calfile\hubcal.rvoc"

    ''' <summary>
    ''' Extraction folders: position 1 files go to strRVOCDir1 and, in a two-file load, position 2
    ''' files go to strRVOCDir2. LoadRVOCJobs empties the folder before each extraction, so nothing
    ''' in it survives a reload.
    ''' </summary>
    Public strRVOCDir1 As String = My.Application.Info.DirectoryPath & "\RVOCFile1"
    Public strRVOCDir2 As String = My.Application.Info.DirectoryPath & "\RVOCFile2"

    ''' <summary>
    ''' Running count of wax loads queued by SetupProcessList, which resets it to 0 at its start.
    ''' Each queued step captures the value as text when the step is added, so later increments
    ''' never alter earlier steps. LoadEndless reads whatever value the last SetupProcessList left.
    ''' </summary>
    Public intFixtureNowLoadedCount As Integer = 0
    ''' <summary>
    ''' Last result of either GetWaxType overload, kept between calls so that a code of 10 or the
    ''' name "Last" can repeat it. It is Nothing until the first lookup.
    ''' </summary>
    Private strLastWaxType As String


    ''' <summary>
    ''' Entry point for the file browser dialog: it picks the one-file or two-file overload from
    ''' which of Filename1 and Filename2 are filled, and passes each file's DoJobs selection along.
    ''' </summary>
    Public Sub LoadRVOCFile()

        ' When both names are empty, no branch runs and the current job list is left as it was.
        If Not String.IsNullOrEmpty(diaFileBrowser.Filename1) And Not String.IsNullOrEmpty(diaFileBrowser.Filename2) Then  'two files selected
            LoadRVOCFile(diaFileBrowser.Filename1, diaFileBrowser.Filename2, diaFileBrowser.DoJobs1, diaFileBrowser.DoJobs2)
        ElseIf Not String.IsNullOrEmpty(diaFileBrowser.Filename1) And String.IsNullOrEmpty(diaFileBrowser.Filename2) Then  'one file selected
            LoadRVOCFile(diaFileBrowser.Filename1, diaFileBrowser.DoJobs1)
        ElseIf String.IsNullOrEmpty(diaFileBrowser.Filename1) And Not String.IsNullOrEmpty(diaFileBrowser.Filename2) Then  'other file selected
            LoadRVOCFile(diaFileBrowser.Filename2, diaFileBrowser.DoJobs2)
        End If

    End Sub

    ''' <summary>
    ''' Single-file load: every job gets fixture position 1, the jobs go straight into the shared
    ''' jobs array in file order, and the cutter and process lists are rebuilt from them.
    ''' </summary>
    Public Sub LoadRVOCFile(ByVal strRVOCFile1 As String, Optional ByVal DoJobs1 As ArrayList = Nothing)
        ' SetupProcessList reads this flag to decide whether to look ahead for a job on the other
        ' fixture position.
        bolMultiPart = False

        ''first unload flash
        frmMaster.Flash.Unload()
        frmMaster.Text = "REVO 540C Control Panel - " & Path.GetFileName(strRVOCFile1)

        ' jobs is replaced here, before the empty check, so a failed load also discards the
        ' previous job list. Index 0 of the returned array never holds a job.
        jobs = LoadRVOCJobs(strRVOCFile1, strRVOCDir1, DoJobs1)

        ' UBound 0 means the version check failed or every job was deselected; setup stops here
        ' with the window title already changed.
        If UBound(jobs) = 0 Then Exit Sub 'no file loaded

        bolGCodeLoaded = False
        intCurrentJob = 1

        ' SetupCutterList shows its own message for an unknown fixture type; returning here skips
        ' building the instruction list and leaves the page unchanged.
        If Not SetupCutterList() Then Exit Sub 'unknown fixture type: the file is refused
        SetupProcessList()
        SetPage(EPageAction.SetFirst)

    End Sub

    ''' <summary>
    ''' Two-file load: file 1 becomes fixture position 1 and file 2 becomes position 2. The four
    ''' passes below then interleave them into one jobs array, so that matching fixture kinds and
    ''' equal cutters run back to back.
    ''' </summary>
    Public Sub LoadRVOCFile(ByVal strRVOCFile1 As String, ByVal strRVOCFile2 As String, Optional ByVal DoJobs1 As ArrayList = Nothing, Optional ByVal DoJobs2 As ArrayList = Nothing)

        bolMultiPart = True
        ''first unload flash
        frmMaster.Flash.Unload()
        frmMaster.Text = "REVO 540C Control Panel - " & Path.GetFileName(strRVOCFile1) & " & " & Path.GetFileName(strRVOCFile2)

        ' Each file is extracted into its own folder, so the revo.ini and mdlgfile entries of one
        ' cannot overwrite those of the other.
        Dim jobs1() As Job = LoadRVOCJobs(strRVOCFile1, strRVOCDir1, DoJobs1, 1)
        Dim jobs2() As Job = LoadRVOCJobs(strRVOCFile2, strRVOCDir2, DoJobs2, 2)

        ' If only one file yields jobs, the merge still runs and draws from that file alone. The
        ' previous job list survives only when both files come back empty.
        If UBound(jobs1) = 0 And UBound(jobs2) = 0 Then Exit Sub 'no file loaded
        ' Both arrays carry an empty index 0, so the total is the sum of their UBounds; for 3 and
        ' 2 jobs, jobs becomes 0..5.
        ReDim jobs(UBound(jobs1) + UBound(jobs2)) 'allocate total jobs

        ' Cutter of the job placed last. It carries across all four passes, so a pass can continue
        ' with the cutter the previous pass ended on. Starting as a fresh CCutter, it only favours
        ' a job whose cutter Equals that fresh object.
        Dim lastCutter As New CCutter
        Dim intJobsNow As Integer = 1
        Dim intJobs1Now As Integer = 1
        Dim intJobs2Now As Integer = 1
        ' Each pass keeps looping while its previous iteration placed a job, and it ends as soon
        ' as neither file's next job fits the pass.
        Dim bolSamePosition As Boolean = True

        'order the jobs based.

        'first loop is to put all three sided jobs that remove the wax together in sequential cutter order
        While (intJobs1Now <= UBound(jobs1) Or intJobs2Now <= UBound(jobs2)) And bolSamePosition

            ' First pass: dual three-sided jobs that pause for wax removal and use a non-hollowing
            ' cutter. Only the next unplaced job of each file is examined, so each file keeps its
            ' own order. A head job with the same cutter as the last placed one wins, file 1
            ' before file 2. Example: file 1 holds A(c1), B(c2) and file 2 holds C(c1); A is taken
            ' by the third branch, C then matches c1, then B follows, giving A, C, B.
            If intJobs1Now <= UBound(jobs1) AndAlso (jobs1(intJobs1Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs1(intJobs1Now).enumJobPause = EMillOppPause.MRemoveWaxPart And jobs1(intJobs1Now).cutter.Type <> ECutterType.Hollowing And jobs1(intJobs1Now).cutter.Equals(lastCutter)) Then
                jobs(intJobsNow) = jobs1(intJobs1Now)
                lastCutter = jobs1(intJobs1Now).cutter
                intJobs1Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs2Now <= UBound(jobs2) AndAlso (jobs2(intJobs2Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs2(intJobs2Now).enumJobPause = EMillOppPause.MRemoveWaxPart And jobs2(intJobs2Now).cutter.Type <> ECutterType.Hollowing And jobs2(intJobs2Now).cutter.Equals(lastCutter)) Then
                jobs(intJobsNow) = jobs2(intJobs2Now)
                lastCutter = jobs2(intJobs2Now).cutter
                intJobs2Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs1Now <= UBound(jobs1) AndAlso (jobs1(intJobs1Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs1(intJobs1Now).enumJobPause = EMillOppPause.MRemoveWaxPart And jobs1(intJobs1Now).cutter.Type <> ECutterType.Hollowing) Then
                jobs(intJobsNow) = jobs1(intJobs1Now)
                lastCutter = jobs1(intJobs1Now).cutter
                intJobs1Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs2Now <= UBound(jobs2) AndAlso (jobs2(intJobs2Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs2(intJobs2Now).enumJobPause = EMillOppPause.MRemoveWaxPart And jobs2(intJobs2Now).cutter.Type <> ECutterType.Hollowing) Then
                jobs(intJobsNow) = jobs2(intJobs2Now)
                lastCutter = jobs2(intJobs2Now).cutter
                intJobs2Now += 1
                intJobsNow += 1
                bolSamePosition = True

            Else
                ' Neither head fits; leaving the loop hands both file cursors to the next pass
                ' where they stopped.
                bolSamePosition = False

            End If
        End While

        'second loop is to do the hollowing jobs
        bolSamePosition = True
        ' Second pass: dual three-sided hollowing jobs that continue without a pause, using the
        ' same head-only, same-cutter-first priority.
        While (intJobs1Now <= UBound(jobs1) Or intJobs2Now <= UBound(jobs2)) And bolSamePosition

            If intJobs1Now <= UBound(jobs1) AndAlso (jobs1(intJobs1Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs1(intJobs1Now).enumJobPause = EMillOppPause.MContinue And jobs1(intJobs1Now).cutter.Type = ECutterType.Hollowing And jobs1(intJobs1Now).cutter.Equals(lastCutter)) Then
                jobs(intJobsNow) = jobs1(intJobs1Now)
                lastCutter = jobs1(intJobs1Now).cutter
                intJobs1Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs2Now <= UBound(jobs2) AndAlso (jobs2(intJobs2Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs2(intJobs2Now).enumJobPause = EMillOppPause.MContinue And jobs2(intJobs2Now).cutter.Type = ECutterType.Hollowing And jobs2(intJobs2Now).cutter.Equals(lastCutter)) Then
                jobs(intJobsNow) = jobs2(intJobs2Now)
                lastCutter = jobs2(intJobs2Now).cutter
                intJobs2Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs1Now <= UBound(jobs1) AndAlso (jobs1(intJobs1Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs1(intJobs1Now).enumJobPause = EMillOppPause.MContinue And jobs1(intJobs1Now).cutter.Type = ECutterType.Hollowing) Then
                jobs(intJobsNow) = jobs1(intJobs1Now)
                lastCutter = jobs1(intJobs1Now).cutter
                intJobs1Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs2Now <= UBound(jobs2) AndAlso (jobs2(intJobs2Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs2(intJobs2Now).enumJobPause = EMillOppPause.MContinue And jobs2(intJobs2Now).cutter.Type = ECutterType.Hollowing) Then
                jobs(intJobsNow) = jobs2(intJobs2Now)
                lastCutter = jobs2(intJobs2Now).cutter
                intJobs2Now += 1
                intJobsNow += 1
                bolSamePosition = True

            Else
                bolSamePosition = False
            End If
        End While

        'third loop is to do the rest of the cutters on the three sided together in sequential cutter order
        bolSamePosition = True
        ' Third pass: any dual three-sided job now at a file head, whatever its pause or cutter
        ' type, again with equal cutters grouped first.
        While (intJobs1Now <= UBound(jobs1) Or intJobs2Now <= UBound(jobs2)) And bolSamePosition

            If intJobs1Now <= UBound(jobs1) AndAlso (jobs1(intJobs1Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs1(intJobs1Now).cutter.Equals(lastCutter)) Then
                jobs(intJobsNow) = jobs1(intJobs1Now)
                lastCutter = jobs1(intJobs1Now).cutter
                intJobs1Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs2Now <= UBound(jobs2) AndAlso (jobs2(intJobs2Now).enumJobType = EFixtureJob.DualThreeSidedV And jobs2(intJobs2Now).cutter.Equals(lastCutter)) Then
                jobs(intJobsNow) = jobs2(intJobs2Now)
                lastCutter = jobs2(intJobs2Now).cutter
                intJobs2Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs1Now <= UBound(jobs1) AndAlso jobs1(intJobs1Now).enumJobType = EFixtureJob.DualThreeSidedV Then
                jobs(intJobsNow) = jobs1(intJobs1Now)
                lastCutter = jobs1(intJobs1Now).cutter
                intJobs1Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs2Now <= UBound(jobs2) AndAlso jobs2(intJobs2Now).enumJobType = EFixtureJob.DualThreeSidedV Then
                jobs(intJobsNow) = jobs2(intJobs2Now)
                lastCutter = jobs2(intJobs2Now).cutter
                intJobs2Now += 1
                intJobsNow += 1
                bolSamePosition = True

            Else
                bolSamePosition = False

            End If
        End While

        'last loop is to do the center jobs
        bolSamePosition = True
        ' Last pass: center hub jobs, grouped by cutter in the same way. A job reaches jobs only
        ' if it sits at its file's head while a pass that accepts it is running.
        While (intJobs1Now <= UBound(jobs1) Or intJobs2Now <= UBound(jobs2)) And bolSamePosition

            If intJobs1Now <= UBound(jobs1) AndAlso (jobs1(intJobs1Now).enumJobType = EFixtureJob.CenterHubV And jobs1(intJobs1Now).cutter.Equals(lastCutter)) Then
                jobs(intJobsNow) = jobs1(intJobs1Now)
                lastCutter = jobs1(intJobs1Now).cutter
                intJobs1Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs2Now <= UBound(jobs2) AndAlso (jobs2(intJobs2Now).enumJobType = EFixtureJob.CenterHubV And jobs2(intJobs2Now).cutter.Equals(lastCutter)) Then
                jobs(intJobsNow) = jobs2(intJobs2Now)
                lastCutter = jobs2(intJobs2Now).cutter
                intJobs2Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs1Now <= UBound(jobs1) AndAlso jobs1(intJobs1Now).enumJobType = EFixtureJob.CenterHubV Then
                jobs(intJobsNow) = jobs1(intJobs1Now)
                lastCutter = jobs1(intJobs1Now).cutter
                intJobs1Now += 1
                intJobsNow += 1
                bolSamePosition = True

            ElseIf intJobs2Now <= UBound(jobs2) AndAlso jobs2(intJobs2Now).enumJobType = EFixtureJob.CenterHubV Then
                jobs(intJobsNow) = jobs2(intJobs2Now)
                lastCutter = jobs2(intJobs2Now).cutter
                intJobs2Now += 1
                intJobsNow += 1
                bolSamePosition = True

            Else
                bolSamePosition = False

            End If
        End While

        ' Job 1 becomes current, and its G-code has to be loaded again through LoadGCode.
        bolGCodeLoaded = False
        intCurrentJob = 1

        ' SetupCutterList and SetupProcessList both walk the merged jobs from 1 to UBound(jobs) in
        ' the order set above.
        If Not SetupCutterList() Then Exit Sub 'unknown fixture type: the file is refused
        SetupProcessList()
        SetPage(EPageAction.SetFirst)

    End Sub

    ''' <summary>
    ''' Reports whether the archive's revo.ini carries a RevoVersion from 6.1 to 6.6 inclusive. With
    ''' doExtract set, the .ini entries are first extracted into strRVOCDir1, while the read comes
    ''' from strRVOCDir. LoadRVOCJobs passes False because it has already extracted everything.
    ''' </summary>
    Public Function IsValidRVOC(ByVal strRVOCFilename As String, ByVal strRVOCDir As String, Optional ByVal doExtract As Boolean = True, Optional ByVal doWarn As Boolean = True) As Boolean

        Dim revisionNow As Double

        Dim bolValid As Boolean = True

        If doExtract Then
            ExtractRevoFile(strRVOCFilename, strRVOCDir1, "*.ini")
        End If

        ' Errors from the read or the conversion are ignored. revisionNow then stays at 0, which
        ' is below 6.1 and marks the file invalid.
        On Error Resume Next
        revisionNow = fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "RevoVersion"))

        ' Example: 6.4 passes, while 6.05 and 6.7 fail. With doWarn False, callers can test the
        ' file without a message box or log entry.
        If revisionNow < 6.1 Or revisionNow > 6.6 Then
            If doWarn Then
                MsgBox("This revo file version " & revisionNow & " is not supported.", MsgBoxStyle.Critical, "Revo")
                LogWrite("Unsupported revo file version", ELogMessageType.lmtError)
            End If
            bolValid = False
        End If

        IsValidRVOC = bolValid

    End Function

    ''' <summary>
    ''' Builds the 1-based Job array for one archive, leaving index 0 empty. DoJobs is indexed by
    ''' the file's own job number, and only True entries are kept, packed in file order.
    ''' intFixturePosition is stamped on every kept job, and an invalid version yields an array with
    ''' UBound 0.
    ''' </summary>
    Private Function LoadRVOCJobs(ByVal strRVOCFilename As String, ByVal strRVOCDir As String, Optional ByVal DoJobs As ArrayList = Nothing, Optional ByVal intFixturePosition As Integer = 1) As Job()
        Dim JobsRet(0) As Job, intJobs As Integer, i As Integer
        Dim fixtures() As EFixtureJob, angles() As Double

        ' Empties the folder before extracting. Kill errors are ignored, and the loop waits and
        ' tries again for as long as Dir still reports a file.
        While Not String.IsNullOrEmpty(Dir(strRVOCDir & "\*.*"))
            On Error Resume Next
            Wait(1)
            Kill(strRVOCDir & "\*.*")
            On Error GoTo 0
        End While
        ExtractRevoFile(strRVOCFilename, strRVOCDir, "*.*")
        ' Resume Next stays in force to the end of the function, so a missing key or bad value
        ' leaves that field at its default instead of stopping the load.
        On Error Resume Next
        ' The archive has just been extracted, so the check neither extracts again nor shows a
        ' message.
        If IsValidRVOC(strRVOCFilename, strRVOCDir, False, False) Then
            Dim revoDate As String
            Dim WaxName As String
            Dim WaxType As String
            Dim prvwfile As String
            Dim bolSplitModel As Boolean
            Dim revisionNow As Double
            Dim dblHubWidth As Double
            Dim dblToolPathMaxX As Double
            Dim dblToolPathMinX As Double
            Dim dblToolPathWidth As Double
            Dim intFixtureOffsets As Integer
            Dim dblWaxDiameter As Double

            revoDate = INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "RVODate")
            ' Preview image order: prvw.jpg, then prvw.bmp, otherwise a Blank.bmp path in the same
            ' folder, whose existence is not checked here.
            If File.Exists(strRVOCDir & "\prvw.jpg") Then
                prvwfile = strRVOCDir & "\prvw.jpg"
            ElseIf File.Exists(strRVOCDir & "\prvw.bmp") Then
                prvwfile = strRVOCDir & "\prvw.bmp"
            Else
                prvwfile = strRVOCDir & "\Blank.bmp"
            End If

            revisionNow = fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "RevoVersion"))
            ' From 6.4 onward, the wax name and a numeric wax code are separate keys; earlier
            ' files store the name under WaxType, and the kind is derived from that text.
            If revisionNow >= 6.4 Then
                WaxName = INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "WaxName")
                WaxType = GetWaxType(fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "WaxType")))
            Else
                WaxName = INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "WaxType")
                WaxType = GetWaxType(WaxName)
            End If
            ' The diameter key is WaxDiameter from 6.6 and WaxOutSideDiameter in 6.5; files below
            ' 6.5 leave dblWaxDiameter at 0.
            If revisionNow >= 6.6 Then
                dblWaxDiameter = fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "WaxDiameter"))
            ElseIf revisionNow >= 6.5 Then
                dblWaxDiameter = fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "WaxOutSideDiameter"))
            End If
            bolSplitModel = fixb(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "SplitModel"))
            dblHubWidth = fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "HubWidth"))
            dblToolPathWidth = fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "ToolPathWidth"))
            dblToolPathMaxX = fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "ToolPathMaxX"))
            dblToolPathMinX = fixs(INIRead(strRVOCDir & "\revo.ini", "RevoMillSettings", "ToolPathMinX"))
            ' The FixtureOffsets Count of N names sections FixtureOffset1 to FixtureOffsetN, each
            ' holding a Fixture code and an Angle.
            intFixtureOffsets = fixs(INIRead(strRVOCDir & "\revo.ini", "FixtureOffsets", "Count"))

            ' Both arrays run 0..N with index 0 left empty, matching the 1-based loop below.
            ReDim fixtures(intFixtureOffsets), angles(intFixtureOffsets)
            ReDim fixtures(intFixtureOffsets), angles(intFixtureOffsets)

            For i = 1 To intFixtureOffsets
                fixtures(i) = fixs(INIRead(strRVOCDir & "\revo.ini", "FixtureOffset" & i, "Fixture"))
                angles(i) = fixs(INIRead(strRVOCDir & "\revo.ini", "FixtureOffset" & i, "Angle"))
            Next i


            ' JobsRet is sized 0..Count so that job i of the file can be read from section Job i
            ' into slot i before packing.
            intJobs = fixs(INIRead(strRVOCDir & "\revo.ini", "Jobs", "Count"))
            ReDim JobsRet(intJobs)

            ' With no selection, every job is kept; the list gets Count+1 entries so that index i
            ' lines up with job i.
            If DoJobs Is Nothing Then
                DoJobs = New ArrayList
                For i = 0 To intJobs
                    DoJobs.Add(True)
                Next
            End If

            intJobs = 0
            ' Kept jobs are packed. With Count 3 and DoJobs(1..3) = True, False, True, JobsRet(1)
            ' comes from Job1 and JobsRet(2) from Job3, and the array is then cut down to 0..2.
            For i = 1 To UBound(JobsRet)
                If DoJobs(i) Then
                    intJobs = intJobs + 1
                    JobsRet(intJobs).strRVOCDate = revoDate
                    JobsRet(intJobs).strRVOCFilename = strRVOCFilename
                    ' The G-code name uses the file's job number i, not the packed index, so Job3
                    ' still points at mdlgfile3.mgc.
                    JobsRet(intJobs).strJobFilename = strRVOCDir & "\" & "mdlgfile" & i & ".mgc"
                    JobsRet(intJobs).strPreviewFilename = prvwfile
                    JobsRet(intJobs).strWaxName = WaxName
                    JobsRet(intJobs).strWaxType = WaxType
                    JobsRet(intJobs).dblWaxOutsideDia = dblWaxDiameter
                    JobsRet(intJobs).bolSplitModel = bolSplitModel
                    JobsRet(intJobs).dblHubWidth = dblHubWidth
                    JobsRet(intJobs).dblToolPathWidth = dblToolPathWidth
                    JobsRet(intJobs).dblToolPathMaxX = dblToolPathMaxX
                    JobsRet(intJobs).dblToolPathMinX = dblToolPathMinX
                    JobsRet(intJobs).enumJobType = CType(fixs(INIRead(strRVOCDir & "\revo.ini", "Job" & i, "Fixture")), EFixtureJob)
                    JobsRet(intJobs).cutter.Name = INIRead(strRVOCDir & "\revo.ini", "Job" & i, "Cutter")
                    JobsRet(intJobs).cutter.Type = fixs(INIRead(strRVOCDir & "\revo.ini", "Job" & i, "CutterType"))
                    JobsRet(intJobs).cutter.Angle = fixs(INIRead(strRVOCDir & "\revo.ini", "Job" & i, "CutterAngle"))
                    JobsRet(intJobs).cutter.Tip = fixs(INIRead(strRVOCDir & "\revo.ini", "Job" & i, "CutterTip"))
                    SetCutterPic(JobsRet(intJobs).cutter)
                    JobsRet(intJobs).enumJobPause = fixs(INIRead(strRVOCDir & "\revo.ini", "Job" & i, "Pause"))
                    JobsRet(intJobs).intFixturePosition = intFixturePosition
                    ' Every kept job refers to the same fixtures and angles arrays, since arrays
                    ' are reference types.
                    JobsRet(intJobs).enumFixtureTypes = fixtures
                    JobsRet(intJobs).dblFixtureAngles = angles
                End If
            Next
            'Now resize the array drop those jobs from srv file that are not required.
            ReDim Preserve JobsRet(intJobs)

        End If
        ' Returns the packed array, or the single empty slot when the version check failed.
        LoadRVOCJobs = JobsRet

    End Function

    ''' <summary>
    ''' Maps the numeric wax code of version 6.4 and later files to a wax kind name. Codes 1 and 4
    ''' give Block, 2 and 5 give XLBlock, 3 gives BaseClamp, 6 to 8 give Cylinder and 9 gives Tube.
    ''' Any other value, including a fractional one, gives Blank.
    ''' </summary>
    Private Function GetWaxType(ByVal dblWaxType As Double) As String

        Select Case dblWaxType
            Case 1, 4
                GetWaxType = "Block"
            Case 2, 5
                GetWaxType = "XLBlock"
            Case 3
                GetWaxType = "BaseClamp"
            Case 6, 7, 8
                GetWaxType = "Cylinder"
            Case 9
                GetWaxType = "Tube"
            Case 10
                ' Code 10 repeats the previous result of either overload, and returns Nothing if
                ' no lookup has happened yet.
                GetWaxType = strLastWaxType
            Case Else
                GetWaxType = "Blank"
        End Select

        ' The result is stored after every call, so a Blank or a repeated value also becomes the
        ' new last type.
        strLastWaxType = GetWaxType

    End Function

    ''' <summary>
    ''' Maps the wax name from files before 6.4 to the same kind names as the numeric overload, by
    ''' matching the listed names. Any name that is not listed becomes Blank.
    ''' </summary>
    Private Function GetWaxType(ByVal strWaxType As String) As String

        Select Case strWaxType
            'Convert twax type to block if necessary
            Case "46x42x5mm", "46x42x5mm Flat", "46x42x5mm (Ring)", "46x42x5mm (Flat)"
                GetWaxType = "Block"
            Case "46x42x10mm", "46x42x10mm Flat", "46x42x10mm (Ring)", "46x42x10mm (Flat)"
                GetWaxType = "Block"
            Case "46x42x15mm", "46x42x15mm Flat", "46x42x15mm (Ring)", "46x42x15mm (Flat)"
                GetWaxType = "Block"
            Case "46x42x20mm", "46x42x20mm Flat", "46x42x20mm (Ring)", "46x42x20mm (Flat)"
                GetWaxType = "Block"
            Case "95x95x10mm", "95x95x10mm Flat", "95x95x10mm (Ring)", "95x95x10mm (Flat)"
                GetWaxType = "XLBlock"
            Case "95x105x10mm", "95x105x10mm Flat", "95x105x10mm (Ring)", "95x105x10mm (Flat)"
                GetWaxType = "XLBlock"
            Case "95x95x15mm", "95x95x15mm Flat", "95x95x15mm (Ring)", "95x95x15mm (Flat)"
                GetWaxType = "XLBlock"
            Case "95x105x15mm", "95x105x15mm Flat", "95x105x15mm (Ring)", "95x105x15mm (Flat)"
                GetWaxType = "XLBlock"
            Case "95x95x20mm", "95x95x20mm Flat", "95x95x20mm (Ring)", "95x95x20mm (Flat)"
                GetWaxType = "XLBlock"
            Case "95x105x20mm", "95x105x20mm Flat", "95x105x20mm (Ring)", "95x105x20mm (Flat)"
                GetWaxType = "XLBlock"

                'Convert twax type to base clamp if necessary
            Case "39x39x20mm (Base Clamp)", "45x39x20mm (Base Clamp)"
                GetWaxType = "BaseClamp"
            Case "39x39x25mm (Base Clamp)", "45x39x25mm (Base Clamp)"
                GetWaxType = "BaseClamp"

                'Convert twax type to Cylinder if necessary
            Case "22mm Round Solid", "22mm Round Solid X", "22mm Round Solid Z"
                GetWaxType = "Cylinder"
            Case "26mm Round Solid", "26mm Round Solid X", "26mm Round Solid Z"
                GetWaxType = "Cylinder"
            Case "27mm Round Solid", "27mm Round Solid X", "27mm Round Solid Z"
                GetWaxType = "Cylinder"
            Case "33mm Round Solid", "33mm Round Solid X", "33mm Round Solid Z"
                GetWaxType = "Cylinder"
            Case "49mm Round Solid", "49mm Round Solid X", "49mm Round Solid Z"
                GetWaxType = "Cylinder"

                'Convert twax type to Tube if necessary
            Case "22mm Tube", "26mm Tube", "27mm Tube", "33mm Tube", "49mm Tube"
                GetWaxType = "Tube"

            Case "Last"
                'This option is not available for use when loading new Jobs.
                'Only works when the new job is loading the next job
                GetWaxType = strLastWaxType

            Case Else
                GetWaxType = "Blank"
        End Select
        ' strLastWaxType is shared with the numeric overload, so a "Last" name can repeat a kind
        ' decided from a numeric code, and the other way round.
        strLastWaxType = GetWaxType
    End Function

    'loads gcode into the machine table without changing the stats
    Public Sub LoadGCode(ByVal Index As Integer)

        ' Runs only when TaskNow is Finished. Setting TaskNow to LoadingGCode below makes further
        ' calls return here until other code sets it back to Finished.
        If TaskNow <> ETasks.Finished Then Exit Sub 'only let it run when Idle


        ' The requested index becomes the current job first, because the G-code path below is
        ' taken from jobs(intCurrentJob).
        intCurrentJob = Index

        ''first unload flash
        frmMaster.Flash.Unload()

        ' Flash is unloaded, offsets are set and program coordinates are zeroed, with a Wait
        ' between stages, before a new path is handed over.
        Wait(1) 'wait a sec

        ''turn on gcode path xyrz offsets
        SetFixtureOffsets()

        ''virtually move flash to 0,0,0
        frmMaster.Flash.SetProgramCoordinates(0, 0, 0, 0)

        ' The line arrays are filled before Flash is given the file path, so the list view already
        ' holds the file when Flash receives it.
        Wait(1)

        'change status to loading gcode
        TaskNow = ETasks.LoadingGCode

        'load the gcode
        LoadGCodeLines(jobs(intCurrentJob).strJobFilename)

        'give flash the path of the gcode
        frmMaster.Flash.LoadFile = jobs(intCurrentJob).strJobFilename

        ''let flash handle the rest
    End Sub

    ''' <summary>
    ''' Reads the G-code file twice: once to count lines and size strGCodeLines and intGCodeStatus,
    ''' then once to store each line with the state bits in force after it. Bit 0 is set by M03 and
    ''' cleared by M05; bit 2 is set by M08 and cleared by M09; bit 1 is cleared by M21 and set by
    ''' M22; bit 3 is cleared by M23 and set by M24. Matching is a plain substring search anywhere
    ''' in the line.
    ''' </summary>
    Private Sub LoadGCodeLines(ByVal filename As String)
        Dim line As String, filenum As Integer
        Dim status As Integer

        'ok, for now, lets load the whole file
        'should check the filesize and nly load the last 3-5 megs or something
        'heck, maybe limit to just a 1 meg(25k lines) will be plenty
        'the way flash was designed, it will log 390k lines. (will use up all the room)
        'lets limit it to 5 megs, (128k lines) , 5k at a time for slowly during idle pump messages
        'anyway, for now lets just read the whole file until machine needs more room
        lngTotalLines = 1 'reset lines count to 1

        ' Counting starts at 1 and adds one per line, so an N-line file ends this pass with
        ' lngTotalLines = N + 1 and arrays sized 0..N+1; slot 0 is never filled.
        filenum = FreeFile()
        FileOpen(filenum, filename, OpenMode.Input)
        While Not EOF(filenum)
            line = LineInput(filenum)
            lngTotalLines = lngTotalLines + 1 'keep a track of lines
        End While
        FileClose(filenum)

        ReDim strGCodeLines(lngTotalLines)
        ReDim intGCodeStatus(lngTotalLines)

        ' The second pass stores lines at 1..N. status is not reset between lines, so each bit
        ' stays as the last matching M code left it.
        lngTotalLines = 1
        status = 0
        filenum = FreeFile()

        FileOpen(filenum, filename, OpenMode.Input)

        While Not EOF(filenum)
            line = LineInput(filenum)

            ''load gcode and status flags
            strGCodeLines(lngTotalLines) = line

            'parse line and extract any action status flags
            If InStr(line, "M") > 0 Then
                'set any status bits "flags" based on the line number
                'the line number will correspond to the physical
                'action related to the status flag
                'lets change spindle speed into a spindle on flag
                If InStr(line, "M03") Then SetBit(status, 0) 'never going to use the status of the spindle direction. its always the same
                ' Within one line the later test wins: a line with both M03 and M05 ends with bit
                ' 0 clear, while one with both M21 and M22 ends with bit 1 set.
                If InStr(line, "M05") Then ClearBit(status, 0)

                '            'coolant
                If InStr(line, "M08") Then SetBit(status, 2)
                If InStr(line, "M09") Then ClearBit(status, 2)

                '            'table A axis
                If InStr(line, "M21") Then ClearBit(status, 1)
                If InStr(line, "M22") Then SetBit(status, 1)

                '            ''cutter changer
                If InStr(line, "M23") Then ClearBit(status, 3)
                If InStr(line, "M24") Then SetBit(status, 3)
            End If

            'save status flag at this point
            intGCodeStatus(lngTotalLines) = status 'record any status flags against the last line loaded

            ' Example: the lines G0 X0, M03 S1000, G1 X5, M05 get status 0, 1, 1, 0 at indices 1
            ' to 4.
            lngTotalLines = lngTotalLines + 1

        End While

        'reduce line count by one to offset the start line count of 1
        lngTotalLines = lngTotalLines - 1

        ' lngTotalLines now equals the number of lines read, which sets the scroll range below.
        FileClose(filenum)

        ''setup a scroll bar range to allow scroll sore for up to 128k rows
        ''how many lines will fit into the flash viewport
        frmMaster.vsbGCodeList.Value = 0
        '10 more lines so the last line will not have to be on the last viewport line
        frmMaster.vsbGCodeList.Minimum = 0
        ' Ten spare rows let the last line scroll up from the bottom of the view. The value is set
        ' back to 0 after the range change, and the view is redrawn from the top.
        frmMaster.vsbGCodeList.Maximum = lngTotalLines + 10
        frmMaster.vsbGCodeList.Value = 0

        'update the list
        frmMaster.GCodeViewUpdate(frmMaster.vsbGCodeList.Value)

    End Sub

    ''' <summary>
    ''' Matches a file name against a name.ext pattern in which either side may be *. The pattern
    ''' splits at its first dot and the file name at its last, and each side must be equal or be *.
    ''' Example: *.ini against revo.ini compares * with revo and ini with ini, giving True. A name
    ''' or pattern with no dot gives False, even for *.*.
    ''' </summary>
    Private Function filecheck(ByVal filter As String, ByVal filename As String)
        'filename filter ex: *.srv or*.RVOC ....so filter should be *. ext in both cases
        Dim pos1 As Integer
        Dim pos2 As Integer
        Dim front, rear, frontfile, rearend As String


        pos1 = filter.IndexOf(".")
        pos2 = filename.LastIndexOf(".") '"."

        If pos1 < 0 Or pos2 < 0 Then Return False

        front = filter.Substring(0, pos1)
        rear = filter.Substring(pos1 + 1)

        frontfile = filename.Substring(0, pos2)
        rearend = filename.Substring(pos2 + 1)

        filecheck = ((front = frontfile Or front = "*") And (rear = rearend Or rear = "*"))
    End Function


    ''' <summary>
    ''' Extracts the archive entries whose names pass filecheck into destFolder, deleting any
    ''' existing file at the same path first. An entry whose combined path does not resolve inside
    ''' destFolder, such as one climbing out with .., is skipped without notice.
    ''' </summary>
    Public Sub ExtractRevoFile(ByVal zipFilename As String, ByVal destFolder As String, Optional ByVal filter As String = "*.*")

        Dim Zip As New ZipIt.zipFile(zipFilename)
        Dim i As Integer

        With Zip
            Dim outfile As String
            ' Entries are indexed from 0 to LocalFilesCount - 1, and rFilename gives each entry's
            ' stored name.
            For i = 0 To .LocalFilesCount - 1
                If filecheck(filter, .rFilename(i)) Then
                    outfile = Path.Combine(destFolder, .rFilename(i))
                    If Not IsInsideFolder(destFolder, outfile) Then Continue For
                    If File.Exists(outfile) Then
                        File.Delete(outfile)
                    End If
                    .ZipFileExtractFile(i, outfile)
                End If
            Next
        End With

        Zip.ZipFileClose()
    End Sub

    ''' <summary>
    ''' Returns True only when target's full path lies under folder's full path, compared without
    ''' regard to case. An empty folder stands for the current directory, and any path that
    ''' GetFullPath throws on gives False.
    ''' </summary>
    Private Function IsInsideFolder(ByVal folder As String, ByVal target As String) As Boolean
        Try
            Dim baseFull As String = Path.GetFullPath(If(String.IsNullOrEmpty(folder), ".", folder))
            ' The trailing separator stops a sibling with a longer name from passing: the base
            ' C:\app\RVOCFile1\ is not a prefix of C:\app\RVOCFile10\a.ini.
            If Not baseFull.EndsWith(Path.DirectorySeparatorChar.ToString()) Then baseFull &= Path.DirectorySeparatorChar
            Dim targetFull As String = Path.GetFullPath(target)
            Return targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills arrCutterH and arrCutterV with one slot per job, holding the cutter each spindle needs
    ''' for that job. It then marks every slot that needs no change as x, so SetupProcessList only
    ''' queues real cutter changes. diaList is refilled after each stage to show the intermediate
    ''' lists. Returns False, without touching diaList, when a job's fixture type maps to neither
    ''' spindle.
    ''' </summary>
    Public Function SetupCutterList() As Boolean
        Dim i As Integer

        ' Both lists match the bounds of jobs, so slot i belongs to job i and slot 0 is left
        ' empty.
        ReDim arrCutterH(UBound(jobs))
        ReDim arrCutterV(UBound(jobs))

        For i = 1 To UBound(jobs)
            ' x marks a slot that has no cutter for that spindle. A job's cutter goes to the V or
            ' H list according to arrFixtureSpindleMap, and the other list keeps x.
            arrCutterH(i).Name = "x"
            arrCutterV(i).Name = "x"
            ' A fixture type mapped to neither spindle stops here and returns False, so the file
            ' is not set up.
            If arrFixtureSpindleMap(jobs(i).enumJobType) = ESpindle.VCutter Then
                arrCutterV(i) = jobs(i).cutter
            ElseIf arrFixtureSpindleMap(jobs(i).enumJobType) = ESpindle.HCutter Then
                arrCutterH(i) = jobs(i).cutter
            Else
                MsgBox("Unknown fixture type", MsgBoxStyle.Critical, "Error")
                LogWrite("Unknown fixture type", ELogMessageType.lmtError)
                Exit Function
            End If
        Next

        diaList.ListCuttersH.Items.Clear()
        diaList.ListCuttersV.Items.Clear()

        For i = 1 To UBound(jobs)
            diaList.ListCuttersH.Items.Add(arrCutterH(i).Name)
            diaList.ListCuttersV.Items.Add(arrCutterV(i).Name)
        Next
        diaList.Refresh()
        Application.DoEvents()

        ''Remove duplicate cutter changes
        For i = UBound(jobs) To 2 Step -1
            ' Backward fill: walking down from the last job, an x slot takes the next job's
            ' cutter, and the copy chains, so a spindle is given its next cutter as early as
            ' possible. Example: the V list c1, x, c2, x becomes c1, c2, c2, x.
            If arrCutterV(i - 1).Name = "x" Then arrCutterV(i - 1) = arrCutterV(i)
            If arrCutterH(i - 1).Name = "x" Then arrCutterH(i - 1) = arrCutterH(i)
        Next

        diaList.ListCuttersH.Items.Clear()
        diaList.ListCuttersV.Items.Clear()

        For i = 1 To UBound(jobs)
            diaList.ListCuttersH.Items.Add(arrCutterH(i).Name)
            diaList.ListCuttersV.Items.Add(arrCutterV(i).Name)
        Next
        diaList.Refresh()
        Application.DoEvents()

        For i = 1 To UBound(jobs) - 1
            ' Forward fill covers trailing x slots with the last real cutter: c1, c2, c2, x
            ' becomes c1, c2, c2, c2.
            If arrCutterV(i + 1).Name = "x" Then arrCutterV(i + 1) = arrCutterV(i)
            If arrCutterH(i + 1).Name = "x" Then arrCutterH(i + 1) = arrCutterH(i)
        Next

        diaList.ListCuttersH.Items.Clear()
        diaList.ListCuttersV.Items.Clear()

        For i = 1 To UBound(jobs)
            diaList.ListCuttersH.Items.Add(arrCutterH(i).Name)
            diaList.ListCuttersV.Items.Add(arrCutterV(i).Name)
        Next
        diaList.Refresh()

        'the Cutters include none
        For i = 1 To UBound(jobs)
            ' Horizontal slots of three-jaw chuck and dual three-sided jobs are named None,
            ' replacing any filled cutter. SetupProcessList answers None with horizontal load
            ' steps carrying argument 0.
            If isin(jobs(i).enumJobType, New Object() {EFixtureJob.ThreeJawChuckV, EFixtureJob.DualThreeSidedV}) Then
                arrCutterH(i).Name = "None"
            End If
        Next

        diaList.ListCuttersH.Items.Clear()
        diaList.ListCuttersV.Items.Clear()

        For i = 1 To UBound(jobs)
            diaList.ListCuttersH.Items.Add(arrCutterH(i).Name)
            diaList.ListCuttersV.Items.Add(arrCutterV(i).Name)
        Next
        diaList.Refresh()

        'Now clear same cutters to x
        For i = UBound(jobs) To 2 Step -1
            ' Walking down, each slot is compared with its still-unchanged predecessor, so in a
            ' run of equal names only the first keeps its name. c1, c2, c2, c2 becomes c1, c2, x,
            ' x, meaning one change to c2 before job 2 and none after it.
            If arrCutterV(i - 1).Name = arrCutterV(i).Name Then arrCutterV(i).Name = "x"
            If arrCutterH(i - 1).Name = arrCutterH(i).Name Then arrCutterH(i).Name = "x"
        Next

        diaList.ListCuttersH.Items.Clear()
        diaList.ListCuttersV.Items.Clear()

        For i = 1 To UBound(jobs)
            diaList.ListCuttersH.Items.Add(arrCutterH(i).Name)
            diaList.ListCuttersV.Items.Add(arrCutterV(i).Name)
        Next
        diaList.Refresh()
        ' Reached only when every job's fixture type mapped to a spindle.
        SetupCutterList = True
    End Function

    ''' <summary>
    ''' Builds the operator's RPM step list for the loaded jobs from the cutter lists made by
    ''' SetupCutterList. For each job it queues cutter changes and tool seeks, any fixture removal,
    ''' the wax load and attach, the ready screen and the job run. It then adds extra steps chosen
    ''' by the job's pause code. lastCutterH, lastCutterV, lastJob and lastfixturenow carry the
    ''' expected machine state from one job to the next.
    ''' </summary>
    Public Sub SetupProcessList()

        Dim lastCutterArmSet As Boolean
        Dim bolLoadedCenterHubJaws As Boolean
        Dim bolLoadedCutterForHorizontalSpindle As Boolean
        Dim lastJob As EFixtureJob = EFixtureJob.Unknown
        Dim jobCount As Integer
        ' Last fixture kind queued at each fixture position, indexed by 1 and 2; index 0 is not
        ' used.
        Dim lastfixturenow(2) As EFixtureJob

        bolLoadedCutterForHorizontalSpindle = False
        intFixtureNowLoadedCount = 0
        lastfixturenow(1) = EFixtureJob.Unknown
        lastfixturenow(2) = EFixtureJob.Unknown
        Dim lastCutterH As String = "x"
        Dim lastCutterV As String = "x"

        ' The list starts empty, so every call rebuilds it from step 1, beginning with
        ' RemoveAllFixtures.
        RPMCount = 0
        ReDim RPM(0)

        'delete all jobs
        IncRPM(EInstructionScreen.RemoveAllFixtures)

        For jobCount = 1 To UBound(jobs)

            ' Both flags describe only the job being processed and are cleared at each step.
            lastCutterArmSet = False
            bolLoadedCenterHubJaws = False

            'setup cutter
            IncRPM(EInstructionScreen.SetCutter, CStr(jobCount))

            ' A None slot queues horizontal load steps with argument 0, unless None is already the
            ' last horizontal state.
            If arrCutterH(jobCount).Name = "None" And lastCutterH <> "None" Then
                bolLoadedCenterHubJaws = True
                IncRPM(EInstructionScreen.MovingSpindleToHCutterLoadPosition, CStr(0))
                IncRPM(EInstructionScreen.MillMoving)
                'Set spindle to hollowing shank
                IncRPM(EInstructionScreen.LoadHCutter, CStr(0))
                IncRPM(EInstructionScreen.MillMoving)
                lastCutterH = "None"
            End If


            ' A real horizontal cutter that differs from the last one queued needs a change. If a
            ' fixture is attached, it is removed first, and lastCutterArmSet records that so the
            ' fixture step below reattaches it.
            If arrCutterH(jobCount).Name <> "x" And arrCutterH(jobCount).Name <> "None" _
            AndAlso lastCutterH <> arrCutterH(jobCount).Name Then
                bolLoadedCenterHubJaws = True
                If lastJob <> EFixtureJob.Unknown Then
                    'remove last fixture
                    IncRPM(EInstructionScreen.RemoveFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount))
                    lastJob = EFixtureJob.Unknown
                    lastCutterArmSet = True
                End If

                'move cutter H arm to set value
                IncRPM(EInstructionScreen.MovingSpindleToHCutterLoadPosition, CStr(arrCutterH(jobCount).Type))
                IncRPM(EInstructionScreen.MillMoving)
                'Set spindle to hollowing shank
                IncRPM(EInstructionScreen.LoadHCutter, CStr(arrCutterH(jobCount).Type))
                IncRPM(EInstructionScreen.MillMoving)
                lastCutterH = arrCutterH(jobCount).Name
            End If

            ' Vertical changes follow the same rule as horizontal ones, with x meaning no change.
            If arrCutterV(jobCount).Name <> "x" AndAlso lastCutterV <> arrCutterV(jobCount).Name Then
                bolLoadedCenterHubJaws = True
                If lastJob <> EFixtureJob.Unknown Then
                    'remove last fixture
                    IncRPM(EInstructionScreen.RemoveFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount))
                    lastJob = EFixtureJob.Unknown
                    lastCutterArmSet = True
                End If

                'move cutter V arm to set value
                IncRPM(EInstructionScreen.MovingSpindleToVCutterLoadPosition, CStr(arrCutterV(jobCount).Type))
                IncRPM(EInstructionScreen.MillMoving)
                IncRPM(EInstructionScreen.LoadVCutter, CStr(arrCutterV(jobCount).Type))
                IncRPM(EInstructionScreen.MillMoving)
                lastCutterV = arrCutterV(jobCount).Name
            End If

            ' A tool seek follows every slot that names a real cutter, using that cutter's Type as
            ' the argument.
            If arrCutterH(jobCount).Name <> "x" And arrCutterH(jobCount).Name <> "None" Then
                'Set pin gauge to cutter
                IncRPM(EInstructionScreen.PositionToolSensorForHSeekTool, CStr(arrCutterH(jobCount).Type))
                'Set spindle gauge to cutter
                IncRPM(EInstructionScreen.SeekHTool, CStr(arrCutterH(jobCount).Type))
                IncRPM(EInstructionScreen.MillMoving)
                IncRPM(EInstructionScreen.SeekHToolReport)
                IncRPM(EInstructionScreen.RemoveToolSensor)
            End If
            If arrCutterV(jobCount).Name <> "x" And arrCutterV(jobCount).Name <> "None" Then
                'Set pin gauge to cutter
                IncRPM(EInstructionScreen.PositionToolSensorForVSeekTool, CStr(arrCutterV(jobCount).Type))
                'Set spindle gauge to cutter
                IncRPM(EInstructionScreen.SeekVTool, CStr(arrCutterV(jobCount).Type))
                IncRPM(EInstructionScreen.MillMoving)
                IncRPM(EInstructionScreen.SeekVToolReport)
                IncRPM(EInstructionScreen.RemoveToolSensor)
            End If

            'Set last step to remove fixture from the spindle if present and load the next job
            If arrFixtureMap(jobs(jobCount).enumJobType) = arrFixtureMap(lastfixturenow(jobs(jobCount).intFixturePosition)) And lastCutterArmSet Then
                'Same fixture added As last, no need to release any fixture
                IncRPM(EInstructionScreen.AttachFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount))
                ' The fixture step compares this job's fixture kind, through arrFixtureMap, with
                ' the last kind queued at its own position. The same kind after a cutter change is
                ' only reattached, and a different kind goes through the loading branches below.
                ' The same kind without a cutter change queues nothing.
                lastJob = jobs(jobCount).enumJobType
            ElseIf arrFixtureMap(jobs(jobCount).enumJobType) <> arrFixtureMap(lastfixturenow(jobs(jobCount).intFixturePosition)) Then
                'changes required: last fixture will need to be removed
                bolLoadedCenterHubJaws = True
                'checking if split model
                If arrFixtureMap(jobs(jobCount).enumJobType) = EFixture.DualThreeSided Then
                    If jobs(jobCount).bolSplitModel Then 'load fixture on both sides
                        ' Split model: wax is loaded at both positions, and the count is passed as
                        ' text before each increment. Starting from 0, the two steps carry 0 and
                        ' 1, and the attach step after them carries 2.
                        IncRPM(EInstructionScreen.LoadWaxInFixture, CStr(jobs(jobCount).enumJobType), CStr(1), CStr(intFixtureNowLoadedCount), CStr(jobCount))
                        intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1
                        IncRPM(EInstructionScreen.LoadWaxInFixture, CStr(jobs(jobCount).enumJobType), CStr(2), CStr(intFixtureNowLoadedCount), CStr(jobCount))
                        intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1
                    Else 'load fixture on selected side
                        IncRPM(EInstructionScreen.LoadWaxInFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount), CStr(jobCount))
                        intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1

                        ' if this is a multi part file then search for another job in the opposite head
                        ' load it as well to minimize tool changes during run time
                        ' it can get complicated, so lets assume a new job will come up that doesn't involve another spindle where we can then add a new part in head
                        ' ok, so now lets look for that job.
                        If bolMultiPart Then
                            ' Multi-part look-ahead: later dual three-sided jobs on this position
                            ' are skipped, and a job of another kind on this position ends the
                            ' scan. The first job on the other position also ends it, and has its
                            ' wax queued now if it is dual three-sided. Example: with positions 1,
                            ' 1, 2, all dual three-sided, job 3's wax is queued at job 1 and
                            ' lastfixturenow(2) is set. Job 3 then needs no load step unless a
                            ' cutter change removed the fixture.
                            Dim j As Integer = jobCount + 1
                            Dim bolFoundNewJob As Boolean = False
                            While j <= UBound(jobs) And Not bolFoundNewJob
                                If jobs(jobCount).intFixturePosition <> jobs(j).intFixturePosition Then
                                    ' first check we should add this new part ^
                                    If arrFixtureMap(jobs(j).enumJobType) = EFixture.DualThreeSided Then
                                        IncRPM(EInstructionScreen.LoadWaxInFixture, CStr(jobs(j).enumJobType), CStr(jobs(j).intFixturePosition), CStr(intFixtureNowLoadedCount), CStr(j))
                                        intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1
                                        lastfixturenow(jobs(j).intFixturePosition) = jobs(j).enumJobType 'set last fixture to the one we just added
                                        bolFoundNewJob = True
                                    End If
                                    bolFoundNewJob = True
                                Else
                                    'if in same fixture then stop when there is no more dual three sided jobs available
                                    If arrFixtureMap(jobs(j).enumJobType) <> EFixture.DualThreeSided Then
                                        bolFoundNewJob = True
                                    End If
                                End If
                                j = j + 1
                            End While
                        End If
                    End If
                    ' The current job's fixture is attached with the count as it stands after its
                    ' wax loads.
                    IncRPM(EInstructionScreen.AttachFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount)) 'reload
                ElseIf arrFixtureMap(jobs(jobCount).enumJobType) = EFixture.CenterHub Then
                    ' lastJob is Unknown after a cutter change removed the fixture, which sends
                    ' the flow to the else branch, where the previous job's fixture is removed and
                    ' the hub is attached.
                    If arrFixtureMap(lastJob) = EFixture.CenterHub Then
                        'already have the center, so remove wax from hub, increase fixture position for next load, And move to next wax position for smooth operation.
                        IncRPM(EInstructionScreen.RemoveWaxFromHub)
                        intFixtureNowLoadedCount = intFixtureNowLoadedCount - 1 'since it would have been written the same count for attach center hub
                        IncRPM(EInstructionScreen.HubToAZero)
                        IncRPM(EInstructionScreen.MillMoving)
                    Else
                        IncRPM(EInstructionScreen.RemoveFixture, CStr(jobs(jobCount - 1).enumJobType), CStr(jobs(jobCount - 1).intFixturePosition), CStr(intFixtureNowLoadedCount))
                        IncRPM(EInstructionScreen.AttachFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount))
                        IncRPM(EInstructionScreen.HubToAZero)
                        IncRPM(EInstructionScreen.MillMoving)
                    End If
                    ' Split-model hub jobs queue wax for position 2 and then position 1, each
                    ' adding one to the count.
                    If jobs(jobCount).bolSplitModel Then
                        IncRPM(EInstructionScreen.LoadWaxInNextFixture, CStr(jobs(jobCount).enumJobType), CStr(2))
                        intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1
                        IncRPM(EInstructionScreen.LoadWaxInNextFixture, CStr(jobs(jobCount).enumJobType), CStr(1))
                        intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1
                    Else
                        IncRPM(EInstructionScreen.LoadWaxInNextFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition))
                        intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1
                    End If
                    lastfixturenow(jobs(jobCount).intFixturePosition) = jobs(jobCount).enumJobType
                ElseIf arrFixtureMap(jobs(jobCount).enumJobType) = EFixture.ThreeJawChuck Then
                    ' Three-jaw chuck: attach first, then load wax; the final branch below loads
                    ' wax before attaching.
                    IncRPM(EInstructionScreen.AttachFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount))
                    IncRPM(EInstructionScreen.LoadWaxInFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount), CStr(jobCount))
                    intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1
                    lastfixturenow(jobs(jobCount).intFixturePosition) = jobs(jobCount).enumJobType
                Else
                    IncRPM(EInstructionScreen.LoadWaxInFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount), CStr(jobCount))
                    intFixtureNowLoadedCount = intFixtureNowLoadedCount + 1
                    lastfixturenow(jobs(jobCount).intFixturePosition) = jobs(jobCount).enumJobType
                    IncRPM(EInstructionScreen.AttachFixture, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount)) 'reload
                End If
                ' The kind is recorded only for this job's own position, even when a split model
                ' loaded wax at both.
                lastfixturenow(jobs(jobCount).intFixturePosition) = jobs(jobCount).enumJobType
                lastJob = jobs(jobCount).enumJobType
            End If

            ' The wax edge steps are queued only for the first three-jaw chuck job, since the flag
            ' is never cleared inside the loop.
            If Not (bolLoadedCutterForHorizontalSpindle) Then
                If arrFixtureMap(jobs(jobCount).enumJobType) = EFixture.ThreeJawChuck Then 'only for 3 jaw chuck
                    IncRPM(EInstructionScreen.WaxEdgeShowV, CStr(jobCount), CStr(jobs(jobCount).enumJobType))
                    IncRPM(EInstructionScreen.MillMoving)
                    IncRPM(EInstructionScreen.WaxEdgeSetV, CStr(jobCount), CStr(jobs(jobCount).enumJobType))
                    IncRPM(EInstructionScreen.MillMoving)
                    bolLoadedCutterForHorizontalSpindle = True 'set every time ;-) remove wax should correct it
                End If
            End If

            ' Job 1 always gets the coolant check and the warning form of the ready step.
            If jobCount = 1 Then
                bolLoadedCenterHubJaws = True
                IncRPM(EInstructionScreen.CheckCoolant)
            End If

            ''''''''''finally add the do job data vlaue, load fixture
            If bolLoadedCenterHubJaws Then 'this is used to refresh jaws for center and hub at the job beginning
                ' The warning form follows any cutter or fixture change on this job; a job that
                ' reuses the current setup gets the no-warning screen.
                IncRPM(EInstructionScreen.JobIsReadyToStartWarning, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount))
            Else
                IncRPM(EInstructionScreen.JobIsReadyToStartNoWarning, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount))
            End If

            IncRPM(EInstructionScreen.PumpPriming)

            ''''''''extra task to do before we remove the pause 
            IncRPM(EInstructionScreen.LoadJob, CStr(jobCount)) 'for sending data to revo
            IncRPM(EInstructionScreen.JobRunning, CStr(jobCount)) 'write job number
            IncRPM(EInstructionScreen.SeekingHome) 'the automatic home at the job end
            ' The steps after the run depend on the job's pause code; MContinue adds nothing.
            Select Case jobs(jobCount).enumJobPause
                Case EMillOppPause.MContinue
                    'nothing else to do
                Case EMillOppPause.MPauseHubCal
                    IncRPM(EInstructionScreen.CalibrateHub)
                    IncRPM(EInstructionScreen.MillMoving)
                Case EMillOppPause.MPauseHubInitCal1
                    IncRPM(EInstructionScreen.OpenHubCal1)
                    IncRPM(EInstructionScreen.MillMoving)
                    IncRPM(EInstructionScreen.OpenHubCal1a)
                    IncRPM(EInstructionScreen.MillMoving)
                Case EMillOppPause.MPauseHubInitCal2
                    IncRPM(EInstructionScreen.OpenHubCal2)
                Case EMillOppPause.MPauseWaxCal
                    IncRPM(EInstructionScreen.OpenWaxCalPage)
                Case EMillOppPause.MRemoveWaxPart
                    'remove a sfixture from the available feeder bar locations
                    'start by removing the fixtures from the spindle
                    If jobs(jobCount).bolSplitModel Then
                        ' Split models queue removal of the cut parts at both positions with the
                        ' same count; other jobs only at their own position.
                        IncRPM(EInstructionScreen.RemoveWaxCutoutParts, CStr(jobs(jobCount).enumJobType), CStr(1), CStr(intFixtureNowLoadedCount))
                        IncRPM(EInstructionScreen.RemoveWaxCutoutParts, CStr(jobs(jobCount).enumJobType), CStr(2), CStr(intFixtureNowLoadedCount))
                    Else
                        IncRPM(EInstructionScreen.RemoveWaxCutoutParts, CStr(jobs(jobCount).enumJobType), CStr(jobs(jobCount).intFixturePosition), CStr(intFixtureNowLoadedCount))
                    End If
            End Select

        Next

        ' A single closing step ends the list before diaRPM is refilled from RPM.
        IncRPM(EInstructionScreen.RVOCComplete)

        'now update the RPM Window
        diaRPM.Populate()
    End Sub

    ''' <summary>
    ''' Appends one step to the shared RPM list at index RPMCount + 1, leaving RPM(0) empty, and
    ''' copies the arguments into a new ArrayList. Callers that pass numbers rely on implicit
    ''' conversion to String. The array grows by one slot per call.
    ''' </summary>
    Private Sub IncRPM(ByVal screen As EInstructionScreen, ByVal ParamArray args() As String)
        Dim s As String

        RPMCount = RPMCount + 1

        ReDim Preserve RPM(RPMCount)

        RPM(RPMCount).screen = screen
        RPM(RPMCount).args = New ArrayList
        For Each s In args
            RPM(RPMCount).args.Add(s)
        Next
    End Sub

    ''' <summary>
    ''' Appends, without clearing, a short run of steps that starts the last job in jobs again. It
    ''' uses the no-warning ready screen and the fixture count left by SetupProcessList.
    ''' </summary>
    Public Sub LoadEndless()
        Dim lastJob As Integer

        lastJob = UBound(jobs)

        IncRPM(EInstructionScreen.SetCutter, CStr(lastJob))
        IncRPM(EInstructionScreen.JobIsReadyToStartNoWarning, CStr(jobs(lastJob).enumJobType), CStr(jobs(lastJob).intFixturePosition), CStr(intFixtureNowLoadedCount))
        IncRPM(EInstructionScreen.LoadJob, CStr(lastJob)) 'for sending data to revo
        IncRPM(EInstructionScreen.JobRunning, CStr(lastJob)) 'write job number
        IncRPM(EInstructionScreen.SeekingHome)
        IncRPM(EInstructionScreen.RVOCComplete)

        diaRPM.Populate()
    End Sub

    ''' <summary>
    ''' Fixed calibration sequence: it clears the RPM list, queues the steps in this exact order,
    ''' refills the RPM window, shows the first page and logs the event. The numeric arguments reach
    ''' the step screens as text.
    ''' </summary>
    Public Sub LoadCalMainSettings()

        RPMCount = 0
        ReDim RPM(0)

        IncRPM(EInstructionScreen.MovingSpindleToBothCuttersRemovePosition)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.RemoveBothCutter, 4)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.PositionToolSensorForVSeekTool, 0)
        IncRPM(EInstructionScreen.SeekVNoTool)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.RemoveToolSensor)
        IncRPM(EInstructionScreen.MovingSpindleToVCutterLoadPosition, 4)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.LoadVCutter, 4)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.PositionToolSensorForVSeekTool, 4)
        IncRPM(EInstructionScreen.SeekVTool, 4)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.PositionToolSensorForHSeekTool, 0)
        IncRPM(EInstructionScreen.SeekHNoTool)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.SeekHVPin)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.RemoveToolSensor)
        IncRPM(EInstructionScreen.MovingSpindleToHCutterLoadPosition, 4)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.LoadHCutter, 4)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.AttachThreeJawChuck)
        IncRPM(EInstructionScreen.LoadThreeJawChuckWithPin)
        IncRPM(EInstructionScreen.MovingtoHSpindleToCPin)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.SetHSpindleToCPin)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.MovingToVSpindleToCPin)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.SetVSpindleToCPin)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.RemoveThreeJawChuck)
        IncRPM(EInstructionScreen.AttachDualThreeSided)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.LevelDualThreeSided)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.CalibrationFinished)
        IncRPM(EInstructionScreen.LoadRVOC)

        diaRPM.Populate()

        SetPage(EPageAction.SetFirst)

        LogWrite(ELogEvent.leFactoryInitialCal)
    End Sub

    ''' <summary>
    ''' Shorter A-axis calibration sequence, built the same way as LoadCalMainSettings.
    ''' </summary>
    Public Sub LoadCalAAxisSettings()

        RPMCount = 0
        ReDim RPM(0)

        IncRPM(EInstructionScreen.MovingSpindleToBothCuttersRemovePosition)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.RemoveBothCutter, 4)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.AttachDualThreeSided)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.LevelDualThreeSided)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.CalibrationFinished)
        IncRPM(EInstructionScreen.LoadRVOC)

        diaRPM.Populate()

        SetPage(EPageAction.SetFirst)

        LogWrite(ELogEvent.leAAxisCal)
    End Sub

    ''' <summary>
    ''' Replaces the step list with the single GoOnline step and shows it.
    ''' </summary>
    Public Sub LoadGoOnline()

        RPMCount = 0
        ReDim RPM(0)

        IncRPM(EInstructionScreen.GoOnline)

        diaRPM.Populate()

        SetPage(EPageAction.SetFirst)

    End Sub

    ''' <summary>
    ''' Unlike the other builders, this one sets RPMNow to 1 and passes ActionComplete to SetPage
    ''' instead of SetFirst.
    ''' </summary>
    Public Sub LoadSeekingHome()

        RPMCount = 0
        ReDim RPM(0)

        IncRPM(EInstructionScreen.SeekHome)
        IncRPM(EInstructionScreen.SeekingHome)

        diaRPM.Populate()

        RPMNow = 1
        SetPage(EPageAction.ActionComplete)

    End Sub

    ''' <summary>
    ''' Seek sequence for the vertical spindle, built like the calibration lists; LoadSeekHTool
    ''' below mirrors it with the horizontal steps.
    ''' </summary>
    Public Sub LoadSeekVTool()

        RPMCount = 0
        ReDim RPM(0)

        IncRPM(EInstructionScreen.PositionToolSensorForVSeekTool, 5)
        IncRPM(EInstructionScreen.SeekVTool, 5)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.SeekVToolReport)
        IncRPM(EInstructionScreen.RemoveToolSensor)
        IncRPM(EInstructionScreen.LoadRVOC)

        diaRPM.Populate()

        SetPage(EPageAction.SetFirst)

        LogWrite(ELogEvent.leSeekVTool)
    End Sub

    Public Sub LoadSeekHTool()

        RPMCount = 0
        ReDim RPM(0)

        IncRPM(EInstructionScreen.PositionToolSensorForHSeekTool, 5)
        IncRPM(EInstructionScreen.SeekHTool, 5)
        IncRPM(EInstructionScreen.MillMoving)
        IncRPM(EInstructionScreen.SeekHToolReport)
        IncRPM(EInstructionScreen.RemoveToolSensor)
        IncRPM(EInstructionScreen.LoadRVOC)

        diaRPM.Populate()

        SetPage(EPageAction.SetFirst)

        LogWrite(ELogEvent.leSeekHTool)
    End Sub

    ''' <summary>
    ''' Leaves a list that holds only the LoadRVOC step.
    ''' </summary>
    Public Sub LoadNextJob()

        RPMCount = 0
        ReDim RPM(0)

        IncRPM(EInstructionScreen.LoadRVOC)

        diaRPM.Populate()

        SetPage(EPageAction.SetFirst)

    End Sub

    ''' <summary>
    ''' Loads the wax calibration archive through the single-file path with all jobs selected.
    ''' SetPage is called again here because LoadRVOCFile returns early without calling it when
    ''' nothing loads or a fixture type is unknown.
    ''' </summary>
    Public Sub LoadWaxCal()
        LoadRVOCFile(FilePathCalRevo)

        SetPage(EPageAction.SetFirst) 'go straight to main
        LogWrite(ELogEvent.leWaxCal)
    End Sub

    Public Sub LoadHubCal()

        ' Same flow as LoadWaxCal, using the hub calibration archive and its own log event.
        LoadRVOCFile(FilePathCalHub)

        SetPage(EPageAction.SetFirst) 'go straight to main
        LogWrite(ELogEvent.leCenterHubCal)
    End Sub

    ''' <summary>
    ''' Resets the list to the single LoadRVOC step without calling diaRPM.Populate, so the RPM
    ''' window keeps its old contents until it is next repopulated.
    ''' </summary>
    Public Sub ResetRPM()
        RPMCount = 0
        ReDim RPM(0)

        IncRPM(EInstructionScreen.LoadRVOC)

    End Sub
End Module
