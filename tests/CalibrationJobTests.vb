''' <summary>
''' The calibration jobs of the Calibration menu, run from their menu items to their saved result.
''' </summary>
Public Class CalibrationJobTests
    ''' <summary>
    ''' CalFile is the working calibration file and Backup is the per-serial committed copy. Both
    ''' paths are rebuilt on each read, so they follow ExeDir and strSerialMill.
    ''' </summary>
    Private Shared ReadOnly Property CalFile As String
        Get
            Return Path.Combine(ExeDir, "RevoCal.ini")
        End Get
    End Property

    Private Shared ReadOnly Property Backup As String
        Get
            Return Path.Combine(ExeDir, "RevoCal" & strSerialMill & ".ini")
        End Get
    End Property

    Private Shared Function Saved(ByVal file As String, ByVal key As String) As Double
        ' Reads from the Settings section only. Other sections are read with INIRead directly.
        Return Val(INIRead(file, "Settings", key))
    End Function

    ''' <summary>In-range values as on a calibrated mill; the spindle lengths are the stand-in's sensors.</summary>
    Private Shared Sub Calibrated()
        ' The backup is named from strSerialMill, so a missing serial fails here rather than in a
        ' later assertion about the wrong file.
        Assert.False(String.IsNullOrEmpty(strSerialMill))
        InitialCalOffset = New PointXY : InitialCalOffset2 = New PointYZ
        MainCenter1.X = 134 : MainCenter1.Y = -59.6 : MainCenter1.Z = -134.6 : MainCenter1.A = -2.7
        MainCenter2.Y = -85.7 : MainCenter2.Z = -156.3
        MainCenter3.X = 147.1 : MainCenter3.A = 0
        MainCenter1Cal = MainCenter1 : MainCenter2Cal = MainCenter2 : MainCenter3Cal = MainCenter3
        SpindleZtoX = Mill.Flash.SensorXPin : SpindleCalV = Mill.Flash.SensorZ : SpindleCalH = Mill.Flash.SensorXH
        SpindleXSpacing = 27.8 : SpindleXSpacingCal = 27.8
        ' Saving here gives RevoCal.ini the same baseline that the tests later compare against.
        SaveCalibrations()
    End Sub

    Private Shared Function OnPage(ByVal text As String) As Func(Of Boolean)
        ' A page counts as reached only when its text starts with text and both the task and the
        ' mill are idle, so PressUntil never stops mid-move. PageText is checked for Nothing
        ' before StartsWith.
        Return Function() PageText() IsNot Nothing AndAlso PageText().StartsWith(text) AndAlso TaskNow = ETasks.Finished AndAlso Mill.Flash.IsIdle
    End Function

    ''' <summary>Answers form T as Answer does, but not again while that answer runs (its Waits pump the answers).</summary>
    Private Shared Sub Reply(Of T As Form)(ByVal act As Action(Of T))
        ' Without busy, a nested call would fill the boxes and press the button a second time
        ' before the first act had finished.
        Dim busy As Boolean
        Answer(Of T)(Sub(d)
                         If busy Then Return
                         busy = True
                         Try
                             act(d)
                         Finally
                             busy = False
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub WaxCalibrationBlockAppliesAndSavesOffsets()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated()
                   Dim before = {MainCenter1.Y, MainCenter1.Z, MainCenter2.Y, MainCenter2.Z, SpindleXSpacing}
                   Dim tries As Integer, refusedOpen As Boolean
                   ' The first try leaves Box10 empty, which must be refused while the dialog
                   ' stays open. The second try enters 5 and applies.
                   Reply(Of diaWaxCalibrationBlock)(Sub(d)
                                                         tries += 1
                                                         Dim boxes = {d.txtWall0_Box1, d.txtWall3_Box2, d.txtWall1_Box3, d.txtWall2_Box4, d.txtXTop_Box5, d.txtXBase_Box6, d.txtBoxY_Box7, d.txtBoxZ_Box8, d.txtYOffsetLeft_Box9, d.txtYOffsetRight_Box10}
                                                         Dim values = {"2", "1.8", "2.1", "1.9", "10.05", "10", "13.8", "13.9", "5.2", If(tries = 1, "", "5")}
                                                         For i = 0 To 9
                                                             boxes(i).Text = values(i)
                                                         Next
                                                         d.butApplyOffset.PerformClick()
                                                         ' Visibility is recorded right after the refused
                                                         ' apply, because the dialog closes after the second
                                                         ' try.
                                                         If tries = 1 Then refusedOpen = d.Visible
                                                     End Sub)
                   ' The job starts on the Remove all fixtures page. PressUntil then advances
                   ' pages until both tries have run and the main page is back.
                   Mill.Form.WaxCalibrationBlockToolStripMenuItem.PerformClick()
                   Assert.StartsWith("Remove all fixtures", PageText())
                   PressUntil(Function() tries = 2 AndAlso OnPage("Load a RVOC file.")(), "the calibration pages")
                   ' An empty box is refused and the dialog stays open; the second try applies.
                   Assert.True(refusedOpen)
                   Assert.Contains("Wax Calibration Block: Please enter values in all 10 boxes.", Messages)
                   Assert.Contains("Revo Mill.: New Offset settings have been Applied.", Messages)
                   Dim after = {MainCenter1.Y, MainCenter1.Z, MainCenter2.Y, MainCenter2.Z, SpindleXSpacing}
                   ' Each value must move by exactly its delta from these entries, and the new
                   ' value must also be saved. For example, MainCenter1.Y goes from -59.6 to
                   ' -59.5.
                   Dim deltas = {0.1, 0.075, 0.1, 0.1, 0.05}
                   Dim keys = {"MainCenterY", "MainCenterZ", "MainCenter2Y", "MainCenter2Z", "SpindleXSpacing"}
                   For i = 0 To 4
                       Assert.Equal(before(i) + deltas(i), after(i), 6)
                       Assert.Equal(after(i), Saved(CalFile, keys(i)), 6)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub CenterHubCalibrationSetsHubXAndA()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated()
                   ' NaN marks an offset not yet read, so the final PressUntil can wait until the
                   ' X dialog has actually run.
                   Dim aOffset As Double = Double.NaN, xOffset As Double = Double.NaN
                   Reply(Of diaHubCalA)(Sub(d)
                                             ' A click at (14, 150) on the A picture gives an
                                             ' offset of -0.6, which Set then applies to the hub
                                             ' A.
                                             Raise(d.PictureBox1, "OnMouseDown", Click(14, 150))
                                             aOffset = d.offset
                                             d.butSetACal.PerformClick()
                                         End Sub)
                   Reply(Of diaHubCalX)(Sub(d)
                                             ' Pressing tick A2 gives an X offset of 2.0. The hub
                                             ' X ends 0.1 above x, as checked below.
                                             Raise(d.lblTickA2, "OnMouseDown")
                                             xOffset = d.offset
                                             Raise(d.lblOK, "OnMouseUp")
                                         End Sub)
                   Mill.Form.CenterHubCalibrationToolStripMenuItem.PerformClick()
                   ' First pause: the cutter is jogged onto the pyramid, Set stores the hub X and A.
                   PressUntil(OnPage("Use only the X, Z, and A axis jog controls"), "the calibration pages")
                   ' A short jog moves the mill so A is no longer 0, which shows that the stored
                   ' hub A comes from the jogged position.
                   Mill.Form.JogStart(7) : Pump(0.2) : Mill.Form.JogStop()
                   WaitFor(Function() Mill.Flash.IsIdle, "jog")
                   ' x is the current X plus 5, which Set stores as the hub X. A is stored as
                   ' read.
                   Dim x = Mill.Flash.GetMX + 5, a = Mill.Flash.GetMA
                   Assert.NotEqual(0.0, a)
                   MainOK_Click()
                   ' MainOK_Click answers the paused page. Waiting on MainCenter3.A shows that Set
                   ' has run before X is checked.
                   WaitFor(Function() MainCenter3.A = a, "hub A set")
                   Assert.Equal(x, MainCenter3.X, 6)
                   ' Then the A marks (diaHubCalA) and the X marks at the reading position (diaHubCalX).
                   PressUntil(Function() Not Double.IsNaN(xOffset) AndAlso OnPage("Load a RVOC file.")(), "the calibration pages")
                   Assert.Equal(-0.6, aOffset, 6)
                   Assert.Equal(2.0, xOffset)
                   ' Worked result: hub A ends at a - 0.6 from the A marks and hub X at x + 0.1
                   ' from the X marks. Both are also saved to RevoCal.ini.
                   Assert.Equal(a - 0.6, MainCenter3.A, 6)
                   Assert.Equal(x + 0.1, MainCenter3.X, 6)
                   Assert.Equal(MainCenter3.A, Saved(CalFile, "MainCenter3A"), 6)
                   Assert.Equal(MainCenter3.X, Saved(CalFile, "MainCenter3X"), 6)
               End Sub)
    End Sub

    <Fact>
    Public Sub FactoryInitialCalibrationSeeksAndSets()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated()
                   ' With the backup deleted, the factory item must be offered, as the MouseEnter
                   ' check below asserts.
                   File.Delete(Backup)
                   ' Offered with no backup (or Shift held).
                   Raise(Mill.Form.CalibrationToolStripMenuItem, "OnMouseEnter")
                   Assert.Contains(Mill.Form.FactoryInitialCalibrationToolStripMenuItem, Mill.Form.CalibrationToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)())
                   SpindleCalV = 0 : SpindleCalH = 0 : SpindleZtoX = 0
                   Mill.Form.FactoryInitialCalibrationToolStripMenuItem.PerformClick()
                   PressUntil(OnPage("Calibration steps completed."), "the calibration pages")
                   Assert.Equal(Mill.Flash.SensorZ, SpindleCalV, 6)
                   Assert.Equal(Mill.Flash.SensorXPin, SpindleZtoX, 6)
                   Assert.Equal(Mill.Flash.SensorXH, SpindleCalH, 6)
                   ' MainCenter1.X is derived as SpindleZtoX - 15. For example, a pin sensor at
                   ' 150 gives 135.
                   Assert.Equal(SpindleZtoX - 15, MainCenter1.X, 6)
                   ' The horizontal cutter length is saved in the CutterH section, not Settings,
                   ' so INIRead is called directly.
                   Assert.Equal(SpindleCalH, Val(INIRead(CalFile, "CutterH", "SpindleCal")), 6)
                   Assert.Equal(SpindleZtoX, Saved(CalFile, "SpindleZtoX"), 6)
                   ' The completed page waits for OK before the main page returns.
                   MainOK_Click()
                   WaitForPage("Load a RVOC file.")
               End Sub)
    End Sub

    <Fact>
    Public Sub CommitWritesTheBackupWithNameAndTime()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated()
                   File.Delete(Backup)
                   ' The first reply leaves the name empty, which must be refused while the dialog
                   ' stays open. The second reply enters Tester and commits.
                   Dim tries As Integer, stamp As String = Nothing
                   Reply(Of diaCommit)(Sub(d)
                                            tries += 1
                                            d.txtNameValue.Text = If(tries = 1, "", "Tester")
                                            ' The time stamp shown in the dialog is recorded
                                            ' because it must be written unchanged to the Log
                                            ' section of the backup.
                                            stamp = d.lblTimeStampValue.Text
                                            d.butCommit.PerformClick()
                                        End Sub)
                   ' The backup is deleted in Finally so that a committed copy does not change
                   ' what later tests see through HasCalibrationsBackup.
                   Try
                       Mill.Form.CommitFactoryInitialCalibrationToolStripMenuItem.PerformClick()
                       ' An empty name is refused and the dialog stays open for it.
                       Assert.Equal(2, tries)
                       Assert.Contains("Invalid: Invalid name!  You must enter your name to commit these calibrations.", Messages)
                       Assert.Equal("Tester", INIRead(Backup, "Log", "Name"))
                       Assert.Equal(stamp, INIRead(Backup, "Log", "TimeStamp"))
                       Assert.Equal(MainCenter1.Y, Saved(Backup, "MainCenterY"), 6)
                       Assert.True(HasCalibrationsBackup())
                   Finally
                       File.Delete(Backup)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetReloadsTheCommittedCalibration()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated()
                   ' The calibrated values are committed first. Then Y is lowered by 1, hub X is
                   ' raised by 1, and both are saved. Reset must bring back -59.6 and 147.1 both
                   ' in memory and in RevoCal.ini.
                   SaveCalibrationsMain()
                   Try
                       MainCenter1.Y -= 1 : MainCenter3.X += 1
                       SaveCalibrations()
                       Mill.Form.ResetFactoryInitialCalibrationToolStripMenuItem.PerformClick()
                       Assert.Equal(-59.6, MainCenter1.Y, 6)
                       Assert.Equal(147.1, MainCenter3.X, 6)
                       Assert.Equal(-59.6, Saved(CalFile, "MainCenterY"), 6)
                       Assert.Equal(147.1, Saved(CalFile, "MainCenter3X"), 6)
                   Finally
                       File.Delete(Backup)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AAxisCalibrationStoresMainCenter1A()
        UI.Run(Sub()
                   Mill.Ready()
                   Calibrated()
                   Mill.Form.AAxisCalibrationToolStripMenuItem.PerformClick()
                   ' At the levelling pause the mill is jogged so that A differs from the -2.7
                   ' baseline. The following pages then store that A.
                   PressUntil(OnPage("Use a level to level"), "the calibration pages")
                   Mill.Form.JogStart(7) : Pump(0.2) : Mill.Form.JogStop()
                   WaitFor(Function() Mill.Flash.IsIdle, "jog")
                   Dim a = Mill.Flash.GetMA
                   Assert.NotEqual(-2.7, a)
                   PressUntil(OnPage("Calibration steps completed."), "the calibration pages")
                   ' A is compared exactly in memory and to 6 places in the file, where it passes
                   ' through text.
                   Assert.Equal(a, MainCenter1.A)
                   Assert.Equal(a, Saved(CalFile, "MainCenterA"), 6)
                   MainOK_Click()
                   WaitForPage("Load a RVOC file.")
               End Sub)
    End Sub
End Class
