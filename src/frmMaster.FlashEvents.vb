' Handles the motion controller's events for the main form and drives several multi-step machine
' sequences from them. A shared TaskNow value records which step is under way: each handler reads
' it to choose the next step, sets the new step, and only then calls the controller, so the state
' is in place before the next event arrives. Homing runs a fast pass and then a slow pass.
' Restarting from a G-code line scans to that line and then jogs through numbered H or V steps,
' chosen by the fixture's spindle type. Keyboard, timer and picture-button handlers stop or pause
' motion, animate the instruction text and swap button images.
Imports VB = Microsoft.VisualBasic
Imports System.Math


Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

#Region "Flash Events"
    ''' <summary>
    ''' Raised after a program load, which happens for two reasons. During a line rescan it goes on
    ''' to scan again to the line typed in the dialog. Otherwise it completes a normal load and
    ''' leaves the task as Finished.
    ''' </summary>
    Private Sub Flash_ProgramLoaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flash.ProgramLoaded
        If TaskNow = ETasks.GCodeLineRescan Then
            ' GCodeLineReSetting is deliberately not GCodeLineSetting. If this second scan also
            ' fails, Flash_ScanComplete reaches its error branch instead of reloading again, so a
            ' failed scan is retried exactly once.
            TaskNow = ETasks.GCodeLineReSetting
            Flash.Scan(CInt(Val(diaGCodeLine.txtGCodeLine.Text)))
        Else
            bolGCodeLoaded = True
            TaskNow = ETasks.Finished
            ' Re-applies the stored feed rate after the program is loaded.
            UpdateFeedrate(intFeedRate)
            SetPage(EPageAction.ActionComplete)
        End If
    End Sub

    ''' <summary>
    ''' The controller reports times in seconds. pType 0 gives the job's total time, and pType 1
    ''' gives the time elapsed so far.
    ''' </summary>
    Private Sub Flash_Progress(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_ProgressEvent) Handles Flash.Progress
        Dim intPercentComplete As Integer
        Dim timeRemain As Double
        Dim timeElapsed As Double

        If e.pType = 0 Then
            currentTimeTotal = e.totalTime * 1.3
            lblTimeTotal.Text = TimeAsString(TimeSpan.FromSeconds(currentTimeTotal))
        ElseIf e.pType = 1 Then
            timeElapsed = e.totalTime * 1.3
            timeRemain = currentTimeTotal - timeElapsed
            ' Elapsed time can run past the estimate, so the remaining time is held at zero rather
            ' than going negative.
            If timeRemain < 0 Then timeRemain = 0
            lblTimeRemaining.Text = TimeAsString(TimeSpan.FromSeconds(timeRemain))
            lblTimeNow.Text = DateTime.Now.ToLongTimeString
            ' The finish time is the current clock time plus the remaining seconds. It is
            ' recalculated on every progress event.
            lblTimeFinish.Text = DateTime.Now.Add(TimeSpan.FromSeconds(timeRemain)).ToLongTimeString
            If timeElapsed > 0 Then

                ' CInt rounds to the nearest percent, and the result is then clamped to 0 to 100.
                intPercentComplete = CInt(timeElapsed / currentTimeTotal * 100)
                intPercentComplete = System.Math.Max(intPercentComplete, 0)
                intPercentComplete = System.Math.Min(intPercentComplete, 100)
                lblPercentComplete.Text = intPercentComplete.ToString + "%"

            End If
        End If
    End Sub

    ''' <summary>
    ''' On success, records the program coordinates reported for the restart line and starts the
    ''' first jog step of the restart sequence. If the first scan fails, it reloads the program for
    ''' a rescan, which continues in Flash_ProgramLoaded. Any other failure ends the task and
    ''' reports an error.
    ''' </summary>
    Private Sub Flash_ScanComplete(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_ScanCompleteEvent) Handles Flash.ScanComplete

        If e.scanSuccessful <> 0 Then
            MillRestart.X = e.mX
            MillRestart.Y = e.mY
            MillRestart.Z = e.mZ
            MillRestart.A = e.mA
            ' TaskNow is set to Finished here but is overwritten at once, when FileRestartRefH0 or
            ' FileRestartRefV0 sets its own jogging state.
            TaskNow = ETasks.Finished
            ' A feed rate of -1 leaves out the user prompt. The jog sequence below still starts in
            ' either case.
            If e.feedRate <> -1 Then 'Rescan succeeded
                MsgBox("The Mill will now move to restart from this line.", MsgBoxStyle.Information, "Action")
            End If

            ' The fixture number is the LastJob Direction value in RevoCal.ini. If the key is
            ' missing or not numeric, Val gives 0, so fixture 0 is used.
            Dim intFixture As Integer = CInt(Val(INIRead(My.Application.Info.DirectoryPath & "\RevoCal.ini", "LastJob", "Direction")))
            ' HCutter fixtures use the H jog steps and all others use the V steps. The two
            ' sequences clear the axes in a different order.
            If arrFixtureSpindleMap(intFixture) = ESpindle.HCutter Then
                FileRestartRefH0()
            Else
                FileRestartRefV0()
            End If

        ElseIf TaskNow = ETasks.GCodeLineSetting Then
            TaskNow = ETasks.GCodeLineRescan
            Flash.ReLoadForScan()
        Else
            TaskNow = ETasks.Finished
            MsgBox("Error setting line number!", MsgBoxStyle.Critical, "Error")
            LogWrite("Unable to set line number", ELogMessageType.lmtError)
        End If
    End Sub
    ''' <summary>
    ''' In every restart step below, the step's own JoggingToRestart state is written to TaskNow
    ''' before JogMove. This lets the step in progress be identified from TaskNow, and lets
    ''' frmMaster_KeyDown stop it. V0 passes X, Y and A as read from the controller and sends Z as
    ''' 0.
    ''' </summary>
    Public Sub FileRestartRefV0()
        TaskNow = ETasks.JoggingToRestartV0
        Flash.JogMove(1, Flash.GetMX, Flash.GetMY, 0, Flash.GetMA, 1, 1000, 1800)
    End Sub
    ''' <summary>
    ''' V1 sends Y and Z as 0.
    ''' </summary>
    Public Sub FileRestartRefV1()
        TaskNow = ETasks.JoggingToRestartV1
        Flash.JogMove(1, Flash.GetMX, 0, 0, Flash.GetMA, 1, 1000, 1800)
    End Sub
    ''' <summary>
    ''' V2 sends X, Y and Z as 0, and passes only A through.
    ''' </summary>
    Public Sub FileRestartRefV2()
        TaskNow = ETasks.JoggingToRestartV2
        Flash.JogMove(1, 0, 0, 0, Flash.GetMA, 1, 1000, 1800)
    End Sub
    ''' <summary>
    ''' V3 sends all four axis values as 0.
    ''' </summary>
    Public Sub FileRestartRefV3()
        TaskNow = ETasks.JoggingToRestartV3
        Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
    End Sub
    ''' <summary>
    ''' From V4 on, an axis target is the controller's GetM value plus the gap between the scanned
    ''' restart coordinate and the current program coordinate in dProg. For example, GetMA 10,
    ''' MillRestart.A 90 and dProg.A 30 give a target of 70.
    ''' </summary>
    Public Sub FileRestartRefV4()
        TaskNow = ETasks.JoggingToRestartV4
        Flash.JogMove(1, 0, 0, 0, Flash.GetMA + MillRestart.A - dProg.A, 1, 1000, 1800)
    End Sub
    Public Sub FileRestartRefV5()
        TaskNow = ETasks.JoggingToRestartV5
        ' V5 applies the same offset to X as well as A, while Y and Z stay at 0.
        Flash.JogMove(1, Flash.GetMX + MillRestart.X - dProg.X, 0, 0, Flash.GetMA + MillRestart.A - dProg.A, 1, 1000, 1800)
    End Sub
    Public Sub FileRestartRefV6()
        TaskNow = ETasks.JoggingToRestartV6
        ' V6 adds the Y offset. Z is never offset in the V sequence and stays at 0.
        Flash.JogMove(1, Flash.GetMX + MillRestart.X - dProg.X, Flash.GetMY + MillRestart.Y - dProg.Y, 0, Flash.GetMA + MillRestart.A - dProg.A, 1, 1000, 1800)
    End Sub

    ''' <summary>
    ''' The H sequence sends X as 0 first, while V0 sends Z as 0 first. Otherwise the steps mirror
    ''' the V sequence.
    ''' </summary>
    Public Sub FileRestartRefH0()
        TaskNow = ETasks.JoggingToRestartH0
        Flash.JogMove(1, 0, Flash.GetMY, Flash.GetMZ, Flash.GetMA, 1, 1000, 1800)
    End Sub
    Public Sub FileRestartRefH1()
        TaskNow = ETasks.JoggingToRestartH1
        ' H1 sends Z as 0 as well as X.
        Flash.JogMove(1, 0, Flash.GetMY, 0, Flash.GetMA, 1, 1000, 1800)
    End Sub
    Public Sub FileRestartRefH2()
        TaskNow = ETasks.JoggingToRestartH2
        ' H2 sends X, Y and Z as 0, and passes only A through.
        Flash.JogMove(1, 0, 0, 0, Flash.GetMA, 1, 1000, 1800)
    End Sub
    Public Sub FileRestartRefH3()
        TaskNow = ETasks.JoggingToRestartH3
        ' H3 sends all four axis values as 0.
        Flash.JogMove(1, 0, 0, 0, 0, 1, 1000, 1800)
    End Sub
    Public Sub FileRestartRefH4()
        TaskNow = ETasks.JoggingToRestartH4
        ' H4 restores A by the same offset rule as V4, namely GetMA plus MillRestart.A minus
        ' dProg.A.
        Flash.JogMove(1, 0, 0, 0, Flash.GetMA + MillRestart.A - dProg.A, 1, 1000, 1800)
    End Sub
    Public Sub FileRestartRefH5()
        TaskNow = ETasks.JoggingToRestartH5
        ' H5 adds the Y offset, while X and Z stay at 0.
        Flash.JogMove(1, 0, Flash.GetMY + MillRestart.Y - dProg.Y, 0, Flash.GetMA + MillRestart.A - dProg.A, 1, 1000, 1800)
    End Sub
    Public Sub FileRestartRefH6()
        TaskNow = ETasks.JoggingToRestartH6
        ' H6 also offsets Z. X stays at 0 throughout the H sequence.
        Flash.JogMove(1, 0, Flash.GetMY + MillRestart.Y - dProg.Y, Flash.GetMZ + MillRestart.Z - dProg.Z, Flash.GetMA + MillRestart.A - dProg.A, 1, 1000, 1800)
    End Sub
    ''' <summary>
    ''' Marks the restart sequence as done and returns the task to Finished.
    ''' </summary>
    Public Sub FileRestartReady()
        TaskNow = ETasks.Finished
        MsgBox("Ready to restart.", MsgBoxStyle.Information, "Action")
    End Sub

    Private Sub Flash_SetGCodeLine(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_SetGCodeLineEvent) Handles Flash.SetGCodeLine
        lngLineNumber = e.lineNumber
        ' The timer is only armed while the G-code panel is visible. Setting Enabled on a timer
        ' that is already running does not restart it, so a burst of line events produces one view
        ' update, and that update shows the latest line.
        If pnlGCode.Visible = True Then gCodeTimer.Enabled = True
    End Sub

    Private Sub gCodeTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gCodeTimer.Tick
        ' The timer is disabled first so that it acts as a one-shot. The next SetGCodeLine event
        ' arms it again.
        gCodeTimer.Enabled = False
        GCodeViewUpdate(lngLineNumber)
    End Sub

    ''' <summary>
    ''' Sets the axis homing order from the fixture's spindle type and then starts homing. A machine
    ''' that is already homed is first jogged clear on one axis. Otherwise the fast home pass starts
    ''' directly.
    ''' </summary>
    Public Sub SeekHome(Optional ByVal doLoadSeekingHome As Boolean = False)
        LogWrite(ELogEvent.leSeekHome)
        Dim intFixture As Integer = CInt(Val(INIRead(My.Application.Info.DirectoryPath & "\RevoCal.ini", "LastJob", "Direction")))
        ' HCutter fixtures home in index order 0, 1, 2, 3. Other fixtures swap the first and third
        ' entries to 2, 1, 0, 3.
        If arrFixtureSpindleMap(intFixture) = ESpindle.HCutter Then
            intAxisiHomeOrder(0) = 0
            intAxisiHomeOrder(1) = 1
            intAxisiHomeOrder(2) = 2
            intAxisiHomeOrder(3) = 3
        Else
            intAxisiHomeOrder(0) = 2
            intAxisiHomeOrder(1) = 1
            intAxisiHomeOrder(2) = 0
            intAxisiHomeOrder(3) = 3
        End If

        ' Clearing bolHomeSet makes FlashHome call SeekToolReset before homing.
        bolHomeSet = False
        If doLoadSeekingHome = True Then
            LoadSeekingHome()
        Else
            SetPage(EPageAction.ActionComplete)
        End If
        ' When already homed, the first move is a jog that sends X (for HCutter) or Z (for others)
        ' to 0. The HomeFastJog state records which jog is running.
        If bolHomed = True Then
            If arrFixtureSpindleMap(intFixture) = ESpindle.HCutter Then
                TaskNow = ETasks.HomeFastJogX
                Flash.JogMove(1, 0, Flash.GetMY, Flash.GetMZ, Flash.GetMA, 1, 1000, 1800)
            Else
                TaskNow = ETasks.HomeFastJog0
                Flash.JogMove(1, Flash.GetMX, Flash.GetMY, 0, Flash.GetMA, 1, 1000, 1800)
            End If
        Else
            TaskNow = ETasks.HomeFast
            FlashHome(1000)
        End If
    End Sub
    ''' <summary>
    ''' Speeds above 500 allow a single attempt, so the fast pass at 1000 tries once. The slow pass
    ''' at 200 uses the configured intHomeAttempts.
    ''' </summary>
    Private Sub FlashHome(ByVal dblSpeed As Double)
        If bolHomeSet = False Then SeekToolReset()
        If dblSpeed > 500 Then
            Flash.HomeAttempts = 1
        Else
            Flash.HomeAttempts = CShort(intHomeAttempts)
        End If
        Flash.Home1(CInt(dblSpeed), CInt(dblSpeed))
    End Sub

    ''' <summary>
    ''' Continues the homing chain that TaskNow selects. A completed fast pass starts the slow pass,
    ''' and a completed slow pass finishes homing. A calibration move that reaches the sensor also
    ''' completes here.
    ''' </summary>
    Private Sub Flash_HomingComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flash.HomingComplete
        Select Case TaskNow
            Case ETasks.HomeFast
                TaskNow = ETasks.HomeSlow
                FlashHome(200)
            Case ETasks.HomeSlow
                TaskNow = ETasks.Finished
                Call HomingLogWrite()
                If (bolAutoHome = False Or diaHomingReport.WarningTest) And bolHomed = True Then
                    diaHomingReport.ShowDialog()
                End If
                ' Machine coordinates are zeroed only after the slow pass. This makes the final,
                ' slower pass the reference point.
                Flash.ZeroMachineCoordinates()
                bolHomed = True
                If bolAutoHome = True Then
                    SetPage(EPageAction.ActionComplete)
                Else
                    LoadNextJob()
                End If
                ' The auto-home flag is cleared whichever branch ran, so the next homing defaults
                ' to loading the next job.
                bolAutoHome = False
            Case ETasks.MoveCalToSensor
                CalibrationSensorHit()
            Case Else
                ' Any other state means a HomingComplete event arrived with no homing step
                ' recorded. Frm_KeyDown sets TaskNow to Home to interrupt a homing step, and Home
                ' is not one of the states handled here.
                MsgBox("Unknown home" & TaskNow, MsgBoxStyle.Critical, "Error")
                LogWrite("Unknown home", ELogMessageType.lmtError)
        End Select
    End Sub

    ''' <summary>
    ''' Rounds the reported program position to three decimals, stores it in dProg, and compares it
    ''' with the previous event's position. The Static flags keep their values between calls, so
    ''' each axis image changes only when that axis starts or stops moving. Readout labels are
    ''' updated only when a value changes.
    ''' </summary>
    Private Sub XFlash_PosProgram(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_PosProgramEvent) Handles Flash.PosProgram
        Static bolJogX As Boolean
        Static bolJogY As Boolean
        Static bolJogZ As Boolean
        Static bolJogA As Boolean
        dProg.X = Round(e.dX, 3)
        dProg.Y = Round(e.dY, 3)
        dProg.Z = Round(e.dZ, 3)
        ' Rounding to 3 decimals keeps small variations in the reported value from looking like
        ' motion, and it gives the same precision as the 0.000 readouts.
        dProg.A = Round(e.dA, 3)

        If dProg.X <> lastPos.X Then
            lblJogPositionX.Text = Format(dProg.X, "0.000")
            If bolJogX = False Then
                picJogX.Image = My.Resources.AxisControls_X_ON
                diaToolSensorOffset.picJogX.Image = My.Resources.AxisControls_X_ON
                bolJogX = True
            End If
        ElseIf bolJogX = True Then
            picJogX.Image = My.Resources.AxisControls_X
            diaToolSensorOffset.picJogX.Image = My.Resources.AxisControls_X
            bolJogX = False
        End If

        If dProg.Y <> lastPos.Y Then
            lblJogPositionY.Text = Format(dProg.Y, "0.000")
            If bolJogY = False Then
                picJogY.Image = My.Resources.AxisControls_Y_ON
                diaToolSensorOffset.picJogY.Image = My.Resources.AxisControls_Y_ON
                bolJogY = True
            End If
        ElseIf bolJogY = True Then
            picJogY.Image = My.Resources.AxisControls_Y
            diaToolSensorOffset.picJogY.Image = My.Resources.AxisControls_Y
            bolJogY = False
        End If

        If dProg.Z <> lastPos.Z Then
            lblJogPositionZ.Text = Format(dProg.Z, "0.000")
            If bolJogZ = False Then
                picJogZ.Image = My.Resources.AxisControls_Z_ON
                diaToolSensorOffset.picJogZ.Image = My.Resources.AxisControls_Z_ON
                bolJogZ = True
            End If
        ElseIf bolJogZ = True Then
            picJogZ.Image = My.Resources.AxisControls_Z
            diaToolSensorOffset.picJogZ.Image = My.Resources.AxisControls_Z
            bolJogZ = False
        End If

        ' The A axis updates only the main form's image. The tool sensor offset dialog has no A
        ' image here.
        If dProg.A <> lastPos.A Then
            lblJogPositionA.Text = Format(dProg.A, "0.000")
            If bolJogA = False Then
                picJogA.Image = My.Resources.AxisControls_A_ON
                bolJogA = True
            End If
        ElseIf bolJogA = True Then
            picJogA.Image = My.Resources.AxisControls_A
            bolJogA = False
        End If

        ' lastPos becomes the baseline for the next event's comparison.
        lastPos = dProg

    End Sub
#End Region


    ''' <summary>
    ''' Any key interrupts motion in the states listed: jogs and moves are stopped, homing is
    ''' stopped and set to Home, and milling is paused rather than stopped.
    ''' </summary>
    Private Sub frmMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case TaskNow
            Case ETasks.JoggingCont, ETasks.JoggingInc, ETasks.MovingToToolHPos, ETasks.MovingToToolHRemovePos, ETasks.MovingToToolVPos, ETasks.MovingToHome, ETasks.MovingToHomePageBack, ETasks.MovingToHomePageSkip, ETasks.MovingToHubReadPos, ETasks.MoveCalRef0, ETasks.MoveCalRef1, ETasks.MoveCalToSensor, ETasks.MoveCalAway0, ETasks.MoveCalAway1, ETasks.MoveCalAway2, ETasks.Nudge, ETasks.JoggingToRestartV0, ETasks.JoggingToRestartV1, ETasks.JoggingToRestartV2, ETasks.JoggingToRestartV3, ETasks.JoggingToRestartV4, ETasks.JoggingToRestartV5, ETasks.JoggingToRestartV6, ETasks.JoggingToRestartH0, ETasks.JoggingToRestartH1, ETasks.JoggingToRestartH2, ETasks.JoggingToRestartH3, ETasks.JoggingToRestartH4, ETasks.JoggingToRestartH5, ETasks.JoggingToRestartH6
                Flash.Stop()
            Case ETasks.HomeFast, ETasks.HomeSlow, ETasks.HomeFastJogOfA, ETasks.HomeSlowJogOfA, ETasks.HomeFastJogX, ETasks.HomeFastJog0, ETasks.HomeFastJog1, ETasks.HomeFastJog2, ETasks.HomeFastJog3
                ' TaskNow is changed before Stop. After this, a HomingComplete event no longer
                ' matches HomeFast or HomeSlow, so the fast-to-slow chain does not continue.
                TaskNow = ETasks.Home
                Flash.Stop()
            Case ETasks.Milling
                Flash.Pause()
        End Select
    End Sub

    ''' <summary>
    ''' Shift shortcuts work only while paused by M00 or Finished. Shift+E toggles endless mode,
    ''' Shift+M opens manual calibration (only when Finished), and Shift+P shows the RPM dialog
    ''' without blocking the form.
    ''' </summary>
    Private Sub frmMaster_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case TaskNow
            Case ETasks.PausedByM00, ETasks.Finished
                If e.Shift = True Then
                    Select Case e.KeyCode
                        Case Keys.E
                            If bolEndless Then HideEndless() Else ShowEndless()

                        Case Keys.M
                            If TaskNow = ETasks.Finished Then
                                diaManualCalibration.ShowDialog()

                            End If
                        Case Keys.P
                            diaRPM.Show()
                    End Select
                End If
        End Select
    End Sub
#Region "EndlessTest"
    Private Sub HideEndless()
        BackColor = Color.Black
        pnlPosition.BackColor = Color.Black
        bolEndless = False
        UpdateJobParts()
        CheckOutputs()
    End Sub

    ''' <summary>
    ''' Endless mode is shown by a goldenrod background. Entering it switches the spindle and
    ''' coolant outputs to 0. Leaving it restores black and calls CheckOutputs.
    ''' </summary>
    Private Sub ShowEndless()
        BackColor = Color.Goldenrod
        pnlPosition.BackColor = Color.Goldenrod
        bolEndless = True
        UpdateJobParts()
        Flash.SetOutput(EOutputs.O_SpindleOn, 0)
        Flash.SetOutput(EOutputs.O_CoolantOn, 0)
    End Sub

    ''' <summary>
    ''' The label reads "RPMNow of RPMCount", with " Endless" added while that mode is on.
    ''' </summary>
    Public Sub UpdateJobParts()
        lblParts.Text = CStr(RPMNow) & " of " & CStr(RPMCount)
        If bolEndless Then lblParts.Text &= " Endless"
    End Sub

#End Region


#Region "Pic buttons"
    ''' <summary>
    ''' The action button fires on Click. The Back, Skip and calibration-error buttons below fire on
    ''' MouseDown.
    ''' </summary>
    Private Sub PicAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicAction.Click
        MainOK_Click()
    End Sub

    ''' <summary>
    ''' Images numbered 1, 2 and 3 are the idle, hover and pressed looks. MouseUp returns to 2
    ''' because the pointer is still over the button.
    ''' </summary>
    Private Sub picBack_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBack.MouseEnter
        picBack.Image = My.Resources.InstructionsBack2
    End Sub
    Private Sub picBack_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBack.MouseLeave
        picBack.Image = My.Resources.InstructionsBack1
    End Sub

    Private Sub picBack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBack.MouseDown
        picBack.Image = My.Resources.InstructionsBack3
        ' The action runs on press, before the button is released.
        MainBack_Click()
    End Sub

    Private Sub picBack_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBack.MouseUp
        picBack.Image = My.Resources.InstructionsBack2
    End Sub
    Private Sub picSkip_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSkip.MouseEnter
        picSkip.Image = My.Resources.InstructionsSkip2
    End Sub
    Private Sub picSkip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSkip.MouseLeave
        picSkip.Image = My.Resources.InstructionsSkip1
    End Sub
    Private Sub picSkip_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSkip.MouseDown
        picSkip.Image = My.Resources.InstructionsSkip3
        MainSkip_Click()
    End Sub
    Private Sub picSkip_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSkip.MouseUp
        picSkip.Image = My.Resources.InstructionsSkip2
    End Sub


    Private Sub picCalibrationError_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalibrationError.MouseEnter
        picCalibrationError.Image = My.Resources.InstructionsCalibrationError2
    End Sub

    Private Sub picCalibrationError_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCalibrationError.MouseLeave
        picCalibrationError.Image = My.Resources.InstructionsCalibrationError1
    End Sub

    Private Sub picCalibrationError_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCalibrationError.MouseDown
        picCalibrationError.Image = My.Resources.InstructionsCalibrationError3
        ' Passing True to CheckCalibrationValues is the only call shown from this button.
        CheckCalibrationValues(True)
    End Sub

    Private Sub picCalibrationError_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCalibrationError.MouseUp
        picCalibrationError.Image = My.Resources.InstructionsCalibrationError2
    End Sub

#End Region



    Private Sub tmrText_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrText.Tick

        ' Text is revealed one character per 25 ms tick. The current length includes the trailing
        ' cursor character, so taking Left(strInstructionsText, Length) adds one more character each tick.
        ' Example: "Ab" plus cursor has length 3, so the next tick shows three characters of strInstructionsText.
        Dim Length As Integer = Len(txtInstructionsText.Text)
        ' Lengths 0 and 1 both start from the first character, so empty text still begins the
        ' reveal.
        If Length = 0 Then Length = 1
        If Length < Len(strInstructionsText) Then
            tmrText.Interval = 25
            ' While typing, intFlash counts 0 to 15 and then wraps. Ticks 0 to 7 show the ChrW(1)
            ' cursor and ticks 8 to 15 show a space in its place. Both are one character long, so
            ' the length-based reveal still works.
            If intFlash < 8 Then
                txtInstructionsText.Text = VB.Left(strInstructionsText, Length) & ChrW(1)
            Else
                txtInstructionsText.Text = VB.Left(strInstructionsText, Length) & " "
            End If
            intFlash += 1
            If intFlash = 16 Then intFlash = 0
        Else
            ' Once the whole text is shown, ticks slow to 200 ms and alternate between the text
            ' with a cursor and the text without one. The shown length stays at or above the full
            ' length, so this branch keeps running.
            If intFlash > 0 Then
                intFlash = 0
                tmrText.Interval = 200
                txtInstructionsText.Text = strInstructionsText & " " & ChrW(1)
            Else
                intFlash = 1
                tmrText.Interval = 200
                txtInstructionsText.Text = strInstructionsText & " "
            End If
        End If
    End Sub

#Region "Mode Actions"
    ''' <summary>
    ''' The three mode labels act as one choice: each click turns its own image ON and the other two
    ''' OFF. Reset and Go appear only in incremental mode.
    ''' </summary>
    Private Sub lblModeContinuousJogControls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblModeContinuousJogControls.Click
        lblModeContinuousJogControls.Image = My.Resources.ModesContinuousON
        lblModeIncrementalJogControls.Image = My.Resources.ModesIncrementalOFF
        lblModeGCode.Image = My.Resources.ModesGcodeOFF
        pnlJogControls.Visible = True
        pnlGCode.Visible = False
        lblReset.Visible = False
        lblGo.Visible = False
        pnlJogControlsContinuous.Visible = True
        pnlJogControlsIncremental.Visible = False
    End Sub

    Private Sub lblModeIncrementalJogControls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblModeIncrementalJogControls.Click
        lblModeContinuousJogControls.Image = My.Resources.ModesContinuousOFF
        lblModeIncrementalJogControls.Image = My.Resources.ModesIncrementalON
        lblModeGCode.Image = My.Resources.ModesGcodeOFF
        pnlJogControls.Visible = True
        pnlGCode.Visible = False
        lblReset.Visible = True
        lblGo.Visible = True
        pnlJogControlsIncremental.Visible = True
        pnlJogControlsContinuous.Visible = False
    End Sub

    Private Sub lblModeGCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblModeGCode.Click
        lblModeContinuousJogControls.Image = My.Resources.ModesContinuousOFF
        lblModeIncrementalJogControls.Image = My.Resources.ModesIncrementalOFF
        lblModeGCode.Image = My.Resources.ModesGcodeON
        ' The view is refreshed directly here because Flash_SetGCodeLine does not arm the timer
        ' while this panel is hidden.
        GCodeViewUpdate(lngLineNumber)
        pnlGCode.Visible = True
        ' G-code mode leaves lblReset and lblGo as the last jog mode set them. The jog panel that
        ' holds them is hidden instead.
        pnlJogControls.Visible = False
    End Sub

#End Region


#Region "Jog Charactor entry"
    Private Sub lblReset_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReset.MouseEnter
        lblReset.Image = My.Resources.Reset2
    End Sub

    Private Sub lblReset_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReset.MouseLeave
        lblReset.Image = My.Resources.Reset1
    End Sub

    Private Sub lblReset_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblReset.MouseDown
        lblReset.Image = My.Resources.Reset3
    End Sub

    ''' <summary>
    ''' Releasing Reset clears all eight incremental jog entries, plus and minus for each axis.
    ''' </summary>
    Private Sub lblReset_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblReset.MouseUp
        lblReset.Image = My.Resources.Reset2
        txtJogXMinus.Text = String.Empty
        txtJogYMinus.Text = String.Empty
        txtJogZMinus.Text = String.Empty
        txtJogAMinus.Text = String.Empty
        txtJogXPlus.Text = String.Empty
        txtJogYPlus.Text = String.Empty
        txtJogZPlus.Text = String.Empty
        txtJogAPlus.Text = String.Empty
    End Sub


#End Region

#Region "Speed Tester"
    Private Sub lblSpeedMinus_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedMinus.MouseEnter
        lblSpeedMinus.Image = My.Resources.SpeedSlower2
    End Sub
    Private Sub lblSpeedMinus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedMinus.MouseLeave
        lblSpeedMinus.Image = My.Resources.SpeedSlower1
    End Sub
    Private Sub lblSpeedMinus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedMinus.MouseDown
        lblSpeedMinus.Image = My.Resources.SpeedSlower3
    End Sub
    Private Sub lblSpeedMinus_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedMinus.MouseUp
        lblSpeedMinus.Image = My.Resources.SpeedSlower2
        ' intJogSpeedIndex is kept in the range 0 to 3. A step below 0 or above 3 is undone before
        ' SetJogSpeed applies the index.
        intJogSpeedIndex -= 1
        If intJogSpeedIndex = -1 Then intJogSpeedIndex = 0
        SetJogSpeed()
    End Sub

    Private Sub lblSpeedPlus_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedPlus.MouseEnter
        lblSpeedPlus.Image = My.Resources.SpeedFaster2
    End Sub
    Private Sub lblSpeedPlus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedPlus.MouseLeave
        lblSpeedPlus.Image = My.Resources.SpeedFaster1
    End Sub
    ''' <summary>
    ''' Pressing only changes the image. The speed changes on release, in MouseUp.
    ''' </summary>
    Private Sub lblSpeedPlus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedPlus.MouseDown
        lblSpeedPlus.Image = My.Resources.SpeedFaster3

    End Sub

    Private Sub lblSpeedPlus_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedPlus.MouseUp
        lblSpeedPlus.Image = My.Resources.SpeedFaster2
        intJogSpeedIndex += 1
        If intJogSpeedIndex = 4 Then intJogSpeedIndex = 3
        SetJogSpeed()
    End Sub

#End Region

#Region "Go"
    Private Sub lblGo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGo.MouseEnter
        lblGo.Image = My.Resources.Go2
    End Sub

    Private Sub lblGo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGo.MouseLeave
        lblGo.Image = My.Resources.Go1
    End Sub

    ''' <summary>
    ''' Pressing Go here only shows the pressed image. No motion is started from this handler.
    ''' </summary>
    Private Sub lblGo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblGo.MouseDown
        lblGo.Image = My.Resources.Go3
    End Sub

#End Region

End Class
