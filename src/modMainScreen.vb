''' <summary>
''' Runs a guided, page-by-page operator procedure for the mill, where RPM holds the ordered pages
''' and RPMNow is the one on screen. SetPage draws the current page on frmMaster: its instruction
''' text, two helper images and a single action button, and it can skip pages that should not be
''' shown again. The button handlers route clicks either through a door check on frmMaster.Flash or
''' straight into PerformAction. PerformAction carries out the page's step and usually calls SetPage
''' to advance. The pause and restart routines rewrite the previous entry into a resume page, keep
''' the original in RPMBackup, and step back onto it so PerformAction can restore it. TaskNow,
''' intCurrentJob and jobs are shared with code outside this module and decide which clicks are
''' accepted.
''' </summary>
Friend Module modMainScreen
    ''' <summary>
    ''' The page list for the loaded procedure. SetPage reads entry RPMNow as the page to show and
    ''' also reads entry RPMNow - 1 when deciding on the back button, so entry 0 is read even though
    ''' page numbering starts at 1.
    ''' </summary>
    Public RPM() As RPMstr
    ''' <summary>
    ''' Copy of the entry that StartJobAgain, StartSeekHomeAgain or RestartSeekHome overwrote with a
    ''' resume screen. The resume cases in PerformAction assign it back to RPM(RPMNow) before
    ''' carrying on.
    ''' </summary>
    Public RPMBackup As RPMstr
    ''' <summary>
    ''' Number of the last real page. SetPage treats RPMNow &gt; RPMCount as the end of the
    ''' procedure. MainSkip_Click and MainBack_Click ignore clicks while it is 0.
    ''' </summary>
    Public RPMCount As Integer
    ''' <summary>
    ''' Index of the page on screen, kept within 1 to RPMCount by SetPage. It falls to 0 only
    ''' briefly, when Back is pressed on page 1, and is then clamped back to 1.
    ''' </summary>
    Public RPMNow As Integer
    ''' <summary>
    ''' Text of the current page. Every SetPage call resets it to empty before the page's case fills
    ''' it in. The Seek cases in PerformAction replace it while a measurement runs.
    ''' </summary>
    Public strInstructionsText As String
    ''' <summary>
    ''' When True, reaching RVOCComplete calls LoadEndless and moves straight on instead of showing
    ''' the completion page.
    ''' </summary>
    Public bolEndless As Boolean = False     'Used for calibration jobs only
    ''' <summary>
    ''' Which action image SetButtons puts on frmMaster.PicAction. MainOK_Click reads the recorded
    ''' value to decide whether a click needs a door check first.
    ''' </summary>
    Public Enum EButtonType
        ButtonConfirm
        ButtonMove
        ButtonLoad
        ButtonSet
        ButtonStart
        ButtonEStop
    End Enum
    ''' <summary>
    ''' Kinds of page a procedure can be built from. SetPage picks the text, images and button for
    ''' each kind, and PerformAction picks what the action button does. The meaning of an entry's
    ''' args depends on its kind.
    ''' </summary>
    Public Enum EInstructionScreen
        GoOnline
        LoadRVOC
        LoadJob
        RVOCComplete
        SeekHome
        StartSeekHomeAfterPause
        SeekingHome
        RestartSeek
        LoadWaxInFixture
        LoadWaxInNextFixture
        RemoveAllFixtures
        RemoveFixture
        AttachFixture
        CheckCoolant
        JobIsReadyToStartWarning
        JobIsReadyToStartNoWarning
        StartJobAfterPause
        MillMoving
        PumpPriming
        JobRunning
        RemoveWaxFromHub
        RemoveWaxCutoutParts
        CalibrateHub
        CalibrationFinished
        MovingSpindleToVCutterLoadPosition
        MovingSpindleToHCutterLoadPosition
        MovingSpindleToBothCuttersRemovePosition
        LoadVCutter
        LoadHCutter
        RemoveBothCutter
        PositionToolSensorForVSeekTool
        PositionToolSensorForHSeekTool
        RemoveToolSensor
        SeekVTool
        SeekHTool
        SeekVToolReport
        SeekHToolReport
        SeekVNoTool
        SeekHNoTool
        SeekHVPin
        MovingtoHSpindleToCPin
        MovingToVSpindleToCPin
        SetHSpindleToCPin
        SetVSpindleToCPin
        AttachThreeJawChuck
        LoadThreeJawChuckWithPin
        RemoveThreeJawChuck
        OpenWaxCalPage
        OpenHubCal1
        OpenHubCal1a
        OpenHubCal2
        HubToAZero
        WaxEdgeShowV
        WaxEdgeSetV
        AttachDualThreeSided
        LevelDualThreeSided
        SetCutter
    End Enum
    ''' <summary>
    ''' How SetPage should move RPMNow. ActionComplete, ButtonConfirm and ButtonNext all add 1,
    ''' ButtonBack subtracts 1, and SetFirst jumps to page 1 and hides the back button.
    ''' </summary>
    Public Enum EPageAction
        ButtonConfirm
        ButtonNext
        ButtonBack
        ActionComplete
        SetFirst
    End Enum
    ''' <summary>
    ''' Last button type passed to SetButtons. It starts as ButtonLoad, so before any page is drawn
    ''' a click goes straight to PerformAction rather than through the door check.
    ''' </summary>
    Private currentPicAction As EButtonType = EButtonType.ButtonLoad
    ''' <summary>
    ''' Bitmaps built by SetLeftImage or SetRightImage from a full path. They are kept so the next
    ''' such call can dispose the previous one before replacing it.
    ''' </summary>
    Private bmpLeft As Bitmap
    Private bmpRight As Bitmap
    ''' <summary>
    ''' One page of the procedure: the screen kind plus its arguments. By the cases below, args(0)
    ''' is a fixture job type, a cutter type or a job number depending on screen. args(1) is a
    ''' fixture position: 0 for both, 1 for black, any other value for silver. args(3) is a job
    ''' index, used by LoadWaxInFixture.
    ''' </summary>
    Public Structure RPMstr
        Public screen As EInstructionScreen
        Public args As ArrayList
    End Structure
    ''' <summary>
    ''' Only written in this module: SetPage clears it whenever the new page is not one of those
    ''' that hide the back button.
    ''' </summary>
    Public bolMoving As Boolean = False
    ''' <summary>
    ''' Shows an image in the left helper picture box. With useDefaultPath True, strf is a file name
    ''' under the application's Images folder. Otherwise strf is a full path, such as a job's
    ''' preview file. Backslashes are turned into the platform's separator, so the same names work
    ''' where the separator is "/".
    ''' </summary>
    Private Sub SetLeftImage(ByVal strf As String, Optional useDefaultPath As Boolean = True)
        ' Any load failure, such as a missing or unreadable file, jumps to NoFile and shows
        ' Blank.bmp instead. If Blank.bmp itself fails to load, that error is raised inside the
        ' handler and goes to the caller.
        On Error GoTo NoFile
        If useDefaultPath = True Then
            frmMaster.picInstructionsHelperLeft.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\" & strf).Replace("\", IO.Path.DirectorySeparatorChar))    'Show the picture
        Else
            ' The old bitmap is disposed before the new file is read. If the read then fails, the
            ' handler replaces the picture box image, so the disposed bitmap is not left on
            ' display.
            If IsNothing(bmpLeft) = False Then bmpLeft.Dispose()
            ' The file is copied pixel by pixel into a bitmap that does not depend on the file, so
            ' bmp1 can be disposed at the end and its hold on the file released. A 400 x 300 image
            ' costs 120,000 GetPixel/SetPixel pairs.
            Dim bmp1 As New Bitmap(strf.Replace("\", IO.Path.DirectorySeparatorChar))
            bmpLeft = New Bitmap(bmp1.Width, bmp1.Height)
            For x = 0 To bmp1.Width - 1
                For y = 0 To bmp1.Height - 1
                    bmpLeft.SetPixel(x, y, bmp1.GetPixel(x, y))
                Next
            Next
            frmMaster.picInstructionsHelperLeft.Image = bmpLeft
            bmp1.Dispose()
        End If
        Exit Sub
' Fallback for any error above. It always loads from the Images folder, whichever path mode was
' asked for.
NoFile:
        frmMaster.picInstructionsHelperLeft.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\Blank.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
    End Sub
    ''' <summary>
    ''' Same rules as SetLeftImage, applied to the right helper picture box and the bmpRight field.
    ''' </summary>
    Private Sub SetRightImage(ByVal strf As String, Optional useDefaultPath As Boolean = True)
        On Error GoTo NoFile
        If useDefaultPath = True Then
            frmMaster.picInstructionsHelperRight.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\" & strf).Replace("\", IO.Path.DirectorySeparatorChar))    'Show the picture
        Else
            If IsNothing(bmpRight) = False Then bmpRight.Dispose()
            Dim bmp1 As New Bitmap(strf.Replace("\", IO.Path.DirectorySeparatorChar))
            bmpRight = New Bitmap(bmp1.Width, bmp1.Height)
            For x = 0 To bmp1.Width - 1
                For y = 0 To bmp1.Height - 1
                    bmpRight.SetPixel(x, y, bmp1.GetPixel(x, y))
                Next
            Next
            frmMaster.picInstructionsHelperRight.Image = bmpRight
            bmp1.Dispose()
        End If
        Exit Sub
NoFile:
        frmMaster.picInstructionsHelperRight.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\Blank.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
    End Sub
    ''' <summary>
    ''' Shows the fixture status image named "Fixture" &amp; i &amp; "Set.bmp" or "…NotSet.bmp". For
    ''' example, i = 2 with sets True loads Fixture2Set.bmp. A missing file falls back to
    ''' FixtureNoneNotSet.bmp.
    ''' </summary>
    Private Sub SetFixture(ByVal i As Integer, ByVal sets As Boolean)
        On Error GoTo NoFile
        If sets = True Then
            'Show the picture
            frmMaster.picFixture.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\" & "Fixture" & i & "Set.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
        Else
            'Show the picture
            frmMaster.picFixture.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\" & "Fixture" & i & "NotSet.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
        End If
        Exit Sub
NoFile:
        frmMaster.picFixture.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\" & "FixtureNoneNotSet.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
    End Sub
    ''' <summary>
    ''' Shows the wax status image "Wax" &amp; s &amp; "Set.bmp" or "…NotSet.bmp". For example, s =
    ''' "Ring" with sets True gives WaxRingSet.bmp. Any load failure falls back to
    ''' WaxNoneNotSet.bmp.
    ''' </summary>
    Private Sub SetWax(ByVal s As String, ByVal sets As Boolean)
        On Error GoTo NoFile
        If sets = True Then
            'Show the picture
            frmMaster.picWax.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\Wax" & s & "Set.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
        Else
            'Show the picture
            frmMaster.picWax.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\Wax" & s & "NotSet.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
        End If
        Exit Sub
NoFile:
        frmMaster.picWax.Image = Global.System.Drawing.Bitmap.FromFile((My.Application.Info.DirectoryPath & "\Images\WaxNoneNotSet.bmp").Replace("\", IO.Path.DirectorySeparatorChar))
    End Sub
    ''' <summary>
    ''' Moves RPMNow according to myAction and then draws that page. Several cases call SetPage
    ''' again to pass over a page, to step past it in the same direction, or to advance once its
    ''' work is done. Because of this a single call can draw more than one page, and code after the
    ''' Select still runs in every outer call. tmrText is switched off for the rebuild and back on
    ''' at the end of each call.
    ''' </summary>
    Public Sub SetPage(ByVal myAction As EPageAction)
        'Switch to the appropriate page, handle back button
        Select Case myAction
            ' ActionComplete is passed by pages that finish on their own, such as pump priming,
            ' the calibration dialogs and SetCutter. Confirm and Next are passed by button clicks.
            ' All three advance one page the same way.
            Case EPageAction.ActionComplete
                RPMNow = RPMNow + 1
                frmMaster.picBack.Visible = True      'Allow going back
            Case EPageAction.ButtonConfirm
                RPMNow = RPMNow + 1                             'Increment page counter
                frmMaster.picBack.Visible = True      'Allow going back
            Case EPageAction.ButtonNext
                RPMNow = RPMNow + 1                             'Increment page counter
                frmMaster.picBack.Visible = True      'Allow going back
            ' Example: on page 1, Back gives 0, which is clamped to 1, and the back button is
            ' hidden. On page 5 Back gives 4, and the button stays visible unless the check below
            ' hides it.
            Case EPageAction.ButtonBack
                RPMNow = RPMNow - 1
                frmMaster.picBack.Visible = True      'Allow going back
                If RPMNow = 0 Then                              'Check for first page, if it is then don't decrement
                    RPMNow = 1
                    frmMaster.picBack.Visible = False     'Don't allow going back again
                End If
            Case EPageAction.SetFirst
                RPMNow = 1                                      'Set to page 1
                frmMaster.picBack.Visible = False         'Don't allow going back again
        End Select
        ' Passing the last page ends the procedure. For example, with RPMCount = 12, a Confirm on
        ' page 12 gives 13. The entries are reset, the nested SetFirst call draws page 1, and this
        ' call then continues with RPMNow = 1.
        If RPMNow > RPMCount Then                               'Check to make sure we are at the end of the job
            ResetRPM()                                          'Set all procedures that have been inserted into the array to factory default
            SetPage(EPageAction.SetFirst)
        End If
        'Allow back if it should be
        If (RPM(RPMNow - 1).screen = EInstructionScreen.LoadJob) Or (RPM(RPMNow).screen = EInstructionScreen.SeekingHome) Or (RPM(RPMNow).screen = EInstructionScreen.JobRunning) Or (RPM(RPMNow).screen = EInstructionScreen.PumpPriming) Or (RPM(RPMNow).screen = EInstructionScreen.MillMoving) Or (RPM(RPMNow).screen = EInstructionScreen.RVOCComplete) Then
            frmMaster.picBack.Visible = False
        Else
            bolMoving = False
        End If
        ' Both the stored text and the box are emptied, so a page whose case sets no text, such as
        ' OpenWaxCalPage or Case Else, shows nothing.
        strInstructionsText = String.Empty                                     'Set answer textbox to blank
        frmMaster.txtInstructionsText.Text = String.Empty           'Set instructions textbox to blank
        ' tmrText is switched off while strInstructionsText is rebuilt and switched on again at the end of this
        ' Sub, so it only runs once strInstructionsText holds the new page's text.
        frmMaster.tmrText.Enabled = False
        ' Runs on every draw, before the page's case, including the nested draws made when pages
        ' are passed over.
        frmMaster.UpdateJobParts()
        Select Case RPM(RPMNow).screen
            Case EInstructionScreen.GoOnline
                strInstructionsText = "Click Start to take the mill online."
                'Show the picture
                SetLeftImage("Blank.bmp")
                SetRightImage("Blank.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonStart, False)
            Case EInstructionScreen.LoadRVOC
                strInstructionsText = "Load a RVOC file."
                'Show the picture
                SetLeftImage("Blank.bmp")
                SetRightImage("Blank.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonLoad, False)
            ' When reached by Back, this page steps back again rather than reloading the G-code.
            ' Otherwise args(0) is the job number shown against UBound(jobs) and passed to
            ' LoadGCode. For example, args(0) = 2 with UBound(jobs) = 3 reads "Loading job 2 of
            ' 3". No helper images are set here.
            Case EInstructionScreen.LoadJob
                If myAction = EPageAction.ButtonBack Then
                    SetPage(EPageAction.ButtonBack)
                Else
                    'Show the text
                    strInstructionsText = "Loading job " & RPM(RPMNow).args(0) & " of " & UBound(jobs) & ".  Please wait."
                    'Do the loading
                    LoadGCode(RPM(RPMNow).args(0))
                    'Show the buttons
                    SetButtons(EButtonType.ButtonEStop, False)
                End If
            ' In normal runs it shows the preview of jobs(intCurrentJob) from its full path. In
            ' endless mode the next run is loaded and the page is left at once through
            ' ActionComplete.
            Case EInstructionScreen.RVOCComplete
                If bolEndless = False Then
                    'Show the text
                    strInstructionsText = "Job is complete."
                    'Show the picture
                    SetLeftImage("Blank.bmp")
                    SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    'Show the buttons
                    SetButtons(EButtonType.ButtonConfirm, False)
                Else
                    LoadEndless()
                    SetPage(EPageAction.ActionComplete)
                End If
            ' A motion page is only drawn when arrived at by Confirm or ActionComplete. A Skip
            ' onto it keeps going forward and a Back onto it keeps going back, so stepping through
            ' pages never stops on a page that would start a move.
            Case EInstructionScreen.SeekHome
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        'Show the text
                        strInstructionsText = "Click Move to seek home position.  "
                        'Show the buttons
                        SetButtons(EButtonType.ButtonMove, False)
                    End If
                End If
            ' Drawn after StartSeekHomeAgain has turned the previous entry into this screen. The
            ' Start button routes the click through the door check before PerformAction restores
            ' the entry and seeks home again.
            Case EInstructionScreen.StartSeekHomeAfterPause
                'Show the buttons
                strInstructionsText = "Seek Home Paused.  Click Start to resume.  WARNING: Keep your hands clear of the mill."
                SetButtons(EButtonType.ButtonStart, False)
            Case EInstructionScreen.SeekingHome
                'Show the text
                strInstructionsText = "Mill is seeking home position."
                'Show the buttons
                SetButtons(EButtonType.ButtonEStop, False)
            ' Drawn after RestartSeekHome has rewritten the previous entry. The Move button goes
            ' through the door check, and PerformAction then restores the entry and seeks home.
            Case EInstructionScreen.RestartSeek
                'Show the text
                strInstructionsText = "The doors were opened while the mill was in motion.  " & _
                    "The mill must now be homed.  Click Move to home the mill."
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, False)
            ' args(3) picks the job whose RVOC file name and wax name are shown. The images use
            ' jobs(intCurrentJob) instead, so the two must refer to the same job for text and
            ' pictures to match. args(0) selects the fixture wording and args(1) the position.
            Case EInstructionScreen.LoadWaxInFixture
                Dim strFile As String = System.IO.Path.GetFileNameWithoutExtension(jobs(RPM(RPMNow).args(3)).strRVOCFilename)
                Dim dblMinWaxLength As Double
                'Show the text
                If RPM(RPMNow).args(0) = EFixtureJob.ThreeJawChuckH Or RPM(RPMNow).args(0) = EFixtureJob.ThreeJawChuckV Then
                    dblMinWaxLength = GetMinWaxLength()
                    strInstructionsText = "The toolpath width is " & jobs(intCurrentJob).dblToolPathWidth & "mm." & vbCrLf & vbCrLf & _
                        "Load a " & jobs(RPM(RPMNow).args(3)).strWaxName & " wax " & _
                        "(at least " & dblMinWaxLength & "mm long) for model " & _
                         strFile & " into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                ElseIf (RPM(RPMNow).args(0) = EFixtureJob.CenterHubH Or RPM(RPMNow).args(0) = EFixtureJob.CenterHubV) And strSerialCenterHub <> String.Empty Then
                    strInstructionsText = "Load a " & jobs(RPM(RPMNow).args(3)).strWaxName & " wax for model " & strFile & " into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " number " & strSerialCenterHub & ".  Click Confirm to continue."
                ElseIf RPM(RPMNow).args(0) = EFixtureJob.DualThreeSidedV Then
                    ' The dual three-sided fixture uses args(1) as its position: 0 asks for wax in
                    ' each position, 1 names the black position, and any other value, such as 2,
                    ' names the silver position.
                    If CInt(RPM(RPMNow).args(1)) = 0 Then
                        'Load fixture in both additional positions
                        strInstructionsText = "Load a " & jobs(RPM(RPMNow).args(3)).strWaxName & " wax for model " & strFile & " into each position of " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    ElseIf CInt(RPM(RPMNow).args(1)) = 1 Then
                        'Load fixture in current position (black)
                        strInstructionsText = "Load a " & jobs(RPM(RPMNow).args(3)).strWaxName & " wax for model " & strFile & " into position " & CInt(RPM(RPMNow).args(1)) & " (black) of " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    Else
                        'Load fixture in alternate position (silver)
                        strInstructionsText = "Load a " & jobs(RPM(RPMNow).args(3)).strWaxName & " wax for model " & strFile & " into position " & CInt(RPM(RPMNow).args(1)) & " (silver) of " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    End If
                Else
                    strInstructionsText = "Load a " & jobs(RPM(RPMNow).args(3)).strWaxName & " wax for model " & strFile & " into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                End If
                ' Chuck and hub fixtures use "AxisFixture…" right-hand images, while the others
                ' use "Fixture…". For example, fixture map value 3 with wax type "Ring" gives
                ' AxisFixture3WaxRing.bmp. For the dual fixture, positions 0 and 1 share the Multi
                ' image, and only other positions use a "Position" image.
                If ((RPM(RPMNow).args(0) = EFixtureJob.ThreeJawChuckH) Or (RPM(RPMNow).args(0) = EFixtureJob.ThreeJawChuckV) Or _
                    (RPM(RPMNow).args(0) = EFixtureJob.CenterHubH) Or (RPM(RPMNow).args(0) = EFixtureJob.CenterHubV)) Then
                    'Show the picture
                    SetLeftImage("Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                    SetRightImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                ElseIf RPM(RPMNow).args(0) = EFixtureJob.DualThreeSidedV Then
                    If CInt(RPM(RPMNow).args(1)) = 0 Then
                        'Load fixture in both additional positions
                        SetLeftImage("Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                        SetRightImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Multi.bmp")
                    ElseIf CInt(RPM(RPMNow).args(1)) = 1 Then
                        'Load fixture in current position (black)
                        SetLeftImage("Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                        SetRightImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Multi.bmp")
                    Else
                        'Load fixture in alternate position (silver)
                        SetLeftImage("Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                        SetRightImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                    End If
                Else
                    SetLeftImage("Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                    SetRightImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                End If
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            ' Moves wax from the fixture named by arrFixtureNameMap(7) into the fixture in
            ' args(0). args(1) chooses between both positions (0), the black position (1) and the
            ' silver position (other). The model name comes from jobs(intCurrentJob), unlike
            ' LoadWaxInFixture, which uses args(3).
            Case EInstructionScreen.LoadWaxInNextFixture
                Dim strFile As String = System.IO.Path.GetFileNameWithoutExtension(jobs(intCurrentJob).strRVOCFilename)
                If (RPM(RPMNow).args(0) = EFixtureJob.CenterHubH Or RPM(RPMNow).args(0) = EFixtureJob.CenterHubV) And strSerialCenterHub <> String.Empty Then
                    If CInt(RPM(RPMNow).args(1)) = 0 Then
                        'Remove wax in both additional positions and load fixture in first position (silver)
                        strInstructionsText = "Remove wax for model " & strFile & " from position 1 (silver) of " & arrFixtureNameMap(7) & " and load into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " number " & strSerialCenterHub & ".  Next, remove wax from position 2 (black) of " & arrFixtureNameMap(7) & " and load into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " number " & strSerialCenterHub & ".  Click Confirm to continue."
                    ElseIf CInt(RPM(RPMNow).args(1)) = 1 Then
                        'Remove wax from current position (black)
                        strInstructionsText = "Remove wax for model " & strFile & " from position " & CInt(RPM(RPMNow).args(1)) & " (black) of " & arrFixtureNameMap(7) & " and load into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " number " & strSerialCenterHub & ".  Click Confirm to continue."
                    Else
                        'Remove wax from alternate position (silver)
                        strInstructionsText = "Remove wax for model " & strFile & " from position " & CInt(RPM(RPMNow).args(1)) & " (silver) of " & arrFixtureNameMap(7) & " and load into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " number " & strSerialCenterHub & ".  Click Confirm to continue."
                    End If
                Else
                    If CInt(RPM(RPMNow).args(1)) = 0 Then
                        'Remove wax in both additional positions and load fixture in first position (silver)
                        strInstructionsText = "Remove wax for model " & strFile & " from position 1 (silver) of " & arrFixtureNameMap(7) & " and load into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Next, remove wax from position 2 (black) of " & arrFixtureNameMap(7) & " and load into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    ElseIf CInt(RPM(RPMNow).args(1)) = 1 Then
                        'Remove wax from current position (black)
                        strInstructionsText = "Remove wax for model " & strFile & " from position " & CInt(RPM(RPMNow).args(1)) & " (black) of " & arrFixtureNameMap(7) & " and load into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    Else
                        'Remove wax from alternate position (silver)
                        strInstructionsText = "Remove wax for model " & strFile & " from position " & CInt(RPM(RPMNow).args(1)) & " (silver) of " & arrFixtureNameMap(7) & " and load into " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    End If
                End If
                ' With args(1) = 0 the two split-ring position images are shown side by side.
                ' Otherwise the job's bolSplitModel chooses between split-ring images for that
                ' position and plain ring images.
                If CInt(RPM(RPMNow).args(1)) = 0 Then
                    'Show the picture
                    SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "WaxSplitRingPosition2.bmp")
                    SetRightImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "WaxSplitRingPosition1.bmp")
                Else
                    If jobs(intCurrentJob).bolSplitModel = True Then
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(7) & "WaxSplitRingPosition" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                        SetRightImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "WaxSplitRingPosition" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                    Else
                        'Show the picture
                        SetLeftImage("WaxRing.bmp")
                        SetRightImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "WaxRing.bmp")
                    End If
                End If
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            Case EInstructionScreen.RemoveAllFixtures
                'Show the text
                strInstructionsText = "Remove all fixtures from the mill.  Click Confirm to continue."
                'Show the picture
                SetLeftImage("Blank.bmp")
                SetRightImage("Axis.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            ' The text adds the hub serial only for center hub fixtures when a serial is known.
            ' For the dual fixture, args(2) = 2 selects the Multi image and any other value the
            ' image for position args(1). An Unknown fixture shows a blank left image.
            Case EInstructionScreen.RemoveFixture
                'Show the text
                If ((RPM(RPMNow).args(0) = EFixtureJob.CenterHubH) Or (RPM(RPMNow).args(0) = EFixtureJob.CenterHubV)) And strSerialCenterHub <> String.Empty Then
                    strInstructionsText = "Remove " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " number " & strSerialCenterHub & " from the mill.  Click Confirm to continue."
                Else
                    strInstructionsText = "Remove " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " from the mill.  Click Confirm to continue."
                End If
                'Show the picture
                If ((RPM(RPMNow).args(0) = EFixtureJob.ThreeJawChuckH) Or (RPM(RPMNow).args(0) = EFixtureJob.ThreeJawChuckV) Or _
                    (RPM(RPMNow).args(0) = EFixtureJob.CenterHubH) Or (RPM(RPMNow).args(0) = EFixtureJob.CenterHubV)) Then
                    SetLeftImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & ".bmp")
                    SetRightImage("Axis.bmp")
                ElseIf RPM(RPMNow).args(0) = EFixtureJob.DualThreeSidedV Then
                    ' args(2) is converted with CInt, so the entry must carry at least three
                    ' arguments when the fixture is the dual three-sided one.
                    If CInt(RPM(RPMNow).args(2)) = 2 Then
                        'Show the picture
                        SetLeftImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Multi.bmp")
                        SetRightImage("Axis.bmp")
                    Else
                        'Show the picture
                        SetLeftImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                        SetRightImage("Axis.bmp")
                    End If
                ElseIf RPM(RPMNow).args(0) = EFixtureJob.Unknown Then
                    'Show the picture
                    SetLeftImage("Blank.bmp")
                    SetRightImage("Axis.bmp")
                Else
                    'Show the picture
                    SetLeftImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                    SetRightImage("Axis.bmp")
                End If
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            ' Same fixture branches as RemoveFixture, but the right image shows the fixture
            ' mounted on the axis. PerformAction also marks the fixture as set on the fixture
            ' status picture.
            Case EInstructionScreen.AttachFixture
                'Show the text
                If ((RPM(RPMNow).args(0) = EFixtureJob.CenterHubH) Or (RPM(RPMNow).args(0) = EFixtureJob.CenterHubV)) And strSerialCenterHub <> String.Empty Then
                    strInstructionsText = "Attach " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " number " & strSerialCenterHub & " to the mill.  Click Confirm to continue."
                Else
                    strInstructionsText = "Attach " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " to the mill.  Click Confirm to continue."
                End If
                'Show the picture
                If ((RPM(RPMNow).args(0) = EFixtureJob.ThreeJawChuckH) Or (RPM(RPMNow).args(0) = EFixtureJob.ThreeJawChuckV) Or _
                    (RPM(RPMNow).args(0) = EFixtureJob.CenterHubH) Or (RPM(RPMNow).args(0) = EFixtureJob.CenterHubV)) Then
                    'Show the picture
                    SetLeftImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & ".bmp")
                    SetRightImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & ".bmp")
                ElseIf RPM(RPMNow).args(0) = EFixtureJob.DualThreeSidedV Then
                    If CInt(RPM(RPMNow).args(2)) = 2 Then
                        'Show the picture
                        SetLeftImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Multi.bmp")
                        SetRightImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Multi.bmp")
                    Else
                        'Show the picture
                        SetLeftImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                        SetRightImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                    End If
                Else
                    'Show the picture
                    SetLeftImage("Fixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                    SetRightImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                End If
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            Case EInstructionScreen.CheckCoolant
                'Show the text
                strInstructionsText = "Check coolant levels."
                'Show the picture
                SetLeftImage("Blank.bmp")
                SetRightImage("CoolantReservoir.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            ' Shows the mounted fixture on the left and the job preview on the right. For hub
            ' fixtures, bolSplitModel chooses the split-ring or ring image. The Start button sends
            ' the click through the door check before PerformAction advances.
            Case EInstructionScreen.JobIsReadyToStartWarning
                'Show the text
                strInstructionsText = "Job is now ready to start.  Click Start.  WARNING: Keep your hands clear of the mill."
                'Show the picture
                If (RPM(RPMNow).args(0) = EFixtureJob.CenterHubH) Or (RPM(RPMNow).args(0) = EFixtureJob.CenterHubV) Then
                    If jobs(intCurrentJob).bolSplitModel = True Then
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "WaxSplitRing.bmp")
                        SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    Else
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "WaxRing.bmp")
                        SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    End If
                ElseIf RPM(RPMNow).args(0) = EFixtureJob.DualThreeSidedV Then
                    If CInt(RPM(RPMNow).args(2)) = 2 Then
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Multi.bmp")
                        SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    Else
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                        SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    End If
                Else
                    'Show the picture
                    SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                    SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                End If
                'Show the buttons
                SetButtons(EButtonType.ButtonStart, False)
            ' Draws the same images as the warning page with an EStop button, then advances at
            ' once. This page is therefore never left on screen, and its text stays empty.
            ' MainOK_Click ignores clicks on it.
            Case EInstructionScreen.JobIsReadyToStartNoWarning
                If (RPM(RPMNow).args(0) = EFixtureJob.CenterHubH) Or (RPM(RPMNow).args(0) = EFixtureJob.CenterHubV) Then
                    If jobs(intCurrentJob).bolSplitModel = True Then
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "WaxSplitRing.bmp")
                        SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    Else
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "WaxRing.bmp")
                        SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    End If
                ElseIf RPM(RPMNow).args(0) = EFixtureJob.DualThreeSidedV Then
                    If CInt(RPM(RPMNow).args(2)) = 2 Then
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Multi.bmp")
                        SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    Else
                        'Show the picture
                        SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                        SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                    End If
                Else
                    'Show the picture
                    SetLeftImage("AxisFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                    SetRightImage(jobs(intCurrentJob).strPreviewFilename, False)
                End If
                'Show the buttons
                SetButtons(EButtonType.ButtonEStop, False)
                SetPage(EPageAction.ActionComplete)
            Case EInstructionScreen.StartJobAfterPause
                'Show the buttons
                strInstructionsText = "Job Paused.  Click Start to resume.  WARNING: Keep your hands clear of the mill."
                SetButtons(EButtonType.ButtonStart, False)
            ' Same pass-over rule as SeekHome. When drawn directly, it only shows the moving text
            ' with an EStop button. MainOK_Click stops the motion from this page without calling
            ' PerformAction.
            Case EInstructionScreen.MillMoving
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        'Show the text
                        strInstructionsText = "Mill is moving to position."
                        'Show the buttons
                        SetButtons(EButtonType.ButtonEStop, False)
                    End If
                End If
            ' tmrText is switched on before PumpPrime so the priming text appears while it runs.
            ' The page advances as soon as PumpPrime returns.
            Case EInstructionScreen.PumpPriming
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        'Show the text
                        strInstructionsText = "Priming coolant pumps."
                        'Show the buttons
                        SetButtons(EButtonType.ButtonEStop, False)
                        frmMaster.tmrText.Enabled = True
                        PumpPrime()
                        SetPage(EPageAction.ActionComplete)
                    End If
                End If
            ' Milling is started every time this page is drawn. The EStop button leads
            ' MainOK_Click to pause frmMaster.Flash instead of calling PerformAction.
            Case EInstructionScreen.JobRunning
                'Show the text
                strInstructionsText = "Job " & RPM(RPMNow).args(0) & " of " & UBound(jobs) & " is running."
                'Show the buttons
                SetButtons(EButtonType.ButtonEStop, False)
                StartMillingGCode(True)                                             'Start milling
            ' Always names the fixture at arrFixtureNameMap(6) and shows AxisFixture3.bmp. The
            ' left image depends only on the current job's bolSplitModel.
            Case EInstructionScreen.RemoveWaxFromHub
                'Show the text
                If strSerialCenterHub <> String.Empty Then
                    strInstructionsText = "Remove wax part from " & arrFixtureNameMap(6) & " number " & strSerialCenterHub & ".  Click Confirm to continue."
                Else
                    strInstructionsText = "Remove wax part from " & arrFixtureNameMap(6) & ".  Click Confirm to continue."
                End If
                If jobs(intCurrentJob).bolSplitModel = True Then
                    SetLeftImage("WaxSplitRingOnly.bmp")
                Else
                    SetLeftImage("WaxRingOnly.bmp")
                End If
                'Show the picture
                SetRightImage("AxisFixture3.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            ' args(1) picks the dual fixture position, as on the load pages. The right image name
            ' has the form "RemoveCutoutFixture" & map & "Wax" & type, with optional "Position" &
            ' n and "Multi" parts.
            Case EInstructionScreen.RemoveWaxCutoutParts
                'Show the text
                If ((RPM(RPMNow).args(0) = EFixtureJob.CenterHubH) Or (RPM(RPMNow).args(0) = EFixtureJob.CenterHubV)) And strSerialCenterHub <> String.Empty Then
                    strInstructionsText = "Remove wax cutout part from " & arrFixtureNameMap(RPM(RPMNow).args(0)) & " number " & strSerialCenterHub & ".  Click Confirm to continue."
                ElseIf RPM(RPMNow).args(0) = EFixtureJob.DualThreeSidedV Then
                    If CInt(RPM(RPMNow).args(1)) = 0 Then
                        'Remove wax cutout parts from both additional positions
                        strInstructionsText = "Remove wax cutout parts from each position of " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    ElseIf CInt(RPM(RPMNow).args(1)) = 1 Then
                        'Remove wax cutout part from current position (black)
                        strInstructionsText = "Remove wax cutout part from position " & CInt(RPM(RPMNow).args(1)) & " (black) of " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    Else
                        'Remove wax cutout part from alternate position (silver)
                        strInstructionsText = "Remove wax cutout part from position " & CInt(RPM(RPMNow).args(1)) & " (silver) of " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                    End If
                Else
                    strInstructionsText = "Remove wax cutout part from " & arrFixtureNameMap(RPM(RPMNow).args(0)) & ".  Click Confirm to continue."
                End If
                If RPM(RPMNow).args(0) = EFixtureJob.DualThreeSidedV Then
                    ' Position 0 shows both positions' Multi images. Otherwise args(2) = 2 selects
                    ' the Multi image for the single position in args(1).
                    If CInt(RPM(RPMNow).args(1)) = 0 Then
                        'Remove wax cutouts from both additional positions
                        'Show the pictures
                        SetLeftImage("RemoveCutoutFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & 1 & "Multi.bmp")
                        SetRightImage("RemoveCutoutFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & 2 & "Multi.bmp")
                    ElseIf CInt(RPM(RPMNow).args(2)) = 2 Then
                        SetLeftImage("Blank.bmp")
                        'Show the picture
                        SetRightImage("RemoveCutoutFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & CInt(RPM(RPMNow).args(1)) & "Multi.bmp")
                    Else
                        SetLeftImage("Blank.bmp")
                        'Show the picture
                        SetRightImage("RemoveCutoutFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & "Position" & CInt(RPM(RPMNow).args(1)) & ".bmp")
                    End If
                Else
                    SetLeftImage("Blank.bmp")
                    'Show the pictures
                    SetRightImage("RemoveCutoutFixture" & arrFixtureMap(RPM(RPMNow).args(0)) & "Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                End If
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            ' Only the split-ring or ring picture differs between branches. The move itself is
            ' started by PerformAction after the door check, and Skip is offered.
            Case EInstructionScreen.CalibrateHub
                strInstructionsText = "The mill will now move to the hub reading position for hub calibration."
                'Show the picture
                If jobs(intCurrentJob).bolSplitModel = True Then
                    SetLeftImage("Blank.bmp")
                    SetRightImage("AxisFixture3WaxSplitRing45.bmp")
                Else
                    'Show the picture
                    SetLeftImage("Blank.bmp")
                    SetRightImage("AxisFixture3WaxRing45.bmp")
                End If
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, True)
            Case EInstructionScreen.CalibrationFinished
                strInstructionsText = "Calibration steps completed.  You should now run the WaxCal Block."
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, True)
            ' args(0) decides which cutter the spindle is prepared for: the None type means
            ' removal, the Pin type means the calibration pin, and anything else means the current
            ' job's vertical cutter. The chosen cutter's ImageName builds the left image name.
            Case EInstructionScreen.MovingSpindleToVCutterLoadPosition
                Dim myCutter As CCutter
                If RPM(RPMNow).args(0) = modCutters.ECutterType.None Then
                    myCutter = CutterNone
                    strInstructionsText = "The vertical spindle will move to the cutter removal position so that the vertical cutter can be removed."
                ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                    myCutter = CutterPin
                    strInstructionsText = "The vertical spindle will move to the cutter loading position so that the vertical calibration pin can be loaded.  (The pin should be out approx.  25mm.)"
                Else
                    myCutter = arrCutterV(intCurrentJob)
                    strInstructionsText = "The vertical spindle will move to the cutter loading position so that a " & myCutter.Name & " can be loaded."
                End If
                ' If the spindle already reports a cutter of the same name, Skip is offered so the
                ' move and load can be bypassed. Otherwise Skip appears only when args(0) converts
                ' to a negative number through Val.
                If CutterV.Name = myCutter.Name Then
                    strInstructionsText = strInstructionsText & " It appears the spindle may already be correctly loaded.  If so click Skip, otherwise click Move to continue."
                    SetButtons(EButtonType.ButtonMove, True)
                Else
                    strInstructionsText = strInstructionsText & " Click Move to continue."
                    If Val(RPM(RPMNow).args(0)) >= 0 Then
                        SetButtons(EButtonType.ButtonMove, False)
                    Else
                        SetButtons(EButtonType.ButtonMove, True)
                    End If
                End If
                'Show the picture
                SetLeftImage("Cutter" & myCutter.ImageName & ".bmp")
                SetRightImage("SpindleDownV.bmp")
            ' Mirrors the vertical case using CutterH, arrCutterH and the horizontal spindle
            ' image.
            Case EInstructionScreen.MovingSpindleToHCutterLoadPosition
                Dim myCutter As CCutter
                If RPM(RPMNow).args(0) = modCutters.ECutterType.None Then
                    myCutter = CutterNone
                    strInstructionsText = "The horizontal spindle will move to the cutter removal position so that the horizontal cutter can be removed."
                ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                    myCutter = CutterPin
                    strInstructionsText = "The horizontal spindle will move to the cutter loading position so that the horizontal calibration pin can be loaded.  (The pin should be out approx.  15mm.)"
                Else
                    myCutter = arrCutterH(intCurrentJob)
                    strInstructionsText = "The horizontal spindle will move to the cutter loading position so that a " & myCutter.Name & " can be loaded."
                End If
                If CutterH.Name = myCutter.Name Then
                    strInstructionsText = strInstructionsText & " It appears the spindle may already be correctly loaded.  If so click Skip, otherwise click Move to continue."
                    SetButtons(EButtonType.ButtonMove, True)
                Else
                    strInstructionsText = strInstructionsText & " Click Move to continue."
                    If Val(RPM(RPMNow).args(0)) >= 0 Then
                        SetButtons(EButtonType.ButtonMove, False)
                    Else
                        SetButtons(EButtonType.ButtonMove, True)
                    End If
                End If
                'Show the picture
                SetLeftImage("Cutter" & myCutter.ImageName & ".bmp")
                SetRightImage("SpindleDownH.bmp")
            Case EInstructionScreen.MovingSpindleToBothCuttersRemovePosition
                'Show the text
                strInstructionsText = "The spindles will move to the cutter removal position so that both cutters can be removed.  Click Move to continue."
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, True)
                'Show the picture
                SetLeftImage("Blank.bmp")
                SetRightImage("SpindleDownHV.bmp")
            ' Follows the same pass-over rule as SeekHome. When drawn directly, the load or remove
            ' text depends on args(0) as on the spindle move page. Pressing Move makes
            ' PerformAction record the new cutter, and MainSkip_Click or MainBack_Click return the
            ' spindle home first.
            Case EInstructionScreen.LoadVCutter
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        Dim myCutter As CCutter
                        If RPM(RPMNow).args(0) = modCutters.ECutterType.None Then
                            myCutter = CutterNone
                            'Show the text
                            strInstructionsText = "Remove the cutter from the vertical spindle.  Click Move once you have removed the cutter."
                        ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                            myCutter = CutterPin
                            'Show the text
                            strInstructionsText = "Load the vertical spindle with a calibration pin.  (The pin should be out approx.  25mm.) Click Move once you have loaded the pin."
                        Else
                            myCutter = arrCutterV(intCurrentJob)
                            'Show the text
                            strInstructionsText = "Load the vertical spindle with a " & myCutter.Name & ".  Click Move once you have loaded the cutter."
                        End If
                        'Show the picture
                        SetLeftImage("Cutter" & myCutter.ImageName & ".bmp")
                        SetRightImage("VCutter" & myCutter.ImageName & ".bmp")
                        ' Skip is offered only when the spindle's recorded cutter already has the
                        ' requested name.
                        If CutterV.Name = myCutter.Name Then
                            'Show the buttons
                            SetButtons(EButtonType.ButtonMove, True)
                        Else
                            'Show the buttons
                            SetButtons(EButtonType.ButtonMove, False)
                        End If
                    End If
                End If
            ' Mirror of LoadVCutter for the horizontal spindle and CutterH.
            Case EInstructionScreen.LoadHCutter
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        Dim myCutter As CCutter
                        If RPM(RPMNow).args(0) = modCutters.ECutterType.None Then
                            myCutter = CutterNone
                            'Show the text
                            strInstructionsText = "Remove the cutter from the horizontal spindle.  Click Move once you have removed the cutter."
                        ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                            myCutter = CutterPin
                            'Show the text
                            strInstructionsText = "Load the horizontal spindle with a calibration pin.  (The pin should be out approx.  15mm.) Click Move once you have loaded the pin."
                        Else
                            myCutter = arrCutterH(intCurrentJob)
                            'Show the text
                            strInstructionsText = "Load the horizontal spindle with a " & myCutter.Name & ".  Click Move once you have loaded the cutter."
                        End If
                        'Show the picture
                        SetLeftImage("Cutter" & myCutter.ImageName & ".bmp")
                        SetRightImage("HCutter" & myCutter.ImageName & ".bmp")
                        If CutterH.Name = myCutter.Name Then
                            'Show the buttons
                            SetButtons(EButtonType.ButtonMove, True)
                        Else
                            'Show the buttons
                            SetButtons(EButtonType.ButtonMove, False)
                        End If
                    End If
                End If
            ' Skip is offered only when args(0) is the Pin type. PerformAction records both
            ' spindles as having no cutter.
            Case EInstructionScreen.RemoveBothCutter
                'Show the text
                strInstructionsText = "Remove the cutters from both spindles, then click Move to continue."
                'Show the picture
                SetLeftImage("VCutterNone.bmp")
                SetRightImage("HCutterNone.bmp")
                If RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                    'Show the buttons
                    SetButtons(EButtonType.ButtonMove, True)
                Else
                    'Show the buttons
                    SetButtons(EButtonType.ButtonMove, False)
                End If
            ' args(0) may also be the Current type, which measures whatever CutterV already holds.
            ' The other types match the spindle move page.
            Case EInstructionScreen.PositionToolSensorForVSeekTool
                Dim myCutter As CCutter
                'Show the text
                If RPM(RPMNow).args(0) = modCutters.ECutterType.None Then
                    myCutter = CutterNone
                    strInstructionsText = "Position the tool sensor in the vertical measuring location.  Check that the tool sensor is located correctly over the location pin.  Then click Confirm to continue."
                ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                    myCutter = CutterPin
                    strInstructionsText = "Position the tool sensor in the vertical measuring location to measure the calibration pin.  Check that the tool sensor is located correctly over the location pin.  Then click Confirm to continue."
                ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Current Then
                    myCutter = CutterV
                    strInstructionsText = "Position the tool sensor in the vertical measuring location to measure the " & myCutter.Name & ".  Check that the tool sensor is located correctly over the location pin.  Then click Confirm to continue."
                Else
                    myCutter = arrCutterV(intCurrentJob)
                    strInstructionsText = "Position the tool sensor in the vertical measuring location to measure the " & myCutter.Name & ".  Check that the tool sensor is located correctly over the location pin.  Then click Confirm to continue."
                End If
                'Show the picture
                SetLeftImage("Fixture0.bmp")
                SetRightImage("SensorV.bmp")
                'Show the buttons
                If CutterV.Length = 0 And Val(RPM(RPMNow).args(0)) >= 0 Then
                    ' The Confirm button hides Skip only when the vertical cutter has no recorded
                    ' length and args(0) is not negative. A length of 0 therefore forces a
                    ' measurement.
                    SetButtons(EButtonType.ButtonConfirm, False)
                Else
                    SetButtons(EButtonType.ButtonConfirm, True)
                End If
            Case EInstructionScreen.PositionToolSensorForHSeekTool
                Dim myCutter As CCutter
                'Show the text
                If RPM(RPMNow).args(0) = modCutters.ECutterType.None Then
                    myCutter = CutterNone
                    strInstructionsText = "Position the tool sensor in the A Axis tool measuring location.  Then click Confirm to continue."
                ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                    myCutter = CutterPin
                    strInstructionsText = "Position the tool sensor in the A Axis tool measuring location to measure the calibration pin.  Then click Confirm to continue."
                ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Current Then
                    myCutter = CutterH
                    strInstructionsText = "Position the tool sensor in the A Axis tool measuring location to measure the " & myCutter.Name & ".  Then click confirm to continue."
                Else
                    myCutter = arrCutterH(intCurrentJob)
                    strInstructionsText = "Position the tool sensor in the A Axis tool measuring location to measure the " & myCutter.Name & ".  Then click confirm to continue."
                End If
                'Show the picture
                SetLeftImage("Fixture0.bmp")
                SetRightImage("SensorH.bmp")
                'Show the buttons
                If CutterH.Length = 0 And Val(RPM(RPMNow).args(0)) >= 0 Then
                    SetButtons(EButtonType.ButtonConfirm, False)
                Else
                    SetButtons(EButtonType.ButtonConfirm, True)
                End If
            Case EInstructionScreen.RemoveToolSensor
                'Show the text
                strInstructionsText = "Remove the tool sensor from the mill.  Then click Confirm."
                'Show the picture
                SetLeftImage("Fixture0.bmp")
                SetRightImage("SensorNone.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, True)
            ' Same pass-over rule as SeekHome. Skip is offered only once CutterV has a non-zero
            ' length, so an unmeasured cutter must be measured. Pressing Move runs the measurement
            ' through PerformAction.
            Case EInstructionScreen.SeekVTool
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        Dim myCutter As CCutter
                        'Show the text
                        If RPM(RPMNow).args(0) = modCutters.ECutterType.None Then
                            myCutter = CutterNone
                            strInstructionsText = "Click Move to measure the vertical spindle."
                        ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                            myCutter = CutterPin
                            strInstructionsText = "Click Move to measure the vertical calibration pin."
                        ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Current Then
                            myCutter = CutterV
                            strInstructionsText = "Click Move to measure the vertical tool.  " & myCutter.Name
                        Else
                            myCutter = arrCutterV(intCurrentJob)
                            strInstructionsText = "Click Move to measure the vertical tool.  " & myCutter.Name
                        End If
                        'Show the picture
                        SetLeftImage("Cutter" & myCutter.ImageName & ".bmp")
                        SetRightImage("VSensorCutter" & myCutter.ImageName & ".bmp")
                        If CutterV.Length = 0 Then
                            'Show the buttons
                            SetButtons(EButtonType.ButtonMove, False)
                        Else
                            'Show the buttons
                            SetButtons(EButtonType.ButtonMove, True)
                        End If
                    End If
                End If
            ' Mirror of SeekVTool for the horizontal spindle and CutterH.
            Case EInstructionScreen.SeekHTool
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        Dim myCutter As CCutter
                        'Show the text
                        If RPM(RPMNow).args(0) = modCutters.ECutterType.None Then
                            myCutter = CutterNone
                            strInstructionsText = "Click Move to measure the horizontal spindle."
                        ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Pin Then
                            myCutter = CutterPin
                            strInstructionsText = "Click Move to measure the horizontal calibration pin."
                        ElseIf RPM(RPMNow).args(0) = modCutters.ECutterType.Current Then
                            myCutter = CutterH
                            strInstructionsText = "Click Move to measure the horizontal tool.  " & myCutter.Name
                        Else
                            myCutter = arrCutterH(intCurrentJob)
                            strInstructionsText = "Click Move to measure the horizontal tool.  " & myCutter.Name
                        End If
                        'Show the picture
                        SetLeftImage("Cutter" & myCutter.ImageName & ".bmp")
                        SetRightImage("HSensorCutter" & myCutter.ImageName & ".bmp")
                        If CutterH.Length = 0 Then
                            'Show the buttons
                            SetButtons(EButtonType.ButtonMove, False)
                        Else
                            'Show the buttons
                            SetButtons(EButtonType.ButtonMove, True)
                        End If
                    End If
                End If
            ' Reports the measured vertical length rounded to 3 decimals. For example, Length
            ' 42.12345 shows as 42.123. The change is added only when LengthChange differs from
            ' Length.
            Case EInstructionScreen.SeekVToolReport
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        'Show the text
                        strInstructionsText = "The vertical cutter length set to " & Math.Round(CutterV.Length, 3) & " mm.  "
                        If CutterV.LengthChange <> CutterV.Length Then
                            strInstructionsText = strInstructionsText & "(Changed by " & Math.Round(CutterV.LengthChange, 3) & " mm.)"
                        End If
                        strInstructionsText = strInstructionsText & " Click Confirm to continue."
                        'Show the buttons
                        SetButtons(EButtonType.ButtonConfirm, False)
                    End If
                End If
            ' Mirror of SeekVToolReport for CutterH.
            Case EInstructionScreen.SeekHToolReport
                If myAction = EPageAction.ButtonNext Then                           'Don't jog again
                    SetPage(EPageAction.ButtonNext)
                Else
                    If myAction = EPageAction.ButtonBack Then
                        SetPage(EPageAction.ButtonBack)                             'Go back
                    Else
                        'Show the text
                        strInstructionsText = "The horizontal cutter length set to " & Math.Round(CutterH.Length, 3) & " mm.  "
                        If CutterH.LengthChange <> CutterH.Length Then
                            strInstructionsText = strInstructionsText & "(Changed by " & Math.Round(CutterH.LengthChange, 3) & " mm.)"
                        End If
                        strInstructionsText = strInstructionsText & " Click Confirm to continue."
                        'Show the buttons
                        SetButtons(EButtonType.ButtonConfirm, False)
                    End If
                End If
            ' Always offers Skip. Pressing Move measures the bare spindle through PerformAction.
            Case EInstructionScreen.SeekVNoTool
                'Show the text
                strInstructionsText = "Click Move to measure the length of the vertical spindle."
                'Show the picture
                SetLeftImage("Cutter" & CutterNone.ImageName & ".bmp")
                SetRightImage("VSensorCutterNone.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, True)
            Case EInstructionScreen.SeekHNoTool
                'Show the text
                strInstructionsText = "Click Move to measure the length of the horizontal spindle."
                'Show the picture
                SetLeftImage("Cutter" & CutterNone.ImageName & ".bmp")
                SetRightImage("HSensorCutterNone.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, True)
            ' Pressing Move runs the pin-to-A-axis measurement in PerformAction.
            Case EInstructionScreen.SeekHVPin
                'Show the text
                strInstructionsText = "Click Move to measure the position of the vertical pin against the A Axis."
                'Show the picture
                SetLeftImage("CalibrateVCutter0ToHSensorClose.bmp")
                SetRightImage("CalibrateVCutter0ToHSensor.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, True)
            ' Pressing Move jogs to the stored alignment position in PerformAction, and then the
            ' page advances.
            Case EInstructionScreen.MovingtoHSpindleToCPin
                strInstructionsText = "Moving to align horizontal spindle.  Click Move to continue."
                SetLeftImage("CalibrateHCutter0ToAxisFixture2Cutter0Close.bmp")
                SetRightImage("CalibrateHCutter0ToAxisFixture2Cutter0.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, True)
            Case EInstructionScreen.MovingToVSpindleToCPin
                strInstructionsText = "Moving to align vertical spindle.  Click Move to continue."
                SetLeftImage("CalibrateVCutter0ToAxisFixture2Cutter0Close.bmp")
                SetRightImage("CalibrateVCutter0ToAxisFixture2Cutter0.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, True)
            ' Pressing Set after jogging stores the current alignment through SetMainCenter2 in
            ' PerformAction. That case does not advance the page itself.
            Case EInstructionScreen.SetHSpindleToCPin
                strInstructionsText = "Use jog controls to align the pins, as shown in the images.  Then check the pins by hand to ensure they are perfectly aligned.  Click Set when you have aligned the pins."
                SetLeftImage("CalibrateHCutter0ToAxisFixture2Cutter0Close.bmp")
                SetRightImage("CalibrateHCutter0ToAxisFixture2Cutter0.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonSet, True)
            Case EInstructionScreen.SetVSpindleToCPin
                strInstructionsText = "Use jog controls to align the pins so that bottom of vertical pin is halfway down the face of the horizontal pin, as shown in the images.  Then check pins by hand to ensure they are perfectly aligned.  Click Set when you have aligned the pins."
                SetLeftImage("CalibrateVCutter0ToAxisFixture2Cutter0Close.bmp")
                SetRightImage("CalibrateVCutter0ToAxisFixture2Cutter0.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonSet, True)
            ' These chuck pages only advance on Confirm. They name the fixtures at
            ' arrFixtureNameMap(4) and (3).
            Case EInstructionScreen.AttachThreeJawChuck
                strInstructionsText = "Attach " & arrFixtureNameMap(4) & " to mill.  Click Confirm once completed."
                'Show the picture
                SetLeftImage("Fixture2.bmp")
                SetRightImage("AxisFixture2.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, True)
            Case EInstructionScreen.LoadThreeJawChuckWithPin
                strInstructionsText = "Load a calibration pin into " & arrFixtureNameMap(4) & ".  (The pin should be out approx.  15mm.)  Click Confirm once completed."
                'Show the picture
                SetLeftImage("Cutter0.bmp")
                SetRightImage("AxisFixture2Cutter0.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, True)
            Case EInstructionScreen.RemoveThreeJawChuck
                strInstructionsText = "Remove " & arrFixtureNameMap(3) & " from the mill.  Click Confirm to continue."
                'Show the picture
                SetLeftImage("Fixture2.bmp")
                SetRightImage("Axis.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, False)
            ' ShowDialog blocks until the calibration dialog closes, then the procedure advances
            ' with no text set for this page.
            Case EInstructionScreen.OpenWaxCalPage
                'Show the waxcal page
                diaWaxCalibrationBlock.ShowDialog()
                SetPage(EPageAction.ActionComplete)
            Case EInstructionScreen.OpenHubCal1
                strInstructionsText = "Moving to approximate alignment of the cutter and model.  Click Move to continue."
                SetButtons(EButtonType.ButtonMove, True)
            ' The position is logged when the page is drawn, and again by PerformAction when Set
            ' stores it.
            Case EInstructionScreen.OpenHubCal1a
                strInstructionsText = "Use only the X, Z, and A axis jog controls to align the tip of the vertical cutter with the pyramid on the model.  Click Set when you have aligned the vertical cutter."
                LogWrite("Hub Cal (X & A)", ELogMessageType.lmtPosition)
                SetButtons(EButtonType.ButtonSet, True)
            ' The instruction text is set before the modal dialog opens and is overwritten by the
            ' next page as soon as the dialog closes.
            Case EInstructionScreen.OpenHubCal2
                strInstructionsText = "On the model, determine which side cut mark lines up the most accurately with an edge cut mark.  Click on the corresponding location on the graphic."
                'Show the HubCalA screen
                diaHubCalA.ShowDialog()
                SetPage(EPageAction.ActionComplete)
            ' Names the hub fixture from arrFixtureNameMap(6), adding its serial when one is
            ' known. Pressing Move rotates the A axis to MainCenter3.A in PerformAction.
            Case EInstructionScreen.HubToAZero
                If strSerialCenterHub <> String.Empty Then
                    strInstructionsText = arrFixtureNameMap(6) & " number " & strSerialCenterHub & " will now rotate to the zero angle.  Click Move to continue."
                Else
                    strInstructionsText = arrFixtureNameMap(6) & " will now rotate to the zero angle.  Click Move to continue."
                End If
                'Show the picture
                SetLeftImage("Blank.bmp")
                SetRightImage("AxisFixture3.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, True)
            ' Uses the current job's vertical cutter and wax type to build the right image.
            ' Pressing Move positions the cutter over the minimum wax length in PerformAction.
            Case EInstructionScreen.WaxEdgeShowV
                Dim myCutter As CCutter = arrCutterV(intCurrentJob)
                'Show the text
                strInstructionsText = "Show minimum wax length."
                'Show the picture
                SetLeftImage("Blank.bmp")
                SetRightImage("SetWaxEdgeOffsetVCutter" & myCutter.ImageName & "AxisFixture2Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonMove, False)
            ' Shows the last stored ManualX with three decimals, such as 1.5 shown as 1.500.
            ' Pressing Set stores the new value through SetManualX.
            Case EInstructionScreen.WaxEdgeSetV
                Dim myCutter As CCutter = arrCutterV(intCurrentJob)
                'Show the text
                strInstructionsText = "Use jog controls to align the tip of the vertical cutter over the wax edge, as shown in the image.  Last offset was " & ManualX.ToString("0.000") & "mm.  Click Set when you have aligned the vertical cutter."
                'Show the picture
                SetLeftImage("Blank.bmp")
                SetRightImage("SetWaxEdgeOffsetVCutter" & myCutter.ImageName & "AxisFixture2Wax" & jobs(intCurrentJob).strWaxType & ".bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonSet, False)
            Case EInstructionScreen.AttachDualThreeSided
                strInstructionsText = "Attach " & arrFixtureNameMap(7) & " to mill.  Click Confirm once completed."
                'Show the picture
                SetLeftImage("Fixture4.bmp")
                SetRightImage("AxisFixture4.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonConfirm, True)
            ' Pressing Set stores the levelled A position through SetMainA and does not advance
            ' the page itself.
            Case EInstructionScreen.LevelDualThreeSided
                strInstructionsText = "Use a level to level " & arrFixtureNameMap(7) & ".  Click Set when you have leveled the fixture."
                'Show the picture
                SetLeftImage("Fixture4.bmp")
                SetRightImage("AxisFixture4.bmp")
                'Show the buttons
                SetButtons(EButtonType.ButtonSet, True)
            Case EInstructionScreen.SetCutter
                ' args(0) becomes the current job for the cutter and fixture pages after it.
                intCurrentJob = CInt(RPM(RPMNow).args(0))
                ' The page is never left on screen. A Back keeps moving back and any other action
                ' moves forward, after intCurrentJob has been set either way.
                SetPage(If(myAction = EPageAction.ButtonBack, EPageAction.ButtonBack, EPageAction.ActionComplete))
            ' Every EInstructionScreen value needs a case here and in PerformAction. A missing one
            ' shows this message and leaves strInstructionsText empty and the buttons unchanged.
            Case Else
                MsgBox("Unknown screen", MsgBoxStyle.Critical, "Error")
                LogWrite("Unknown screen", ELogMessageType.lmtError)
        End Select
        ' Runs after every case, including those that already drew another page through a nested
        ' call. Only the outermost call's re-enable of tmrText is left in effect.
        frmMaster.txtInstructionsText.Text = String.Empty
        frmMaster.tmrText.Enabled = True
    End Sub

    ''' <summary>
    ''' Puts the matching action image on the single action button and records the choice for
    ''' MainOK_Click. bolSkip decides whether the Skip button is shown. A value outside EButtonType
    ''' leaves the image and the recorded type unchanged but still sets Skip.
    ''' </summary>
    Public Sub SetButtons(ByVal enumButtonType As EButtonType, ByVal bolSkip As Boolean)
        Select Case enumButtonType
            Case EButtonType.ButtonConfirm
                frmMaster.PicAction.Image = My.Resources.ActionCONFIRM
                currentPicAction = EButtonType.ButtonConfirm
            Case EButtonType.ButtonMove
                frmMaster.PicAction.Image = My.Resources.ActionMOVE
                currentPicAction = EButtonType.ButtonMove
            Case EButtonType.ButtonLoad
                frmMaster.PicAction.Image = My.Resources.ActionLOAD
                currentPicAction = EButtonType.ButtonLoad
            Case EButtonType.ButtonSet
                frmMaster.PicAction.Image = My.Resources.ActionSET
                currentPicAction = EButtonType.ButtonSet
            Case EButtonType.ButtonStart
                frmMaster.PicAction.Image = My.Resources.ActionSTART
                currentPicAction = EButtonType.ButtonStart
            Case EButtonType.ButtonEStop
                frmMaster.PicAction.Image = My.Resources.ActionESTOP
                currentPicAction = EButtonType.ButtonEStop
        End Select
        frmMaster.picSkip.Visible = bolSkip
    End Sub

    ''' <summary>
    ''' Handles the action button. Pages whose button is EStop are handled here directly. Other
    ''' clicks run only when no task is active. Move, Set and Start are deferred to a door check on
    ''' frmMaster.Flash, while Confirm and Load call PerformAction straight away.
    ''' </summary>
    Public Sub MainOK_Click()
        ' STATE MACHINE
        ' Sets up appropriate tasks for RPM page, adds tasks to check doors (once all tasks completed), checks for pause, runs next page
        If RPM Is Nothing Then Exit Sub

        ' Machine-activity pages stop or pause the controller, or do nothing, and never reach
        ' PerformAction from here. SeekingHome also sets TaskNow to Home before stopping.
        Select Case RPM(RPMNow).screen
            Case EInstructionScreen.SeekingHome
                TaskNow = ETasks.Home
                frmMaster.Flash.Stop()
                Exit Sub
            Case EInstructionScreen.JobIsReadyToStartNoWarning
                Exit Sub
            Case EInstructionScreen.MillMoving
                frmMaster.Flash.Stop()
                Exit Sub
            Case EInstructionScreen.PumpPriming
                Exit Sub
            Case EInstructionScreen.JobRunning
                frmMaster.Flash.Pause()
                Exit Sub
            Case Else
                'Go ahead
        End Select

        ' While any task runs, TaskNow is not Finished and the click is ignored.
        If TaskNow = ETasks.Finished Then ' Start a new Task
            ' Buttons that can start motion save the current task in TaskNext, which is Finished
            ' at this point, and switch to CheckDoors before reading the input lines. Confirm and
            ' Load pages act immediately.
            If currentPicAction = EButtonType.ButtonMove Or currentPicAction = EButtonType.ButtonSet Or currentPicAction = EButtonType.ButtonStart Then
                TaskNext = TaskNow
                TaskNow = ETasks.CheckDoors
                frmMaster.Flash.GetInputLines()
                ' On GetInputLines, it will check doors and either jump to Pause Screen or go back to TaskNext.
            Else
                PerformAction()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Carries out the current page's step. Many cases then advance with ButtonConfirm. Motion
    ''' cases set TaskNow and issue a JogMove, then advance right away without waiting for the move
    ''' to finish. The Set cases store a position and do not advance here.
    ''' </summary>
    Public Sub PerformAction()
        Select Case RPM(RPMNow).screen
            Case EInstructionScreen.GoOnline
                frmMaster.GoOnline()
            Case EInstructionScreen.LoadRVOC
                ' The file browser opens only when no task is running. LoadRVOCFile runs only
                ' after the dialog returns OK.
                If TaskNow = ETasks.Finished Then
                    If diaFileBrowser.ShowDialog() = DialogResult.OK Then
                        LogWrite(ELogEvent.leOpen)
                        LoadRVOCFile()
                    End If
                End If
            Case EInstructionScreen.LoadJob
                frmMaster.Flash.Stop()
            ' Files are moved only when the DoCompletionMove setting parses as True. A missing or
            ' non-Boolean value leaves doCompletionMove False through TryParse. Each non-empty
            ' file name from the browser is handled, and then the next job is loaded.
            Case EInstructionScreen.RVOCComplete
                Dim doCompletionMove As Boolean
                Boolean.TryParse(INIRead(My.Application.Info.DirectoryPath & "\" & "RevoCal.ini", "Preferences", "DoCompletionMove"), doCompletionMove)
                If doCompletionMove = True Then
                    If Not String.IsNullOrEmpty(diaFileBrowser.Filename1) Then CompletionMove(diaFileBrowser.Filename1)
                    If Not String.IsNullOrEmpty(diaFileBrowser.Filename2) Then CompletionMove(diaFileBrowser.Filename2)
                End If
                LoadNextJob()
            Case EInstructionScreen.SeekHome
                frmMaster.SeekHome(False)
            ' Puts back the entry saved in RPMBackup and refreshes diaRPM. TaskNow is then set to
            ' Finished so SeekHome starts from an idle state.
            Case EInstructionScreen.StartSeekHomeAfterPause
                RPM(RPMNow) = RPMBackup
                diaRPM.Populate()
                LogWrite(modLogging.ELogEvent.leSeekResume)
                TaskNow = ETasks.Finished
                frmMaster.SeekHome(False)
            Case EInstructionScreen.SeekingHome
                TaskNow = ETasks.Home
                frmMaster.Flash.Stop()
            Case EInstructionScreen.RestartSeek
                RPM(RPMNow) = RPMBackup
                diaRPM.Populate()
                LogWrite(modLogging.ELogEvent.leSeekResume)
                TaskNow = ETasks.Finished
                frmMaster.SeekHome(False)
            ' Marks the wax as set on the status picture before advancing.
            Case EInstructionScreen.LoadWaxInFixture
                SetWax(jobs(intCurrentJob).strWaxType, True)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.LoadWaxInNextFixture
                SetWax(jobs(intCurrentJob).strWaxType, True)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.RemoveAllFixtures
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.RemoveFixture
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.AttachFixture
                ' Marks the current job's fixture as set, using arrFixtureMap on the job type.
                SetFixture(arrFixtureMap(jobs(intCurrentJob).enumJobType), True)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.CheckCoolant
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.JobIsReadyToStartWarning
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.StartJobAfterPause
                ' Restores the paused page, refreshes diaRPM and logs the resume. Milling restarts
                ' before the page advances, and the next page is the original one because RPMNow
                ' was moved back by StartJobAgain.
                RPM(RPMNow) = RPMBackup     'Restore original page settings
                diaRPM.Populate()
                LogWrite(modLogging.ELogEvent.leJobResume)
                StartMillingGCode(True)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.MillMoving
                frmMaster.Flash.Stop()
            Case EInstructionScreen.PumpPriming
                frmMaster.Flash.Stop()
            Case EInstructionScreen.JobRunning
                frmMaster.Flash.Pause()
            Case EInstructionScreen.RemoveWaxFromHub
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.RemoveWaxCutoutParts
                SetPage(EPageAction.ButtonConfirm)
            ' The jog targets A at MainCenter3.A - 135. For example, MainCenter3.A = 200 gives 65.
            Case EInstructionScreen.CalibrateHub
                TaskNow = ETasks.MovingToHubReadPos
                frmMaster.Flash.JogMove(1, 0, 0, 0, MainCenter3.A - 135, 1, 1000, 1800)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.CalibrationFinished
                SetPage(EPageAction.ButtonConfirm)
            ' Each spindle move uses fixed jog arguments and its own TaskNow value. The
            ' both-cutter move reuses MovingToToolVPos with the horizontal page's arguments.
            Case EInstructionScreen.MovingSpindleToVCutterLoadPosition
                TaskNow = ETasks.MovingToToolVPos
                frmMaster.Flash.JogMove(1, 0, 0, -80, 0, 1, 1000, 1800)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.MovingSpindleToHCutterLoadPosition
                TaskNow = ETasks.MovingToToolHPos
                frmMaster.Flash.JogMove(1, 0, 0, -130, 0, 1, 1000, 1800)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.MovingSpindleToBothCuttersRemovePosition
                TaskNow = ETasks.MovingToToolVPos
                frmMaster.Flash.JogMove(1, 0, 0, -130, 0, 1, 1000, 1800)
                SetPage(EPageAction.ButtonConfirm)
            ' Returns the spindle home, then records the cutter chosen by args(0) as the vertical
            ' cutter and labels it before ShowCutterV and WriteCutterV. The label must be set
            ' before WriteCutterV for it to be saved with the cutter.
            Case EInstructionScreen.LoadVCutter
                TaskNow = ETasks.MovingToHome
                frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
                Select Case RPM(RPMNow).args(0)
                    'Assume either load or remove
                    Case modCutters.ECutterType.None
                        CutterV = CutterNone
                    Case modCutters.ECutterType.Pin
                        CutterV = CutterPin
                    Case Else
                        CutterV = arrCutterV(intCurrentJob)
                End Select
                ' The label is "Multi" for multi-part runs, a factory label when no jobs are
                ' loaded, and otherwise the current job's RVOC file name without its folder.
                If bolMultiPart = True Then
                    CutterV.JobName = "Multi"
                ElseIf IsNothing(jobs) Then
                    CutterV.JobName = "Factory Initial Calibration"
                Else
                    CutterV.JobName = IO.Path.GetFileName(jobs(intCurrentJob).strRVOCFilename)
                End If
                ShowCutterV()
                WriteCutterV()
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.LoadHCutter
                TaskNow = ETasks.MovingToHome
                frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
                Select Case RPM(RPMNow).args(0)
                'Assume either load or remove
                    Case modCutters.ECutterType.None
                        CutterH = CutterNone
                    Case modCutters.ECutterType.Pin
                        CutterH = CutterPin
                    Case Else
                        CutterH = arrCutterH(intCurrentJob)
                End Select
                If bolMultiPart = True Then
                    CutterH.JobName = "Multi"
                ElseIf IsNothing(jobs) Then
                    CutterH.JobName = "Factory Initial Calibration"
                Else
                    CutterH.JobName = IO.Path.GetFileName(jobs(intCurrentJob).strRVOCFilename)
                End If
                ShowCutterH()
                WriteCutterH()
                SetPage(EPageAction.ButtonConfirm)
            ' Both spindles are recorded and written as having no cutter, the vertical one first.
            Case EInstructionScreen.RemoveBothCutter
                TaskNow = ETasks.MovingToHome
                frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
                CutterV = CutterNone
                ShowCutterV()
                WriteCutterV()
                CutterH = CutterNone
                ShowCutterH()
                WriteCutterH()
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.PositionToolSensorForVSeekTool
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.PositionToolSensorForHSeekTool
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.RemoveToolSensor
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.SeekVTool
                ' strInstructionsText is replaced and tmrText restarted before Calibrate, so the measuring text
                ' is current while it runs. The page advances once Calibrate returns.
                strInstructionsText = "Measuring Vertical Cutter."
                frmMaster.txtInstructionsText.Text = String.Empty
                frmMaster.tmrText.Enabled = True
                Calibrate(ESeekTask.findSeekToolV)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.SeekHTool
                strInstructionsText = "Measuring Horizontal Cutter."
                frmMaster.txtInstructionsText.Text = String.Empty
                frmMaster.tmrText.Enabled = True
                Calibrate(ESeekTask.findSeekToolH)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.SeekVToolReport
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.SeekHToolReport
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.SeekVNoTool
                strInstructionsText = "Measuring Vertical Spindle with No Tool."
                frmMaster.txtInstructionsText.Text = String.Empty
                frmMaster.tmrText.Enabled = True
                Calibrate(ESeekTask.findSeekSpindleV)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.SeekHNoTool
                strInstructionsText = "Measuring Horizontal Spindle with No Tool."
                frmMaster.txtInstructionsText.Text = String.Empty
                frmMaster.tmrText.Enabled = True
                Calibrate(ESeekTask.findSeekSpindleH)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.SeekHVPin
                strInstructionsText = "Measuring Vertical Pin to A Axis."
                frmMaster.txtInstructionsText.Text = String.Empty
                frmMaster.tmrText.Enabled = True
                Calibrate(ESeekTask.findSeekPinX)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.MovingtoHSpindleToCPin
                TaskNow = ETasks.MovingToHome
                ' The jog target X is SpindleZtoX - 76, combined with the second stored center's Y
                ' and Z and the first center's A.
                frmMaster.Flash.JogMove(1, SpindleZtoX - 76, MainCenter2.Y, MainCenter2.Z, MainCenter1.A, 0, 600, 360)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.MovingToVSpindleToCPin
                TaskNow = ETasks.MovingToHome
                ' Z is the first center's Z raised by the cutter length and capped at 0. For
                ' example, Z -100 with length 40 gives -60, while length 120 would give 20 and is
                ' capped to 0.
                Dim myZ As Double = MainCenter1.Z + CutterV.Length
                If myZ > 0 Then myZ = 0
                frmMaster.Flash.JogMove(1, SpindleZtoX - 30, MainCenter1.Y, myZ, MainCenter1.A, 0, 600, 360)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.SetHSpindleToCPin
                SetMainCenter2()
            Case EInstructionScreen.SetVSpindleToCPin
                SetMainCenter()
            Case EInstructionScreen.AttachThreeJawChuck
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.LoadThreeJawChuckWithPin
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.RemoveThreeJawChuck
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.OpenHubCal1
                TaskNow = ETasks.MovingToHome
                ' X is offset from the hub center by half the job's hub width, and Z is 30 above
                ' the cutter tip. For example, MainCenter3.X = 50 and dblHubWidth = 20 give X =
                ' 40.
                frmMaster.Flash.JogMove(1, MainCenter3.X - jobs(intCurrentJob).dblHubWidth / 2, MainCenter1.Y, MainCenter1.Z + CutterV.Length + 30, MainCenter3.A, 0, 600, 360)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.OpenHubCal1a
                SetMainCenter3()
                LogWrite("Hub Cal (X & A)", modLogging.ELogMessageType.lmtPosition)
            Case EInstructionScreen.HubToAZero
                TaskNow = ETasks.MovingToHome
                ' Only A is moved, to MainCenter3.A, with the other targets given as 0.
                frmMaster.Flash.JogMove(1, 0, 0, 0, MainCenter3.A, 0, 600, 1000)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.WaxEdgeShowV
                TaskNow = ETasks.MovingToHome
                ' GetMinManualX supplies the X target for both branches.
                Dim dblX As Object = GetMinManualX()
                ' dblWaxRadius holds half of dblWaxOutsideDia. When it is 0, Z is -75 plus the
                ' cutter length.
                Dim dblWaxRadius As Double = jobs(intCurrentJob).dblWaxOutsideDia / 2
                Dim dblZ As Double = -75
                If dblWaxRadius = 0 Then
                    'If no wax, just align with fixture top
                    frmMaster.Flash.JogMove(1, dblX, MainCenter1.Y, dblZ + CutterV.Length, MainCenter1.A, 0, 600, 360)
                Else
                    ' Z clears the wax top by 20. For example, MainCenter1.Z = -150, radius 10 and
                    ' length 50 give -150 + 10 + 50 + 20 = -70. A result above -5, such as -2, is
                    ' held at -5.
                    Dim dblZBuffer As Double = MainCenter1.Z + dblWaxRadius + CutterV.Length + 20
                    If dblZBuffer > -5 Then dblZBuffer = -5    'Just in case the dblZBuffer goes higher than -5, which it shouldn't as long as the wax is long enough
                    frmMaster.Flash.JogMove(1, dblX, MainCenter1.Y, dblZBuffer, MainCenter1.A, 0, 600, 360)
                End If
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.WaxEdgeSetV
                SetManualX()
            Case EInstructionScreen.AttachDualThreeSided
                TaskNow = ETasks.MovingToHome
                ' Rotates A to MainCenter1.A while passing the controller's current X, Y and Z
                ' back as targets, so only A changes.
                frmMaster.Flash.JogMove(1, frmMaster.Flash.GetMX, frmMaster.Flash.GetMY, frmMaster.Flash.GetMZ, MainCenter1.A, 0, 600, 360)
                SetPage(EPageAction.ButtonConfirm)
            Case EInstructionScreen.LevelDualThreeSided
                SetMainA()
            Case EInstructionScreen.SetCutter
                SetPage(EPageAction.ActionComplete)
            Case Else
                MsgBox("Unknown page", MsgBoxStyle.Critical, "Error")
                LogWrite("Unknown page", ELogMessageType.lmtError)
        End Select
    End Sub

    ''' <summary>
    ''' Moves a finished RVOC file into the CompletionMovePath folder from RevoCal.ini, creating the
    ''' folder if needed. If a file with the same name is already there, the operator can overwrite
    ''' it or pick another name. In either case the source is deleted only after the copy succeeds.
    ''' If the Save As dialog is cancelled, the file stays where it was.
    ''' </summary>
    Private Sub CompletionMove(sourceFilePath As String)
        'Checks if the file still exists in the prod dir (it isn't a calibration or Quick Calibration file), then exists in the finished dir (it hasn't already been completed), then copies it to the finished jobs dir.
        If String.IsNullOrEmpty(sourceFilePath) Then Exit Sub
        If Not IO.File.Exists(sourceFilePath) Then Exit Sub
        ' The hub and Revo calibration files are never moved, so calibration runs keep their
        ' source files.
        If sourceFilePath = FilePathCalHub Or sourceFilePath = FilePathCalRevo Then Exit Sub
        Dim CompMoveDir As String = INIRead(My.Application.Info.DirectoryPath & "\" & "RevoCal.ini", "Preferences", "CompletionMovePath")
        If IO.Directory.Exists(CompMoveDir) = False Then IO.Directory.CreateDirectory(CompMoveDir)
        Dim destFilePath As String = IO.Path.Combine(CompMoveDir, IO.Path.GetFileName(sourceFilePath))
        If Not IO.File.Exists(destFilePath) Then
            'If the file doesn't already exist in the Finished Jobs Directory, move it over.
            IO.File.Move(sourceFilePath, destFilePath)
        ElseIf MessageBox.Show("A file with the name " & IO.Path.GetFileName(sourceFilePath) & " already exists in the finished jobs directory.  " & _
        "Do you want to overwrite that file?", "File Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            ' Copy-then-delete is used because IO.File.Move does not replace an existing file
            ' here.
            IO.File.Copy(sourceFilePath, destFilePath, True)
            IO.File.Delete(sourceFilePath)
        Else
            ' The Save As dialog opens in the completion folder with the original name and warns
            ' before overwriting another file. It is disposed after use.
            Dim sdiaSaveFile As New SaveFileDialog
            With sdiaSaveFile
                .DefaultExt = "rvoc"
                .InitialDirectory = CompMoveDir
                .FileName = IO.Path.GetFileName(sourceFilePath)
                .Filter = "Revo File (*.rvoc)|*.rvoc"
                .FilterIndex = 1
                .OverwritePrompt = True
                .Title = "Save As..."
            End With
            If sdiaSaveFile.ShowDialog = DialogResult.OK Then
                If Not String.IsNullOrEmpty(sdiaSaveFile.FileName) Then
                    IO.File.Copy(sourceFilePath, sdiaSaveFile.FileName, True)
                    IO.File.Delete(sourceFilePath)
                End If
            End If
            sdiaSaveFile.Dispose()
            sdiaSaveFile = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Handles Skip, but only when no task is running and pages exist. The cutter load pages first
    ''' jog the spindle home with MovingToHomePageSkip and show EStop, and this Sub does not change
    ''' the page for them. Every other page moves forward one page.
    ''' </summary>
    Public Sub MainSkip_Click()
        If TaskNow <> ETasks.Finished Then Exit Sub
        If RPMCount = 0 Then Exit Sub
        Select Case RPM(RPMNow).screen
            Case EInstructionScreen.LoadVCutter
                If TaskNow = ETasks.Finished Then
                    TaskNow = ETasks.MovingToHomePageSkip
                    frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
                    SetButtons(EButtonType.ButtonEStop, False)
                End If
            Case EInstructionScreen.LoadHCutter
                If TaskNow = ETasks.Finished Then
                    TaskNow = ETasks.MovingToHomePageSkip
                    frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
                    SetButtons(EButtonType.ButtonEStop, False)
                End If
            Case EInstructionScreen.WaxEdgeSetV
                SetPage(EPageAction.ButtonNext)
            Case Else
                SetPage(EPageAction.ButtonNext)
        End Select
    End Sub

    ''' <summary>
    ''' Handles Back under the same conditions as Skip. The cutter load pages first jog home with
    ''' MovingToHomePageBack and do not change the page here. Every other page steps back through
    ''' SetPage.
    ''' </summary>
    Public Sub MainBack_Click()
        If TaskNow <> ETasks.Finished Then Exit Sub
        If RPMCount = 0 Then Exit Sub
        Select Case RPM(RPMNow).screen
            Case EInstructionScreen.LoadVCutter
                TaskNow = ETasks.MovingToHomePageBack
                frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
                SetButtons(EButtonType.ButtonEStop, False)
            Case EInstructionScreen.LoadHCutter
                TaskNow = ETasks.MovingToHomePageBack
                frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
                SetButtons(EButtonType.ButtonEStop, False)
            Case EInstructionScreen.WaxEdgeSetV
                SetPage(EPageAction.ButtonBack)
            Case Else
                SetPage(EPageAction.ButtonBack)
        End Select
    End Sub

    ''' <summary>
    ''' Turns the previous entry into a StartJobAfterPause page and steps back onto it. RPMBackup
    ''' receives the entry's screen and a reference to its args list, so the items appended below
    ''' also appear through RPMBackup. For example, with RPMNow = 6 entry 5 is rewritten and Back
    ''' shows page 5.
    ''' </summary>
    Public Sub StartJobAgain()
        'Show the buttons
        RPMBackup = RPM(RPMNow - 1)
        RPM(RPMNow - 1).screen = EInstructionScreen.StartJobAfterPause
        ' The job type and fixture position are appended only when jobs exist. The loaded fixture
        ' count is always appended. This puts the new items at different indexes depending on
        ' whether jobs are loaded.
        If Not IsNothing(jobs) AndAlso jobs.Length > 0 Then     'Check that something is loaded
            RPM(RPMNow - 1).args.Add(jobs(intCurrentJob).enumJobType)
            RPM(RPMNow - 1).args.Add(jobs(intCurrentJob).intFixturePosition)
        End If
        RPM(RPMNow - 1).args.Add(intFixtureNowLoadedCount)
        diaRPM.Populate()
        SetPage(EPageAction.ButtonBack)
    End Sub

    ''' <summary>
    ''' Same steps as StartJobAgain, but the page becomes StartSeekHomeAfterPause. It also creates
    ''' an args list when the entry has none.
    ''' </summary>
    Public Sub StartSeekHomeAgain()
        'Show the buttons
        RPMBackup = RPM(RPMNow - 1)
        RPM(RPMNow - 1).screen = EInstructionScreen.StartSeekHomeAfterPause
        ' On page 1 (doors opened during a jog or move from it) entry 0 has no list yet.
        If RPM(RPMNow - 1).args Is Nothing Then RPM(RPMNow - 1).args = New ArrayList
        If Not IsNothing(jobs) AndAlso jobs.Length > 0 Then     'Check that something is loaded
            RPM(RPMNow - 1).args.Add(jobs(intCurrentJob).enumJobType)
            RPM(RPMNow - 1).args.Add(jobs(intCurrentJob).intFixturePosition)
        End If
        RPM(RPMNow - 1).args.Add(intFixtureNowLoadedCount)
        diaRPM.Populate()
        SetPage(EPageAction.ButtonBack)
    End Sub

    ''' <summary>
    ''' Same steps as StartJobAgain, but the page becomes RestartSeek. It expects the previous entry
    ''' to already have an args list, since no list is created here.
    ''' </summary>
    Public Sub RestartSeekHome()
        'Show the buttons
        RPMBackup = RPM(RPMNow - 1)
        RPM(RPMNow - 1).screen = EInstructionScreen.RestartSeek
        If Not IsNothing(jobs) AndAlso jobs.Length > 0 Then     'Check that something is loaded
            RPM(RPMNow - 1).args.Add(jobs(intCurrentJob).enumJobType)
            RPM(RPMNow - 1).args.Add(jobs(intCurrentJob).intFixturePosition)
        End If
        RPM(RPMNow - 1).args.Add(intFixtureNowLoadedCount)
        diaRPM.Populate()
        SetPage(EPageAction.ButtonBack)
    End Sub

End Module
