' On load, the form reads the X, Y, Z and A values from frmMaster.Flash and shows them as steps,
' millimetres and inches, with A shown in degrees. A is first wrapped into the range -180 to just
' under 180 and rounded to three places. Each axis is then checked against a limit of 100 steps.
' Any axis over the limit shows its own label and the shared warning, which also enlarges the
' form. WarningTest lets other code run the same four checks without opening the form.
Option Strict Off
Option Explicit On
Class diaHomingReport
    Inherits System.Windows.Forms.Form

    Private Sub diaHomingReport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AngleA As Double

        AngleA = frmMaster.Flash.GetMA
        ' The two loops wrap the angle: 370 becomes 10, and -190 becomes 170.
        Do Until AngleA < 180
            AngleA = AngleA - 360
        Loop
        Do Until AngleA >= -180
            AngleA = AngleA + 360
        Loop
        AngleA = Math.Round(AngleA, 3)

        ' The divisor 0.004 is treated as the step size, so 0.5 converts to 125 steps.
        txtStepsX.Text = Format(Math.Round(frmMaster.Flash.GetMX() / 0.004, 5), "0.00000")
        txtStepsY.Text = Format(Math.Round(frmMaster.Flash.GetMY() / 0.004, 5), "0.00000")
        txtStepsZ.Text = Format(Math.Round(frmMaster.Flash.GetMZ() / 0.004, 5), "0.00000")
        ' 0.012° per step; -0.018° shows as -1.50000 steps.
        txtStepsA.Text = Format(Math.Round(AngleA / 0.012, 5), "0.00000")

        txtMMX.Text = Format(Math.Round(frmMaster.Flash.GetMX(), 5), "0.00000")
        txtMMY.Text = Format(Math.Round(frmMaster.Flash.GetMY(), 5), "0.00000")
        txtMMZ.Text = Format(Math.Round(frmMaster.Flash.GetMZ(), 5), "0.00000")
        txtDegA1.Text = Format(AngleA, "0.0000")

        txtInchesX.Text = Format(Math.Round(frmMaster.Flash.GetMX() / 25.4, 5), "0.00000")
        txtInchesY.Text = Format(Math.Round(frmMaster.Flash.GetMY() / 25.4, 5), "0.00000")
        txtInchesZ.Text = Format(Math.Round(frmMaster.Flash.GetMZ() / 25.4, 5), "0.00000")
        txtDegA2.Text = Format(AngleA, "0.0000")

        ' The layout is reset to its compact size first, so calling ShowWarnings more than once
        ' gives the same result.
        HideWarnings()
        If WarningTestX() = True Then
            lblWarningX.Visible = True
            ShowWarnings()
        End If
        If WarningTestY() = True Then
            lblWarningY.Visible = True
            ShowWarnings()
        End If
        If WarningTestZ() = True Then
            lblWarningZ.Visible = True
            ShowWarnings()
        End If
        If WarningTestA() = True Then
            lblWarningA.Visible = True
            ShowWarnings()
        End If
    End Sub
    Private Sub HideWarnings()
        lblWarningX.Visible = False
        lblWarningY.Visible = False
        lblWarningZ.Visible = False
        lblWarningA.Visible = False
        lblWarning.Visible = False
        butOK.Top = 156
        butOK.Left = 95
        Me.Height = 215
        Me.Width = 290
    End Sub
    Private Sub ShowWarnings()
        lblWarning.Visible = True
        butOK.Top = 192
        butOK.Left = 141
        Me.Height = 248
        Me.Width = 382
    End Sub
    Private Sub butOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOK.Click
        Me.Close()
    End Sub
    Private Function WarningTestX() As Boolean
        ' The limit is 100 steps, which is 0.4 units. The comparison is strict, so exactly 0.4
        ' does not warn.
        If Math.Abs(frmMaster.Flash.GetMX() / 0.004) > 100 Then
            WarningTestX = True
        Else
            WarningTestX = False
        End If
    End Function
    Private Function WarningTestY() As Boolean
        If Math.Abs(frmMaster.Flash.GetMY() / 0.004) > 100 Then
            WarningTestY = True
        Else
            WarningTestY = False
        End If
    End Function
    Private Function WarningTestZ() As Boolean
        If Math.Abs(frmMaster.Flash.GetMZ() / 0.004) > 100 Then
            WarningTestZ = True
        Else
            WarningTestZ = False
        End If
    End Function
    Private Function WarningTestA() As Boolean
        Dim A As Double

        ' The angle is wrapped and rounded the same way as in the load handler, so the warning
        ' matches the value the form displays.
        A = frmMaster.Flash.GetMA
        Do Until A < 180
            A = A - 360
        Loop
        Do Until A >= -180
            A = A + 360
        Loop
        A = Math.Round(A, 3)

        ' A limit of 100 steps at 0.012° per step is 1.2°.
        If Math.Abs(A / 0.012) > 100 Then
            WarningTestA = True
        Else
            WarningTestA = False
        End If
    End Function
    Public Function WarningTest() As Boolean
        ' VB's Or does not short-circuit, so all four checks always run.
        WarningTest = WarningTestX() Or WarningTestY() Or WarningTestZ() Or WarningTestA()
    End Function
End Class
