''' <summary>Opening a job file and milling it through the program's pages.</summary>
Public Class JobTests
    ''' <summary>
    ''' These are the page names expected for a file with one job, in order. Screens() must return
    ''' exactly this list once the file is loaded.
    ''' </summary>
    Private Shared ReadOnly OneJobPages As String() = {"RemoveAllFixtures", "SetCutter",
        "MovingSpindleToVCutterLoadPosition", "MillMoving", "LoadVCutter", "MillMoving",
        "PositionToolSensorForVSeekTool", "SeekVTool", "MillMoving", "SeekVToolReport", "RemoveToolSensor",
        "LoadWaxInFixture", "AttachFixture", "CheckCoolant", "JobIsReadyToStartWarning", "PumpPriming",
        "LoadJob", "JobRunning", "SeekingHome", "RVOCComplete"}

    ''' <summary>A program of n moves, so that a run lasts long enough to be paused.</summary>
    Private Shared Function GCode(ByVal n As Integer) As String
        Dim s As New Text.StringBuilder("G90" & vbCrLf & "M03 M21" & vbCrLf)
        For i = 1 To n
            ' Coordinates cycle with the move number: X over 0 to 19, Y over 0 to -6 and Z over 0
            ' to -4. For example, i = 23 gives X3 Y-2 Z-3.
            s.Append("G01 X" & (i Mod 20) & " Y-" & (i Mod 7) & " Z-" & (i Mod 5) & " F500" & vbCrLf)
        Next
        Return s.Append("M05" & vbCrLf & "M30").ToString()
    End Function

    Private Shared Function Screens() As String()
        ' The first entry of RPM is skipped, so index k of the result is RPM(k + 1); the SetCutter
        ' page at index 1 is RPM(2).
        Return RPM.Skip(1).Select(Function(r) r.screen.ToString()).ToArray()
    End Function

    ''' <summary>Waits for the page, then presses its action picture.</summary>
    Private Shared Sub Go(ByVal text As String)
        WaitForPage(text)
        MainOK_Click()
    End Sub

    Private Shared Function Running(ByVal text As String) As Func(Of Boolean)
        ' The condition is evaluated each time it is polled, so the page text is read afresh on
        ' every call.
        Return Function() TaskNow = ETasks.Milling AndAlso PageText() = text
    End Function

    ''' <summary>Adds value() to seen every 20 ms, also while the program waits inside a page.</summary>
    Private Shared Function Sample(ByVal value As Func(Of String), ByVal seen As List(Of String)) As Windows.Forms.Timer
        ' A Windows Forms timer ticks on the UI thread's message loop, so it keeps sampling while
        ' the test pumps messages inside a wait. A Nothing value is skipped, and the caller stops
        ' sampling by disposing the timer.
        Dim t As New Windows.Forms.Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               Dim v = value()
                               If v IsNot Nothing Then seen.Add(v)
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the idle mill; a failure leaves it back on the load page for the next test.</summary>
    Private Shared Sub Run(ByVal body As Action)
        UI.Run(Sub()
                   Mill.Ready()
                   Messages.Clear()
                   Try
                       body()
                   Catch
                       ' If a task was still running, the controller is stopped and given a second
                       ' to settle before the task is forced to Finished. LoadNextJob then returns
                       ' the program to the load page.
                       If TaskNow <> ETasks.Finished Then Mill.Flash.Stop() : Pump(1)
                       TaskNow = ETasks.Finished
                       LoadNextJob()
                       ' The original exception is rethrown, so the test still fails after the
                       ' cleanup.
                       Throw
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenFileAndMillOneJobToCompletion()
        Run(Sub()
                   Dim dir = Rvoc.TempDir("open")
                   ' 300 moves give a run short enough for a full job yet long enough to sample
                   ' the pump priming.
                   Rvoc.Make(Path.Combine(dir, "ring.rvoc"), {1}, gcode:=GCode(300))
                   Answer(Of diaFileBrowser)(Sub(d)
                                                 ' The reply adds the temporary folder as a tree
                                                 ' node, selects it, clicks the preview, and then
                                                 ' chooses the first file and opens it.
                                                 Dim n As New SkySoftware.FolderViewControl.FolderViewNode("open", dir)
                                                 d.fvFileBrowserTree.Nodes.Add(n)
                                                 d.fvFileBrowserTree.SelectedNode = n
                                                 Raise(d.pbFileBrowserPreview, "OnMouseClick")
                                                 d.butLoadRevoFile1.PerformClick()
                                                 d.butOpen.PerformClick()
                                             End Sub)
                   Mill.Form.OpenToolStripMenuItem.PerformClick()
                   ' The whole page list is built when the file opens, before any page is
                   ' confirmed.
                   Assert.Equal(OneJobPages, Screens())

                   Go("Remove all fixtures from the mill.")
                   Go("The vertical spindle will move to the cutter loading position so that a Cutter 1 type 1 can be loaded.")
                   Go("Load the vertical spindle with a Cutter 1 type 1.  Click Move")
                   Go("Position the tool sensor in the vertical measuring location to measure the Cutter 1 type 1.")
                   Assert.Equal("Cutter 1 type 1", CutterV.Name)
                   Assert.Equal("ring.rvoc", CutterV.JobName)
                   Go("Click Move to measure the vertical tool.  Cutter 1 type 1")
                   ' The expected text derives the length the same way the measurement does: the
                   ' sensor's Z trip point minus the vertical calibration, rounded to 3 decimals.
                   Go("The vertical cutter length set to " & Math.Round(Mill.Flash.SensorZ - SpindleCalV, 3) & " mm.")
                   Go("Remove the tool sensor from the mill.")
                   Go("Load a 46x42x10mm wax for model ring into Fixture 1 (Base Clamp).")
                   Go("Attach Fixture 1 (Base Clamp) to the mill.")
                   Go("Check coolant levels.")
                   ' Pump priming runs each pump (coolant select 0, then 1) with the coolant on.
                   Dim pumps As New List(Of String)
                   ' A sample is taken only while the priming page is showing with output 2 on. It
                   ' records output 7's value as the pump being primed.
                   Dim t = Sample(Function() If(RPM(RPMNow).screen = EInstructionScreen.PumpPriming AndAlso Mill.Flash.Outputs(2) = 1, "pump " & Mill.Flash.Outputs(7), Nothing), pumps)
                   Go("Job is now ready to start.  Click Start.")
                   WaitFor(Running("Job 1 of 1 is running."), "milling")
                   t.Dispose()
                   ' Distinct keeps the order in which values were first seen, so pump 0 must have
                   ' run before pump 1.
                   Assert.Equal({"pump 0", "pump 1"}, pumps.Distinct())
                   ' The controller must have been given the job's own program file.
                   Assert.EndsWith("mdlgfile1.mgc", Mill.Flash.LoadFile)
                   WaitFor(Function() PageText() = "Mill is seeking home position.", "automatic home")
                   WaitForPage("Job is complete.")
                   Assert.True(bolHomed)
                   ' The automatic home leaves every axis at zero before the completion page.
                   Assert.Equal({0.0, 0.0, 0.0}, {Mill.Flash.GetMX(), Mill.Flash.GetMY(), Mill.Flash.GetMZ()})
                   Assert.Equal("100%", Mill.Form.lblPercentComplete.Text)
                   ' With the completion move on (as Preferences saves it), Confirm moves the file away.
                   Dim ini = Path.Combine(ExeDir, "RevoCal.ini"), done = Path.Combine(dir, "done")
                   ' The settings are written before Confirm is pressed, because they are read
                   ' while the completion page is handled.
                   INIWrite(ini, "Preferences", "DoCompletionMove", "True")
                   INIWrite(ini, "Preferences", "CompletionMovePath", done)
                   Try
                       Go("Job is complete.")
                       WaitForPage("Load a RVOC file.")
                   Finally
                       ' The move is turned off again even if the wait fails, so later tests leave
                       ' their files in place.
                       INIWrite(ini, "Preferences", "DoCompletionMove", "False")
                   End Try
                   Assert.True(File.Exists(Path.Combine(done, "ring.rvoc")))
                   Assert.False(File.Exists(Path.Combine(dir, "ring.rvoc")))
                   ' The whole run, from opening to confirmation, raised no message.
                   Assert.Empty(Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub TwoJobsOnTwoSpindlesEachRunWithItsOwnCutter()
        Run(Sub()
                   ' Fixture 2 (BaseClampH) is milled by the horizontal spindle.
                   LoadRVOCFile(Rvoc.Make(Path.Combine(Rvoc.TempDir("two"), "two.rvoc"), {1, 2}, {1, 2}, gcode:=GCode(300)))
                   ' With two jobs, the horizontal cutter is loaded and measured before the
                   ' vertical one. The second job needs only its SetCutter, a no-warning start and
                   ' its own priming.
                   Assert.Equal({"RemoveAllFixtures", "SetCutter",
                       "MovingSpindleToHCutterLoadPosition", "MillMoving", "LoadHCutter", "MillMoving",
                       "MovingSpindleToVCutterLoadPosition", "MillMoving", "LoadVCutter", "MillMoving",
                       "PositionToolSensorForHSeekTool", "SeekHTool", "MillMoving", "SeekHToolReport", "RemoveToolSensor",
                       "PositionToolSensorForVSeekTool", "SeekVTool", "MillMoving", "SeekVToolReport", "RemoveToolSensor",
                       "LoadWaxInFixture", "AttachFixture", "CheckCoolant", "JobIsReadyToStartWarning", "PumpPriming",
                       "LoadJob", "JobRunning", "SeekingHome",
                       "SetCutter", "JobIsReadyToStartNoWarning", "PumpPriming", "LoadJob", "JobRunning", "SeekingHome",
                       "RVOCComplete"}, Screens())
                   ' Since Screens index k is RPM(k + 1), the two SetCutter pages at indices 1 and
                   ' 28 are RPM(2) and RPM(29), carrying job numbers 1 and 2.
                   Assert.Equal({"1", "2"}, {RPM(2).args(0), RPM(29).args(0)})

                   ' Job 2's SetCutter (page 29) makes it the current job before its pumps prime (page 31).
                   Dim current As New List(Of String)
                   ' RPM(31) is the second job's PumpPriming page, so sampling there shows which
                   ' job is current while its pumps prime.
                   Dim t = Sample(Function() If(RPMNow = 31, "job " & intCurrentJob, Nothing), current)
                   PressUntil(Running("Job 1 of 2 is running."), "job 1")
                   Assert.Equal("Cutter 2 type 2", CutterH.Name)
                   Assert.Equal("Cutter 1 type 1", CutterV.Name)
                   ' Both sides are rounded to 3 decimals, matching the precision the length is
                   ' shown with.
                   Assert.Equal(Math.Round(SpindleCalH - Mill.Flash.SensorXH, 3), Math.Round(CutterH.Length, 3))
                   Assert.EndsWith("mdlgfile1.mgc", Mill.Flash.LoadFile)
                   WaitFor(Running("Job 2 of 2 is running."), "job 2", 30)
                   t.Dispose()
                   ' Every sample taken on page 31 must name job 2.
                   Assert.Equal({"job 2"}, current.Distinct())
                   Assert.EndsWith("mdlgfile2.mgc", Mill.Flash.LoadFile)
                   Go("Job is complete.")
                   WaitForPage("Load a RVOC file.")
                   ' The finished file leaves "2" saved under LastJob in RevoCal.ini.
                   Assert.Equal("2", INIRead(Path.Combine(ExeDir, "RevoCal.ini"), "LastJob", "Direction"))
               End Sub)
    End Sub

    <Fact>
    Public Sub BackAndSkipPassOverMovesAndTheSetCutterPage()
        Run(Sub()
                   LoadRVOCFile(Rvoc.Make(Path.Combine(Rvoc.TempDir("back"), "back.rvoc"), {1}))
                   Dim back = Sub() Raise(Mill.Form.picBack, "OnMouseDown")
                   Dim skip = Sub() Raise(Mill.Form.picSkip, "OnMouseDown")
                   Go("Remove all fixtures from the mill.")
                   WaitForPage("The vertical spindle will move")
                   back()
                   WaitForPage("Remove all fixtures from the mill.")
                   ' Back from the move page returns to RPM(1), the first page.
                   Assert.Equal(1, RPMNow)
                   Go("Remove all fixtures from the mill.")
                   Go("The vertical spindle will move")
                   ' Back on the load page sends the spindle home and returns to the move page.
                   WaitForPage("Load the vertical spindle")
                   back()
                   WaitForPage("The vertical spindle will move")
                   ' Going back from the load page homes the Z axis to zero.
                   Assert.Equal(0.0, Mill.Flash.GetMZ())
                   Go("The vertical spindle will move")
                   Go("Load the vertical spindle")
                   WaitForPage("Position the tool sensor")
                   back()
                   ' The cutter now loaded offers Skip, which passes over the move and load pages.
                   WaitForPage("The vertical spindle will move")
                   ' Once a cutter has been loaded, the move page warns that the spindle may
                   ' already be loaded and shows Skip.
                   Assert.Contains("It appears the spindle may already be correctly loaded.", PageText())
                   Assert.True(Mill.Form.picSkip.Visible)
                   skip()
                   WaitForPage("Position the tool sensor")
                   ' Skip passes over the move and load pages without moving Z.
                   Assert.Equal(0.0, Mill.Flash.GetMZ())
                   Assert.Equal("PositionToolSensorForVSeekTool", RPM(RPMNow).screen.ToString())
                   ' The user gives up the file: Seek > Seek Home ends on the load page.
                   Mill.SeekHomeToIdle()
               End Sub)
    End Sub

    <Fact>
    Public Sub EndlessModeRepeatsTheLastJob()
        Run(Sub()
                   Dim loads As Integer
                   ' Each ProgramLoaded event counts one load of the job's program into the
                   ' controller.
                   Dim h As AxXFLASHLib.AxXFlash.ProgramLoadedEventHandler = Sub(s, e) loads += 1
                   AddHandler Mill.Flash.ProgramLoaded, h
                   Try
                       ' Shift+E on key up switches endless mode; the same keys switch it back
                       ' below.
                       Raise(Mill.Form, "OnKeyUp", New KeyEventArgs(Keys.E Or Keys.Shift))
                       Assert.True(bolEndless)
                       LoadRVOCFile(Rvoc.Make(Path.Combine(Rvoc.TempDir("endless"), "loop.rvoc"), {1}, gcode:=GCode(600)))
                       ' A second load while milling shows the job was repeated.
                       PressUntil(Function() loads = 2 AndAlso TaskNow = ETasks.Milling, "the job milled a second time")
                       ' Endless mode is left while paused; the repeat then runs to "Job is complete.".
                       Raise(Mill.Form.PicAction, "OnClick", EventArgs.Empty)
                       WaitForPage("Job Paused.  Click Start to resume.")
                       Raise(Mill.Form, "OnKeyUp", New KeyEventArgs(Keys.E Or Keys.Shift))
                       Assert.False(bolEndless)
                       ' Resuming with endless mode off lets the repeat run to the completion
                       ' page.
                       Go("Job Paused.  Click Start to resume.")
                       Go("Job is complete.")
                       WaitForPage("Load a RVOC file.")
                   Finally
                       ' The handler is removed even on failure, so later tests do not add to a
                       ' closed-over count.
                       RemoveHandler Mill.Flash.ProgramLoaded, h
                   End Try
                   ' Exactly two loads: leaving endless mode prevented a third.
                   Assert.Equal(2, loads)
               End Sub)
    End Sub

    <Fact>
    Public Sub PauseSetLineAndResumeFromThatLine()
        Run(Sub()
                   LoadRVOCFile(Rvoc.Make(Path.Combine(Rvoc.TempDir("pause"), "pause.rvoc"), {1}, gcode:=GCode(3000)))
                   PressUntil(Function() TaskNow = ETasks.Milling AndAlso lngLineNumber > 400, "milling")
                   Raise(Mill.Form.PicAction, "OnClick", EventArgs.Empty)
                   WaitForPage("Job Paused.  Click Start to resume.")
                   Dim pausedAt = lngLineNumber
                   Assert.InRange(pausedAt, 401, 3000)

                   ' G-code mode, Set Line: a line past the end is refused, then line 100 is set.
                   Dim tries As Integer
                   Answer(Of diaGCodeLine)(Sub(d)
                                               tries += 1
                                               ' The first try enters one past the last line; every
                                               ' later one enters 100.
                                               d.txtGCodeLine.Text = If(tries = 1, CStr(lngTotalLines + 1), "100")
                                               d.butOK.PerformClick()
                                           End Sub)
                   Raise(Mill.Form.lblModeGCode, "OnClick", EventArgs.Empty)
                   Raise(Mill.Form.lblSetGCodeLine, "OnMouseDown")
                   ' The refusal closes the dialog (its OK button closes it whatever the line), so Set Line is clicked again.
                   If tries = 1 Then Raise(Mill.Form.lblSetGCodeLine, "OnMouseDown")
                   ' Both are needed: the restart message arrives before the restart move has
                   ' finished.
                   WaitFor(Function() Messages.Contains("Action: Ready to restart.") AndAlso TaskNow = ETasks.Finished, "restart position", 30)
                   ' The whole message list is compared, so exactly one refusal must have been
                   ' raised.
                   Assert.Equal({"Invalid: Line number is beyond the end of the G-Code!  Please specify another number.",
                                 "Action: The Mill will now move to restart from this line.",
                                 "Action: Ready to restart."}, Messages)

                   Dim lines As New List(Of Integer)
                   ' Every reported line is kept; only the first matters.
                   Dim h As AxXFLASHLib.AxXFlash.SetGCodeLineEventHandler = Sub(s, e) lines.Add(e.lineNumber)
                   AddHandler Mill.Flash.SetGCodeLine, h
                   Try
                       Go("Job Paused.  Click Start to resume.")
                       WaitFor(Running("Job 1 of 1 is running."), "resumed")
                       WaitForPage("Job is complete.", 30)
                   Finally
                       RemoveHandler Mill.Flash.SetGCodeLine, h
                   End Try
                   ' The first line run after Start is the one set, 100, and not the line where
                   ' the job was paused.
                   Assert.Equal(100, lines.First())
                   Go("Job is complete.")
                   WaitForPage("Load a RVOC file.")
               End Sub)
    End Sub

    <Fact>
    Public Sub SeekToolMenusMeasureTheCutterInEachSpindle()
        Run(Sub()
                   ' Both trip points are saved so they can be restored in Finally, since other
                   ' tests derive lengths from them.
                   Dim z = Mill.Flash.SensorZ, x = Mill.Flash.SensorXH
                   Try
                       ' The sensors trip 1.25 mm further on, so each cutter measures 1.25 mm longer.
                       Mill.Flash.SensorZ = z - 1.25
                       Dim oldV = CutterV.Length
                       Mill.Form.SeekVToolToolStripMenuItem.PerformClick()
                       Go("Position the tool sensor in the vertical measuring location")
                       Go("Click Move to measure the vertical tool.")
                       ' The expected text uses the lowered trip point. For example, with z at 50
                       ' and SpindleCalV at 10 the page reads 38.75 mm, followed by "(Changed by
                       ' ...)", the difference from the old length, unless the old length was 0.
                       WaitForPage("The vertical cutter length set to " & Math.Round(z - 1.25 - SpindleCalV, 3) & " mm.  " & If(oldV = 0, "", "(Changed by " & Math.Round(z - 1.25 - SpindleCalV - oldV, 3) & " mm.)"))
                       Go("The vertical cutter length")
                       Go("Remove the tool sensor from the mill.")
                       WaitForPage("Load a RVOC file.")

                       Mill.Flash.SensorXH = x - 1.25
                       Mill.Form.SeekHToolToolStripMenuItem.PerformClick()
                       Go("Position the tool sensor in the A Axis tool measuring location")
                       Go("Click Move to measure the horizontal tool.")
                       ' For the horizontal spindle the trip point is subtracted, so lowering it
                       ' by 1.25 adds 1.25 to the length.
                       WaitForPage("The horizontal cutter length set to " & Math.Round(SpindleCalH - x + 1.25, 3) & " mm.")
                       Go("The horizontal cutter length")
                       Go("Remove the tool sensor from the mill.")
                       WaitForPage("Load a RVOC file.")
                       ' The new horizontal length must also be saved to RevoCal.ini under
                       ' CutterH.
                       Assert.Equal(Math.Round(SpindleCalH - x + 1.25, 3), Math.Round(CDbl(INIRead(Path.Combine(ExeDir, "RevoCal.ini"), "CutterH", "Length")), 3))
                   Finally
                       Mill.Flash.SensorZ = z
                       Mill.Flash.SensorXH = x
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub JobFileWithUnknownFixtureIsRefused()
        Run(Sub()
                   Dim before = Screens()
                   ' The second job's fixture 0 is not a known fixture type.
                   LoadRVOCFile(Rvoc.Make(Path.Combine(Rvoc.TempDir("unknown"), "unknown.rvoc"), {1, 0}))
                   Assert.Contains("Error: Unknown fixture type", Messages)
                   ' The refused file leaves the page list exactly as it was before the load.
                   Assert.Equal(before, Screens())
                   Assert.StartsWith("Load a RVOC file.", PageText())
               End Sub)
    End Sub
End Class
