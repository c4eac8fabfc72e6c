' Code-behind for the main form's interactive controls, tying menu items, picture buttons and
' custom scroll controls to the Flash object that drives the machine. Nearly every action first
' checks the shared TaskNow state and runs only while it equals ETasks.Finished; JogStart sets it
' to JoggingCont and JogStop sets it back, so jogging blocks the other guarded actions until it
' stops. The G-code viewer draws a sliding window of strGCodeLines around the chosen line and
' keeps the scrollbar and line label in step. A one-second timer adds up milling time and stores
' it in the settings file, while the scroll handlers store pump and feedrate settings and send
' them to Flash.
Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Maps a direction index to an axis and sign for Flash.JogStart. Cases 0 to 5 are linear axes
    ''' 0, 1 and 2, each with both signs, and use the linear speed table. Cases 6 and 7 are axis 3
    ''' and use the rotary table. Both tables are read at intJogSpeedIndex. Any other index leaves
    ''' TaskNow at JoggingCont with no motion, so JogStop must still be called.
    ''' </summary>
    Public Sub JogStart(ByVal intwhich As Integer)
        ' Starting a jog while another task runs is ignored, so two motions are never sent
        ' together.
        If Not TaskNow = ETasks.Finished Then
            Exit Sub
        End If

        ' TaskNow is set before the motion call, so the guarded handlers in this class refuse to
        ' run until JogStop puts it back to Finished.
        TaskNow = ETasks.JoggingCont
        'Jogging speed was looked up last time from file.
        Select Case intwhich
            Case 0 'left
                Flash.JogStart(0S, 1, intJogLinear(intJogSpeedIndex))
            Case 1 'right
                Flash.JogStart(0S, -1, intJogLinear(intJogSpeedIndex))
            Case 2 'down
                Flash.JogStart(1S, -1, intJogLinear(intJogSpeedIndex))
            Case 3 ' up
                Flash.JogStart(1S, 1, intJogLinear(intJogSpeedIndex))
            Case 4
                Flash.JogStart(2S, 1, intJogLinear(intJogSpeedIndex))
            Case 5
                Flash.JogStart(2S, -1, intJogLinear(intJogSpeedIndex))
            Case 6
                Flash.JogStart(3S, -1, intJogRotary(intJogSpeedIndex))
            Case 7
                Flash.JogStart(3S, 1, intJogRotary(intJogSpeedIndex))
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Resets TaskNow whatever its current value, then stops motion, so this is also the way out of
    ''' an unknown jog index.
    ''' </summary>
    Public Sub JogStop()
        TaskNow = ETasks.Finished
        Flash.JogStop()
    End Sub
    ''' <summary>
    ''' The three images give hover, pressed and released looks. MouseUp goes back to the hover
    ''' image because the pointer is still over the label.
    ''' </summary>
    Private Sub lblSetGCodeLine_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSetGCodeLine.MouseEnter
        lblSetGCodeLine.Image = My.Resources.SetLine2
    End Sub
    Private Sub lblSetGCodeLine_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSetGCodeLine.MouseLeave
        lblSetGCodeLine.Image = My.Resources.SetLine1
    End Sub
    Private Sub lblSetGCodeLine_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSetGCodeLine.MouseDown
        lblSetGCodeLine.Image = My.Resources.SetLine3
        ' The line dialog opens only when idle and a G-code file is loaded. ShowDialog is modal,
        ' so the pressed image stays until the dialog closes.
        If TaskNow = ETasks.Finished And bolGCodeLoaded = True Then
            diaGCodeLine.ShowDialog()
        End If
    End Sub
    Private Sub lblSetGCodeLine_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSetGCodeLine.MouseUp
        lblSetGCodeLine.Image = My.Resources.SetLine2
    End Sub
    Private Sub vsbGCodeList_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbGCodeList.Scroll
        GCodeViewUpdate(e.NewValue)
    End Sub

    ''' <summary>
    ''' Fills three text boxes: the 14 lines before LineNumber, the line itself and the 14 lines
    ''' after it. Out-of-range slots become empty lines, so the current line stays at the same
    ''' screen position near the file's start and end. It also sets the scrollbar and the label, so
    ''' callers other than the scroll handler keep both in step.
    ''' </summary>
    Public Sub GCodeViewUpdate(ByVal LineNumber As Long)
        Dim l As Integer, strTemp As String
        If IsNothing(strGCodeLines) Then 'Test for should be enough but...
            Exit Sub
        End If

        vsbGCodeList.Value = LineNumber
        lblGCodeLine.Text = "Line " & LineNumber

        'Limiter corrected off by one error here only for backwards view
        strTemp = String.Empty
        For l = LineNumber - 14 To LineNumber - 1
            If l > -1 Then
                strTemp = strTemp + strGCodeLines(l) + ControlChars.NewLine
            Else
                strTemp = strTemp + ControlChars.NewLine
            End If
        Next
        tbGCodeListPast.Text = strTemp
        tbGCodeListPresent.Text = strGCodeLines(LineNumber)
        strTemp = String.Empty
        ' Mirror of the backward loop. Indexes at or past strGCodeLines.Length give blank rows, so
        ' the future box also always has 14 rows.
        For l = LineNumber + 1 To LineNumber + 14
            If l < strGCodeLines.Length Then
                strTemp = strTemp + strGCodeLines(l) + ControlChars.NewLine
            Else
                strTemp = strTemp + ControlChars.NewLine
            End If
        Next
        tbGCodeListFuture.Text = strTemp
    End Sub
    ''' <summary>
    ''' Toggles the spindle. If bolSpinV is set, spindle power is turned off. If not, the select
    ''' output is set to 1 and the code waits one second before power is turned on. The horizontal
    ''' handler does the same with select set to 0.
    ''' </summary>
    Private Sub PicVSpindle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicVSpindle.Click
        If TaskNow = ETasks.Finished Then
            If bolSpinV Then
                Flash.SetOutput(EOutputs.O_SpindleOn, 0S)
            Else
                Flash.SetOutput(EOutputs.O_SpindleSelect, 1S)
                ' The one-second Wait lies between choosing the output and switching power on;
                ' keep this order.
                Wait(1.0)
                Flash.SetOutput(EOutputs.O_SpindleOn, 1S)
            End If
        End If
    End Sub
    Private Sub PicHSpindle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHSpindle.Click
        If TaskNow = ETasks.Finished Then
            If bolSpinH Then
                Flash.SetOutput(EOutputs.O_SpindleOn, 0S)
            Else
                Flash.SetOutput(EOutputs.O_SpindleSelect, 0S)
                Wait(1.0)
                Flash.SetOutput(EOutputs.O_SpindleOn, 1S)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The coolant handlers follow the same pattern as the spindle ones. Note the select values are
    ''' the reverse of the spindle ones: 0 for the vertical coolant and 1 for the horizontal.
    ''' </summary>
    Private Sub PicVCoolant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicVCoolant.Click
        If TaskNow = ETasks.Finished Then
            If bolCoolV Then
                Flash.SetOutput(EOutputs.O_CoolantOn, 0S)
            Else
                Flash.SetOutput(EOutputs.O_CoolantSelect, 0S)
                Wait(1.0)
                Flash.SetOutput(EOutputs.O_CoolantOn, 1S)
            End If
        End If
    End Sub
    Private Sub PicHCoolant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHCoolant.Click
        If TaskNow = ETasks.Finished Then
            If bolCoolH Then
                Flash.SetOutput(EOutputs.O_CoolantOn, 0S)
            Else
                Flash.SetOutput(EOutputs.O_CoolantSelect, 1S)
                Wait(1.0)
                Flash.SetOutput(EOutputs.O_CoolantOn, 1S)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs when the scroll control's mouse button is released. The value is written to the Pump
    ''' section of the settings file and then applied. The IsHandleCreated check means nothing is
    ''' stored or sent before the Flash control has a window handle.
    ''' </summary>
    Private Sub scrollPulse_MUp(ByVal mp As Integer) Handles scrollPulse.MUp
        If Flash.IsHandleCreated Then
            INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Pump", "Pulse", mp)
            SetPulse(mp)
        End If
    End Sub
    Private Sub scrollDuration_MUp(ByVal mp As Integer) Handles scrollDuration.MUp
        If Flash.IsHandleCreated Then
            INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Pump", "Duration", mp)
            SetDuration(mp)
        End If
    End Sub
    Private Sub scrollFeedrate_MUp(ByVal mp As Integer) Handles scrollFeedrate.MUp
        Dim intFeedRateNew As Integer

        If Flash.IsHandleCreated Then
            ' Maps the scroll value to a percentage in steps of 5, starting at 50. Example: mp 53
            ' gives 53 / 5 = 10.6, Int gives 10, times 5 is 50, plus 50 is 100 %. mp 0 gives 50 %.
            intFeedRateNew = (Int(mp / 5.0) * 5) + 50

            lblFeedRate.Text = intFeedRateNew & "%"

            ' The label always shows the new value, but the override is sent only when it changes.
            ' intFeedRate starts at 100, so a first release at 100 % sends nothing.
            If intFeedRate <> intFeedRateNew Then
                UpdateFeedrate(intFeedRateNew)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the percentage and sends it to Flash as a fraction. For example, 75 is sent as 0.75.
    ''' Being public, it lets other code change the override and keep intFeedRate in step.
    ''' </summary>
    Public Sub UpdateFeedrate(ByVal Feedrate As Integer)
        intFeedRate = Feedrate
        Flash.SetFeedrateOverride(intFeedRate / 100.0)
    End Sub
    ''' <summary>
    ''' The connection time is shown only when OnlineTime is later than the default date, which
    ''' means it has been set. While milling, each tick adds one to mySeconds. Every 60 ticks add a
    ''' minute, and every 60 minutes add an hour. Each rollover is written to the settings file.
    ''' </summary>
    Private Sub tmrSeconds_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSeconds.Tick
        UpdateCutterTimes()
        If OnlineTime > Nothing Then
            lblStatusConnectionTime.Text = TimeAsStringShort(Now - OnlineTime)
        Else
            lblStatusConnectionTime.Text = String.Empty
        End If
        If TaskNow = ETasks.Milling Then
            mySeconds += 1
            If mySeconds >= 60 Then
                mySeconds = 0
                TotalMillingMinutes += 1

                ' Minutes roll into hours before the minutes are written, so after an hour rolls
                ' over the file stores 0 minutes.
                If TotalMillingMinutes >= 60 Then
                    TotalMillingMinutes = 0
                    TotalMillingHours += 1
                    INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Settings", "TotalRunTimeHours", TotalMillingHours)
                End If

                INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "Settings", "TotalRunTimeMinutes", TotalMillingMinutes)
                lblStatusTotalTime.Text = TotalMillingHours & " HRS"
            End If
        Else
            ' Seconds are cleared whenever the task is not Milling, so an unfinished minute of
            ' cutting is never counted.
            mySeconds = 0
        End If

    End Sub
    Private Sub tmrTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTime.Tick
        lblTimeNow.Text = FormatDateTime(Now, DateFormat.LongTime)
    End Sub
    Private Sub OpenToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles OpenToolStripMenuItem.Click

        ' The file browser opens only when idle. LogWrite and LoadRVOCFile run only when the user
        ' confirms with OK.
        If TaskNow <> ETasks.Finished Then Exit Sub

        Dim reply As DialogResult
        reply = diaFileBrowser.ShowDialog()

        If reply <> Windows.Forms.DialogResult.OK Then Exit Sub

        LogWrite(ELogEvent.leOpen)
        LoadRVOCFile()

    End Sub
    Private Sub ExitToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub GoOnlineToolStripMenuItem_Click( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles GoOnlineToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub
        GoOnline()
    End Sub
    Private Sub GoOfflineToolStripMenuItem_Click( _
       ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles GoOfflineToolStripMenuItem.Click
        ' Going offline clears TaskNow before GoOffline runs, so this menu works even during a
        ' task, unlike GoOnline.
        TaskNow = ETasks.Finished
        GoOffline()
    End Sub
    Private Sub SeekHomeToolStripMenuItem_Click( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles SeekHomeToolStripMenuItem.Click

        If TaskNow <> ETasks.Finished Then Exit Sub


        SeekHome(True)
    End Sub
    Private Sub ViewHomingLogToolStripMenuItem_Click( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles ViewHomingLogToolStripMenuItem.Click
        diaLogViewerHoming.ShowDialog()
    End Sub
    Private Sub SeekVToolToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeekVToolToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub

        LoadSeekVTool()
    End Sub
    Private Sub SeekHToolToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeekHToolToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub

        LoadSeekHTool()
    End Sub
    Private Sub SetCenterHubSerialNumberToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetCenterHubSerialNumberToolStripMenuItem.Click

        ' The serial-number dialog is opened modeless with Show and has no TaskNow guard.
        diaSerialCenterHub.Show()

    End Sub
    ''' <summary>
    ''' The drop-down is rebuilt on both MouseDown and MouseEnter, so the Shift key state and the
    ''' backup check are read again each time the menu opens.
    ''' </summary>
    Private Sub CalibrationToolStripMenuItem_MouseDown( _
        ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CalibrationToolStripMenuItem.MouseDown
        ShowCalibrationMenuItems()
    End Sub
    Private Sub CalibrationToolStripMenuItem_MouseEnter( _
       ByVal sender As Object, ByVal e As System.EventArgs) Handles CalibrationToolStripMenuItem.MouseEnter
        ShowCalibrationMenuItems()
    End Sub
    ''' <summary>
    ''' Clears and refills the Calibration drop-down from the existing item objects. The full list
    ''' appears when Shift is held or when HasCalibrationsBackup is false. Otherwise three items are
    ''' left out: the tool sensor offset item and the factory initial calibration and commit items.
    ''' The factory reset item is in both lists.
    ''' </summary>
    Private Sub ShowCalibrationMenuItems()
        CalibrationToolStripMenuItem.DropDownItems.Clear()

        If My.Computer.Keyboard.ShiftKeyDown Or Not HasCalibrationsBackup() Then
            CalibrationToolStripMenuItem.DropDownItems.Add(NudgeToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator2)
            CalibrationToolStripMenuItem.DropDownItems.Add(InputStatusToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator3)
            CalibrationToolStripMenuItem.DropDownItems.Add(WaxCalibrationBlockToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(CenterHubCalibrationToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator4)
            CalibrationToolStripMenuItem.DropDownItems.Add(SetCenterHubSerialNumberToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(SetToolSensorOffsetToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator5)
            CalibrationToolStripMenuItem.DropDownItems.Add(ManualCalibrationToolStripMenuItemYZ)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator6)
            CalibrationToolStripMenuItem.DropDownItems.Add(FactoryInitialCalibrationToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(CommitFactoryInitialCalibrationToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ResetFactoryInitialCalibrationToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator7)
            CalibrationToolStripMenuItem.DropDownItems.Add(AAxisCalibrationToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator8)
            CalibrationToolStripMenuItem.DropDownItems.Add(ShowLocationToolStripMenuItem)
        Else
            CalibrationToolStripMenuItem.DropDownItems.Add(NudgeToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator2)
            CalibrationToolStripMenuItem.DropDownItems.Add(InputStatusToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator3)
            CalibrationToolStripMenuItem.DropDownItems.Add(WaxCalibrationBlockToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(CenterHubCalibrationToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator4)
            CalibrationToolStripMenuItem.DropDownItems.Add(SetCenterHubSerialNumberToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator5)
            CalibrationToolStripMenuItem.DropDownItems.Add(ManualCalibrationToolStripMenuItemYZ)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator6)
            CalibrationToolStripMenuItem.DropDownItems.Add(ResetFactoryInitialCalibrationToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator7)
            CalibrationToolStripMenuItem.DropDownItems.Add(AAxisCalibrationToolStripMenuItem)
            CalibrationToolStripMenuItem.DropDownItems.Add(ToolStripSeparator8)
            CalibrationToolStripMenuItem.DropDownItems.Add(ShowLocationToolStripMenuItem)
        End If
    End Sub

    Private Sub NudgeToolStripMenuItem_Click( _
       ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NudgeToolStripMenuItem.Click

        If TaskNow <> ETasks.Finished Then Exit Sub

        diaNudge.ShowDialog()

    End Sub

    Private Sub WaxCalibrationBlockToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaxCalibrationBlockToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub
        LoadWaxCal()
    End Sub
    Private Sub CenterHubCalibrationToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CenterHubCalibrationToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub
        LoadHubCal()
    End Sub
    Private Sub SetToolSensorOffsetToolStripMenuItem_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetToolSensorOffsetToolStripMenuItem.Click

        If TaskNow <> ETasks.Finished Then Exit Sub

        diaToolSensorOffset.ShowDialog()

    End Sub
    Private Sub ManualCalibrationToolStripMenuItemYZ_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualCalibrationToolStripMenuItemYZ.Click
        If TaskNow <> ETasks.Finished Then Exit Sub

        diaManualCalibrationYZ.ShowDialog()
    End Sub
    Private Sub FactoryInitialCalibrationToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FactoryInitialCalibrationToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub
        LoadCalMainSettings()
    End Sub
    ''' <summary>
    ''' The commit runs only after diaCommit returns OK. The log entry is written before
    ''' CheckCalibrationValues(False) runs, and this handler does not check TaskNow.
    ''' </summary>
    Private Sub CommitFactoryInitialCalibrationToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommitFactoryInitialCalibrationToolStripMenuItem.Click
        Dim reply As DialogResult

        reply = diaCommit.ShowDialog()

        If reply <> Windows.Forms.DialogResult.OK Then Exit Sub

        LogWrite(ELogEvent.leFactoryInitialCommit)
        CheckCalibrationValues(False)
    End Sub
    Private Sub ResetFactoryInitialCalibrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetFactoryInitialCalibrationToolStripMenuItem.Click
        Dim MsgBoxRtn As MsgBoxResult
        ' Only an OK answer continues. LoadCalibrationsMain runs first so that
        ' SaveAndSetCalibrations(False) stores and applies the values it loaded, and the reset is
        ' logged afterwards.
        MsgBoxRtn = MsgBox("Are you sure you want to reset current calibrations to original factory defaults?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Commit")
        If MsgBoxRtn = MsgBoxResult.Ok Then
            LoadCalibrationsMain()
            SaveAndSetCalibrations(False)
            LogWrite(ELogEvent.leFactoryInitialReset)
        End If
    End Sub
    Private Sub AAxisCalibrationToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AAxisCalibrationToolStripMenuItem.Click

        If TaskNow <> ETasks.Finished Then Exit Sub

        LoadCalAAxisSettings()
    End Sub
    Private Sub CenterHubToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CenterHubToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub
        ShowMainCenter3()
    End Sub
    Private Sub MainCenterAToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MainCenterAToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub
        ShowMainCenter()
    End Sub
    Private Sub ManualXToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ManualXToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub

        ShowManualX()
    End Sub
    ''' <summary>
    ''' The input status dialog is opened modeless with Show, so it can stay open while the main
    ''' form is used.
    ''' </summary>
    Private Sub InputStatusToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputStatusToolStripMenuItem.Click
        If TaskNow <> ETasks.Finished Then Exit Sub

        diaInput.Show()
    End Sub
    Private Sub PreferencesToolStripMenuItem_Click( _
       ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferencesToolStripMenuItem.Click
        diaPreferences.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Builds the About text from VersionDate and VersionRevision.
        MsgBox("Version " & VersionDate & " Revision " & VersionRevision, MsgBoxStyle.Information, "About")
    End Sub

    ''' <summary>
    ''' Runs SaveLogs whatever the current TaskNow state.
    ''' </summary>
    Private Sub SaveLogsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLogsToolStripMenuItem.Click

        SaveLogs()

    End Sub
End Class
