Imports System.IO.Compression
Imports SkySoftware.FolderViewControl

''' <summary>Jobs that run through the zip, folder-tree and VB6 stand-ins: opening a job file in the
''' file browser, unpacking packages, restoring the calibration archive, saving the logs.</summary>
Public Class LibraryTests
    ''' <summary>Expands the tree down to folder (collapsing first, as a user refreshes) and selects it.</summary>
    Private Shared Sub SelectFolder(ByVal tree As FolderView, ByVal folder As String)
        ' Descends one level at a time: at each level it takes the first node whose full path is a
        ' prefix of folder, selects it on an exact match, and otherwise reloads it and searches
        ' its children. folder must equal Path.GetFullPath of its node exactly, with no trailing
        ' separator; if no node at some level fits, First throws and the calling test fails.
        Dim nodes = tree.Nodes
        Do
            ' A "/" is added to both sides so only whole path parts match: for folder
            ' "/tmp/t/browser" the node "/tmp/" (trimmed to "/tmp", then "/tmp/") matches, while a
            ' sibling "/tmp/t/brow" gives "/tmp/t/brow/", which is not a prefix of
            ' "/tmp/t/browser/".
            Dim n = nodes.Cast(Of FolderViewNode)().First(Function(x) (folder & "/").StartsWith(Path.GetFullPath(x.Path).TrimEnd("/"c) & "/"))
            If Path.GetFullPath(n.Path) = folder Then tree.SelectedNode = n : Exit Do
            n.Collapse() : n.Expand()
            nodes = n.Nodes
        Loop
    End Sub

    ''' <summary>Clicks preview tile i of the first row, as the mouse does.</summary>
    Private Shared Sub ClickTile(ByVal d As diaFileBrowser, ByVal i As Integer)
        ' Tile centres are computed as 80 + i * 130 across and 80 down, so tile 0 is hit at (80,
        ' 80) and tile 2 at (340, 80); tiles are taken to sit 130 pixels apart in the first row.
        Raise(d.pbFileBrowserPreview, "OnMouseClick", Click(80 + i * 130, 80))
    End Sub

    ''' <summary>Answers the file browser with act; a failure inside cancels it and is thrown afterwards.</summary>
    Private Shared Function Browse(ByVal act As Action(Of diaFileBrowser)) As Func(Of Exception)
        ' The handler runs only when the browser is shown, so failure stays Nothing until then;
        ' call the returned function only after the step that opens the browser has returned.
        Dim failure As Exception = Nothing
        Answer(Of diaFileBrowser)(Sub(d)
                                      Try
                                          act(d)
                                      Catch ex As Exception
                                          failure = ex
                                          ' Cancelling closes the browser even after a failure, so
                                          ' control gets back to the test, which rethrows through
                                          ' the returned function.
                                          d.butCancel.PerformClick()
                                      End Try
                                  End Sub)
        Return Function() failure
    End Function

    ''' <summary>
    ''' Three packages: a with one job, b with two jobs and an older write time, c made with version
    ''' 7.0. The expected list shows a click where a third tile would sit selects nothing ("none"),
    ''' and the last package loaded into slot 1 before Open is b, whose first job is then unchecked.
    ''' </summary>
    <Fact>
    Public Sub BrowserListsValidFilesSortsAndOpensJob()
        UI.Run(Sub()
                   Mill.Ready()
                   Dim dir = Rvoc.TempDir("browser")
                   Rvoc.Make(Path.Combine(dir, "a.rvoc"), {1})
                   Rvoc.Make(Path.Combine(dir, "b.rvoc"), {2, 1}, version:="6.1")
                   Rvoc.Make(Path.Combine(dir, "c.rvoc"), {1}, version:="7.0")
                   ' b is made a day older so date order differs from name order: the first Date
                   ' click puts b first, a second click on Date reverses to a, and two clicks on
                   ' Name leave b first.
                   File.SetLastWriteTime(Path.Combine(dir, "b.rvoc"), Now.AddDays(-1))
                   Dim seen As New List(Of String)
                   Dim failed = Browse(Sub(d)
                                           ' Each probe loads whatever was hit into slot 1 and
                                           ' returns the group box caption, or "none" when nothing
                                           ' is selected, so the last successful probe decides
                                           ' which package Open uses.
                                           Dim tile = Function(i As Integer)
                                                          ClickTile(d, i)
                                                          If Not d.pnlFileBrowserPreviewSelected.Visible Then Return "none"
                                                          d.butLoadRevoFile1.PerformClick()
                                                          Return d.gbRevoFile1.Text
                                                      End Function
                                           SelectFolder(d.fvFileBrowserTree, dir)
                                           seen.Add(tile(0)) : seen.Add(tile(1)) : seen.Add(tile(2))
                                           d.rbDate.PerformClick() : seen.Add(tile(0))
                                           d.rbDate.PerformClick() : seen.Add(tile(0))
                                           d.rbName.PerformClick() : d.rbName.PerformClick() : seen.Add(tile(0))
                                           seen.AddRange(d.cblRevoFile1.Items.Cast(Of String))
                                           ' b lists Job 1 Horizontal and Job 2 Vertical;
                                           ' unchecking item 0 leaves only the vertical job, which
                                           ' the asserts after the page change expect as jobs(1),
                                           ' with UBound 1.
                                           d.cblRevoFile1.SetItemChecked(0, False)
                                           ' A file panel narrower than one tile still lays the tiles out in one column.
                                           For Each distance In {d.scFileBrowser.Width - 100, d.scFileBrowser.SplitterDistance}
                                               ' The array is built before the loop starts, so the
                                               ' second value is the original splitter distance and
                                               ' puts the layout back; the expected preview widths
                                               ' are 160 for the narrow panel and 810 after
                                               ' restoring.
                                               d.scFileBrowser.SplitterDistance = distance
                                               d.scFileBrowser.OnSplitterMoved(New SplitterEventArgs(0, 0, 0, 0))
                                               seen.Add(CStr(d.pbFileBrowserPreview.Width))
                                           Next
                                           d.butOpen.PerformClick()
                                       End Sub)
                   Mill.Form.OpenToolStripMenuItem.PerformClick()
                   If failed() IsNot Nothing Then Throw failed()
                   WaitForPage("Remove all fixtures from the mill.")
                   Assert.Equal({"Revo File:  a.rvoc", "Revo File:  b.rvoc", "none", "Revo File:  b.rvoc", "Revo File:  a.rvoc", "Revo File:  b.rvoc",
                                 "Job 1:  Horizontal on Fixture 1 (Base Clamp)", "Job 2:  Vertical on Fixture 1 (Base Clamp)", "160", "810"}, seen)
                   Assert.Equal(1, UBound(jobs))
                   Assert.Equal(EFixtureJob.BaseClampV, jobs(1).enumJobType)
                   ' With a single job opened, LoadNextJob is expected to bring back the idle
                   ' prompt.
                   LoadNextJob()
                   WaitForPage("Load a RVOC file.")
               End Sub)
    End Sub

    ''' <summary>
    ''' a and c both hold job 7, b holds job 1. Loading a is expected to number its caption and open
    ''' the details pane; b then keeps the plain button text and a 141-pixel panel, while c numbers
    ''' the button, grows the panel to 163 and is loaded as the second file.
    ''' </summary>
    <Fact>
    Public Sub DualFixtureFileTakesSecondFile()
        UI.Run(Sub()
                   Mill.Ready()
                   Dim dir = Rvoc.TempDir("dual")
                   Rvoc.Make(Path.Combine(dir, "a.rvoc"), {7})
                   Rvoc.Make(Path.Combine(dir, "b.rvoc"), {1})
                   Rvoc.Make(Path.Combine(dir, "c.rvoc"), {7})
                   Dim seen As New List(Of String)
                   Dim failed = Browse(Sub(d)
                                           SelectFolder(d.fvFileBrowserTree, dir)
                                           ClickTile(d, 0) : d.butLoadRevoFile1.PerformClick()
                                           seen.Add(d.gbRevoFile1.Text & "|" & d.scFileBrowserFilesControlsDetails.Panel2Collapsed)
                                           ClickTile(d, 1) : seen.Add(d.butLoadRevoFile1.Text & "|" & d.pnlFileBrowserPreviewSelected.Height)
                                           ClickTile(d, 2) : seen.Add(d.butLoadRevoFile1.Text & "|" & d.pnlFileBrowserPreviewSelected.Height)
                                           d.butLoadRevoFile2.PerformClick()
                                           seen.Add(d.gbRevoFile2.Text)
                                           d.butOpen.PerformClick()
                                       End Sub)
                   ' Here the browser is reached through the main OK button rather than the menu;
                   ' with two files opened, bolMultiPart is expected to be set.
                   MainOK_Click()
                   If failed() IsNot Nothing Then Throw failed()
                   WaitForPage("Remove all fixtures from the mill.")
                   Assert.Equal({"Revo File 1:  a.rvoc|False", "Load Revo File|141", "Load Revo File 1|163", "Revo File 2:  c.rvoc"}, seen)
                   Assert.True(bolMultiPart)
                   LoadNextJob()
                   WaitForPage("Load a RVOC file.")
               End Sub)
    End Sub

    <Fact>
    Public Sub ExtractRevoFileUnpacksOnlyMatchingEntriesInsideTheFolder()
        UI.Run(Sub()
                   Dim dir = Rvoc.TempDir("extract")
                   Dim dest = Path.Combine(dir, "out")
                   Directory.CreateDirectory(dest)
                   Dim pkg = Rvoc.Make(Path.Combine(dir, "p.rvoc"), {1})
                   Using z = ZipFile.Open(pkg, ZipArchiveMode.Update)
                       ' Empty extra entries are added, two of them with names that climb out of
                       ' the target folder through "../" and "..\".
                       For Each n In {"prvw.jpg", "README", "../up.ini", "..\up2.ini"}
                           z.CreateEntry(n).Open().Close()
                       Next
                   End Using
                   ' The stale copy must be overwritten: the assert below finds the package's
                   ' RevoVersion=6.6 text in it.
                   File.WriteAllText(Path.Combine(dest, "revo.ini"), "stale")
                   ' With "*.ini" only revo.ini is expected in out; the climbing .ini entries must
                   ' land nowhere, which the last assert checks by finding only out and p.rvoc in
                   ' dir.
                   ExtractRevoFile(pkg, dest, "*.ini")
                   Assert.Equal({"revo.ini"}, Directory.GetFiles(dest).Select(Function(f) Path.GetFileName(f)))
                   Assert.Contains("RevoVersion=6.6", File.ReadAllText(Path.Combine(dest, "revo.ini")))
                   ' With no pattern the expected files are mdlgfile1.mgc, prvw.jpg and revo.ini,
                   ' so README and the climbing entries are still left out.
                   ExtractRevoFile(pkg, dest)
                   Assert.Equal({"mdlgfile1.mgc", "prvw.jpg", "revo.ini"}, Directory.GetFiles(dest).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
                   Assert.Equal({"out", "p.rvoc"}, Directory.GetFileSystemEntries(dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
               End Sub)
    End Sub

    <Fact>
    Public Sub StartUpRestoresCalibrationFromMasterCalWithWarningCentred()
        UI.Run(Sub()
                   ' My.Forms hands out a new instance once the old form is closed and disposed,
                   ' so the Show below runs start-up again from the beginning.
                   If My.Forms.frmMaster.Visible Then My.Forms.frmMaster.Close() : Pump(0.5)
                   Dim master = Path.Combine(ExeDir, "master.cal"), backup = Path.Combine(ExeDir, "RevoCal3001.ini")
                   For Each f In {"RevoCal.ini", "master.cal", "RevoCal3001.ini"}
                       File.Delete(Path.Combine(ExeDir, f))
                   Next
                   Using z = ZipFile.Open(master, ZipArchiveMode.Create), w As New StreamWriter(z.CreateEntry("RevoCal3001.ini").Open())
                       w.Write("[Mill]" & vbCrLf & "Serial=3001" & vbCrLf & "SerialCenterHub=" & vbCrLf & "[Settings]" & vbCrLf &
                               "InitialCalOffsetX=0.5" & vbCrLf & "InitialCalOffsetY=-0.5" & vbCrLf & "InitialCalOffset2Y=-0.2" & vbCrLf & "InitialCalOffset2Z=-1.3" & vbCrLf &
                               "MainCenterX=134" & vbCrLf & "MainCenterY=-59.6" & vbCrLf & "MainCenterZ=-134.7" & vbCrLf & "MainCenterA=-2.7" & vbCrLf &
                               "MainCenter2Y=-85.7" & vbCrLf & "MainCenter2Z=-156.3" & vbCrLf & "MainCenter3X=147.1" & vbCrLf & "MainCenter3A=0" & vbCrLf &
                               "SpindleXSpacing=27.8" & vbCrLf & "SpindleZtoX=149" & vbCrLf & "[CutterV]" & vbCrLf & "SpindleCal=-151.8" & vbCrLf & "[CutterH]" & vbCrLf & "SpindleCal=122.5" & vbCrLf)
                   End Using
                   ' An empty serial is expected to make start-up ask for one; the answer 3001
                   ' matches the archived file's name and its Serial key.
                   strSerialMill = ""
                   Dim warning As Drawing.Rectangle
                   Answer(Of diaSerialMill)(Sub(d)
                                                d.txtSerial.Text = "3001"
                                                d.butOK.PerformClick()
                                            End Sub)
                   Answer(Of diaStartUpWarning)(Sub(d)
                                                    warning = d.Bounds
                                                    d.cmdOK.PerformClick()
                                                End Sub)
                   Dim restored As Boolean
                   Try
                       My.Forms.frmMaster.Show()
                       WaitForPage("Load a RVOC file.", 30)
                       ' The backup is checked before the Finally deletes it, so master.cal and
                       ' RevoCal3001.ini never outlive the test, even when start-up fails.
                       restored = File.Exists(backup)
                   Finally
                       File.Delete(master) : File.Delete(backup)
                   End Try
                   Assert.True(restored)
                   Assert.Contains(Messages, Function(m) m.EndsWith("Restoring calibration from archived backup."))
                   Assert.Equal(134.0, MainCenter1.X)
                   Assert.Equal(147.1, MainCenter3.X)
                   Assert.Equal("134", INIRead(ExeDir & "\RevoCal.ini", "Settings", "MainCenterX"))
                   Assert.Equal("3001", INIRead(ExeDir & "\RevoCal.ini", "Mill", "Serial"))
                   Dim scr = Screen.PrimaryScreen.Bounds
                   ' Centred within one pixel each way: on a 1920-wide screen a 400-wide warning
                   ' should sit at left 760, so 759 to 761 pass; \ keeps the division integral.
                   Assert.InRange(warning.Left - (scr.Width - warning.Width) \ 2, -1, 1)
                   Assert.InRange(warning.Top - (scr.Height - warning.Height) \ 2, -1, 1)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveLogsZipsIniAndLogFiles()
        UI.Run(Sub()
                   Mill.Ready()
                   LogWrite("Test error for the logs", ELogMessageType.lmtError)
                   Dim target = Path.Combine(Rvoc.TempDir("logs"), "saved.zip")
                   Dim offered As String = Nothing
                   ' Handles only the Save As window: it records the offered name from the combo
                   ' box ending in .zip, swaps in the target path and presses Save; any other
                   ' window gets False.
                   Answers.Add(Function(f)
                                   If f.Text <> "Save As" Then Return False
                                   Dim boxes = f.Controls.OfType(Of ComboBox)()
                                   Dim name = boxes.First(Function(c) c.Text.EndsWith(".zip"))
                                   offered = name.Text
                                   name.Text = target
                                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                   Return True
                               End Function)
                   Mill.Form.SaveLogsToolStripMenuItem.PerformClick()
                   Assert.Equal("logs.zip", offered)
                   Dim names As New List(Of String)
                   Using z = ZipFile.OpenRead(target)
                       names.AddRange(z.Entries.Select(Function(e) e.FullName))
                       Using r As New StreamReader(z.GetEntry("errorLog.csv").Open())
                           Assert.Equal(File.ReadAllText(Path.Combine(ExeDir, "errorLog.csv")), r.ReadToEnd())
                       End Using
                   End Using
                   ' Each of these files is expected in the zip exactly when it exists beside the
                   ' program, and homingLog.csv, today's daily log and every file in Log must be
                   ' there too.
                   For Each f In {"RevoCal.ini", "RevoCal3001.ini", "homingLog.csv", "calibrationLog.csv", "errorLog.csv"}
                       Assert.Equal(File.Exists(Path.Combine(ExeDir, f)), names.Contains(f))
                   Next
                   Assert.Contains("homingLog.csv", names)
                   Assert.Contains("log" & Now.ToString("yyyy-MM-dd") & ".csv", names)
                   Assert.True(Directory.GetFiles(Path.Combine(ExeDir, "Log")).All(Function(f) names.Contains(Path.GetFileName(f))))
                   Assert.Empty(Messages)
                   ' A daily log that can't be opened is reported once, not again and again.
                   Dim logDir = Path.Combine(ExeDir, "Log")
                   ' The Log folder is moved aside and an empty plain file takes its name, so
                   ' nothing can be written under it; the Finally puts the folder back whatever
                   ' happens.
                   Directory.Move(logDir, logDir & ".kept")
                   File.WriteAllText(logDir, "")
                   Try
                       LogWrite("Log folder blocked", ELogMessageType.lmtError)
                   Finally
                       File.Delete(logDir)
                       Directory.Move(logDir & ".kept", logDir)
                   End Try
                   Assert.Equal(2, Messages.Where(Function(m) m = "Error: Unable to write to log file!").Count())
                   ' The second-to-last line of the error log is expected to record the failed
                   ' write.
                   Assert.EndsWith("ERROR:  Unable to write to log file", File.ReadAllLines(Path.Combine(ExeDir, "errorLog.csv")).Reverse().ElementAt(1))
               End Sub)
    End Sub
End Class
