''' <summary>
''' Lets the user browse folders for .rvoc files, shows them as a grid of thumbnail tiles, and lets
''' one or two files be chosen along with which of their jobs to run; the caller reads
''' Filename1/Filename2 and DoJobs1/DoJobs2 after the dialog closes with OK. Selecting a folder
''' fills fileInfos. DrawPreviews then paints the grid and sets previewCols and previewRows, and a
''' click maps pixel coordinates back to an index in previewSelected, which DrawPreviewSelected, the
''' load buttons and the sort handlers all read. Thumbnails and job lists come from extracting a
''' file's contents into the scratch folders strRVOCDir1 and strRVOCDir2 and reading prvw images and
''' revo.ini from there, so each extraction replaces what the previous one left. A load button
''' expands the second-file panel only when its file has a job with fixture code 7.
''' </summary>
Public Class diaFileBrowser

    ''' <summary>
    ''' Full paths of the chosen files, empty until a Load button sets them. Filename2 is cleared
    ''' whenever the file loaded last has no job with fixture code 7.
    ''' </summary>
    Dim _Filename1 As String
    Dim _Filename2 As String

    ''' <summary>
    ''' Per-file job flags. Element 0 is a leading True added on load, and element i (1-based) says
    ''' whether job i is to run, which is why the checked-list handlers write to e.Index + 1.
    ''' </summary>
    Dim _DoJobs1 As New ArrayList
    Dim _DoJobs2 As New ArrayList

    ''' <summary>
    ''' Result of TestDualCapable1/2 taken when each Load button was last pressed; True means that
    ''' file has at least one job with fixture code 7.
    ''' </summary>
    Dim isDualCapable1 As Boolean = False
    Dim isDualCapable2 As Boolean = False

    ''' <summary>
    ''' FileInfo entries for the listed .rvoc files in display order; a tile's position in the grid
    ''' equals its index here.
    ''' </summary>
    Dim fileInfos As New ArrayList

    ''' <summary>
    ''' Pixel width kept free for the panel's vertical scrollbar when the grid is taller than the
    ''' panel.
    ''' </summary>
    Dim scrollbarWidth As Integer = 17
    ''' <summary>
    ''' Tile geometry in pixels: a 100x100 image over a 15-pixel caption strip, with a 30-pixel
    ''' margin before each column and row and after the last, giving a pitch of 130 across and 145
    ''' down.
    ''' </summary>
    Dim previewImageHeight As Integer = 100
    Dim previewCaptionHeight As Integer = 15
    Dim previewHeight As Integer = previewImageHeight + previewCaptionHeight
    Dim previewWidth As Integer = 100
    Dim previewMargin As Integer = 30

    ''' <summary>
    ''' Grid size from the last DrawPreviews run. CalculatePreviewSelected and DrawPreviewSelected
    ''' use it to convert between tile index and position, so DrawPreviews must already have run for
    ''' the current fileInfos.
    ''' </summary>
    Dim previewCols As Integer = 0
    Dim previewRows As Integer = 0

    ''' <summary>
    ''' Index into fileInfos of the highlighted tile, or -1 when nothing is selected.
    ''' </summary>
    Dim previewSelected As Integer = -1

    ''' <summary>
    ''' Whether the next click on the current sort button sorts descending; the CheckedChanged
    ''' handlers reset it.
    ''' </summary>
    Dim isSortReverse As Boolean = False

    Public Property Filename1() As String
        Get
            Return _Filename1
        End Get
        Set(ByVal value As String)
            _Filename1 = value
        End Set
    End Property

    Public Property Filename2() As String
        Get
            Return _Filename2
        End Get
        Set(ByVal value As String)
            _Filename2 = value
        End Set
    End Property

    ''' <summary>
    ''' Hands out the list itself, so the caller sees the same ArrayList the check-list handlers
    ''' update.
    ''' </summary>
    Public Property DoJobs1() As ArrayList
        Get
            Return _DoJobs1
        End Get
        Set(ByVal value As ArrayList)
            _DoJobs1 = value
        End Set
    End Property

    Public Property DoJobs2() As ArrayList
        Get
            Return _DoJobs2
        End Get
        Set(ByVal value As ArrayList)
            _DoJobs2 = value
        End Set
    End Property

    ''' <summary>
    ''' Orders FileInfo items by LastWriteTime, oldest first; any other item type makes the casts
    ''' throw.
    ''' </summary>
    Private Class DateComparer
        Implements IComparer

        Function Compare(ByVal obj1 As Object, ByVal obj2 As Object) _
        As Integer Implements IComparer.Compare

            Dim fileInfo1 As System.IO.FileInfo = CType(obj1, System.IO.FileInfo)
            Dim fileInfo2 As System.IO.FileInfo = CType(obj2, System.IO.FileInfo)

            Return fileInfo1.LastWriteTime.CompareTo(fileInfo2.LastWriteTime)

        End Function

    End Class

    ''' <summary>
    ''' DateComparer with the operands swapped, giving newest first.
    ''' </summary>
    Private Class DateComparerReverse
        Implements IComparer

        Function Compare(ByVal obj1 As Object, ByVal obj2 As Object) _
        As Integer Implements IComparer.Compare

            Dim fileInfo1 As System.IO.FileInfo = CType(obj1, System.IO.FileInfo)
            Dim fileInfo2 As System.IO.FileInfo = CType(obj2, System.IO.FileInfo)

            Return fileInfo2.LastWriteTime.CompareTo(fileInfo1.LastWriteTime)

        End Function

    End Class

    ''' <summary>
    ''' Orders by full path using String.CompareTo, which compares by culture; within one folder
    ''' this amounts to ordering by file name.
    ''' </summary>
    Private Class NameComparer
        Implements IComparer


        Function Compare(ByVal obj1 As Object, ByVal obj2 As Object) _
        As Integer Implements IComparer.Compare

            Dim fileInfo1 As System.IO.FileInfo = CType(obj1, System.IO.FileInfo)
            Dim fileInfo2 As System.IO.FileInfo = CType(obj2, System.IO.FileInfo)

            Return fileInfo1.FullName.CompareTo(fileInfo2.FullName)

        End Function

    End Class

    ''' <summary>
    ''' NameComparer with the operands swapped, giving descending path order.
    ''' </summary>
    Private Class NameComparerReverse
        Implements IComparer

        Function Compare(ByVal obj1 As Object, ByVal obj2 As Object) _
        As Integer Implements IComparer.Compare

            Dim fileInfo1 As System.IO.FileInfo = CType(obj1, System.IO.FileInfo)
            Dim fileInfo2 As System.IO.FileInfo = CType(obj2, System.IO.FileInfo)

            Return fileInfo2.FullName.CompareTo(fileInfo1.FullName)

        End Function

    End Class

    ''' <summary>
    ''' Resets the returned values and collapses the second-file panel on every load, so a reused
    ''' dialog starts with no files chosen.
    ''' </summary>
    Private Sub diaFileBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Filename1 = String.Empty
        Filename2 = String.Empty

        DoJobs1.Clear()
        DoJobs2.Clear()

        scFileBrowserFilesControlsDetails.Panel2Collapsed = True

        gbRevoFile1.Text = "Revo File"
        gbRevoFile2.Text = "Revo File 2"

        cblRevoFile1.Items.Clear()
        cblRevoFile2.Items.Clear()

    End Sub

    ''' <summary>
    ''' A new panel width can change the column count, so the grid is rebuilt and the selection
    ''' frame moved to the tile's new position.
    ''' </summary>
    Private Sub scFileBrowser_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles scFileBrowser.SplitterMoved

        DrawPreviews()
        DrawPreviewSelected()

    End Sub

    Private Sub fvFileBrowserTree_AfterSelect(ByVal sender As Object, ByVal e As SkySoftware.FolderViewControl.FolderViewEventArgs) Handles fvFileBrowserTree.AfterSelect

        ' The box is shrunk to zero so the old grid disappears even when the new folder yields
        ' nothing, since DrawPreviews does nothing for an empty list.
        If pbFileBrowserPreview.Image IsNot Nothing Then pbFileBrowserPreview.Image.Dispose()
        pbFileBrowserPreview.Image = Nothing
        pbFileBrowserPreview.Width = 0
        pbFileBrowserPreview.Height = 0
        pbFileBrowserPreview.Top = 0
        pbFileBrowserPreview.Left = 0

        fileInfos.Clear()

        pnlFileBrowserPreviewSelected.Visible = False
        previewSelected = -1

        ' Node paths starting with "::" are not opened as directories, and the grid stays empty
        ' for them.
        If Strings.Left(e.Node.Path, 2) <> "::" Then

            fileInfos.Clear()

            Try

                Dim dirInfo As New System.IO.DirectoryInfo(e.Node.Path + "\")

                For Each fileSystemInfo As System.IO.FileSystemInfo In dirInfo.GetFileSystemInfos("*.rvoc")

                    ' Hidden files and files rejected by IsValidRVOC are left out.
                    If CheckFileAttribute(fileSystemInfo.FullName, IO.FileAttributes.Hidden) = False And IsValidRVOC(fileSystemInfo.FullName, strRVOCDir1, True, False) = True Then fileInfos.Add(fileSystemInfo)

                Next

            Catch ex As Exception

                ' A listing error is reported, and any files collected before it are still sorted
                ' and drawn.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")

            End Try

            ' A newly selected folder always starts in ascending order by the checked key,
            ' whatever isSortReverse holds.
            If rbName.Checked Then

                fileInfos.Sort(New NameComparer)

            Else

                fileInfos.Sort(New DateComparer)

            End If

            DrawPreviews()

        End If

    End Sub

    Private Sub pbFileBrowserPreview_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbFileBrowserPreview.MouseClick

        ' Picture-box coordinates map straight to grid cells because the grid bitmap is drawn from
        ' the box's origin.
        CalculatePreviewSelected(e.X, e.Y)

    End Sub

    Private Sub PreviewSelected_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbFileBrowserPreviewSelected.MouseDoubleClick

        ' Double-clicking the selected tile loads it as the first file and then closes the dialog
        ' with OK.
        If fileInfos.Count > 0 And previewSelected >= 0 And previewSelected < fileInfos.Count Then

            butLoadRevoFile1.PerformClick()
            butOpen.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Makes the selected tile the first file. It tests the file for fixture code 7, records its
    ''' path, resets DoJobs1, switches the layout between one and two files, and lists the jobs as
    ''' checked items. previewSelected must index fileInfos, or the cast below and TestDualCapable1
    ''' fail.
    ''' </summary>
    Private Sub butLoadRevoFile1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLoadRevoFile1.Click

        Dim i As Integer
        Dim jobCount As Integer
        Dim jobFixture As Double

        Dim caption As String = String.Empty

        butOpen.Enabled = True

        ' TestDualCapable1 extracts this file's revo.ini into strRVOCDir1, and the job list below
        ' reads that same copy, so this call must come first.
        isDualCapable1 = TestDualCapable1()

        Dim fileInfo As System.IO.FileInfo = CType(fileInfos(previewSelected), System.IO.FileInfo)
        Filename1 = fileInfo.FullName

        DoJobs1.Clear()
        ' Leading placeholder, so job i lands at index i.
        DoJobs1.Add(True)

        ' Runs after Filename1 and isDualCapable1 are set, so the frame height matches single or
        ' dual mode.
        DrawPreviewSelected()

        If isDualCapable1 = True Then

            scFileBrowserFilesControlsDetails.Panel2Collapsed = False

            If String.IsNullOrEmpty(Filename1) Then

                gbRevoFile1.Text = "Revo File 1"

            Else

                gbRevoFile1.Text = "Revo File 1:  " & IO.Path.GetFileName(Filename1)

            End If

        Else

            ' Single-file mode discards any second file and its job flags.
            Filename2 = String.Empty
            DoJobs2.Clear()
            scFileBrowserFilesControlsDetails.Panel2Collapsed = True

            If String.IsNullOrEmpty(Filename1) Then

                gbRevoFile1.Text = "Revo File"

            Else

                gbRevoFile1.Text = "Revo File:  " & IO.Path.GetFileName(Filename1)

            End If

        End If

        cblRevoFile1.Items.Clear()

        ' Each job becomes one checked item and one True flag. Fixture codes 1 to 8 have fixed
        ' captions, and values outside that range show as Unknown. Example: Count=2 with Job1
        ' Fixture=7 and Job2 Fixture=0 gives DoJobs1 = True, True, True and captions "Vertical on
        ' Fixture 4 (Dual 3 Sided)" and "Unknown".
        jobCount = fixs(INIRead(strRVOCDir1 & "\revo.ini", "Jobs", "Count"))

        For i = 1 To jobCount

            jobFixture = fixs(INIRead(strRVOCDir1 & "\revo.ini", "Job" & CStr(i), "Fixture"))

            If jobFixture < 1 Or jobFixture > 8 Then

                caption = "Job " & CStr(i) & ":  Unknown"

            ElseIf jobFixture = 1 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 1 (Base Clamp)"

            ElseIf jobFixture = 2 Then

                caption = "Job " & CStr(i) & ":  Horizontal on Fixture 1 (Base Clamp)"

            ElseIf jobFixture = 3 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 2 (3 Jaw Chuck)"

            ElseIf jobFixture = 4 Then

                caption = "Job " & CStr(i) & ":  Horizontal on Fixture 2 (3 Jaw Chuck)"

            ElseIf jobFixture = 5 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 3 (Center Hub)"

            ElseIf jobFixture = 6 Then

                caption = "Job " & CStr(i) & ":  Horizontal on Fixture 3 (Center Hub)"

            ElseIf jobFixture = 7 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 4 (Dual 3 Sided)"

            ElseIf jobFixture = 8 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 5 (XL Flat)"

            End If

            DoJobs1.Add(True)
            cblRevoFile1.Items.Add(caption, True)

        Next

    End Sub

    Private Sub cblRevoFile1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles cblRevoFile1.ItemCheck

        ' ItemCheck fires before the check changes, so CurrentValue is the old state and the flag
        ' gets the new state. Item 0 is job 1, which is stored at DoJobs1(1).
        If e.CurrentValue = CheckState.Checked Then

            DoJobs1(e.Index + 1) = False

        ElseIf e.CurrentValue = CheckState.Unchecked Then

            DoJobs1(e.Index + 1) = True

        End If

    End Sub

    ''' <summary>
    ''' Same sequence as butLoadRevoFile1_Click for the second slot, using strRVOCDir2, DoJobs2 and
    ''' cblRevoFile2. It takes whichever tile is selected at the time, and nothing stops that being
    ''' the same file as Filename1.
    ''' </summary>
    Private Sub butLoadRevoFile2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLoadRevoFile2.Click

        Dim i As Integer
        Dim jobCount As Integer
        Dim jobFixture As Double

        Dim caption As String = String.Empty

        butOpen.Enabled = True

        isDualCapable2 = TestDualCapable2()

        Dim fileInfo As System.IO.FileInfo = CType(fileInfos(previewSelected), System.IO.FileInfo)
        Filename2 = fileInfo.FullName

        DoJobs2.Clear()
        DoJobs2.Add(True)

        DrawPreviewSelected()

        ' A second file with fixture code 7 keeps the second panel open. Otherwise the second slot
        ' is emptied and the panel collapsed again.
        If isDualCapable2 = True Then

            scFileBrowserFilesControlsDetails.Panel2Collapsed = False

            If String.IsNullOrEmpty(Filename2) Then

                gbRevoFile2.Text = "Revo File 2"

            Else

                gbRevoFile2.Text = "Revo File 2:  " & IO.Path.GetFileName(Filename2)

            End If

        Else

            Filename2 = String.Empty
            DoJobs2.Clear()
            scFileBrowserFilesControlsDetails.Panel2Collapsed = True

            If String.IsNullOrEmpty(Filename2) Then

                gbRevoFile2.Text = "Revo File"

            Else

                gbRevoFile2.Text = "Revo File:  " & IO.Path.GetFileName(Filename2)

            End If

        End If

        cblRevoFile2.Items.Clear()

        jobCount = fixs(INIRead(strRVOCDir2 & "\revo.ini", "Jobs", "Count"))

        For i = 1 To jobCount

            jobFixture = fixs(INIRead(strRVOCDir2 & "\revo.ini", "Job" & CStr(i), "Fixture"))

            If jobFixture < 1 Or jobFixture > 8 Then

                caption = "Job " & CStr(i) & ":  Unknown"

            ElseIf jobFixture = 1 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 1 (Base Clamp)"

            ElseIf jobFixture = 2 Then

                caption = "Job " & CStr(i) & ":  Horizontal on Fixture 1 (Base Clamp)"

            ElseIf jobFixture = 3 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 2 (3 Jaw Chuck)"

            ElseIf jobFixture = 4 Then

                caption = "Job " & CStr(i) & ":  Horizontal on Fixture 2 (3 Jaw Chuck)"

            ElseIf jobFixture = 5 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 3 (Center Hub)"

            ElseIf jobFixture = 6 Then

                caption = "Job " & CStr(i) & ":  Horizontal on Fixture 3 (Center Hub)"

            ElseIf jobFixture = 7 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 4 (Dual 3 Sided)"

            ElseIf jobFixture = 8 Then

                caption = "Job " & CStr(i) & ":  Vertical on Fixture 5 (XL Flat)"

            End If

            DoJobs2.Add(True)
            cblRevoFile2.Items.Add(caption, True)

        Next

    End Sub

    Private Sub cblRevoFile2_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles cblRevoFile2.ItemCheck

        If e.CurrentValue = CheckState.Checked Then

            DoJobs2(e.Index + 1) = False

        ElseIf e.CurrentValue = CheckState.Unchecked Then

            DoJobs2(e.Index + 1) = True

        End If

    End Sub

    Private Sub butOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOpen.Click

        ' OK tells the caller to read the chosen files and job flags; Cancel below leaves them as
        ' they stand.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid as one bitmap, one tile per entry in fileInfos, and places the
    ''' picture box inside the panel. Does nothing when the list is empty.
    ''' </summary>
    Private Sub DrawPreviews()

        Dim cnt As Integer
        Dim hCoord As Integer
        Dim vCoord As Integer

        If fileInfos.Count > 0 Then

            ' Fits as many columns as the panel width allows, at least one. Example: a panel 500
            ' wide gives Floor(470 / 130) = 3 columns, and 10 files then need Ceiling(10 / 3) = 4
            ' rows.
            previewCols = Math.Max(1, Math.Floor((scFileBrowserFiles.Panel1.Width - previewMargin) / (previewWidth + previewMargin)))
            previewRows = Math.Ceiling(fileInfos.Count / previewCols)

            ' If the rows are taller than the panel, a scrollbar will take 17 pixels, so columns
            ' are recomputed without them. With 4 rows, 30 + 4*145 = 610; at 500 wide, Floor(453 /
            ' 130) still gives 3.
            If previewMargin + (previewRows * (previewHeight + previewMargin)) > scFileBrowserFiles.Panel1.Height Then

                previewCols = Math.Max(1, Math.Floor((scFileBrowserFiles.Panel1.Width - (previewMargin + scrollbarWidth)) / (previewWidth + previewMargin)))
                previewRows = Math.Ceiling(fileInfos.Count / previewCols)

            End If

            ' For 3 columns and 4 rows the bitmap is 30 + 3*130 = 420 by 610 pixels.
            Dim previewFullWidth As Integer = previewMargin + (previewCols * (previewWidth + previewMargin))
            Dim previewFullHeight As Integer = previewMargin + (previewRows * (previewHeight + previewMargin))

            pbFileBrowserPreview.Width = previewFullWidth
            pbFileBrowserPreview.Height = previewFullHeight

            ' Centres the grid across the panel, shifted left by half the scrollbar width when the
            ' grid will scroll.
            If previewMargin + (previewRows * (previewHeight + previewMargin)) > scFileBrowserFiles.Panel1.Height Then

                pbFileBrowserPreview.Left = ((scFileBrowserFiles.Panel1.Width - pbFileBrowserPreview.Width) / 2) - (scrollbarWidth / 2)

            Else

                pbFileBrowserPreview.Left = (scFileBrowserFiles.Panel1.Width - pbFileBrowserPreview.Width) / 2

            End If

            Dim myBitmap As New Bitmap(previewFullWidth, previewFullHeight)

            Dim myGraphic As Graphics = Graphics.FromImage(myBitmap)

            Dim myBrush As New SolidBrush(Color.Black)
            Dim myFont As New Font("Tahoma", 8, FontStyle.Regular, GraphicsUnit.Point)
            Dim myFormat As New StringFormat

            myGraphic.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            myGraphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

            myFormat.Alignment = StringAlignment.Center
            myFormat.LineAlignment = StringAlignment.Center

            cnt = 0

            For Each fileInfo As System.IO.FileInfo In fileInfos

                ' Tile cnt sits in column cnt Mod cols and row Int(cnt / cols); with 3 columns
                ' tile 4 is at x = 30 + 1*130 = 160 and y = 30 + 1*145 = 175.
                hCoord = previewMargin + Int(cnt Mod previewCols) * (previewMargin + previewWidth)
                vCoord = previewMargin + Int(cnt / previewCols) * (previewHeight + previewMargin)

                ' Old images are deleted before extracting, so a file without its own preview
                ' cannot show the previous file's picture.
                If String.IsNullOrEmpty(Dir(strRVOCDir1 & "\*.bmp", vbNormal)) = False Then

                    Kill(strRVOCDir1 & "\*.bmp")
                    On Error GoTo 0

                End If

                If String.IsNullOrEmpty(Dir(strRVOCDir1 & "\*.jpg", vbNormal)) = False Then

                    Kill(strRVOCDir1 & "\*.jpg")
                    On Error GoTo 0

                End If

                ExtractRevoFile(fileInfo.FullName, strRVOCDir1, "*.bmp")
                On Error Resume Next

                ExtractRevoFile(fileInfo.FullName, strRVOCDir1, "*.jpg")
                On Error Resume Next

                Dim myImage As Image

                ' Uses the file's prvw.jpg first, then prvw.bmp, then Blank.bmp from the scratch
                ' folder.
                If System.IO.File.Exists(strRVOCDir1 & "\prvw.jpg") Then

                    myImage = Image.FromFile((strRVOCDir1 & "\prvw.jpg").Replace("\", IO.Path.DirectorySeparatorChar))

                ElseIf System.IO.File.Exists(strRVOCDir1 & "\prvw.bmp") Then

                    myImage = Image.FromFile((strRVOCDir1 & "\prvw.bmp").Replace("\", IO.Path.DirectorySeparatorChar))

                Else

                    myImage = Image.FromFile((strRVOCDir1 & "\Blank.bmp").Replace("\", IO.Path.DirectorySeparatorChar))

                End If

                myGraphic.DrawImage(myImage, hCoord, vCoord, previewWidth, previewImageHeight)
                ' The caption is centred under the image, 7 pixels into the 15-pixel strip.
                myGraphic.DrawString(GetFileName(fileInfo.FullName, 15), myFont, myBrush, hCoord + (previewWidth / 2), vCoord + previewImageHeight + 7, myFormat)

                ' Image.FromFile keeps its file open until disposed, so disposing here lets the
                ' next tile's delete succeed.
                myImage.Dispose()

                cnt += 1

            Next

            myGraphic.Dispose()
            myBrush.Dispose()
            myFont.Dispose()
            myFormat.Dispose()

            ' Frees the previous grid bitmap before it is replaced.
            If pbFileBrowserPreview.Image IsNot Nothing Then pbFileBrowserPreview.Image.Dispose()
            pbFileBrowserPreview.Image = myBitmap
            pbFileBrowserPreview.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Converts a click position into a tile index, showing the selection frame on a hit and
    ''' clearing the selection otherwise. Each cell reaches half a margin past both sides of its
    ''' tile, so clicks in the gaps pick the nearest tile. Example: with 3 columns, x = 170 and y =
    ''' 200 give Int(155 / 130) = 1 and Int(185 / 145) = 1, so the index is 1*3 + 1 = 4.
    ''' </summary>
    Private Sub CalculatePreviewSelected(ByVal x As Integer, ByVal y As Integer)

        Dim previewSelectedX As Integer
        Dim previewSelectedY As Integer

        If fileInfos.Count >= 0 Then

            previewSelectedX = Int((x - Int(previewMargin / 2)) / (previewWidth + previewMargin))
            previewSelectedY = Int((y - Int(previewMargin / 2)) / (previewHeight + previewMargin))

            previewSelected = (previewSelectedY * previewCols) + previewSelectedX

            ' The column and row tests reject clicks past the grid edges, including the leading
            ' half margin, where Int floors to -1. The index test rejects empty cells in a partly
            ' filled last row.
            If previewSelectedX >= 0 And previewSelectedX < previewCols And previewSelectedY >= 0 And previewSelectedY < previewRows And previewSelected >= 0 And previewSelected < fileInfos.Count Then

                ' The frame is hidden while DrawPreviewSelected resizes and moves it, then shown
                ' again.
                pnlFileBrowserPreviewSelected.Visible = False

                DrawPreviewSelected()

                pnlFileBrowserPreviewSelected.Visible = True

            Else

                pnlFileBrowserPreviewSelected.Visible = False
                previewSelected = -1

            End If

        Else

            pnlFileBrowserPreviewSelected.Visible = False
            previewSelected = -1

        End If

    End Sub

    ''' <summary>
    ''' Draws the selected tile into its own picture box and lays the selection panel over that tile
    ''' in the grid. Dual mode needs a loaded first file that was dual-capable and a selected file
    ''' that is dual-capable as well. Checking the selected file re-extracts its revo.ini into
    ''' strRVOCDir1.
    ''' </summary>
    Private Sub DrawPreviewSelected()

        If fileInfos.Count > 0 And previewSelected >= 0 And previewSelected < fileInfos.Count Then

            Dim fileInfo As System.IO.FileInfo = CType(fileInfos(previewSelected), System.IO.FileInfo)

            If String.IsNullOrEmpty(Filename1) = True Or isDualCapable1 = False Then

                SetPreviewSelectedSingleMode()

            Else

                If TestDualCapable1() = True Then

                    SetPreviewSelectedDualMode()

                Else

                    SetPreviewSelectedSingleMode()

                End If

            End If

            ' The panel sits 2 pixels left of the tile and is centred on it vertically: (141 -
            ' 115) / 2 + 2 = 15 pixels above in single mode, and (163 - 115) / 2 + 2 = 26 in dual
            ' mode.
            pnlFileBrowserPreviewSelected.Left = pbFileBrowserPreview.Left + previewMargin + Int(previewSelected Mod previewCols) * (previewMargin + previewWidth) - 2
            pnlFileBrowserPreviewSelected.Top = pbFileBrowserPreview.Top + previewMargin + Int(previewSelected / previewCols) * (previewHeight + previewMargin) - (((pnlFileBrowserPreviewSelected.Height - previewHeight) / 2) + 2)

            ' Same extraction and fallback order as DrawPreviews. Deleting only images leaves in
            ' place the revo.ini that the load handlers read after this call.
            If String.IsNullOrEmpty(Dir(strRVOCDir1 & "\*.bmp", vbNormal)) = False Then

                Kill(strRVOCDir1 & "\*.bmp")
                On Error GoTo 0

            End If

            If String.IsNullOrEmpty(Dir(strRVOCDir1 & "\*.jpg", vbNormal)) = False Then

                Kill(strRVOCDir1 & "\*.jpg")
                On Error GoTo 0

            End If

            ExtractRevoFile(fileInfo.FullName, strRVOCDir1, "*.bmp")
            On Error Resume Next

            ExtractRevoFile(fileInfo.FullName, strRVOCDir1, "*.jpg")
            On Error Resume Next

            Dim myBitmap As New Bitmap(previewWidth, previewImageHeight + previewCaptionHeight)

            Dim myGraphic As Graphics = Graphics.FromImage(myBitmap)
            Dim myImage As Image

            If System.IO.File.Exists(strRVOCDir1 & "\prvw.jpg") Then

                myImage = Image.FromFile((strRVOCDir1 & "\prvw.jpg").Replace("\", IO.Path.DirectorySeparatorChar))

            ElseIf System.IO.File.Exists(strRVOCDir1 & "\prvw.bmp") Then

                myImage = Image.FromFile((strRVOCDir1 & "\prvw.bmp").Replace("\", IO.Path.DirectorySeparatorChar))

            Else

                myImage = Image.FromFile((strRVOCDir1 & "\Blank.bmp").Replace("\", IO.Path.DirectorySeparatorChar))

            End If

            Dim myBrush As New SolidBrush(Color.Black)
            Dim myFont As New Font("Tahoma", 8, FontStyle.Regular, GraphicsUnit.Point)
            Dim myFormat As New StringFormat

            myGraphic.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            myGraphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

            myFormat.Alignment = StringAlignment.Center
            myFormat.LineAlignment = StringAlignment.Center

            myGraphic.DrawImage(myImage, 0, 0, previewWidth, previewImageHeight)
            myGraphic.DrawString(GetFileName(fileInfo.FullName, 15), myFont, myBrush, previewWidth / 2, 0 + previewImageHeight + 7, myFormat)

            myImage.Dispose()
            myGraphic.Dispose()
            myBrush.Dispose()
            myFont.Dispose()
            myFormat.Dispose()

            If pbFileBrowserPreviewSelected.Image IsNot Nothing Then pbFileBrowserPreviewSelected.Image.Dispose()
            pbFileBrowserPreviewSelected.Image = myBitmap
            pbFileBrowserPreviewSelected.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Extracts the selected file's revo.ini into strRVOCDir1 and returns True if any job has
    ''' fixture code 7, stopping at the first match. A Count of zero or less returns False without
    ''' reading any job.
    ''' </summary>
    Private Function TestDualCapable1() As Boolean

        Dim isDualCapable As Boolean = False
        Dim fileInfo As System.IO.FileInfo = CType(fileInfos(previewSelected), System.IO.FileInfo)

        ExtractRevoFile(fileInfo.FullName, strRVOCDir1, "*.ini")
        On Error Resume Next

        Dim jobCount As Integer = fixs(INIRead(strRVOCDir1 & "\revo.ini", "Jobs", "Count"))

        Dim jobCounter As Integer = 1
        Dim jobFixture As Integer = 0

        Do While jobCounter <= jobCount And isDualCapable = False

            jobFixture = fixs(INIRead(strRVOCDir1 & "\revo.ini", "Job" & CStr(jobCounter), "Fixture"))

            If jobFixture = 7 Then isDualCapable = True

            jobCounter += 1

        Loop

        Return isDualCapable

    End Function

    ''' <summary>
    ''' Same test using strRVOCDir2, which then holds the selected file's revo.ini for the job list
    ''' in butLoadRevoFile2_Click.
    ''' </summary>
    Private Function TestDualCapable2() As Boolean

        Dim isDualCapable As Boolean = False
        Dim fileInfo As System.IO.FileInfo = CType(fileInfos(previewSelected), System.IO.FileInfo)

        ExtractRevoFile(fileInfo.FullName, strRVOCDir2, "*.ini")
        On Error Resume Next

        Dim jobCount As Integer = fixs(INIRead(strRVOCDir2 & "\revo.ini", "Jobs", "Count"))

        Dim jobCounter As Integer = 1
        Dim jobFixture As Integer = 0

        Do While jobCounter <= jobCount And isDualCapable = False

            jobFixture = fixs(INIRead(strRVOCDir2 & "\revo.ini", "Job" & CStr(jobCounter), "Fixture"))

            If jobFixture = 7 Then isDualCapable = True

            jobCounter += 1

        Loop

        Return isDualCapable

    End Function

    Private Sub SetPreviewSelectedSingleMode()

        butLoadRevoFile1.Text = "Load Revo File"
        ' These heights feed the vertical centring in DrawPreviewSelected, which derives the
        ' panel's offset from its height.
        pnlFileBrowserPreviewSelected.Height = 141

    End Sub

    Private Sub SetPreviewSelectedDualMode()

        butLoadRevoFile1.Text = "Load Revo File 1"
        pnlFileBrowserPreviewSelected.Height = 163

    End Sub

    Private Sub rbName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbName.CheckedChanged

        ' When a different button becomes checked, this runs before its Click, so changing the
        ' sort key always starts ascending.
        isSortReverse = False

    End Sub

    ''' <summary>
    ''' The first click on a key sorts ascending, and each further click on the same button flips
    ''' the direction. The selected FileInfo object is kept and looked up again after sorting, so
    ''' the selection follows the file rather than staying at the old index.
    ''' </summary>
    Private Sub rbName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbName.Click

        Dim i As Integer
        Dim anchor As Object = Nothing

        If previewSelected >= 0 And previewSelected < fileInfos.Count Then anchor = fileInfos(previewSelected)

        If isSortReverse Then

            fileInfos.Sort(New NameComparerReverse())

        Else

            fileInfos.Sort(New NameComparer)

        End If

        isSortReverse = Not isSortReverse

        ' With no selection there is nothing to look up, and previewSelected keeps its value.
        If Not IsNothing(anchor) Then

            For i = 0 To fileInfos.Count - 1

                If fileInfos(i).Equals(anchor) = True Then

                    previewSelected = i
                    Exit For

                End If

            Next

        End If

        ' Sorting changes tile order, so both the grid and the selection frame are redrawn.
        DrawPreviews()
        DrawPreviewSelected()

    End Sub

    Private Sub rbDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDate.CheckedChanged

        isSortReverse = False

    End Sub

    ''' <summary>
    ''' Same toggle and reselection as rbName_Click, ordering by LastWriteTime instead of path.
    ''' </summary>
    Private Sub rbDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDate.Click

        Dim i As Integer
        Dim anchor As Object = Nothing

        If previewSelected >= 0 And previewSelected < fileInfos.Count Then anchor = fileInfos(previewSelected)

        If isSortReverse Then

            fileInfos.Sort(New DateComparerReverse())

        Else

            fileInfos.Sort(New DateComparer)

        End If

        isSortReverse = Not isSortReverse

        If Not IsNothing(anchor) Then

            For i = 0 To fileInfos.Count - 1

                If fileInfos(i).Equals(anchor) = True Then

                    previewSelected = i
                    Exit For

                End If

            Next

        End If

        DrawPreviews()
        DrawPreviewSelected()

    End Sub

End Class
