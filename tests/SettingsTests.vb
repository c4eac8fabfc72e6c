''' <summary>
''' Checks the settings layer against files under ExeDir: INI reading and writing, the fixs and fixb
''' converters, cutter records, controller setup and fixture offsets, homing order after a job, the
''' pump knobs, preferences, and the About and Exit menu items. Each test runs its body through
''' UI.Run, and all but the INI test start with Mill.Ready. Cutter, fixture offset 7 and LastJob
''' changes are saved first and written back in a Finally, while the pump and preference keys are
''' left as the tests set them.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' Built with Path.Combine, while several calls below build the same path with "\"; both are
    ''' expected to reach one file, as the \t.ini check in the first test shows.
    ''' </summary>
    Private Shared ReadOnly Property CalIni As String
        Get
            Return Path.Combine(ExeDir, "RevoCal.ini")
        End Get
    End Property

    <Fact>
    Public Sub IniReadDefaultsWriteInPlaceAndNumbers()
        UI.Run(Sub()
                   Dim f = Path.Combine(Rvoc.TempDir("ini"), "t.ini")
                   ' Missing file, section or key: the default.
                   Assert.Equal("d", INIRead(f, "A", "x", "d"))
                   Assert.Equal("", INIRead(f, "A", "x"))
                   ' The file holds a comment line, spaces around "=", a commented-out key and a
                   ' blank line closing [A].
                   File.WriteAllLines(f, {"; head", "[A]", "x = 1", ";y=5", "z=2", "", "[B]", "x=3"})
                   Assert.Equal("d", INIRead(f, "C", "x", "d"))
                   ' ";y=5" is commented out, so y counts as missing.
                   Assert.Equal("d", INIRead(f, "A", "y", "d"))
                   ' Section and key names are matched after trimming and without regard to case,
                   ' and "1" comes back without the spaces around "=".
                   Assert.Equal("1", INIRead(f, " a ", "X"))
                   ' A key replaced in place, a new key added to its own section, a new section at the end.
                   INIWrite(f, "A", "X", "9")
                   INIWrite(f, "A", "w", "4")
                   INIWrite(f, "C", "v", "")
                   ' X replaces the existing line and keeps its spelling "x"; w goes after z, the
                   ' last key of [A], before the blank line; [C] follows a blank line at the end.
                   ' Spaces are stripped before comparing, so spacing around "=" is not pinned.
                   Assert.Equal({";head", "[A]", "x=9", ";y=5", "z=2", "w=4", "", "[B]", "x=3", "", "[C]", "v="}, File.ReadAllLines(f).Select(Function(l) l.Replace(" ", "")))
                   Assert.Equal("9", INIRead(f, "A", "x"))
                   ' A key that exists with an empty value returns that value, not the default.
                   Assert.Equal("", INIRead(f, "C", "v", "d"))
                   ' A path built with "\" as the program builds them, and an enum written as its number.
                   INIWrite(Path.GetDirectoryName(f) & "\t.ini", "LastJob", "Direction", EFixtureJob.CenterHubH)
                   Assert.Equal("6", INIRead(Path.GetDirectoryName(f) & "\t.ini", "LastJob", "Direction"))
                   ' fixs / fixb on revo.ini text.
                   Assert.Equal(0.0, fixs(""))
                   Assert.Equal(0.0, fixs(Nothing))
                   Assert.Equal(6.25, fixs("6.25"))
                   ' Leading spaces and text after the number are ignored, and text with no number
                   ' gives 0.
                   Assert.Equal(1.5, fixs(" 1.5mm"))
                   Assert.Equal(0.0, fixs("abc"))
                   ' And and Or evaluate both sides in VB, so every fixb call runs, including the
                   ' one on Nothing.
                   Assert.True(fixb("True") And fixb("yes") And fixb("1"))
                   Assert.False(fixb("False") Or fixb("") Or fixb("0") Or fixb(Nothing))
               End Sub)
    End Sub

    <Fact>
    Public Sub CutterSavedReadBackAndShown()
        UI.Run(Sub()
                   Mill.Ready()
                   Dim oldV = CutterV, oldH = CutterH
                   Try
                       ' Worked values: ImageName is expected as Type-Angle-Tip, "2-7.5-0.25";
                       ' RunTime 3725 shows as 1:02:05 (3600 + 120 + 5); LengthChange -0.5 shows
                       ' with three decimals as "-0.500 mm".
                       CutterV = New CCutter With {.Name = "Ball 0.5mm", .Type = CType(2, ECutterType), .Angle = 7.5, .Tip = 0.25, .Length = 31.125, .LengthChange = -0.5, .JobName = "ring.rvoc", .RunTime = 3725}
                       CutterH = CutterPin
                       WriteCutterV()
                       WriteCutterH()
                       ' Both are cleared so the values checked below can only come from
                       ' MasterReadCutters reading what was written; the labels are checked with
                       ' no Show call, so the read is expected to refresh them too.
                       CutterV = CutterNone
                       CutterH = CutterNone
                       MasterReadCutters()
                       Assert.Equal("Ball 0.5mm", CutterV.Name)
                       Assert.Equal(2, CInt(CutterV.Type))
                       Assert.Equal(7.5, CutterV.Angle)
                       Assert.Equal(0.25, CutterV.Tip)
                       Assert.Equal(31.125, CutterV.Length)
                       Assert.Equal(-0.5, CutterV.LengthChange)
                       Assert.Equal(3725L, CutterV.RunTime)
                       Assert.Equal("2-7.5-0.25", CutterV.ImageName)
                       Assert.Equal({"Calibration Pin", "4", "0"}, {CutterH.Name, CStr(CInt(CutterH.Type)), CutterH.ImageName})
                       Dim m = Mill.Form
                       Assert.Equal({"Ball 0.5mm", "7.5" & ChrW(176), "0.25 mm", "ring.rvoc", "31.125 mm", "-0.500 mm", "1:02:05"},
                                    {m.lblVCutterTypeT.Text, m.lblVCutterAngleT.Text, m.lblVCutterTipT.Text, m.lblVCutterJobNameT.Text, m.lblVCutterLengthT.Text, m.lblVCutterChangedByT.Text, m.lblVCutterTimeT.Text})
                       Assert.Equal("Calibration Pin", m.lblHCutterTypeT.Text)
                   Finally
                       ' Puts back the previous cutters, saves them and redraws both panels even
                       ' when an assert failed.
                       CutterV = oldV : CutterH = oldH
                       WriteCutterV() : WriteCutterH() : ShowCutterV() : ShowCutterH()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ControllerSetupLoadsFromShippedStp()
        UI.Run(Sub()
                   Mill.Ready()
                   Dim saved = FixOffsets(7)
                   Try
                       ' Offset 7 is saved, then emptied, and the jog, home-order and home-attempt
                       ' values are spoiled, so every value asserted below must come from
                       ' LoadRevoINIFile, offset 7 included.
                       FixOffsets(7) = New Point4D With {.X = 12.5, .Y = -3.25, .Z = -140, .A = 90}
                       SaveFixtureOffsets()
                       FixOffsets(7) = New Point4D
                       intJogLinear(2) = 0 : intAxisiHomeOrder(0) = 9 : intHomeAttempts = 0
                       LoadRevoINIFile()
                       Assert.Equal({10, 100, 500, 1500}, intJogLinear)
                       Assert.Equal({10, 90, 360, 1800}, intJogRotary)
                       Assert.Equal({1, 6, 1, 6, 6, 1, 1, 1}, intInputiFunction)
                       Assert.Equal({0, 0, 1, 1, 2, 2, 3, 2}, intInputiAxis)
                       Assert.Equal({-1, 1, 1, -1, -1, 1, 1, -1}, intInputiDirection)
                       Assert.Equal({1, 1, 1, 1}, intAxisbHomeAxis)
                       Assert.Equal({1, -1, -1, -1}, intAxisiAxisSign)
                       Assert.Equal({2, 1, 0, 3}, intAxisiHomeOrder)
                       Assert.Equal({1.0, 1.0, 1.0, 1.0}, dblAxisdHomeSwitchDist)
                       Assert.Equal(3, intHomeAttempts)
                       Assert.Equal(New Point4D With {.X = 12.5, .Y = -3.25, .Z = -140, .A = 90}, FixOffsets(7))
                   Finally
                       FixOffsets(7) = saved
                       SaveFixtureOffsets()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SeekHomeAfterHJobHomesXFirst()
        UI.Run(Sub()
                   Mill.Ready()
                   Answer(Of diaHomingReport)(Sub(d) d.butOK.PerformClick())
                   Dim last = INIRead(CalIni, "LastJob", "Direction")
                   Try
                       ' After a horizontal BaseClampH job X homes first (order 0, 1, 2, 3, first
                       ' task HomeFastJogX); after a vertical CenterHubV job the order is 2, 1, 0,
                       ' 3 and the first task HomeFastJog0.
                       For Each c In {New With {.Job = EFixtureJob.BaseClampH, .Order = {0, 1, 2, 3}, .Task = ETasks.HomeFastJogX},
                                      New With {.Job = EFixtureJob.CenterHubV, .Order = {2, 1, 0, 3}, .Task = ETasks.HomeFastJog0}}
                           ' As StartMillingGCode records the job it starts.
                           INIWrite(ExeDir & "\RevoCal.ini", "LastJob", "Direction", c.Job)
                           Mill.Form.SeekHomeToolStripMenuItem.PerformClick()
                           ' Checked straight after the click, before homing finishes; the last
                           ' assert expects the same order copied into Mill.Flash.
                           Assert.Equal(c.Task, TaskNow)
                           Assert.Equal(c.Order, intAxisiHomeOrder)
                           WaitForPage("Load a RVOC file.", 30)
                           Assert.True(Mill.Form.Enabled)
                           Assert.Equal(c.Order, Enumerable.Range(0, 4).Select(Function(i) Mill.Flash.AxisiHomeOrder(i)).ToArray())
                       Next
                   Finally
                       INIWrite(CalIni, "LastJob", "Direction", last)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub PumpKnobsSaveAndSetThePumps()
        UI.Run(Sub()
                   Mill.Ready()
                   Dim m = Mill.Form
                   ' Both keys are zeroed first so the reads below prove the knobs wrote them.
                   INIWrite(CalIni, "Pump", "Pulse", "0") : INIWrite(CalIni, "Pump", "Duration", "0")
                   ' Dragged to the right of the knob's centre (80) and to its left (20).
                   For Each k In {New With {.Knob = m.scrollPulse, .Key = "Pulse", .X = 109, .Value = 80},
                                  New With {.Knob = m.scrollDuration, .Key = "Duration", .X = 13, .Value = 20}}
                       ' A press and a release at the same point, with no movement between.
                       Raise(k.Knob.picBackground, "OnMouseDown", Click(k.X, 66))
                       Raise(k.Knob.picBackground, "OnMouseUp", Click(k.X, 66))
                       Assert.Equal(k.Value, k.Knob.Value)
                       Assert.Equal(CStr(k.Value), INIRead(CalIni, "Pump", k.Key))
                   Next
                   Assert.Equal(80, intPulse)
                   Assert.Equal(20, intDuration)
                   ' Neither reset flag is expected to be left set by the knob changes.
                   Assert.False(bolPReset Or bolDReset)
                   ' The clock and both channel selects are left low.
                   Assert.Equal({0, 0, 0}, {Mill.Flash.Outputs(3), Mill.Flash.Outputs(5), Mill.Flash.Outputs(6)})
               End Sub)
    End Sub

    <Fact>
    Public Sub PreferencesSaveCompletionMoveAndRefuseMissingFolder()
        UI.Run(Sub()
                   Mill.Ready()
                   ' Cleared so the message checks below count only what this test causes.
                   Messages.Clear()
                   ' gone is never created, so the first OK must be refused.
                   Dim missing = Path.Combine(Rvoc.TempDir("prefs"), "gone")
                   INIWrite(CalIni, "Preferences", "DoCompletionMove", "False")
                   INIWrite(CalIni, "Preferences", "CompletionMovePath", missing)
                   Dim chosen As String = Nothing
                   Dim seen As New List(Of String)
                   ' The folder browser: the user's own folder is picked.
                   Answers.Add(Function(f)
                                   If f.Text <> "Browse For Folder" Then Return False
                                   Dim tv = f.Controls.OfType(Of TreeView)().First()
                                   Dim n = tv.Nodes(0).Nodes.Cast(Of TreeNode)().FirstOrDefault(Function(x) x.Text = "Personal")
                                   ' RealPath is read by reflection from the node's runtime type;
                                   ' with no Personal node, chosen stays Nothing and the
                                   ' Directory.Exists assert fails the test.
                                   If n IsNot Nothing Then chosen = CStr(n.GetType().GetProperty("RealPath").GetValue(n)) : tv.SelectedNode = n
                                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                   Return True
                               End Function)
                   ' Turns the move on and presses OK; with the missing folder the dialog is
                   ' expected to stay open, so it picks a folder through the browser and presses
                   ' OK again, cancelling only if the dialog is still open.
                   Answer(Of diaPreferences)(Sub(d)
                                                 seen.Add(d.chkDoCompleteMove.Checked & " " & d.lblCompleteMovePath.Text)
                                                 d.chkDoCompleteMove.Checked = Not d.chkDoCompleteMove.Checked
                                                 d.butOK.PerformClick()
                                                 ' A dialog that closed on the first OK skips the
                                                 ' refusal path, and "refused" is then missing from
                                                 ' seen.
                                                 If Not d.Visible Then Return
                                                 seen.Add("refused")
                                                 d.butCompleteMovePath.PerformClick()
                                                 d.butOK.PerformClick()
                                                 If d.Visible Then d.butCancel.PerformClick()
                                             End Sub)
                   Mill.Form.PreferencesToolStripMenuItem.PerformClick()
                   Assert.Equal({"False " & missing, "refused"}, seen)
                   Assert.Equal({"Invalid: Invalid folder!  You must select a valid destination folder."}, Messages)
                   Assert.True(Directory.Exists(chosen))
                   Assert.Equal("True", INIRead(CalIni, "Preferences", "DoCompletionMove"))
                   Assert.Equal(chosen, INIRead(CalIni, "Preferences", "CompletionMovePath"))
                   ' Reopened it shows what was saved; switched off, the folder is kept as it is.
                   Mill.Form.PreferencesToolStripMenuItem.PerformClick()
                   Assert.Equal({"False " & missing, "refused", "True " & chosen}, seen)
                   Assert.Equal("False", INIRead(CalIni, "Preferences", "DoCompletionMove"))
                   Assert.Equal(chosen, INIRead(CalIni, "Preferences", "CompletionMovePath"))
                   ' Still one message: saving with the move switched off raised none.
                   Assert.Equal(1, Messages.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndExitCloses()
        UI.Run(Sub()
                   Mill.Ready()
                   Messages.Clear()
                   Mill.Form.AboutToolStripMenuItem.PerformClick()
                   ' The About text is expected to carry VersionDate and VersionRevision exactly
                   ' as the shutdown line below does.
                   Assert.Equal({"About: Version " & VersionDate & " Revision " & VersionRevision}, Messages)
                   Dim log = Path.Combine(ExeDir, "Log", "log" & Now.ToString("yyyy-MM-dd") & ".csv")
                   ' Lines already in today's log are counted so only those written by Exit are
                   ' searched; a missing log counts as 0.
                   Dim before = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
                   Dim m = Mill.Form
                   m.ExitToolStripMenuItem.PerformClick()
                   Pump(0.3)
                   Assert.True(m.IsDisposed)
                   Assert.Contains(File.ReadAllLines(log).Skip(before), Function(l) l.EndsWith(";ShutDown Version " & VersionDate & " Revision " & VersionRevision))
                   ' Exit disposed the form, so Mill.Ready is called again at the end.
                   Mill.Ready()
               End Sub)
    End Sub
End Class
