Imports System.Drawing
Imports System.IO.Compression

''' <summary>
''' Checks that pictures reach the screen: a page's helper picture from the Images folder, with
''' Blank.bmp when it is missing, and a package's preview in the file browser.
''' </summary>
Public Class PictureTests
    ''' <summary>
    ''' Pixel checks compare against this exact ARGB value, so a match can only come from a picture
    ''' made by Picture.
    ''' </summary>
    Private Shared ReadOnly Green As Color = Color.FromArgb(12, 200, 34)

    ''' <summary>A plain picture of one colour, as BMP bytes.</summary>
    Private Shared Function Picture(ByVal w As Integer, ByVal h As Integer) As Byte()
        ' A new bitmap starts transparent, so Clear fills every pixel; ms.ToArray is taken inside
        ' the Using, after Save has written the whole BMP.
        Using b As New Bitmap(w, h), g = Graphics.FromImage(b), ms As New MemoryStream
            g.Clear(Green)
            b.Save(ms, Imaging.ImageFormat.Bmp)
            Return ms.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub PageShowsItsPictureFromImagesOrBlank()
        UI.Run(Sub()
                   Mill.Ready()
                   Dim axis = Path.Combine(ExeDir, "Images", "Axis.bmp")
                   Dim right = Function() DirectCast(Mill.Form.picInstructionsHelperRight.Image, Bitmap)
                   Try
                       File.WriteAllBytes(axis, Picture(37, 23))
                       LoadRVOCFile(Rvoc.Make(Path.Combine(Rvoc.TempDir("pictures"), "one.rvoc"), {1}))
                       WaitForPage("Remove all fixtures from the mill.")
                       Assert.Equal(New Size(37, 23), right().Size)
                       ' (18, 11) is the centre of the 37 by 23 picture, and the size check shows
                       ' the page holds it at its own size.
                       Assert.Equal(Green.ToArgb(), right().GetPixel(18, 11).ToArgb())
                       ' Without the picture the page shows Images\Blank.bmp.
                       File.Delete(axis)
                       ' Skip then Back leaves the page and returns, so it loads its picture
                       ' again, now with Axis.bmp gone.
                       MainSkip_Click()
                       MainBack_Click()
                       WaitForPage("Remove all fixtures from the mill.")
                       Using blank As New Bitmap(Path.Combine(ExeDir, "Images", "Blank.bmp"))
                           Assert.Equal(blank.Size, right().Size)
                           Assert.Equal(blank.GetPixel(0, 0), right().GetPixel(0, 0))
                       End Using
                   Finally
                       File.Delete(axis)
                   End Try
                   ' Back to the idle page as a user would: Seek > Seek Home.
                   Mill.SeekHomeToIdle()
               End Sub)
    End Sub

    <Fact>
    Public Sub FileBrowserDrawsThePackagePreview()
        UI.Run(Sub()
                   Mill.Ready()
                   Dim folder = Rvoc.TempDir("preview")
                   Dim f = Rvoc.Make(Path.Combine(folder, "ring.rvoc"), {1})
                   ' Both are disposed at End Using, the entry stream before the archive, so the
                   ' bytes are in the package before the browser reads it.
                   Using z = ZipFile.Open(f, ZipArchiveMode.Update), s = z.CreateEntry("prvw.bmp").Open()
                       Dim b = Picture(40, 30)
                       s.Write(b, 0, b.Length)
                   End Using
                   Dim tile, chosen As Color
                   Dim failure As Exception = Nothing
                   Answer(Of diaFileBrowser)(Sub(d)
                                                 Try
                                                     ' Down the folder tree to the package's folder, reloading each level as a user does.
                                                     Dim n As TreeNode = d.fvFileBrowserTree.Nodes(0)
                                                     ' Assumes folder uses "/" and that its first part is
                                                     ' a child of the first root node; First throws when
                                                     ' a part is not found, and the Catch keeps that as
                                                     ' failure.
                                                     For Each part In folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                                                         n.Collapse() : n.Expand()
                                                         n = n.Nodes.Cast(Of TreeNode)().First(Function(x) x.Text = part)
                                                     Next
                                                     d.fvFileBrowserTree.SelectedNode = n
                                                     ' (80, 80) is the centre of the first tile, as
                                                     ' ClickTile uses; it is read before the click, and
                                                     ' the selected preview at (50, 50) after it.
                                                     tile = DirectCast(d.pbFileBrowserPreview.Image, Bitmap).GetPixel(80, 80)
                                                     Raise(d.pbFileBrowserPreview, "OnMouseClick", Click(80, 80))
                                                     chosen = DirectCast(d.pbFileBrowserPreviewSelected.Image, Bitmap).GetPixel(50, 50)
                                                 Catch ex As Exception
                                                     failure = ex
                                                 End Try
                                                 ' Cancel runs after the Catch, so the browser closes
                                                 ' whether or not a step failed, and no package is
                                                 ' loaded, as the last assert checks.
                                                 d.butCancel.PerformClick()
                                             End Sub)
                   Mill.Form.OpenToolStripMenuItem.PerformClick()
                   If failure IsNot Nothing Then Throw failure
                   Assert.Equal(Green.ToArgb(), tile.ToArgb())
                   Assert.Equal(Green.ToArgb(), chosen.ToArgb())
                   Assert.Equal("Load a RVOC file.", strInstructionsText)
               End Sub)
    End Sub
End Class
