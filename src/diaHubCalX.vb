' Hub X calibration dialog: the user picks an offset between -3 and 3, either by clicking one of
' seven tick labels whose Tag is its integer value or by dragging on a vertical slider. Every
' offset change goes through SetOffset, which redraws the preview of shifted tick lines, and then
' SetAlphaBitmap, which cross-fades the tick labels nearest the offset and redraws the slider knob
' via BlendBitmaps and drawslide. The shared state is the offset field plus selected, which tracks
' the hovered tick. Releasing OK folds offset × 0.05 into MainCenter3.X, saves the calibrations
' and hides the dialog with an OK result.
Imports System.Drawing.Drawing2D
Public Class diaHubCalX
    Public offset As Double
    ''' <summary>
    ''' Tag of the tick label currently shown with its hover image; -10 matches no tag, so the next
    ''' MouseEnter on any tick applies its hover image again.
    ''' </summary>
    Dim selected As Integer

    Private Sub diaHubCalX_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Offset must be set before SetAlphaBitmap, because the label blends and the slider knob
        ' are both computed from it.
        Call SetOffset(0)
        Call SetAlphaBitmap()
        Call modLogging.LogWrite("Hub calibration (X) opened", modLogging.ELogMessageType.lmtInformation)
    End Sub

    Private Sub diaHubCalX_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call modLogging.LogWrite("Hub calibration (X) closed", modLogging.ELogMessageType.lmtInformation)
    End Sub

    Private Sub lblTick_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTickA1.MouseEnter, lblTickA2.MouseEnter, lblTickA3.MouseEnter, lblTickB1.MouseEnter, lblTickB2.MouseEnter, lblTickB3.MouseEnter, lblTick0.MouseEnter
        ' SetAlphaBitmap runs first so that every other label drops its hover image; the hovered
        ' label then gets its _2 image on top of its blend.
        If sender.tag <> selected Then
            Call SetAlphaBitmap()
            selected = sender.tag
            Select Case selected
                Case 3
                    sender.Image = My.Resources.A3_2
                Case 2
                    sender.Image = My.Resources.A2_2
                Case 1
                    sender.Image = My.Resources.A1_2
                Case 0
                    sender.Image = My.Resources.Zero_2
                Case -1
                    sender.Image = My.Resources.B1_2
                Case -2
                    sender.Image = My.Resources.B2_2
                Case -3
                    sender.Image = My.Resources.B3_2
            End Select
        End If
    End Sub

    Private Sub lblTick_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTickA1.MouseLeave, lblTickA2.MouseLeave, lblTickA3.MouseLeave, lblTickB1.MouseLeave, lblTickB2.MouseLeave, lblTickB3.MouseLeave, lblTick0.MouseLeave
        selected = -10
        Call SetAlphaBitmap()
    End Sub

    Private Sub lblTick_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTickA1.MouseDown, lblTickA2.MouseDown, lblTickA3.MouseDown, lblTickB1.MouseDown, lblTickB2.MouseDown, lblTickB3.MouseDown, lblTick0.MouseDown
        ' A click jumps straight to the tick's integer value, so the knob lands on that tick and
        ' its label shows fully as its _3 image.
        Call SetOffset(sender.tag)
        Call SetAlphaBitmap()
    End Sub

    Private Sub lblTick_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTickA1.MouseUp, lblTickA2.MouseUp, lblTickA3.MouseUp, lblTickB1.MouseUp, lblTickB2.MouseUp, lblTickB3.MouseUp, lblTick0.MouseUp
        ' The SetAlphaBitmap call on MouseDown replaced the hover image, so it is put back here
        ' while the pointer is still over the label.
        Select Case sender.tag
            Case 3
                sender.Image = My.Resources.A3_2
            Case 2
                sender.Image = My.Resources.A2_2
            Case 1
                sender.Image = My.Resources.A1_2
            Case 0
                sender.Image = My.Resources.Zero_2
            Case -1
                sender.Image = My.Resources.B1_2
            Case -2
                sender.Image = My.Resources.B2_2
            Case -3
                sender.Image = My.Resources.B3_2
        End Select
    End Sub

    Private Sub SetOffset(ByVal newOffset As Double)
        offset = newOffset
        ' Each tick a in -3..3 gets a pair of 26-pixel vertical lines centred at y = a*26+135,
        ' shifted left by 3 px per unit of (a+offset); e.g. with offset 0 the a=0 pair sits at
        ' x=11 and x=43, spanning y 122–148.
        Dim OffsetGraph As New Bitmap(54, 270)
        Dim g = Graphics.FromImage(OffsetGraph)
        Dim tickpen As New Pen(Color.FromArgb(255, 255, 255), 2)
        tickpen.EndCap = Drawing2D.LineCap.Round
        For a = -3 To 3
            g.DrawLine(tickpen, CInt(11 - (a + offset) * 3), a * 26 + 135 + 13, CInt(11 - (a + offset) * 3), a * 26 + 135 - 13)
            g.DrawLine(tickpen, CInt(43 - (a + offset) * 3), a * 26 + 135 + 13, CInt(43 - (a + offset) * 3), a * 26 + 135 - 13)
        Next
        g.Dispose()
        tickpen.Dispose()
        ' The old preview bitmap is disposed before it is replaced, so repeated drags do not keep
        ' earlier bitmaps alive.
        If picOffsetPreview.Image IsNot Nothing Then picOffsetPreview.Image.Dispose()
        picOffsetPreview.Image = OffsetGraph
    End Sub

    Private Sub lblOK_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOK.MouseEnter
        lblOK.Image = My.Resources.Ok_2
    End Sub

    Private Sub lblOK_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOK.MouseLeave
        lblOK.Image = My.Resources.Ok_1
    End Sub

    Private Sub lblOK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOK.MouseDown
        lblOK.Image = My.Resources.Ok_3
    End Sub

    Private Sub lblOK_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOK.MouseUp
        lblOK.Image = My.Resources.Ok_2

        ' Each offset unit is worth 0.05 in MainCenter3 X; e.g. offset 2 adds 0.1. The calibrated
        ' value is written back to MainCenter3 before logging and saving.
        MainCenter3Cal.X = MainCenter3.X + offset * 0.05
        MainCenter3.X = MainCenter3Cal.X
        LogWrite(ELogVariable.lvHubCalXOffset)
        LogWrite(ELogVariable.lvMainCenter3X)

        SaveAndSetCalibrations(False)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' The dialog is hidden rather than closed, so the FormClosed log entry is not written on
        ' this path.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Only runs while the left button is held; it handles both press and drag, so a single click
    ''' on the slider also sets the offset.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown, PictureBox1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            selected = -10
            Dim newOffset As Double
            ' Maps y in 0..192 linearly onto 3.5..-3.5, with the top being positive; e.g. y=96
            ' gives 0, and y=12 gives 3.0625, which is clamped to 3.
            newOffset = e.Y / 192 * 7 - 3.5
            newOffset = -newOffset
            If newOffset < -3 Then newOffset = -3
            If newOffset > 3 Then newOffset = 3
            SetOffset(newOffset)
            Call SetAlphaBitmap()
        End If
    End Sub

    Private Sub SetAlphaBitmap()
        ' Each label's weight is its distance from the offset: at distance 0 it is fully the _3
        ' image, at distance 1 fully _1, and beyond 1 it uses the plain _1 resource. For example,
        ' offset 2.5 blends A3 and A2 half and half.
        If Math.Abs(offset - 3) <= 1 Then
            Dim alpha As Double = Math.Abs(offset - 3)
            Dim Bm1 As New Bitmap(My.Resources.A3_1)
            Dim Bm2 As New Bitmap(My.Resources.A3_3)
            Dim newBm As New Bitmap(24, 25)
            Call BlendBitmaps(Bm1, Bm2, newBm, alpha, 1 - alpha)
            lblTickA3.Image = newBm
        Else
            lblTickA3.Image = My.Resources.A3_1
        End If

        If Math.Abs(offset - 2) <= 1 Then
            Dim alpha As Double = Math.Abs(offset - 2)
            Dim Bm1 As New Bitmap(My.Resources.A2_1)
            Dim Bm2 As New Bitmap(My.Resources.A2_3)
            Dim newBm As New Bitmap(24, 25)
            Call BlendBitmaps(Bm1, Bm2, newBm, alpha, 1 - alpha)
            lblTickA2.Image = newBm
        Else
            lblTickA2.Image = My.Resources.A2_1
        End If


        If Math.Abs(offset - 1) <= 1 Then
            Dim alpha As Double = Math.Abs(offset - 1)
            Dim Bm1 As New Bitmap(My.Resources.A1_1)
            Dim Bm2 As New Bitmap(My.Resources.A1_3)
            Dim newBm As New Bitmap(24, 25)
            Call BlendBitmaps(Bm1, Bm2, newBm, alpha, 1 - alpha)
            lblTickA1.Image = newBm
        Else
            lblTickA1.Image = My.Resources.A1_1
        End If


        If Math.Abs(offset) <= 1 Then
            Dim alpha As Double = Math.Abs(offset)
            Dim Bm1 As New Bitmap(My.Resources.Zero_1)
            Dim Bm2 As New Bitmap(My.Resources.Zero_3)
            Dim newBm As New Bitmap(24, 25)
            Call BlendBitmaps(Bm1, Bm2, newBm, alpha, 1 - alpha)
            lblTick0.Image = newBm
        Else
            lblTick0.Image = My.Resources.Zero_1
        End If


        If Math.Abs(offset + 1) <= 1 Then
            Dim alpha As Double = Math.Abs(offset + 1)
            Dim Bm1 As New Bitmap(My.Resources.B1_1)
            Dim Bm2 As New Bitmap(My.Resources.B1_3)
            Dim newBm As New Bitmap(24, 25)
            Call BlendBitmaps(Bm1, Bm2, newBm, alpha, 1 - alpha)
            lblTickB1.Image = newBm
        Else
            lblTickB1.Image = My.Resources.B1_1
        End If

        If Math.Abs(offset + 2) <= 1 Then
            Dim alpha As Double = Math.Abs(offset + 2)
            Dim Bm1 As New Bitmap(My.Resources.B2_1)
            Dim Bm2 As New Bitmap(My.Resources.B2_3)
            Dim newBm As New Bitmap(24, 25)
            Call BlendBitmaps(Bm1, Bm2, newBm, alpha, 1 - alpha)
            lblTickB2.Image = newBm
        Else
            lblTickB2.Image = My.Resources.B2_1
        End If


        If Math.Abs(offset + 3) <= 1 Then
            Dim alpha As Double = Math.Abs(offset + 3)
            Dim Bm1 As New Bitmap(My.Resources.B3_1)
            Dim Bm2 As New Bitmap(My.Resources.B3_3)
            Dim newBm As New Bitmap(24, 25)
            Call BlendBitmaps(Bm1, Bm2, newBm, alpha, 1 - alpha)
            lblTickB3.Image = newBm
        Else
            lblTickB3.Image = My.Resources.B3_1
        End If

    End Sub

    ''' <summary>
    ''' A0 weights B1 and A1 weights B2 over the fixed 24×25 label size. The callers pass A1 = 1 −
    ''' A0, and each term is floored, so a channel sum stays within the Byte range. The result is
    ''' opaque, because the source alpha is not copied.
    ''' </summary>
    Private Sub BlendBitmaps(ByVal B1 As Bitmap, ByVal B2 As Bitmap, ByVal B3 As Bitmap, ByVal A0 As Double, ByVal A1 As Double)
        Dim c1 As Color
        Dim r1, g1, blue1 As Byte
        Dim c2 As Color
        Dim r2, g2, blue2 As Byte
        Dim c3 As Color
        Dim r3, g3, blue3 As Byte
        For x = 0 To 23
            For y = 0 To 24
                c1 = B1.GetPixel(x, y)
                r1 = c1.R : g1 = c1.G : blue1 = c1.B
                c2 = B2.GetPixel(x, y)
                r2 = c2.R : g2 = c2.G : blue2 = c2.B
                r3 = Int(r1 * A0) + Int(r2 * A1)
                g3 = Int(g1 * A0) + Int(g2 * A1)
                blue3 = Int(blue1 * A0) + Int(blue2 * A1)
                c3 = Color.FromArgb(r3, g3, blue3)
                B3.SetPixel(x, y, c3)
            Next
        Next
        ' The slider is redrawn once for each label that is blended, so when the offset is an
        ' integer it can be drawn up to three times.
        Call drawslide()
    End Sub

    Private Sub drawslide()
        Dim sliderImage As New Bitmap(24, 192)
        Dim g = Graphics.FromImage(sliderImage)
        g.SmoothingMode = SmoothingMode.AntiAlias
        Dim orangePen As New Pen(Color.FromArgb(247, 132, 41), 2)
        g.DrawLine(orangePen, 12, 12, 12, 180)
        Dim orangeBrush As New SolidBrush(Color.FromArgb(247, 132, 41))
        Dim slideposition As New Integer
        ' The knob is placed 28 px per unit down from y=12: offset 3 gives 12, offset 0 gives 96
        ' and offset -3 gives 180, matching the ends of the drawn track.
        slideposition = Int(12 + (3 - offset) * 28)
        g.FillEllipse(orangeBrush, 6, slideposition - 6, 12, 12)
        g.Dispose()
        orangePen.Dispose()
        orangeBrush.Dispose()
        ' The previous slider bitmap is disposed before it is replaced.
        If Me.PictureBox1.Image IsNot Nothing Then Me.PictureBox1.Image.Dispose()
        Me.PictureBox1.Image = sliderImage
    End Sub
End Class
