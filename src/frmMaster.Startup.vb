Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

#Region "Class Variables"
#End Region

#Region "Startup"

    Private Sub frmMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LogWrite(ELogEvent.leStartUp)

        'Set form size parents
        pnlGCode.Left = pnlJogControls.Left
        pnlGCode.Top = pnlJogControls.Top
        pnlGCode.Width = pnlJogControls.Width
        pnlGCode.Height = pnlJogControls.Height

        pnlJogControls.Visible = True
        pnlGCode.Visible = False

        'Set Class variables
        intFeedRate = 100
        mySeconds = 0

        'Set complex variable types
        SetStrategyTypes()

        'Initialize Flash
        Flash.Initialize()

        'Load Flash variables from INI
        LoadRevoINIFile()

        'Load calibrations
        LoadCalibrations()
        ' An empty serial means no calibration was loaded. The local backup is tried before the
        ' archived one, and a restored backup is saved again straight away.
        If String.IsNullOrEmpty(strSerialMill) = True Then
            'Try to restore the calibration due to possible wipe and update
            If diaSerialMill.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If HasCalibrationsBackup() Then
                    MsgBox("Restoring calibration from local backup.")
                    LogWrite("Restoring calibration from local backup...", ELogMessageType.lmtInformation)
                    LoadCalibrationsMain()
                    SaveCalibrations(True)
                    LogWrite("Restoring calibration from local backup complete", ELogMessageType.lmtInformation)
                ElseIf ExtractCalibrationBackup() Then
                    MsgBox("Restoring calibration from archived backup.")
                    LogWrite("Restoring calibration from archived backup...", ELogMessageType.lmtInformation)
                    LoadCalibrationsMain()
                    SaveCalibrations(True)
                    LogWrite("Restoring calibration from archived backup complete", ELogMessageType.lmtInformation)
                Else
                    MsgBox("No calibration file found, mill must be fully calibrated before use.")
                    LogWrite("No calibration file found, mill must be fully calibrated before use.", ELogMessageType.lmtInformation)
                End If
            Else
                End
            End If
        End If

        'Title
        Me.Text = Me.Text & " - (Mill Serial No. " & strSerialMill & ")"

        'Determine the table calibration since startup
        SetFixtureOffsets()

        'Set global variables
        bolOnline = False
        bolHomed = False
        bolGCodeLoaded = False

        'Start with temperary variables
        bolRestartingSeek = False

        'Start with fresh class variables
        bolPReset = True
        bolDReset = True
        SetJogEnable(2)

        'Load the last known pulse and Duration
        intPulse = Val(INIRead(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Pump", "Pulse"))
        intDuration = Val(INIRead(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Pump", "Duration"))
        scrollPulse.Value = intPulse
        scrollDuration.Value = intDuration

        'Change current time
        lblTimeFinish.Text = FormatDateTime(Now, DateFormat.LongTime)

        'Change to the screen that is currently coming online
        TaskNow = ETasks.GoingOnline

        'Bring the mill online
        GoOnline()
    End Sub

    Private Sub frmMaster_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The content is centred, then raised by half the menu height. For example, a form height
        ' of 800, content of 600 and a menu of 24 give (800 - 600) / 2 - 12 = 88.
        pnlContent.Top = (Me.Height - pnlContent.Height) / 2 - mnuMain.Height / 2
        pnlContent.Left = (Me.Width - pnlContent.Width) / 2
    End Sub

    Private Sub frmMaster_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        LogWrite(ELogEvent.leShutDown)
    End Sub

#End Region

    Public Sub GoOnline()
        Flash.GoOnline()
    End Sub

    Public Sub GoOffline()
        Flash.GoOffline()
    End Sub

    Private Sub XFlash_StatusOnline(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flash.StatusOnline
        LogWrite(ELogEvent.leGoOnline)

        'Reset the tasks lists and the running information
        TaskNow = ETasks.Finished

        'Set information
        bolOnline = True
        ' The mill counts as not homed on every connect until a home completes.
        bolHomed = False
        lblStatusConnection.ForeColor = Color.Green
        lblStatusConnection.Text = "ONLINE"
        bolOnline = True

        'Set the pump variables to the default values
        bolPReset = True
        bolDReset = True
        intPulse = Val(INIRead(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Pump", "Pulse"))
        intDuration = Val(INIRead(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Pump", "Duration"))
        scrollPulse.Value = intPulse
        scrollDuration.Value = intDuration

        'Set the time the mill came online
        OnlineTime = Now

        'Show an warning message not to manually touch the mill
        diaStartUpWarning.ShowDialog()
        ' In a single-line If, both statements after the colon belong to the Else, so declining
        ' the warning marks the task as going offline and then disconnects. CBool of an unset Tag
        ' is False, so closing the dialog without setting it also goes offline.
        If CBool(diaStartUpWarning.Tag) Then SeekHome(True) Else TaskNow = ETasks.GoingOffline : GoOffline()
    End Sub

    Private Sub XFlash_StatusOffline(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flash.StatusOffline
        LogWrite(ELogEvent.leGoOffline)

        'Reset the tasks lists and the running information
        TaskNow = ETasks.Finished

        'Set information
        bolOnline = False
        bolHomed = False
        lblStatusConnection.ForeColor = Color.Red
        lblStatusConnection.Text = "OFFLINE"
        ' OnlineTime is also set when going offline, so it marks the last change of connection
        ' state.
        OnlineTime = Now

        'Load and go online
        LoadGoOnline()
    End Sub

    Private Sub Flash_MessageC(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_MessageCEvent) Handles Flash.MessageC
        '131 - Message when a go online was successful
        '154 - Message GO failed.Something is wrong, try again
        '219 - Message to usr is a message of output variable B

        '501 - Message when a PAUSE (!) has been issued, stopped in the middle of a move
        '702 - Message when PULSEAB is issued.
        '712 - Message when HOMEX is issued and completed
        '716 - Message when HOMEY is issued and completed
        '717 - Message when HOMEA is issued and completed
        '726 - XFlash standard message for when a move completes
        '737 - Win Ctrl message

        '906 - Message when SYNC completes
        '1101 - Outputs line on or off
        '1102 - Outputs running spindle on or off
        '1403 - Home reference input
        '1405 - Moving outside axis soft boundaries
        '1901 - Serial Communications not connected

        '2002 - X Limit
        '2004 - Y Limit
        '2006 - Z Limit
        '2101 - A Limit
        '2017 - Z Home switch - ignored, microswitch on spindle doesn't work

        If e.code = 737 Then Exit Sub 'Internal Message
        Select Case e.code
            Case 154
                MsgBox("Failed to go online!  Check mill power switch, Emergency Stop, and USB connections then click Start", vbCritical, "Revo")
                LogWrite("Failed to go online", ELogMessageType.lmtError)

                TaskNow = ETasks.Finished
            Case 501
                Select Case TaskNow
                    Case ETasks.Home
                        LogWrite(ELogEvent.leSeekPause)
                        TaskNow = ETasks.Finished
                        StartSeekHomeAgain()
                    Case ETasks.HomeFast
                        TaskNow = ETasks.HomeFastJogOfA
                        ' When homing is paused or the home switch trips, A is jogged off by 15
                        ' (negative when fast, positive when slow). The 731 that follows starts
                        ' the slow home at 200.
                        Flash.JogMove(3, 0, 0, 0, -15, 0, 1000, 1800)
                    Case ETasks.HomeSlow
                        TaskNow = ETasks.HomeSlowJogOfA
                        Flash.JogMove(3, 0, 0, 0, +15, 0, 1000, 1800)
                    ' Nothing is done here. The feed rate change happens in Flash_MotionStopped
                    ' once motion has actually stopped.
                    Case ETasks.PausedToChangeFeedRate
                    Case ETasks.Milling
                        LogWrite(ELogEvent.leJobPause)
                        TaskNow = ETasks.PausedByM00
                        StartJobAgain()
                    Case Else
                        'Paused by user
                        If bolHomeSet = False Then SeekToolReset()
                        LogWrite(ELogEvent.lePause)
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ButtonBack)
                End Select
            Case 602
                MsgBox("This move would move the mill outside of its operating area.", vbCritical, "Error")
                LogWrite("Moving outside of operating area", ELogMessageType.lmtError)
                TaskNow = ETasks.Finished
            ' These codes are acknowledged with no action so that they do not fall to the
            ' unknown-code message.
            Case 702
            Case 708 'Program end
                Select Case TaskNow
                    Case ETasks.Milling
                        ' The one second wait comes before the job is marked finished and the
                        ' automatic return home starts.
                        Wait(1)
                        TaskNow = ETasks.Finished
                        LogWrite(ELogEvent.leJobComplete)
                        bolAutoHome = True
                        SeekHome(False)
                End Select
            Case 712
            Case 716
            Case 717
            Case 726
            Case 731 'On a home
                Select Case TaskNow
                    Case ETasks.Finished
                        'We're probably done here , Ignore.
                    Case ETasks.HomeFastJogX
                        TaskNow = ETasks.HomeFastJog0
                        Flash.JogMove(1, Flash.GetMX, Flash.GetMY, 0, Flash.GetMA, 1, 1000, 1800)
                    Case ETasks.HomeFastJog0
                        TaskNow = ETasks.HomeFastJog1
                        Flash.JogMove(1, Flash.GetMX, 0, 0, Flash.GetMA, 1, 1000, 1800)
                    Case ETasks.HomeFastJog1
                        TaskNow = ETasks.HomeFastJog2
                        Flash.JogMove(1, 0, 0, 0, Flash.GetMA, 1, 1000, 1800)
                    Case ETasks.HomeFastJog2
                        TaskNow = ETasks.HomeFastJog3
                        ' A goes to the nearest multiple of 360. For example 725 / 360 = 2.01
                        ' gives 720. Math.Round rounds halves to even, so 540 goes to 720 and 180
                        ' goes to 0.
                        Flash.JogMove(1, 0, 0, 0, Math.Round(Flash.GetMA / 360) * 360, 1, 1000, 1800)
                    Case ETasks.HomeFastJog3
                        TaskNow = ETasks.HomeSlow
                        FlashHome(200) 'Start slow homing procedure to increase accuracy
                    Case ETasks.HomeFastJogOfA
                        TaskNow = ETasks.HomeSlow
                        FlashHome(200) 'Start slow homing procedure to increase accuracy
                    Case ETasks.HomeSlowJogOfA
                        TaskNow = ETasks.HomeSlow
                        FlashHome(200) 'Start slow homing procedure to increase accuracy
                    Case ETasks.MoveCalRef0
                        CalibrationSeekRef1()
                    Case ETasks.MoveCalRef1
                        CalibrationSeekSensor()
                    Case ETasks.MoveCalAway0
                        CalibrationSeekAway1()
                    Case ETasks.MoveCalAway1
                        CalibrationSeekAway2()
                    Case ETasks.MoveCalAway2
                        TaskNow = ETasks.Finished
                        CalibrationFinished()
                    Case ETasks.MovingToToolVPos
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ActionComplete)
                    Case ETasks.MovingToToolHPos
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ActionComplete)
                    Case ETasks.MovingToToolHRemovePos
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ActionComplete)
                    Case ETasks.MovingToHome
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ActionComplete)
                    Case ETasks.MovingToHomePageBack
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ButtonBack)
                    Case ETasks.MovingToHomePageSkip
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ButtonNext)
                    Case ETasks.MovingToHubReadPos
                        TaskNow = ETasks.Finished
                        diaHubCalX.ShowDialog()
                        SetPage(EPageAction.ActionComplete)
                    Case ETasks.JoggingInc
                        TaskNow = ETasks.Finished
                    Case ETasks.JoggingToRestartV0
                        FileRestartRefV1()
                    Case ETasks.JoggingToRestartV1
                        FileRestartRefV2()
                    Case ETasks.JoggingToRestartV2
                        FileRestartRefV3()
                    Case ETasks.JoggingToRestartV3
                        FileRestartRefV4()
                    Case ETasks.JoggingToRestartV4
                        FileRestartRefV5()
                    Case ETasks.JoggingToRestartV5
                        FileRestartRefV6()
                    Case ETasks.JoggingToRestartV6
                        FileRestartReady()
                    Case ETasks.JoggingToRestartH0
                        FileRestartRefH1()
                    Case ETasks.JoggingToRestartH1
                        FileRestartRefH2()
                    Case ETasks.JoggingToRestartH2
                        FileRestartRefH3()
                    Case ETasks.JoggingToRestartH3
                        FileRestartRefH4()
                    Case ETasks.JoggingToRestartH4
                        FileRestartRefH5()
                    Case ETasks.JoggingToRestartH5
                        FileRestartRefH6()
                    Case ETasks.JoggingToRestartH6
                        FileRestartReady()
                    Case ETasks.Nudge
                        TaskNow = ETasks.Finished
                    Case Else
                        ' An unexpected task here only shows and logs the message. TaskNow is not
                        ' reset.
                        MsgBox("In 731 unknown task " & TaskNow, vbCritical, "Error")
                        LogWrite("Unknown task " & TaskNow, ELogMessageType.lmtError)
                End Select
            Case 1405
                MsgBox("This move would move the mill outside of its operating area.", vbCritical, "Error")
                LogWrite("Moving outside of operating area", ELogMessageType.lmtError)
                TaskNow = ETasks.Finished
            Case 1901
                MsgBox("Mill Offline / E-Stop Pressed. Release the Emergency Stop and click Go to bring mill back online.")
                LogWrite("Mill Offline / E-Stop Pressed", ELogMessageType.lmtAttention)
                TaskNow = ETasks.Finished
            ' The Z home switch is acted on only during homing, where it is treated the same as a
            ' 501 pause.
            Case 2017
                Select Case TaskNow
                    Case ETasks.HomeFast
                        TaskNow = ETasks.HomeFastJogOfA
                        Flash.JogMove(3, 0, 0, 0, -15, 0, 1000, 1800)
                    Case ETasks.HomeSlow
                        TaskNow = ETasks.HomeSlowJogOfA
                        Flash.JogMove(3, 0, 0, 0, +15, 0, 1000, 1800)
                    Case Else
                        MsgBox("Unkown home switch tripped " & TaskNow)
                        LogWrite("Unkown home switch tripped", ELogMessageType.lmtError)
                End Select
            Case Else
                MsgBox("Unknown code message " & e.code)
                LogWrite("Unknown code message " & e.code, ELogMessageType.lmtError)
        End Select
    End Sub

    ''' <summary>
    ''' A pause requested for a feed rate change only applies the new rate here, after motion has
    ''' stopped. intFeedRate starts at 100.
    ''' </summary>
    Private Sub Flash_MotionStopped(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flash.MotionStopped
        Select Case TaskNow
            Case ETasks.PausedByM00
                TaskNow = ETasks.Finished
            Case ETasks.PausedToChangeFeedRate
                TaskNow = ETasks.ChangingFeedrate
                UpdateFeedrate(intFeedRate)
        End Select
    End Sub

    Private Sub Flash_LimitSwitchTripped(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_LimitSwitchTrippedEvent) Handles Flash.LimitSwitchTripped
        '0 - X-
        '1 - X+
        '2 - Y+
        '3 - Y-
        '4 - Z-
        '5 - Z+
        '6 - A+

        '12 - Tool Sensor - Sometimes very sensitive.
        '14 - User Reset (not connected, but XFlash throws a fit if I don't catch it)
        '15 - X-Motor Off (not connected, but XFlash throws a fit if I don't catch it)

        If e.lineTripped = 4 And TaskNow <> ETasks.Finished Then
            'Mill doors are open, turn everything off
            Flash.SetOutput(EOutputs.O_SpindleOn, 0)
            Flash.SetOutput(EOutputs.O_CoolantOn, 0)

            ' TaskNow is set to Home before Stop. If the controller then reports 501, that branch
            ' restarts homing through StartSeekHomeAgain instead of treating it as a user pause.
            TaskNow = ETasks.Home
            Flash.Stop()
            MsgBox("Mill doors must remain closed while the mill is in motion.  Can not continue.", MsgBoxStyle.OkOnly + vbCritical, "Limit Switch Tripped")
            LogWrite("Mill doors open", ELogMessageType.lmtAttention)
            Exit Sub
        End If

        ' Lines outside 0 to 6 (tool sensor, user reset, motor off) keep "Unknown" in the
        ' messages.
        Dim strDirection As String = "Unknown"
        Dim strOpposite As String = "Unknown"
        Select Case e.lineTripped
            Case 0
                strDirection = "X-"
                strOpposite = "X+"
            Case 1
                strDirection = "X+"
                strOpposite = "X-"
            Case 2
                strDirection = "Y+"
                strOpposite = "Y-"
            Case 3
                strDirection = "Y-"
                strOpposite = "Y+"
            Case 4
                strDirection = "Z-"
                strOpposite = "Z+"
            Case 5
                strDirection = "Z+"
                strOpposite = "Z-"
            Case 6
                strDirection = "A+"
                strOpposite = "A-"
        End Select

        Select Case TaskNow
            Case ETasks.HomeFast
                If e.lineTripped >= 0 And e.lineTripped <= 5 Then
                    TaskNow = ETasks.Finished
                    MsgBox("The " & strDirection & " limit tripped while homing fast.", vbCritical, "Limit Switch Tripped")
                    LogWrite(strDirection & " limit tripped while homing fast.", ELogMessageType.lmtError)
                End If
            Case ETasks.HomeSlow
                If e.lineTripped >= 0 And e.lineTripped <= 5 Then
                    TaskNow = ETasks.Finished
                    MsgBox("The " & strDirection & " limit tripped while homing slow.", vbCritical, "Limit Switch Tripped")
                    LogWrite(strDirection & " limit tripped while homing slow.", ELogMessageType.lmtError)
                End If
            ' Every other task, including Finished, only reports the trip. TaskNow is left as it
            ' was, so a running task is not cancelled here.
            Case Else
                MsgBox("The " & strDirection & " limit switch has been tripped." & vbCr & vbCr &
                       "Please use the " & strOpposite & " Jog control (in Continous mode) to move off the limit switch.", vbCritical, "Limit Switch Tripped")
                LogWrite(strDirection & " limit switch tripped.", ELogMessageType.lmtError)
        End Select
    End Sub


    Private Sub Flash_OutputLines(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_OutputLinesEvent) Handles Flash.OutputLines
        intOutputLines(e.line) = e.setTo


        If e.line = 15 Then
            'We need to make up for those occaisional moments when the Spindle Tracker misses a change in input.
            If intOutputLines(EOutputs.O_SpindleSelect) = 1 And intOutputLines(EOutputs.O_SpindleOn) = 1 Then
                'Vertical Spindle is on
                If bolSpinV = False Then
                    'Vertical Spindle is receiving power but no Revo command, this is most like 'oscilating' spindle motors during a pump prime.
                    If bolEndless And RPM(RPMNow).screen <> EInstructionScreen.PumpPriming Then
                        ' In an endless run outside pump priming, an unrequested spindle-on is
                        ' switched off rather than adopted. bolSpinV stays False, so the picture
                        ' keeps showing off and the next pass repeats the check.
                        Flash.SetOutput(EOutputs.O_SpindleOn, 0) 'Turn the spindle back off again. This is not an approved state!
                    Else
                        'Vertical Spindle has been set but the spindle 'on' command was missed.
                        PicVSpindle.Image = My.Resources.VSpindleON
                        bolSpinV = True
                    End If
                End If
            Else
                If bolSpinV = True Then
                    'Vertical Spindle has been set 'off' but the spindle 'off' command was missed.
                    PicVSpindle.Image = My.Resources.VSpindleOFF
                    bolSpinV = False
                End If
            End If

            If intOutputLines(EOutputs.O_SpindleSelect) = 0 And intOutputLines(EOutputs.O_SpindleOn) = 1 Then
                'Horizontal Spindle is on
                If bolSpinH = False Then
                    'Horizontal Spindle is receiving power but no Revo command, this is most like 'oscilating' spindle motors during a pump prime.
                    If bolEndless And RPM(RPMNow).screen <> EInstructionScreen.PumpPriming Then
                        Flash.SetOutput(EOutputs.O_SpindleOn, 0) 'Turn the spindle back off again. This is not an approved state!
                    Else
                        'Horizontal Spindle has been set but the spindle 'on' command was missed.
                        PicHSpindle.Image = My.Resources.HSpindleON
                        bolSpinH = True
                    End If
                End If
            Else
                If bolSpinH = True Then
                    'Horizontal Spindle has been set 'off' but the spindle 'off' command was missed.
                    PicHSpindle.Image = My.Resources.HSpindleOFF
                    bolSpinH = False
                End If
            End If

            'Vertical Coolant
            If intOutputLines(EOutputs.O_CoolantOn) = 1 And intOutputLines(EOutputs.O_CoolantSelect) = 0 Then
                'Spindle is on
                If bolCoolV = False Then
                    If bolEndless And RPM(RPMNow).screen <> EInstructionScreen.PumpPriming Then
                        ' Switching off output 2 cuts coolant to both heads, not only the one that
                        ' was found on.
                        Flash.SetOutput(EOutputs.O_CoolantOn, 0) 'Turn the coolant back off again. This is not an approved state!
                    Else
                        'Someone set the spindle but REvo missed the return to that change
                        PicVCoolant.Image = My.Resources.CoolantON
                        bolCoolV = True
                    End If
                End If
            Else
                If bolCoolV = True Then
                    'Someone set the spindle but REvo missed the return to that change
                    PicVCoolant.Image = My.Resources.CoolantOFF
                    bolCoolV = False
                End If
            End If

            'Horizontal Coolant
            If intOutputLines(EOutputs.O_CoolantOn) = 1 And intOutputLines(EOutputs.O_CoolantSelect) = 1 Then
                'Spindle is on
                If bolCoolH = False Then
                    If bolEndless And RPM(RPMNow).screen <> EInstructionScreen.PumpPriming Then
                        Flash.SetOutput(EOutputs.O_CoolantOn, 0) 'Turn the coolant back off again. This is not an approved state!
                    Else
                        'Horizontal Spindle has been set but the spindle 'on' command was missed.
                        PicHCoolant.Image = My.Resources.CoolantON
                        bolCoolH = True
                    End If
                End If
            Else
                If bolCoolH = True Then
                    'Horizontal Spindle has been set 'off' but the spindle 'off' command was missed.
                    PicHCoolant.Image = My.Resources.CoolantOFF
                    bolCoolH = False
                End If
            End If

        End If

    End Sub

    Private Sub Flash_InputLines(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_InputLinesEvent) Handles Flash.InputLines
        intInputLines(e.line) = e.setTo

        ' This is the same batching as for outputs. diaInput is refreshed only when
        ' bolDisplayInputs is set.
        If e.line = 15 Then 'This event is fired sequencially for each input changed. Only process after all the input has been changed
            If bolDisplayInputs = True Then diaInput.SetInputs()

            Select Case TaskNow
                Case ETasks.CheckSensor
                    ' The tool sensor is checked before the doors, so a pressed sensor is the only
                    ' message shown even when the doors are also open.
                    If intInputLines(7) = 1 Then 'Don't care about the spindle sensor or the Z sensor
                        MsgBox("Check Tool Sensor is connected and unpressed.", vbExclamation, "Tool Sensor")
                        LogWrite("Tool sensor pressed", ELogMessageType.lmtAttention)
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ButtonBack)
                    ElseIf intInputLines(4) = 1 Then
                        MsgBox("Mill doors must be closed and Emergency Stop reset.", vbExclamation, "Mill Doors")
                        LogWrite("Mill doors open", ELogMessageType.lmtAttention)
                        TaskNow = ETasks.Finished
                    Else
                        SensorFound()
                    End If

                Case ETasks.CheckIncJog
                    If intInputLines(7) = 1 Then 'Don't care about the spindle sensor or the Z sensor
                        MsgBox("Check Tool Sensor is connected and unpressed.", vbExclamation, "Tool Sensor")
                        LogWrite("Tool sensor pressed", ELogMessageType.lmtAttention)
                        TaskNow = ETasks.Finished
                        SetPage(EPageAction.ButtonBack)
                    ElseIf intInputLines(4) = 1 Then
                        MsgBox("Mill doors must be closed and Emergency Stop reset.", vbExclamation, "Mill Doors")
                        LogWrite("Mill doors open", ELogMessageType.lmtAttention)
                        TaskNow = ETasks.Finished
                    Else
                        TaskNow = ETasks.JoggingInc
                        ' Each axis moves by its plus box minus its minus box. For example X+ 5
                        ' and X- 2 jog X by 3, and non-numeric text gives 0. Speeds come from the
                        ' current jog speed index.
                        Flash.JogMove(3, Val(txtJogXPlus.Text) - Val(txtJogXMinus.Text), Val(txtJogYPlus.Text) - Val(txtJogYMinus.Text), _
                            Val(txtJogZPlus.Text) - Val(txtJogZMinus.Text), Val(txtJogAPlus.Text) - Val(txtJogAMinus.Text), 0, _
                            intJogLinear(intJogSpeedIndex), intJogRotary(intJogSpeedIndex))
                    End If
                Case ETasks.CheckDoors
                    ' TaskNow becomes TaskNext whether or not the doors are open. With open doors
                    ' PerformAction is skipped, but the next task stays current.
                    TaskNow = TaskNext
                    If intInputLines(4) = 1 Then
                        MsgBox("Mill doors must be closed before proceeding.", vbExclamation, "Mill Doors")
                        LogWrite("Mill doors open", ELogMessageType.lmtAttention)
                    Else
                        PerformAction()
                    End If
            End Select

        End If
    End Sub

    Private Sub Flash_ProgramError(ByVal sender As Object, ByVal e As AxXFLASHLib._DXFlashEvents_ProgramErrorEvent) Handles Flash.ProgramError
        Select Case e.errorNum
            ' 1405 is also handled in Flash_MessageC. Here the program line is included in the
            ' message.
            Case 1405
                MsgBox("Line " & e.errorLine & " would move the mill outside of its opperating area.", vbCritical, "Error")
                LogWrite("Moving outside of operating area", ELogMessageType.lmtError)
            Case Else
                MsgBox("Error in Program at line " & e.errorLine & " error number " & e.errorNum)
                LogWrite("Program error at line " & e.errorLine & " error number " & e.errorNum, ELogMessageType.lmtError)
        End Select

        'Stop any other actions that might be ocurring
        TaskNow = ETasks.Finished

        SetPage(EPageAction.ActionComplete)
        Exit Sub
    End Sub
End Class
