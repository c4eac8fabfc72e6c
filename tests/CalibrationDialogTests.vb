''' <summary>The calibration dialogs, keys and show-location moves.</summary>
Public Class CalibrationDialogTests

    ''' <summary>Presses a picture label, holds it, releases it, and waits for the mill to be idle.</summary>
    Private Shared Sub Press(ByVal c As Control, Optional ByVal hold As Double = 0)
        ' The same left-button event at point (1, 1) is used for both the down and the up, so the
        ' label sees one complete press at one spot.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
        Raise(c, "OnMouseDown", e)
        ' Pump keeps messages running for hold seconds between down and up. A label that jogs
        ' while held moves for that long, and the default of 0 makes the press a plain click.
        Pump(hold)
        Raise(c, "OnMouseUp", e)
        ' Waiting after the release means the caller's next assertion reads the position only once
        ' the move started by this press has ended.
        Idle()
    End Sub

    Private Shared Sub Idle()
        WaitFor(Function() TaskNow = ETasks.Finished AndAlso Mill.Flash.IsIdle, "the mill to stop")
    End Sub

    Private Shared Sub ShiftKey(ByVal key As Keys)
        ' The key goes to the main form as a KeyUp with Shift added. For example, ShiftKey(Keys.M)
        ' raises Keys.M Or Keys.Shift. The tests use it for Shift+E, Shift+P and Shift+M.
        Raise(Mill.Form, "OnKeyUp", New KeyEventArgs(key Or Keys.Shift))
    End Sub

    ''' <summary>
    ''' Runs opener (a menu item or key) and answers the modal dialog T it opens with act, once: act
    ''' pumps messages while the dialog stays open. A failure in act closes the dialog and is thrown here.
    ''' </summary>
    Private Shared Sub Open(Of T As Form)(ByVal opener As Action, ByVal act As Action(Of T))
        ' used limits the answer to one dialog, so a later form of the same type is left to
        ' another answer. failure carries an exception out of the dialog's message loop back to
        ' this caller.
        Dim used As Boolean, failure As Exception = Nothing
        ' The answer is added before opener runs. The dialog is modal, so opener does not return
        ' until the dialog closes, and by then it is too late to register anything to drive it.
        Answers.Add(Function(f)
                        ' Returning False leaves other forms, or a second T, to the other
                        ' registered answers.
                        If used OrElse Not TypeOf f Is T Then Return False
                        used = True
                        Try
                            act(DirectCast(f, T))
                        Catch ex As Exception
                            failure = ex
                            ' Closing the dialog on failure lets the modal opener return.
                            ' Otherwise the test would hang with the dialog still open.
                            f.Close()
                        End Try
                        Return True
                    End Function)
        opener()
        ' ExceptionDispatchInfo rethrows the captured exception with its original stack trace, so
        ' a failed assertion inside act reports the line inside act where it failed.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        ' If opener never showed a T, the answer was never used, and the test fails with the
        ' form's name instead of passing without checking anything.
        Assert.True(used, GetType(T).Name & " was not opened")
    End Sub

    ''' <summary>The stand-in's machine position X, Y, Z, A.</summary>
    Private Shared Function Machine() As Double()
        ' Rounding to 6 places lets whole arrays be compared with Assert.Equal, which has no
        ' tolerance for doubles inside arrays. For example, 144.09999999999999 becomes 144.1.
        Return {Mill.Flash.GetMX(), Mill.Flash.GetMY(), Mill.Flash.GetMZ(), Mill.Flash.GetMA()}.Select(Function(v) Math.Round(v, 6)).ToArray()
    End Function

    Private Shared Function Saved(ByVal section As String, ByVal key As String) As Double
        ' Val parses with a decimal point whatever the thread culture is, so saved values read
        ' back correctly even in the de-DE runs.
        Return Val(INIRead(Path.Combine(ExeDir, "RevoCal.ini"), section, key))
    End Function

    ''' <summary>Runs body with the calibration backup RevoCal&lt;serial&gt;.ini present or absent, then puts back what was there.</summary>
    Private Shared Sub WithBackup(ByVal present As Boolean, ByVal body As Action)
        ' The backup is named after the mill serial. An existing backup is moved aside to a .kept
        ' file so that body can create or remove the file freely.
        Dim f = Path.Combine(ExeDir, "RevoCal" & strSerialMill & ".ini"), kept = f & ".kept"
        If File.Exists(f) Then File.Move(f, kept)
        Try
            ' For the present case an empty file is written, not a real backup.
            If present Then File.WriteAllText(f, "")
            body()
        Finally
            ' The file is deleted whether or not body created it, and then any kept file is moved
            ' back. The folder therefore ends as it began, even when body throws.
            File.Delete(f)
            If File.Exists(kept) Then File.Move(kept, f)
        End Try
    End Sub

    ''' <summary>
    ''' Runs body on a calibrated mill (centres in range, live = calibrated), then puts back the values
    ''' and RevoCal.ini as they were, since all tests share the program's state. A culture name runs
    ''' body in that culture.
    ''' </summary>
    Private Shared Sub Calibrated(ByVal body As Action, Optional ByVal cultureName As String = Nothing)
        ' The ini is held as raw bytes so it can be restored byte for byte. If it did not exist,
        ' Finally deletes whatever body wrote.
        Dim f = Path.Combine(ExeDir, "RevoCal.ini"), ini = If(File.Exists(f), File.ReadAllBytes(f), Nothing)
        ' The live centres and their Cal copies are saved separately, because the dialogs change
        ' them separately and the tests assert on each.
        Dim c1 = MainCenter1, c1c = MainCenter1Cal, c2 = MainCenter2, c2c = MainCenter2Cal, c3 = MainCenter3, c3c = MainCenter3Cal
        Dim o1 = InitialCalOffset, o2 = InitialCalOffset2, hub = strSerialCenterHub, spacing = SpindleXSpacing
        ' These centres are the baseline behind the tests' numbers: Y -59.6 and Z -134.6 in the YZ
        ' test, hub X 147.1 in the nudge test, and A -2.7 in the show-location test.
        MainCenter1 = New Point4D With {.X = 134, .Y = -59.6, .Z = -134.6, .A = -2.7} : MainCenter1Cal = MainCenter1
        MainCenter2 = New PointYZ With {.Y = -85.7, .Z = -156.3} : MainCenter2Cal = MainCenter2
        MainCenter3 = New PointXA With {.X = 147.1, .A = 0} : MainCenter3Cal = MainCenter3
        ' The culture is captured before any change so Finally can restore it. In de-DE the comma
        ' is the decimal separator, which the YZ test uses to check that a comma is refused.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        If cultureName IsNot Nothing Then Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(cultureName)
        Try
            body()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            MainCenter1 = c1 : MainCenter1Cal = c1c : MainCenter2 = c2 : MainCenter2Cal = c2c : MainCenter3 = c3 : MainCenter3Cal = c3c
            InitialCalOffset = o1 : InitialCalOffset2 = o2 : strSerialCenterHub = hub : SpindleXSpacing = spacing
            If ini Is Nothing Then File.Delete(f) Else File.WriteAllBytes(f, ini)
            ' SetFixtureOffsets and CheckCalibrationValues(False) run again on the restored
            ' values, so the next test does not start from the state body left behind.
            SetFixtureOffsets()
            CheckCalibrationValues(False)
        End Try
    End Sub

    ''' <summary>
    ''' This is the exact text shown when a value uses a decimal comma. It is compared with
    ''' Messages.Last() in the de-DE run.
    ''' </summary>
    Private Const CommaRefused = "Input Error: Decimal comma (,) is not supported.  Please use decimal point (.) instead."

    <Fact>
    Public Sub CentreHubSerialMustBeANumberAbove1000AndIsSaved()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated(Sub()
                                  Mill.Form.SetCenterHubSerialNumberToolStripMenuItem.PerformClick()
                                  Dim d = My.Forms.diaSerialCenterHub
                                  WaitFor(Function() d.Visible, "the serial dialog")
                                  ' 1000 fails because it is not above 1000, and 12ab fails
                                  ' because it is not a number. Each must be refused with the same
                                  ' message while the dialog stays visible.
                                  For Each bad In {"1000", "12ab"}
                                      d.txtSerial.Text = bad
                                      d.butOK.PerformClick()
                                  Next
                                  ' Counting the messages proves that each bad entry was refused
                                  ' on its own, not just the first one.
                                  Assert.Equal(2, Messages.Where(Function(m) m.StartsWith("Invalid: Invalid serial number!")).Count())
                                  Assert.True(d.Visible)
                                  d.txtSerial.Text = "1001"
                                  d.butOK.PerformClick()
                                  WaitFor(Function() Not d.Visible, "the dialog to close")
                                  ' A valid serial is followed by a warning that the serial is
                                  ' about to change, so the warning is the last message.
                                  Assert.StartsWith("Warning: You are about to change the serial number", Messages.Last())
                                  Assert.Equal("1001", strSerialCenterHub)
                                  ' The serial is checked both in memory and in the Mill section
                                  ' of RevoCal.ini. Calibrated restores both afterwards.
                                  Assert.Equal("1001", INIRead(Path.Combine(ExeDir, "RevoCal.ini"), "Mill", "SerialCenterHub"))
                              End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ToolSensorOffsetSetsAndShowsTheSensorPositions()
        UI.Run(Sub()
                   Mill.Ready()
                   ' Set Tool Sensor Offset is on the menu without a backup (or with Shift held).
                   Dim menu = Mill.Form.CalibrationToolStripMenuItem
                   ' The item list is checked after each MouseEnter: with a backup present the Set
                   ' Tool Sensor Offset item must be missing, and without one it must be listed.
                   WithBackup(True, Sub() Raise(menu, "OnMouseEnter", EventArgs.Empty))
                   Assert.DoesNotContain(Mill.Form.SetToolSensorOffsetToolStripMenuItem, menu.DropDownItems.Cast(Of ToolStripItem))
                   WithBackup(False, Sub() Raise(menu, "OnMouseEnter", EventArgs.Empty))
                   Assert.Contains(Mill.Form.SetToolSensorOffsetToolStripMenuItem, menu.DropDownItems.Cast(Of ToolStripItem))
                   Calibrated(Sub()
                                  Dim shownV, setV As Double
                                  Open(Of diaToolSensorOffset)(AddressOf Mill.Form.SetToolSensorOffsetToolStripMenuItem.PerformClick,
                                      Sub(d)
                                          For i = 1 To 3
                                              Press(d.lblSpeedMinus)  ' slowest jog
                                          Next
                                          Press(d.lblShowVToolSensorPosition)
                                          ' Show V moves X to 12 plus the stored X offset, with Z
                                          ' at -110. shownV records that X so it can be compared
                                          ' after the jog.
                                          shownV = Mill.Flash.GetMX()
                                          Assert.Equal(12 + InitialCalOffset.X, shownV, 6)
                                          Assert.Equal(-110, Mill.Flash.GetMZ(), 6)
                                          Press(d.lblXmin, 0.4)     ' continuous jog, X+
                                          ' setV is the X that Set V will store, so after the X+
                                          ' jog it must be greater than shownV.
                                          setV = Mill.Flash.GetMX()
                                          ' Set V saves the offset as the current X minus 12, the
                                          ' inverse of the Show V position. For example, a setV of
                                          ' 12.3 stores 0.3.
                                          Press(d.lblSetVToolSensorPosition)
                                          Press(d.lblShowHToolSensorPosition)
                                          ' Show H moves X to 80.
                                          Assert.Equal(80, Mill.Flash.GetMX(), 6)
                                          Press(d.lblZmin, 0.4)     ' Z up
                                          Press(d.lblSetHToolSensorPosition)
                                          ' Set H stores Z plus 155 and Y plus 85.5 as the second
                                          ' offset. For example, a Z of -150 saves 5.
                                          Assert.Equal(Mill.Flash.GetMZ() + 155, Saved("Settings", "InitialCalOffset2Z"), 6)
                                          Assert.Equal(Mill.Flash.GetMY() + 85.5, Saved("Settings", "InitialCalOffset2Y"), 6)
                                          ' Showing V again after Set V must land on setV, which
                                          ' is checked once the dialog has closed.
                                          Press(d.lblShowVToolSensorPosition)
                                          d.Close()
                                      End Sub)
                                  ' These checks run after Open returns, when the dialog has
                                  ' closed. setV above shownV shows the jog moved X+, and the
                                  ' saved X offset must be setV minus 12.
                                  Assert.True(setV > shownV)
                                  Assert.Equal(setV - 12, Saved("Settings", "InitialCalOffsetX"), 6)
                                  Assert.Equal(setV, Mill.Flash.GetMX(), 6)
                              End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ManualCalibrationYZSetsAndResets()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated(Sub()
                                  Dim item = Mill.Form.ManualCalibrationToolStripMenuItemYZ
                                  Open(Of diaManualCalibrationYZ)(AddressOf item.PerformClick,
                                      Sub(d)
                                          ' Typing -59.35 against the Y centre of -59.6 gives a
                                          ' difference of 0.25. The key-up is raised so the dialog
                                          ' recomputes that difference.
                                          d.txtVSpindleYMan.Text = "-59.35"
                                          Raise(d.txtVSpindleYMan, "OnKeyUp", New KeyEventArgs(Keys.D5))
                                          Assert.Equal(0.25, Val(d.txtVSpindleYDif.Text), 6)
                                          ' In de-DE a comma would parse as a decimal separator.
                                          ' ValidateChildren must instead return False and show
                                          ' the refusal message.
                                          d.txtVSpindleZDif.Text = "-0,5"
                                          Assert.False(d.ValidateChildren())
                                          Assert.Equal(CommaRefused, Messages.Last())
                                          d.txtVSpindleZDif.Text = "-0.5"
                                          ' Entering a difference works the other way round:
                                          ' -134.6 + (-0.5) = -135.1 appears in the manual Z box.
                                          Raise(d.txtVSpindleZDif, "OnKeyUp", New KeyEventArgs(Keys.D5))
                                          Assert.Equal(-135.1, Val(d.txtVSpindleZMan.Text), 6)
                                          d.butSet.PerformClick()
                                      End Sub)
                                  ' After Set, the live Y and the Settings section hold the new
                                  ' values. CalibratedSettings keeps -134.6, the value Reset later
                                  ' brings back.
                                  Assert.Equal(-59.35, MainCenter1.Y, 6)
                                  Assert.Equal(-135.1, Saved("Settings", "MainCenterZ"), 6)
                                  Assert.Equal(-134.6, Saved("CalibratedSettings", "MainCenterZ"), 6)
                                  Open(Of diaManualCalibrationYZ)(AddressOf item.PerformClick,
                                      Sub(d)
                                          Assert.Equal(-59.35, Val(d.txtVSpindleYMan.Text), 6)
                                          ' Reset puts the fields back to the calibrated values. Z
                                          ' reads -134.6 again, and after closing, Y is -59.6 both
                                          ' in memory and in Settings.
                                          d.butReset.PerformClick()
                                          Assert.Equal(-134.6, Val(d.txtVSpindleZMan.Text), 6)
                                          d.Close()
                                      End Sub)
                                  Assert.Equal(-59.6, MainCenter1.Y, 6)
                                  Assert.Equal(-59.6, Saved("Settings", "MainCenterY"), 6)
                              End Sub, "de-DE")
               End Sub)
    End Sub

    <Fact>
    Public Sub FullManualCalibrationFromShiftMSetsTheCentres()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated(Sub()
                                  ' Shift+M opens the full manual calibration dialog, which holds
                                  ' the hub X, the horizontal spindle Z and the A centre.
                                  Open(Of diaManualCalibration)(Sub() ShiftKey(Keys.M),
                                      Sub(d)
                                          d.txtVSpindleXHubMan.Text = "148.1"
                                          d.txtHSpindleZMan.Text = "-156.5"
                                          d.txtVSpindleAMan.Text = "-2"
                                          ' Show for A moves the mill to the typed -2 before Set,
                                          ' so GetMA reads -2 once the mill is idle.
                                          d.butVSpindleAShow.PerformClick()
                                          Idle()
                                          Assert.Equal(-2, Mill.Flash.GetMA(), 6)
                                          d.butSet.PerformClick()
                                      End Sub)
                                  Assert.Equal(148.1, MainCenter3.X, 6)
                                  Assert.Equal(-156.5, Saved("Settings", "MainCenter2Z"), 6)
                                  Assert.Equal(-2, Saved("Settings", "MainCenterA"), 6)
                                  ' Y was not typed, so it stays at -59.6 in Settings.
                                  Assert.Equal(-59.6, Saved("Settings", "MainCenterY"), 6)
                                  ' Waiting for the Load a RVOC page lets the Set finish before
                                  ' Shift+M is sent again.
                                  WaitForPage("Load a RVOC file.")
                                  Open(Of diaManualCalibration)(Sub() ShiftKey(Keys.M),
                                      Sub(d)
                                          ' Reset returns each manual value to its calibrated one.
                                          ' The hub X difference reads 0, and after closing,
                                          ' MainCenter3X in Settings is 147.1 and A is -2.7 again.
                                          d.butReset.PerformClick()
                                          Assert.Equal(0, Val(d.txtVSpindleXHubDif.Text), 6)
                                          d.Close()
                                      End Sub)
                                  Assert.Equal(147.1, Saved("Settings", "MainCenter3X"), 6)
                                  Assert.Equal(-2.7, MainCenter1.A, 6)
                              End Sub, "de-DE")
               End Sub)
    End Sub

    <Fact>
    Public Sub NudgeMovesXAndStoresTheHubCentre()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated(Sub()
                                  ' mx and px are read first. Two x- steps of 0.05 raise machine X
                                  ' to mx + 0.1 and MainCenter3Cal.X from 147.1 to 147.2. Two x+
                                  ' steps then bring both back.
                                  Dim mx = Mill.Flash.GetMX(), px = dProg.X
                                  ' Two x- steps of 0.05 (the default step), OK; then two x+ steps, OK.
                                  For Each side In {0, 1}
                                      Open(Of diaNudge)(AddressOf Mill.Form.NudgeToolStripMenuItem.PerformClick,
                                          Sub(d)
                                              Press(If(side = 0, d.lblXmin, d.lblXpos))
                                              Press(If(side = 0, d.lblXmin, d.lblXpos))
                                              Press(d.lblOK)
                                          End Sub)
                                      If side = 0 Then
                                          Assert.Equal(mx + 0.1, Mill.Flash.GetMX(), 6)
                                          Assert.Equal(147.2, MainCenter3Cal.X, 6)
                                          Assert.Equal(147.2, Saved("Settings", "MainCenter3X"), 6)
                                          ' The program X must not change with the nudge, to 3
                                          ' places.
                                          Assert.Equal(px, dProg.X, 3)
                                      End If
                                  Next
                                  Assert.Equal(mx, Mill.Flash.GetMX(), 6)
                                  Assert.Equal(147.1, MainCenter3.X, 6)
                              End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShowLocationMovesTheMill()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated(Sub()
                                  ' Each menu item starts a move, and Idle waits for it to finish
                                  ' before positions are compared. Centre hub lands at X 144.1
                                  ' with Y -59.6, which is MainCenter1.Y. MainCenterA lands at A
                                  ' -2.7, which is MainCenter1.A, with X, Y and Z at 0.
                                  Mill.Form.CenterHubToolStripMenuItem.PerformClick()
                                  Idle()
                                  Assert.Equal({144.1, -59.6, 0, 0}, Machine())
                                  Mill.Form.ManualXToolStripMenuItem.PerformClick()
                                  Idle()
                                  Assert.Equal(ManualX, Mill.Flash.GetMX(), 6)
                                  Mill.Form.MainCenterAToolStripMenuItem.PerformClick()
                                  Idle()
                                  Assert.Equal({0, 0, 0, -2.7}, Machine())
                                  WaitForPage("Load a RVOC file.")
                              End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub CalibrationErrorPictureListsValuesOutOfRange()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated(Sub()
                                  ' A spacing of 30 is outside the range 27.327 to 28.253 given in
                                  ' the message. Pressing the error picture therefore lists that
                                  ' line, while V Spindle Y at -59.6 is in range and absent.
                                  SpindleXSpacing = 30
                                  ' Without a backup the values are checked, so the picture is
                                  ' shown and the form turns dark red.
                                  WithBackup(False, Sub() Press(Mill.Form.picCalibrationError))
                                  Dim m = Messages.Single(Function(x) x.StartsWith("Calibration Errors:"))
                                  Assert.Contains(vbCr & "Spindles X Spacing:  Expected value in range 27.327 to 28.253 but found 30.000.", m)
                                  Assert.DoesNotContain(vbCr & "V Spindle Y:", m)
                                  Assert.True(Mill.Form.picCalibrationError.Visible)
                                  Assert.Equal(Drawing.Color.DarkRed, Mill.Form.BackColor)
                                  ' With a backup the values are not checked.
                                  WithBackup(True, Sub() CheckCalibrationValues(False))
                                  Assert.False(Mill.Form.picCalibrationError.Visible)
                              End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShiftKeysToggleEndlessAndShowThePageList()
        UI.Run(Sub()
                   Mill.Ready()
                   ' Shift+E toggles endless mode. The first press sets it, with a goldenrod back
                   ' colour and an Endless suffix on the parts label. The second press clears it.
                   ShiftKey(Keys.E)
                   Assert.True(bolEndless)
                   Assert.Equal(Drawing.Color.Goldenrod, Mill.Form.BackColor)
                   Assert.EndsWith(" Endless", Mill.Form.lblParts.Text)
                   ShiftKey(Keys.E)
                   Assert.False(bolEndless)
                   Assert.NotEqual(Drawing.Color.Goldenrod, Mill.Form.BackColor)
                   ' Shift+P shows the page-list dialog with the current instruction screen, which
                   ' is LoadRVOC on a ready mill. The dialog is hidden again because My.Forms
                   ' keeps that instance for later tests.
                   ShiftKey(Keys.P)
                   Assert.True(My.Forms.diaRPM.Visible)
                   Assert.Equal(EInstructionScreen.LoadRVOC.ToString(), My.Forms.diaRPM.tbRPM.Text.Trim())
                   My.Forms.diaRPM.Hide()
               End Sub)
    End Sub
End Class
