Imports System.Drawing

''' <summary>The flows that run through the motion controller, driven from frmMaster's own controls.</summary>
Public Class ControllerTests

    ' The mill idle on "Load a RVOC file.", with the start-up messages cleared.
    Private Shared Sub Ready()
        ' Clearing after Mill.Ready drops whatever the start-up posted, so Messages(0) in each
        ' test is the first message raised by that test's own actions.
        Mill.Ready()
        Messages.Clear()
    End Sub

    ''' <summary>
    ''' Both conditions are needed: TaskNow can read Finished while the controller is still settling
    ''' a move, and IsIdle alone says nothing about the program's task. The default limit is 20
    ''' seconds.
    ''' </summary>
    Private Shared Sub WaitIdle(Optional ByVal seconds As Double = 20)
        WaitFor(Function() TaskNow = ETasks.Finished AndAlso Mill.Flash.IsIdle, "the mill idle", seconds)
    End Sub

    ' Loads a one-job file (base clamp, V cutter) and confirms its pages until the job runs.
    Private Shared Sub StartJob(ByVal lines As Integer)
        ' Every move is one of two points, chosen by parity: odd i goes to X1 Y-1 Z-1 and even i
        ' to X2 Y-2 Z-2. The mill shuttles between them, so the run time grows with lines while
        ' the end position stays predictable.
        Dim g As New System.Text.StringBuilder("G90" & vbCrLf & "M03 M21" & vbCrLf)
        For i = 1 To lines
            g.AppendLine(If(i Mod 2 = 0, "G01 X2 Y-2 Z-2 F500", "G01 X1 Y-1 Z-1 F500"))
        Next
        g.Append("M05" & vbCrLf & "M30")
        LoadRVOCFile(Rvoc.Make(Path.Combine(Rvoc.TempDir("ctl"), "ctl.rvoc"), {1}, gcode:=g.ToString()))
        ' Returns once the program reports Milling, so callers start with the job already cutting.
        PressUntil(Function() TaskNow = ETasks.Milling, "the job running")
    End Sub

    ' After a job's 708: the automatic home, then back to the idle page.
    Private Shared Sub FinishJob()
        Dim homed = False
        ' The flag is set by the controller's HomingComplete event. The wait below needs it
        ' because the mill can look idle and Finished before the automatic home has begun.
        Dim h As AxXFLASHLib.AxXFlash.HomingCompleteEventHandler = Sub(s, e) homed = True
        AddHandler Mill.Flash.HomingComplete, h
        WaitFor(Function() homed AndAlso TaskNow = ETasks.Finished AndAlso Mill.Flash.IsIdle, "the home after the job", 60)
        ' Detached so later tests that count homing events do not also run this handler.
        RemoveHandler Mill.Flash.HomingComplete, h
        ' Only the completion page needs its picture pressed; if the program has already moved on,
        ' a click here would act on the next page instead.
        If strInstructionsText.StartsWith("Job is complete.") Then Raise(Mill.Form.PicAction, "OnClick")
        WaitForPage("Load a RVOC file.")
        ' After the automatic home all three machine axes read exactly zero.
        Assert.Equal({0.0, 0.0, 0.0}, {Mill.Flash.GetMX(), Mill.Flash.GetMY(), Mill.Flash.GetMZ()})
    End Sub

    Private Shared Function HomingLogLines() As Integer
        Dim f = Path.Combine(ExeDir, "homingLog.csv")
        ' A missing log counts as zero lines, so a before/after difference of one still holds on a
        ' first run.
        Return If(File.Exists(f), File.ReadAllLines(f).Length, 0)
    End Function

    <Fact>
    Public Sub GoOfflineRefusesCommandsAndStartBringsTheMillBackOnline()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   f.GoOfflineToolStripMenuItem.PerformClick()
                   WaitForPage("Click Start to take the mill online.")
                   Assert.Equal("OFFLINE", f.lblStatusConnection.Text)
                   ' The menu must clear the online flag as well as the label, since later steps
                   ' depend on the mill refusing commands.
                   Assert.False(bolOnline)
                   ' A jog while offline: the controller answers 1901 and nothing moves.
                   Dim x = Mill.Flash.GetMX()
                   f.txtJogXPlus.Text = "5"
                   Raise(f.lblGo, "OnMouseUp")
                   ' Messages was emptied by Ready, so the first message must be the refusal
                   ' caused by this jog.
                   WaitFor(Function() Messages.Count > 0, "the offline message")
                   Assert.Contains("Mill Offline / E-Stop Pressed.", Messages(0))
                   WaitIdle()
                   Assert.Equal(x, Mill.Flash.GetMX())
                   ' Reset empties the jog boxes, so the 5 typed above does not carry into a later
                   ' jog.
                   Raise(f.lblReset, "OnMouseUp")
                   ' Status > Go Online, declined on the warning: offline again.
                   Dim declined = False
                   Answer(Of diaStartUpWarning)(Sub(d)
                                                    declined = True
                                                    d.cmdOffline.PerformClick()
                                                End Sub)
                   f.GoOnlineToolStripMenuItem.PerformClick()
                   WaitFor(Function() declined AndAlso TaskNow = ETasks.Finished AndAlso Mill.Flash.IsIdle, "the warning declined")
                   WaitForPage("Click Start to take the mill online.")
                   Assert.Equal("OFFLINE", f.lblStatusConnection.Text)
                   ' The declining reply is dropped here so that the next warning gets
                   ' AnswerStartUp's reply instead of being declined again.
                   Answers.Clear()
                   ' Start on the page goes online; OK on the warning homes, fast then slow.
                   Dim homes = 0
                   ' Each HomingComplete event adds one to the count, giving the number of homing
                   ' passes made while coming online.
                   Dim h As AxXFLASHLib.AxXFlash.HomingCompleteEventHandler = Sub(s, e) homes += 1
                   AddHandler Mill.Flash.HomingComplete, h
                   ' The reply is set up before the click because the warning appears as part of
                   ' handling the Start click.
                   AnswerStartUp()
                   Raise(f.PicAction, "OnClick")
                   WaitForPage("Load a RVOC file.", 30)
                   RemoveHandler Mill.Flash.HomingComplete, h
                   Assert.Equal("ONLINE", f.lblStatusConnection.Text)
                   Assert.True(bolHomed)
                   ' An unhomed mill coming online makes two passes, fast then slow, so exactly
                   ' two completions are expected.
                   Assert.Equal(2, homes)
               End Sub)
    End Sub

    <Fact>
    Public Sub SeekHomeWhenHomedJogsToZeroFirstThenLogsAndListsTheHoming()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   ' Move away with an incremental jog: X +5, Y -3 (typed into the minus box), Z -2.
                   Dim p0 = {Mill.Flash.GetMX(), Mill.Flash.GetMY(), Mill.Flash.GetMZ()}
                   f.txtJogXPlus.Text = "5" : f.txtJogYMinus.Text = "3" : f.txtJogZMinus.Text = "2"
                   Raise(f.lblGo, "OnMouseUp")
                   WaitIdle()
                   Raise(f.lblReset, "OnMouseUp")
                   ' Exact equality holds because incremental jogs add the typed steps to the
                   ' start point: for example, (1, 1, 0) becomes (6, -2, -2).
                   Assert.Equal({p0(0) + 5, p0(1) - 3, p0(2) - 2}, {Mill.Flash.GetMX(), Mill.Flash.GetMY(), Mill.Flash.GetMZ()})
                   ' The log length before seeking is kept so the test can show that exactly one
                   ' homing record is appended.
                   Dim lines = HomingLogLines()
                   Dim moves = 0, homes = 0, report = False
                   ' Each controller message with code 731 counts as one jog-to-zero move, and
                   ' each HomingComplete event counts as one homing pass.
                   Dim m As AxXFLASHLib.AxXFlash.MessageCEventHandler = Sub(s, e) If e.code = 731 Then moves += 1
                   Dim h As AxXFLASHLib.AxXFlash.HomingCompleteEventHandler = Sub(s, e) homes += 1
                   AddHandler Mill.Flash.MessageC, m
                   AddHandler Mill.Flash.HomingComplete, h
                   Answer(Of diaHomingReport)(Sub(d)
                                                  report = True
                                                  d.butOK.PerformClick()
                                              End Sub)
                   f.SeekHomeToolStripMenuItem.PerformClick()
                   ' This is checked straight after the click with no wait, so the menu handler
                   ' must set the seeking page before it returns.
                   Assert.Equal("Mill is seeking home position.", strInstructionsText)
                   WaitForPage("Load a RVOC file.", 30)
                   RemoveHandler Mill.Flash.MessageC, m
                   RemoveHandler Mill.Flash.HomingComplete, h
                   ' Z, Y, X and A jogged to zero, then only the slow pass; the report is shown.
                   Assert.Equal(4, moves)
                   Assert.Equal(1, homes)
                   Assert.True(report)
                   Assert.Equal({0.0, 0.0, 0.0}, {Mill.Flash.GetMX(), Mill.Flash.GetMY(), Mill.Flash.GetMZ()})
                   Assert.Equal(lines + 1, HomingLogLines())
                   ' Seek > View Homing Log lists it, newest first.
                   Dim rows As New List(Of Date)
                   Answer(Of diaLogViewerHoming)(Sub(d)
                                                     For Each r As DataGridViewRow In d.dgvRecords.Rows
                                                         rows.Add(CDate(r.Cells(0).Value))
                                                     Next
                                                     d.DialogResult = DialogResult.Cancel
                                                 End Sub)
                   f.ViewHomingLogToolStripMenuItem.PerformClick()
                   ' One row per log line, including the record just written.
                   Assert.Equal(lines + 1, rows.Count)
                   ' Sorting the dates newest first must leave the list unchanged, so the viewer
                   ' shows the most recent homing at the top.
                   Assert.Equal(rows.OrderByDescending(Function(d) d), rows)
               End Sub)
    End Sub

    <Fact>
    Public Sub JogsByStepsAndContinuouslyWithTheReadOutFollowing()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   ' Both the machine X and the read-out label are captured, so the last assertion
                   ' can compare their changes rather than their absolute values.
                   Dim x0 = Mill.Flash.GetMX(), shown0 = Val(f.lblJogPositionX.Text)
                   ' Incremental: X+ 4 and X- 1 make a move of 3.
                   f.txtJogXPlus.Text = "4" : f.txtJogXMinus.Text = "1"
                   Raise(f.lblGo, "OnMouseUp")
                   WaitIdle()
                   ' Plus and minus boxes are combined: 4 - 1 = 3. The comparison is exact to 6
                   ' decimal places.
                   Assert.Equal(x0 + 3, Mill.Flash.GetMX(), 6)
                   ' A decimal comma is refused; Reset clears all steps.
                   f.txtJogXPlus.Text = "1,5"
                   Raise(f.lblGo, "OnMouseUp")
                   ' The refusal is raised as a message rather than as a page change, so a short
                   ' pump gives it time to arrive before the check.
                   Pump(0.3)
                   Assert.Contains(Messages, Function(m) m.StartsWith("Input Error: Decimal comma (,) is not supported."))
                   ' The refused input must leave X where the previous jog ended.
                   Assert.Equal(x0 + 3, Mill.Flash.GetMX(), 6)
                   Raise(f.lblReset, "OnMouseUp")
                   Assert.True({f.txtJogXPlus, f.txtJogXMinus}.All(Function(t) t.Text = ""))
                   ' Continuous: X moves while the arrow is held, faster after speed +.
                   Dim hold = Function(l As Label) As Double
                                  Dim x = Mill.Flash.GetMX()
                                  Raise(l, "OnMouseDown")
                                  Pump(0.4)
                                  Raise(l, "OnMouseUp")
                                  WaitIdle()
                                  Return Mill.Flash.GetMX() - x
                              End Function
                   ' Four presses down and then four up. As asserted, the second hold must cover
                   ' more than 20 times the first, so the presses on each side change the speed.
                   For i = 1 To 4 : Raise(f.lblSpeedMinus, "OnMouseUp") : Next
                   Dim slow = hold(f.lblXmin)
                   For i = 1 To 4 : Raise(f.lblSpeedPlus, "OnMouseUp") : Next
                   Dim fast = hold(f.lblXmin)
                   ' Holding lblXmin at the low speed must move X a small positive amount, up to
                   ' 1.
                   Assert.InRange(slow, 0.001, 1)
                   Assert.True(fast > 20 * slow, fast & " vs " & slow)
                   ' As asserted here, holding lblXpos moves X in the negative direction.
                   Assert.True(hold(f.lblXpos) < 0)
                   ' The read-out must follow the machine to 3 decimals across all the jogs above,
                   ' including the continuous ones.
                   Assert.Equal(Mill.Flash.GetMX() - x0, Val(f.lblJogPositionX.Text) - shown0, 3)
               End Sub)
    End Sub

    <Fact>
    Public Sub SeekToolsMeasureTheCuttersAndRefuseAPressedSensor()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   f.SeekVToolToolStripMenuItem.PerformClick()
                   WaitForPage("Position the tool sensor in the vertical measuring location")
                   ' A sensor already pressed: the seek is refused before anything moves.
                   Mill.Flash.SetInput(7, 1)
                   Raise(f.PicAction, "OnClick")
                   WaitForPage("Click Move to measure the vertical tool.")
                   ' The first click only advances to the measure page; this second click is the
                   ' one refused because the sensor is already pressed.
                   Raise(f.PicAction, "OnClick")
                   WaitFor(Function() Messages.Count > 0, "the sensor message")
                   Assert.Equal("Tool Sensor: Check Tool Sensor is connected and unpressed.", Messages(0))
                   WaitForPage("Position the tool sensor in the vertical measuring location")
                   ' The refusal happens before any motion, so the controller is still idle.
                   Assert.True(Mill.Flash.IsIdle)
                   ' The sensor is released before retrying, otherwise the same refusal would
                   ' repeat.
                   Mill.Flash.SetInput(7, 0)
                   For Each t In {"Position the tool sensor in the vertical", "Click Move to measure the vertical tool."}
                       WaitForPage(t)
                       Raise(f.PicAction, "OnClick")
                   Next
                   WaitForPage("The vertical cutter length set to", 30)
                   ' The vertical cutter length is derived as the sensor's Z trip point minus the
                   ' vertical spindle calibration. For example, a trip at 50 with a calibration of
                   ' 10 gives 40.
                   Assert.Equal(Mill.Flash.SensorZ - SpindleCalV, CutterV.Length, 3)
                   ' The page shows the length rounded to 3 decimals.
                   Assert.StartsWith("The vertical cutter length set to " & Math.Round(CutterV.Length, 3) & " mm.", strInstructionsText)
                   Raise(f.PicAction, "OnClick")
                   WaitForPage("Remove the tool sensor from the mill.")
                   Raise(f.PicAction, "OnClick")
                   WaitForPage("Load a RVOC file.")
                   ' Seek H Tool runs the same pages on the horizontal spindle.
                   f.SeekHToolToolStripMenuItem.PerformClick()
                   For Each t In {"Position the tool sensor in the A Axis", "Click Move to measure the horizontal tool."}
                       WaitForPage(t)
                       Raise(f.PicAction, "OnClick")
                   Next
                   WaitForPage("The horizontal cutter length set to", 30)
                   ' The horizontal length runs the other way: the spindle calibration minus the
                   ' sensor's X trip point.
                   Assert.Equal(SpindleCalH - Mill.Flash.SensorXH, CutterH.Length, 3)
                   For Each t In {"The horizontal cutter length", "Remove the tool sensor"}
                       WaitForPage(t)
                       Raise(f.PicAction, "OnClick")
                   Next
                   WaitForPage("Load a RVOC file.")
               End Sub)
    End Sub

    <Fact>
    Public Sub JobRunsPausesResumesFromTheSameLineAndHomesAtItsEnd()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   ' 1500 moves make the job long enough to be paused twice well before its end.
                   StartJob(1500)
                   ' A positive total time shows that the job's duration was estimated when the
                   ' file was loaded.
                   Assert.True(TimeSpan.Parse(f.lblTimeTotal.Text) > TimeSpan.Zero)
                   Dim ended = False, first = 0
                   ' Code 708 marks the end of the job. The line handler keeps only the first line
                   ' number reported after first is reset to 0.
                   Dim m As AxXFLASHLib.AxXFlash.MessageCEventHandler = Sub(s, e) If e.code = 708 Then ended = True
                   Dim l As AxXFLASHLib.AxXFlash.SetGCodeLineEventHandler = Sub(s, e) If first = 0 Then first = e.lineNumber
                   AddHandler Mill.Flash.MessageC, m
                   AddHandler Mill.Flash.SetGCodeLine, l
                   ' The E-Stop picture pauses, then a key does; Start resumes from the next line.
                   For Each pause As Action In {Sub() Raise(f.PicAction, "OnClick"), Sub() Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Space))}
                       Dim from = lngLineNumber
                       ' Each pause waits for at least 100 more lines from where the previous step
                       ' left off, so both pauses land in mid-job.
                       WaitFor(Function() lngLineNumber > from + 100, "milling")
                       pause()
                       WaitForPage("Job Paused.  Click Start to resume.")
                       Dim paused = lngLineNumber
                       Pump(0.2)
                       ' Nothing may advance while paused: the line number must be unchanged after
                       ' 0.2 s.
                       Assert.Equal(paused, lngLineNumber)
                       ' Resetting to 0 lets the handler capture the first line reported after
                       ' Start.
                       first = 0
                       Raise(f.PicAction, "OnClick")
                       WaitFor(Function() first > 0, "the job resumed")
                       Assert.Equal(paused + 1, first)
                       Assert.StartsWith("Job 1 of 1 is running.", strInstructionsText)
                   Next
                   WaitFor(Function() ended, "the end of the job", 60)
                   RemoveHandler Mill.Flash.MessageC, m
                   RemoveHandler Mill.Flash.SetGCodeLine, l
                   ' At the end of the job the remaining-time label has counted down to zero.
                   Assert.Equal("0:00:00", f.lblTimeRemaining.Text)
                   FinishJob()
               End Sub)
    End Sub

    <Fact>
    Public Sub SetLineMovesToTheRestartPointAndStartRunsFromThere()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   StartJob(1000)
                   WaitFor(Function() lngLineNumber > 50, "milling")
                   Raise(f.PicAction, "OnClick")
                   WaitForPage("Job Paused.  Click Start to resume.")
                   ' G-code mode, Set Line: Cancel leaves even a box the check refuses; text and a line
                   ' past the end are refused, then line 701 is taken.
                   Raise(f.lblModeGCode, "OnClick")
                   ' There are four tries. The Cancel press adds no message, "abc" and the
                   ' past-the-end line each add the beyond-end message, and 701 adds the move
                   ' message. That gives the three messages asserted below.
                   For Each n In {"1,5", "abc", CStr(lngTotalLines + 1), "701"}
                       Answer(Of diaGCodeLine)(Sub(d)
                                                   ' The text box gets focus first, so Cancel is
                                                   ' pressed only when the reply moves focus onto it,
                                                   ' which happens for "1,5" alone; every other entry
                                                   ' is confirmed with OK.
                                                   d.txtGCodeLine.Focus()
                                                   d.txtGCodeLine.Text = n
                                                   If n = "1,5" Then d.butCancel.Focus()
                                                   If d.butCancel.Focused Then d.butCancel.PerformClick() Else d.butOK.PerformClick()
                                               End Sub)
                       Raise(f.lblSetGCodeLine, "OnMouseDown")
                       ' Each reply is cleared after its own click, so the next entry's reply is
                       ' the only one answering the next dialog.
                       Answers.Clear()
                   Next
                   WaitFor(Function() Messages.Contains("Action: Ready to restart."), "the restart moves", 30)
                   Assert.Equal({"Invalid: Line number is beyond the end of the G-Code!  Please specify another number.",
                                 "Invalid: Line number is beyond the end of the G-Code!  Please specify another number.",
                                 "Action: The Mill will now move to restart from this line."}, Messages.Take(3))
                   ' Line 701 starts where line 700 ended (X2 Y-2), with Z raised to machine zero.
                   Assert.Equal({2.0, -2.0}, {dProg.X, dProg.Y})
                   ' Before restarting, the Z axis is lifted to machine zero.
                   Assert.Equal(0.0, Mill.Flash.GetMZ())
                   Dim first = 0
                   Dim l As AxXFLASHLib.AxXFlash.SetGCodeLineEventHandler = Sub(s, e) If first = 0 Then first = e.lineNumber
                   AddHandler Mill.Flash.SetGCodeLine, l
                   Raise(f.PicAction, "OnClick")
                   WaitFor(Function() first > 0, "the job restarted")
                   RemoveHandler Mill.Flash.SetGCodeLine, l
                   ' The first line reported after Start is the chosen line, 701.
                   Assert.Equal(701, first)
                   Raise(f.lblModeContinuousJogControls, "OnClick")
                   FinishJob()
               End Sub)
    End Sub

    <Fact>
    Public Sub SpindleAndCoolantPicturesFollowTheOutputs()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   Dim o = Mill.Flash.Outputs
                   ' Output 0 selects the spindle (1 = V), 1 runs it; 7 selects the coolant (1 = H), 2 runs it.
                   Dim cases = {(f.PicVSpindle, 0, 1, Function() bolSpinV), (f.PicHSpindle, 0, 0, Function() bolSpinH),
                                (f.PicVCoolant, 7, 0, Function() bolCoolV), (f.PicHCoolant, 7, 1, Function() bolCoolH)}
                   For Each c In cases
                       Dim run = If(c.Item2 = 0, 1, 2)
                       ' Each click turns the output over, in whatever state a job left it.
                       For Each k In {1, 2}
                           ' The current image and the expected new state (the opposite of the
                           ' flag) are read before the click, so each of the two clicks turns the
                           ' output over whatever the starting state.
                           Dim shown = c.Item1.Image, onOff = Not c.Item4()
                           Raise(c.Item1, "OnClick")
                           ' The wait compares image references, so it ends as soon as the picture
                           ' has been swapped.
                           WaitFor(Function() c.Item1.Image IsNot shown, c.Item1.Name & " redrawn")
                           Assert.Equal(onOff, c.Item4())
                           ' When on, the select output must hold its value and the run output 1;
                           ' for example, PicHCoolant on gives {1, 1} for outputs 7 and 2. When
                           ' off, only the run output is checked, because the select side compares
                           ' the output with itself.
                           Assert.Equal(If(onOff, {c.Item3, 1}, {o(c.Item2), 0}), {o(c.Item2), o(run)})
                       Next
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub KnobsSendPumpPulsesAndTheFeedOverride()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   Dim ini = Path.Combine(ExeDir, "RevoCal.ini")
                   Dim seen As New HashSet(Of Integer)
                   Dim h As AxXFLASHLib.AxXFlash.OutputLinesEventHandler = Sub(s, e) If e.setTo = 1 Then seen.Add(e.line)
                   AddHandler Mill.Flash.OutputLines, h
                   ' PULSE clocks output 3 with pump channel 6 selected, DURATION with channel 5.
                   Dim p = If(intPulse > 50, intPulse - 20, intPulse + 20), d = If(intDuration > 50, intDuration - 20, intDuration + 20)
                   f.scrollPulse.Value = p
                   ' Releasing the mouse on the knob's background commits the value.
                   Raise(f.scrollPulse.picBackground, "OnMouseUp")
                   f.scrollDuration.Value = d
                   Raise(f.scrollDuration.picBackground, "OnMouseUp")
                   Pump(0.2)
                   RemoveHandler Mill.Flash.OutputLines, h
                   ' Both knob values must be saved to RevoCal.ini under Pump and also kept in the
                   ' program's variables.
                   Assert.Equal({CStr(p), CStr(d)}, {INIRead(ini, "Pump", "Pulse"), INIRead(ini, "Pump", "Duration")})
                   Assert.Equal({p, d}, {intPulse, intDuration})
                   Assert.Subset(seen, New HashSet(Of Integer)({5, 6}))
                   ' Once sending is done, the clock and both channel-select outputs are back at
                   ' 0.
                   Assert.Equal({0, 0, 0}, {Mill.Flash.Outputs(3), Mill.Flash.Outputs(5), Mill.Flash.Outputs(6)})
                   ' FEEDRATE: 50 % to 150 % in steps of 5, sent as a fraction.
                   For Each v In {(37, "85%", 0.85), (50, "100%", 1.0)}
                       f.scrollFeedrate.Value = v.Item1
                       Raise(f.scrollFeedrate.picBackground, "OnMouseUp")
                       Assert.Equal(v.Item2, f.lblFeedRate.Text)
                       Assert.Equal(v.Item3, Mill.Flash.feedOverride, 6)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub InputStatusShowsTheInputsRedOrGreen()
        UI.Run(Sub()
                   Ready()
                   ' Opened, closed with OK and opened again: both times it follows the inputs.
                   For Each line In {7, 4}
                       Mill.Form.InputStatusToolStripMenuItem.PerformClick()
                       ' The dialog is read through its default instance, the one the menu item
                       ' opened.
                       Dim d = My.Forms.diaInput
                       Mill.Flash.SetInput(line, 1)
                       WaitFor(Function() d.lblToolSensorStatus.BackColor = If(line = 7, Color.Red, Color.Green) AndAlso d.lblDoorsStatus.BackColor = If(line = 4, Color.Red, Color.Green), "input " & line & " shown")
                       Mill.Flash.SetInput(line, 0)
                       d.butOK.PerformClick()
                       ' Closing with OK must clear the form's display flag; the second pass then
                       ' shows that reopening still updates.
                       Assert.False(Mill.Form.bolDisplayInputs)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub DoorsOpenedWhileMovingStopTheMillAndHomingResumesOnceClosed()
        UI.Run(Sub()
                   Ready()
                   Dim f = Mill.Form
                   Dim tripped = "Limit Switch Tripped: Mill doors must remain closed while the mill is in motion.  Can not continue."
                   ' During Seek Home: spindle and coolant off, homing paused.
                   If Not bolCoolV Then Raise(f.PicVCoolant, "OnClick")
                   Answer(Of diaHomingReport)(Sub(d) d.butOK.PerformClick())
                   f.SeekHomeToolStripMenuItem.PerformClick()
                   ' Input 4 is the doors line; setting it to 1 opens the doors while the mill is
                   ' homing.
                   Mill.Flash.SetInput(4, 1)
                   WaitForPage("Seek Home Paused.  Click Start to resume.")
                   Assert.Equal(tripped, Messages(0))
                   ' Outputs 1 and 2 run the spindle and the coolant, so both must be off after
                   ' the trip.
                   Assert.Equal({0, 0}, {Mill.Flash.Outputs(1), Mill.Flash.Outputs(2)})
                   ' Start with the doors still open is refused; with them closed it homes.
                   Raise(f.PicAction, "OnClick")
                   ' Messages(0) holds the trip, so the door refusal is the second message.
                   WaitFor(Function() Messages.Count > 1, "the door check")
                   Assert.Equal("Mill Doors: Mill doors must be closed before proceeding.", Messages(1))
                   Assert.StartsWith("Seek Home Paused.", strInstructionsText)
                   Mill.Flash.SetInput(4, 0)
                   Raise(f.PicAction, "OnClick")
                   WaitForPage("Load a RVOC file.", 30)
                   ' During a jog from that first page: the jog stops and the page stays.
                   Dim z0 = Mill.Flash.GetMZ()
                   f.txtJogZMinus.Text = "20"
                   Raise(f.lblGo, "OnMouseUp")
                   ' The doors are opened only once the incremental jog is under way, so the trip
                   ' interrupts a move.
                   WaitFor(Function() TaskNow = ETasks.JoggingInc, "the jog")
                   Mill.Flash.SetInput(4, 1)
                   WaitIdle()
                   Mill.Flash.SetInput(4, 0)
                   Raise(f.lblReset, "OnMouseUp")
                   ' The third message is the trip for the jog, after the Seek Home trip and the
                   ' door refusal.
                   Assert.Equal(tripped, Messages(2))
                   ' The jog stopped short of its full 20 mm.
                   Assert.True(Mill.Flash.GetMZ() > z0 - 20)
                   WaitForPage("Load a RVOC file.")
               End Sub)
    End Sub
End Class
