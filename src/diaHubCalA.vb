' Lets the user pick one of 21 dial marks by clicking a 300 by 300 picture, and turns the chosen
' mark into a hub A calibration offset. Load and each click set selectedMark and then call
' CalculateOffset, which redraws the dial, rotates the hub image to match, and derives offset and
' its label from selectedMark. The Set button adds offset to MainCenter3.A, stores the sum in both
' MainCenter3Cal.A and MainCenter3.A, logs both values and saves the calibrations.
Imports System.Math

Public Class diaHubCalA

    ''' <summary>
    ''' Steps 0.1 per mark away from the centre mark 10, so it runs from -1.0 at mark 0 to 1.0 at
    ''' mark 20; only Load and CalculateOffset write it.
    ''' </summary>
    Public offset As Double

    Dim selectedMark As Integer

    Private Sub diaHubCalA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        offset = 0
        ' Mark 10 is the centre mark, giving a zero offset and an unrotated hub until the user
        ' clicks.
        selectedMark = 10
        CalculateOffset()
        LogWrite("Hub calibration (A) opened", ELogMessageType.lmtInformation)
    End Sub

    Private Sub diaHubCalA_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        LogWrite("Hub calibration (A) closed", ELogMessageType.lmtInformation)
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

Dim Ang As Double

' The click is measured relative to pixel (150, 150), the same centre that CalculateOffset draws
' around.
Ang = AngleofPoint(150 - e.X, 150 - e.Y)
Ang = Deg(Ang)

selectedMark = Int(Ang / 15 - 1.5)

' The clamp keeps selectedMark within the 21 marks, 0 to 20, that CalculateOffset draws.
If selectedMark < 0 Then selectedMark = 0
If selectedMark > 20 Then selectedMark = 20

CalculateOffset()

End Sub

    Private Sub butSetACal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSetACal.Click
        ' offset is not reset here, so a second click adds it again to the already updated
        ' MainCenter3.A.
        MainCenter3Cal.A = MainCenter3.A + offset
        MainCenter3.A = MainCenter3Cal.A

        LogWrite(ELogVariable.lvHubCalAOffset)
        LogWrite(ELogVariable.lvMainCenter3A)
        SaveAndSetCalibrations(False)

    End Sub

    Private Sub CalculateOffset()

        Dim MyImage As New Bitmap(300, 300)
        Dim g As Graphics
        Dim c As Integer

        Dim s As Single, C2 As Single

        Dim PenH As New Pen(Color.FromArgb(40, 100, 40), 2)
        Dim BrushF As New SolidBrush(Color.FromArgb(20, 80, 20))
        Dim PenA As New Pen(Color.FromArgb(100, 180, 100), 2)

        g = Graphics.FromImage(MyImage)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        g.FillEllipse(BrushF, 50, 50, 200, 200)
        g.DrawEllipse(PenH, 50, 50, 200, 200)

        Dim PenAtick As New Pen(Color.FromArgb(200, 200, 200), 2)
        PenAtick.EndCap = Drawing2D.LineCap.Round
        Dim BrushH As New SolidBrush(Color.FromArgb(150, 150, 250))

        ' Mark c sits at c * 15 + 210 degrees, with sin giving x and cos giving y, so the 21 marks
        ' span 300 degrees.
        For c = 0 To 20

            s = Sin(Rad(c * 15 + 210))
            C2 = Cos(Rad(c * 15 + 210))

            ' Four segments from radius 120 in to 100, with widths from 6 down to 3, draw a
            ' tapered tick at the rim.
            PenAtick.Width = 6
            g.DrawLine(PenAtick, 150 + 120 * s, 150 + 120 * C2, 150 + 115 * s, 150 + 115 * C2)

            PenAtick.Width = 5
            g.DrawLine(PenAtick, 150 + 115 * s, 150 + 115 * C2, 150 + 110 * s, 150 + 110 * C2)

            PenAtick.Width = 4
            g.DrawLine(PenAtick, 150 + 110 * s, 150 + 110 * C2, 150 + 105 * s, 150 + 105 * C2)

            PenAtick.Width = 3
            g.DrawLine(PenAtick, 150 + 105 * s, 150 + 105 * C2, 150 + 100 * s, 150 + 100 * C2)

            PenAtick.Width = 2
            ' A ring of diameter 14 at radius 136 marks each click target; only the selected
            ' mark's ring gets filled.
            g.DrawEllipse(PenAtick, 150 + 136 * s - 7, 150 + 136 * C2 - 7, 14, 14)
            If c = selectedMark Then
                g.FillEllipse(BrushH, 150 + 136 * s - 4, 150 + 136 * C2 - 4, 8, 8)
            End If

            Dim ct As Double
            ' Each side mark is shifted 0.2 degrees per step from the selected mark, so only mark
            ' selectedMark lines up with its edge tick.
            ct = (0 - (c - selectedMark)) * 0.2
            Dim cl As Single
            cl = 80
            ' Marks 4, 10 and 16 get longer inner lines, reaching radius 60 instead of 80.
            If c Mod 6 = 4 Then cl = 60

            ' For example, with selectedMark 10, mark 12 has ct = -0.4, so its inner line is drawn
            ' 0.4 degrees off its rim tick.
            s = Sin(Rad(c * 15 + 210 + ct))
            C2 = Cos(Rad(c * 15 + 210 + ct))
            g.DrawLine(PenA, 150 + 100 * s, 150 + 100 * C2, 150 + cl * s, 150 + cl * C2)

        Next c

        g.Transform.Reset()
        ' With Append order, the hub is moved to the origin, rotated by -0.2 degrees per mark
        ' above 10, then moved back, so it turns about the dial centre; selectedMark 12 gives -0.4
        ' degrees.
        g.TranslateTransform(-150, -150, Drawing2D.MatrixOrder.Append)
        g.RotateTransform((0 - (selectedMark - 10)) * 0.2, Drawing2D.MatrixOrder.Append)
        g.TranslateTransform(150, 150, Drawing2D.MatrixOrder.Append)

        Dim BrushDark1 As New SolidBrush(Color.FromArgb(15, 70, 15))
        Dim BrushDark2 As New SolidBrush(Color.FromArgb(0, 0, 0))

        g.FillEllipse(BrushDark1, 100, 100, 100, 100)
        g.FillEllipse(BrushDark2, 130, 130, 40, 40)
        g.FillEllipse(BrushDark1, 130, 170, 40, 40)
        g.FillEllipse(BrushDark2, 130 + 12, 170 + 12, 16, 16)

        g.FillEllipse(BrushDark1, 95, 110, 40, 40)
        g.FillEllipse(BrushDark2, 95 + 12, 110 + 12, 16, 16)

        g.FillEllipse(BrushDark1, 165, 110, 40, 40)
        g.FillEllipse(BrushDark2, 165 + 12, 110 + 12, 16, 16)

        g.DrawLine(PenA, 150, 105, 150, 150 - 25)
        g.DrawLine(PenA, 150, 150 - 45, 150 - 10, 150 - 35)
        g.DrawLine(PenA, 150, 150 - 45, 150 + 10, 150 - 35)

        g.Dispose()
        PenH.Dispose()
        PenA.Dispose()
        PenAtick.Dispose()
        BrushF.Dispose()
        BrushH.Dispose()
        BrushDark1.Dispose()
        BrushDark2.Dispose()
        ' The previous image is disposed before it is replaced, so each redraw releases the last
        ' bitmap.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = MyImage
        ' For example, mark 13 gives (13 - 10) * 0.1, close to 0.3, and mark 7 gives close to
        ' -0.3.
        offset = (selectedMark - 10) * 0.1

        lblAOffsetVal.Text = CStr(offset)

    End Sub

    
End Class
