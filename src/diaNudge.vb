''' <summary>
''' Lets the operator shift the X position in small steps, then either commit the summed shift to
''' the stored calibration or discard it. Four speed levels, chosen with the minus and plus labels,
''' set the step size through SetNudgeSpeed. Each press on the x- or x+ label sends one jog move of
''' that step through frmMaster.Flash and adds it, signed, to a running total. OK applies that total
''' to MainCenter3.X and to the program X coordinate, saves calibrations and hides the form, while
''' Cancel only clears the total and hides. The jog labels use their Tag as an index into
''' frmMaster.arrJogE to tell whether that direction is enabled, and the clickable labels swap
''' between hover, pressed and released images.
''' </summary>
Public Class diaNudge

    'integer = index to speed variable
    Public intNudgeSpeedIndex As Int32
    'double = amount of one nudge step and total nudged distance
    Private nudgeAmountInc As Double
    ''' <summary>
    ''' Signed running sum of all nudges since the last Load, OK or Cancel: x- subtracts the current
    ''' step and x+ adds it.
    ''' </summary>
    Private nudgeAmountTotal As Double

    Private Sub diaNudge_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs only on the first show of an instance. OK and Cancel hide the form rather than
        ' close it, so a reused instance keeps its step size; they clear the total.
        intNudgeSpeedIndex = 2
        SetNudgeSpeed()
        nudgeAmountTotal = 0
        LogWrite("Nudge opened", ELogMessageType.lmtInformation)
    End Sub

    Private Sub diaNudge_FormClosed(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Fires only on a real close of the form, not on the Hide calls made by OK and Cancel.
        LogWrite("Nudge closed", ELogMessageType.lmtInformation)
    End Sub

    Private Sub lblSpeedMinus_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpeedMinus.MouseEnter
        lblSpeedMinus.Image = My.Resources.SpeedSlower2
    End Sub

    Private Sub lblSpeedMinus_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpeedMinus.MouseLeave
        lblSpeedMinus.Image = My.Resources.SpeedSlower1
    End Sub

    Private Sub lblSpeedMinus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedMinus.MouseDown
        lblSpeedMinus.Image = My.Resources.SpeedSlower3
    End Sub

    Private Sub lblSpeedMinus_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedMinus.MouseUp
        lblSpeedMinus.Image = My.Resources.SpeedSlower2
        ' Steps down one level and clamps at 0: from index 0 the decrement gives -1, which is
        ' reset to 0, so the step stays 0.004.
        intNudgeSpeedIndex -= 1
        If intNudgeSpeedIndex = -1 Then
            intNudgeSpeedIndex = 0
        End If
        SetNudgeSpeed()
    End Sub

    'the speed of jogging
    Private Sub lblSpeedPlus_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpeedPlus.MouseEnter
        lblSpeedPlus.Image = My.Resources.SpeedFaster2
    End Sub

    Private Sub lblSpeedPlus_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSpeedPlus.MouseLeave
        lblSpeedPlus.Image = My.Resources.SpeedFaster1
    End Sub

    Private Sub lblSpeedPlus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedPlus.MouseDown
        lblSpeedPlus.Image = My.Resources.SpeedFaster3
    End Sub

    Private Sub lblSpeedPlus_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedPlus.MouseUp
        lblSpeedPlus.Image = My.Resources.SpeedFaster2
        ' Clamps at 3: from index 3 the increment gives 4, which is reset to 3, so the step stays
        ' 0.1.
        intNudgeSpeedIndex += 1
        If intNudgeSpeedIndex = 4 Then
            intNudgeSpeedIndex = 3
        End If
        SetNudgeSpeed()
    End Sub

    'updates the label to show what speed is selected and sets the nudge step
    Public Sub SetNudgeSpeed()
        ' Maps index 0 to 3 onto steps of 0.004, 0.01, 0.05 and 0.1 with matching images. The
        ' index is public, and a value outside that range matches no case, leaving both image and
        ' step unchanged.
        Select Case intNudgeSpeedIndex
            Case 0
                lblSpeedText.Image = My.Resources.SpeedSLOW
                nudgeAmountInc = 0.004
            Case 1
                lblSpeedText.Image = My.Resources.SpeedMedSLOW
                nudgeAmountInc = 0.01
            Case 2
                lblSpeedText.Image = My.Resources.SpeedMedFAST
                nudgeAmountInc = 0.05
            Case 3
                lblSpeedText.Image = My.Resources.SpeedFAST
                nudgeAmountInc = 0.1
        End Select
    End Sub

    Private Sub lblJog_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblXmin.MouseEnter, lblXpos.MouseEnter
        ' The sender's Tag is 0 for x- and 1 for x+, and it indexes frmMaster.arrJogE, so a
        ' disabled direction gets no hover image.
        If frmMaster.arrJogE(sender.tag) = True Then
            Select Case sender.tag
                Case 0 'x-
                    sender.Image = My.Resources.ControlsLEFT_JOG_2
                Case 1 'x+
                    sender.Image = My.Resources.ControlsRIGHT_JOG_2
            End Select
        End If
    End Sub

    Private Sub lblJog_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblXmin.MouseLeave, lblXpos.MouseLeave
        ' Unlike hover, leaving sets an image in both states: the jog idle image when enabled, and
        ' the plain arrow when disabled.
        If frmMaster.arrJogE(sender.tag) = True Then
            Select Case sender.tag
                Case 0 'x-
                    sender.Image = My.Resources.ControlsLEFT_JOG_1
                Case 1 'x+
                    sender.Image = My.Resources.ControlsRIGHT_JOG_1
            End Select
        Else
            Select Case sender.tag
                Case 0
                    sender.image = My.Resources.ControlsLEFT
                Case 1
                    sender.image = My.Resources.ControlsRIGHT
            End Select
        End If
    End Sub

    Private Sub lblJog_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblXmin.MouseDown, lblXpos.MouseDown
        ' A press on a disabled direction does nothing, so neither the total nor the machine
        ' moves.
        If frmMaster.arrJogE(sender.tag) = True Then
            Select Case sender.tag
                Case 0 'x-
                    sender.Image = My.Resources.ControlsLEFT_JOG_3
                    ' The total changes with the opposite sign to the distance sent to JogMove: x-
                    ' subtracts the step here but passes +step, and x+ does the reverse. At index
                    ' 2, two x+ presses leave the total at 0.1 after two moves of -0.05.
                    nudgeAmountTotal -= nudgeAmountInc
                    ' TaskNow is set before the move is issued.
                    TaskNow = ETasks.Nudge
                    frmMaster.Flash.JogMove(3, nudgeAmountInc, 0, 0, 0, 1, 800, 800)
                Case 1 'x+
                    sender.Image = My.Resources.ControlsRIGHT_JOG_3
                    nudgeAmountTotal += nudgeAmountInc
                    TaskNow = ETasks.Nudge
                    frmMaster.Flash.JogMove(3, -nudgeAmountInc, 0, 0, 0, 1, 800, 800)
            End Select
        End If
    End Sub

    Private Sub lblJog_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblXmin.MouseUp, lblXpos.MouseUp
        ' Matches the leave handler, except that an enabled label returns to its hover image
        ' because the pointer is still over it.
        If frmMaster.arrJogE(sender.tag) = True Then
            Select Case sender.tag
                Case 0 'x-
                    sender.Image = My.Resources.ControlsLEFT_JOG_2
                Case 1 'x+
                    sender.Image = My.Resources.ControlsRIGHT_JOG_2
            End Select
        Else
            Select Case sender.tag
                Case 0
                    sender.image = My.Resources.ControlsLEFT
                Case 1
                    sender.image = My.Resources.ControlsRIGHT
            End Select
        End If
    End Sub

    Private Sub lblOK_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOK.MouseEnter
        lblOK.Image = My.Resources.Ok_2
    End Sub

    Private Sub lblOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOK.MouseLeave
        lblOK.Image = My.Resources.Ok_1
    End Sub

    Private Sub lblOK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOK.MouseDown
        lblOK.Image = My.Resources.Ok_3
    End Sub

    Private Sub lblOK_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblOK.MouseUp
        lblOK.Image = My.Resources.Ok_2
        ' The total is subtracted from the center but added to the program coordinate below. With
        ' a total of 0.1 and MainCenter3.X at 10, both MainCenter3Cal.X and MainCenter3.X become
        ' 9.9, and the program X becomes dProg.X + 0.1.
        MainCenter3Cal.X = MainCenter3.X - nudgeAmountTotal
        MainCenter3.X = MainCenter3Cal.X
        LogWrite(ELogVariable.lvMainCenter3X)
        LogWrite("Nudge OK", ELogMessageType.lmtInformation)
        ' Runs after both center values hold the new X.
        SaveAndSetCalibrations(False)
        frmMaster.Flash.SetProgramCoordinates(dProg.X + nudgeAmountTotal, dProg.Y, dProg.Z, dProg.A)
        ' Cleared only after its last use above; since Load does not run again for a hidden form,
        ' this reset is what makes a reopened dialog start from zero.
        nudgeAmountTotal = 0
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub lblCancel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancel.MouseEnter
        lblCancel.Image = My.Resources.Cancel_2
    End Sub

    Private Sub lblCancel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancel.MouseLeave
        lblCancel.Image = My.Resources.Cancel_1
    End Sub

    Private Sub lblCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCancel.MouseDown
        lblCancel.Image = My.Resources.Cancel_3
    End Sub

    Private Sub lblCancel_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblCancel.MouseUp
        lblCancel.Image = My.Resources.Cancel_2
        LogWrite("Nudge canceled", ELogMessageType.lmtInformation)
        ' No calibration or program coordinate is changed, and the jog moves already sent are left
        ' as they are.
        nudgeAmountTotal = 0
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

End Class
