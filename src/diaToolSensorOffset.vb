''' <summary>
''' Lets the operator teach and recall a vertical and a horizontal tool sensor offset, and jog the
''' machine by hand between them. Each label acts as a button whose image cycles through idle (1),
''' hover (2) and pressed (3) states as the mouse leaves, enters and presses. The Show handlers move
''' the machine to a fixed nominal position plus the stored offset. The Set handlers store the
''' current machine position minus those same nominal values, so Set followed by Show returns to the
''' taught spot. Speed and direction labels forward to frmMaster.SetJogSpeed, JogStart and JogStop,
''' gated by frmMaster.arrJogE.
''' </summary>
Public Class diaToolSensorOffset

#Region "Functions/Procedures"

    Private Sub lblShowHToolSensorPosition_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowHToolSensorPosition.MouseEnter
        Me.lblShowHToolSensorPosition.Image = My.Resources.HShow2
    End Sub

    Private Sub lblShowHToolSensorPosition_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowHToolSensorPosition.MouseLeave
        Me.lblShowHToolSensorPosition.Image = My.Resources.HShow1
    End Sub

    Private Sub lblShowHToolSensorPosition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblShowHToolSensorPosition.MouseDown
        Me.lblShowHToolSensorPosition.Image = My.Resources.HShow3

        ' The move is issued only when TaskNow is Finished, and TaskNow is switched to JoggingInc
        ' at once, so further presses only change the image until TaskNow becomes Finished again.
        If TaskNow = ETasks.Finished Then

            Me.picCalibrationAxis.Image = My.Resources.PositionH

            TaskNow = ETasks.JoggingInc

            ' The Y and Z targets are the nominal -85.5 and -155 shifted by InitialCalOffset2, the
            ' same nominals subtracted in lblSetHToolSensorPosition_MouseDown, while the 80
            ' carries no offset. Example: a taught Y of -84.0 stored an offset of 1.5, so the
            ' target is -85.5 + 1.5 = -84.0.
            frmMaster.Flash.JogMove(1, 80, -85.5 + InitialCalOffset2.Y, -155 + InitialCalOffset2.Z, 0, 0, 600, 360)

        End If
    End Sub

    Private Sub lblShowHToolSensorPosition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblShowHToolSensorPosition.MouseUp
        Me.lblShowHToolSensorPosition.Image = My.Resources.HShow2
    End Sub

    Private Sub lblShowVToolSensorPosition_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowVToolSensorPosition.MouseEnter
        Me.lblShowVToolSensorPosition.Image = My.Resources.VShow2
    End Sub

    Private Sub lblShowVToolSensorPosition_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblShowVToolSensorPosition.MouseLeave
        Me.lblShowVToolSensorPosition.Image = My.Resources.VShow1
    End Sub

    Private Sub lblShowVToolSensorPosition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblShowVToolSensorPosition.MouseDown
        Me.lblShowVToolSensorPosition.Image = My.Resources.VShow3

        ' The same Finished-to-JoggingInc gate as the horizontal Show button keeps a second press
        ' from issuing another move.
        If TaskNow = ETasks.Finished Then

            Me.picCalibrationAxis.Image = My.Resources.PositionV

            TaskNow = ETasks.JoggingInc

            ' The X and Y targets are the nominal 12 and -10.26 shifted by InitialCalOffset, while
            ' -110 carries no offset. Example: a taught X of 13.2 stored an offset of 1.2, so the
            ' target is 12 + 1.2 = 13.2.
            frmMaster.Flash.JogMove(1, 12 + InitialCalOffset.X, -10.26 + InitialCalOffset.Y, -110, 0, 0, 600, 360)

        End If
    End Sub

    Private Sub lblShowVToolSensorPosition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblShowVToolSensorPosition.MouseUp
        Me.lblShowVToolSensorPosition.Image = My.Resources.VShow2
    End Sub

    Private Sub lblSetVToolSensorPosition_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSetVToolSensorPosition.MouseEnter
        Me.lblSetVToolSensorPosition.Image = My.Resources.VSet2
    End Sub

    Private Sub lblSetVToolSensorPosition_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSetVToolSensorPosition.MouseLeave
        Me.lblSetVToolSensorPosition.Image = My.Resources.VSet1
    End Sub

    Private Sub lblSetVToolSensorPosition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSetVToolSensorPosition.MouseDown
        Me.lblSetVToolSensorPosition.Image = My.Resources.VSet3

        ' Each offset is the current position minus the nominal used by the vertical Show button,
        ' so these constants must change together with that JogMove call. Subtracting -10.26 adds
        ' 10.26, so a GetMY of -10.0 stores 0.26.
        InitialCalOffset.X = frmMaster.Flash.GetMX() - 12
        InitialCalOffset.Y = frmMaster.Flash.GetMY() - -10.26

        ' The new offsets are logged before SaveCalibrations(False) is called, and the event entry
        ' is written only after that call returns.
        LogWrite(ELogVariable.lvInitialCalOffsetX)
        LogWrite(ELogVariable.lvInitialCalOffsetY)

        SaveCalibrations(False)

        LogWrite(ELogEvent.leSetVToolSensorOffset)
    End Sub

    Private Sub lblSetVToolSensorPosition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSetVToolSensorPosition.MouseUp
        Me.lblSetVToolSensorPosition.Image = My.Resources.VSet2
    End Sub

    Private Sub lblSetHToolSensorPosition_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSetHToolSensorPosition.MouseEnter
        Me.lblSetHToolSensorPosition.Image = My.Resources.HSet2
    End Sub

    Private Sub lblSetHToolSensorPosition_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSetHToolSensorPosition.MouseLeave
        Me.lblSetHToolSensorPosition.Image = My.Resources.HSet1
    End Sub

    Private Sub lblSetHToolSensorPosition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSetHToolSensorPosition.MouseDown
        Me.lblSetHToolSensorPosition.Image = My.Resources.HSet3

        ' Only Y and Z are taught for the horizontal position; InitialCalOffset2.X is left as it
        ' was and is not used by the horizontal Show button. Example: a GetMZ of -150 stores -150
        ' - -155 = 5.
        InitialCalOffset2.Y = frmMaster.Flash.GetMY() - -85.5
        InitialCalOffset2.Z = frmMaster.Flash.GetMZ() - -155

        ' As with the vertical Set button, variables are logged before SaveCalibrations(False) and
        ' the event after it.
        LogWrite(ELogVariable.lvInitialCalOffset2Y)
        LogWrite(ELogVariable.lvInitialCalOffset2Z)

        SaveCalibrations(False)

        LogWrite(ELogEvent.leSetHToolSensorOffset)

    End Sub

    Private Sub lblSetHToolSensorPosition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSetHToolSensorPosition.MouseUp
        Me.lblSetHToolSensorPosition.Image = My.Resources.HSet2
    End Sub

    Private Sub lblSpeedMinus_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedMinus.MouseEnter
        Me.lblSpeedMinus.Image = My.Resources.SpeedSlower2
    End Sub

    Private Sub lblSpeedMinus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedMinus.MouseLeave
        Me.lblSpeedMinus.Image = My.Resources.SpeedSlower1
    End Sub

    Private Sub lblSpeedMinus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedMinus.MouseDown
        Me.lblSpeedMinus.Image = My.Resources.SpeedSlower3

        ' intJogSpeedIndex is kept within 0 to 3 by stepping first and clamping after. From 0 it
        ' steps to -1 and is reset to 0.
        intJogSpeedIndex -= 1

        If intJogSpeedIndex = -1 Then
            intJogSpeedIndex = 0
        End If

        ' SetJogSpeed is called even when the index was clamped, so pressing at the limit
        ' reapplies the same speed.
        frmMaster.SetJogSpeed()
    End Sub

    Private Sub lblSpeedMinus_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedMinus.MouseUp
        Me.lblSpeedMinus.Image = My.Resources.SpeedSlower2
    End Sub

    Private Sub lblSpeedPlus_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedPlus.MouseEnter
        Me.lblSpeedPlus.Image = My.Resources.SpeedFaster2
    End Sub

    Private Sub lblSpeedPlus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSpeedPlus.MouseLeave
        Me.lblSpeedPlus.Image = My.Resources.SpeedFaster1
    End Sub

    Private Sub lblSpeedPlus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedPlus.MouseDown
        Me.lblSpeedPlus.Image = My.Resources.SpeedFaster3

        ' From 3 the index steps to 4 and is reset to 3, so the two speed buttons together allow
        ' exactly four steps, 0 to 3.
        intJogSpeedIndex += 1

        If intJogSpeedIndex = 4 Then
            intJogSpeedIndex = 3
        End If

        frmMaster.SetJogSpeed()
    End Sub

    Private Sub lblSpeedPlus_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblSpeedPlus.MouseUp
        Me.lblSpeedPlus.Image = My.Resources.SpeedFaster2
    End Sub

    ''' <summary>
    ''' Each direction label's Tag, 0 to 5, indexes frmMaster.arrJogE and selects its image set.
    ''' sender is used late-bound, so Tag and Image are resolved at run time. A disabled direction
    ''' keeps its image on hover.
    ''' </summary>
    Private Sub lblJog_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblXmin.MouseEnter, lblXpos.MouseEnter, lblYmin.MouseEnter, lblYpos.MouseEnter, lblZmin.MouseEnter, lblZpos.MouseEnter
        If frmMaster.arrJogE(sender.tag) Then
            Select Case sender.tag
                Case 0
                    sender.Image = My.Resources.ControlsLEFT_JOG_2
                Case 1
                    sender.Image = My.Resources.ControlsRIGHT_JOG_2
                Case 2
                    sender.Image = My.Resources.ControlsAWAY_JOG_2
                Case 3
                    sender.Image = My.Resources.ControlsTOWARD_JOG_2
                Case 4
                    sender.Image = My.Resources.ControlsUP_JOG_2
                Case 5
                    sender.Image = My.Resources.ControlsDOWN_JOG_2
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Unlike the hover handler, leaving also covers disabled directions and shows the plain image,
    ''' so a label whose direction was disabled while hovered still reverts.
    ''' </summary>
    Private Sub lblJog_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblXmin.MouseLeave, lblXpos.MouseLeave, lblYmin.MouseLeave, lblYpos.MouseLeave, lblZmin.MouseLeave, lblZpos.MouseLeave

        If frmMaster.arrJogE(sender.tag) Then
            Select Case sender.tag
                Case 0
                    sender.Image = My.Resources.ControlsLEFT_JOG_1
                Case 1
                    sender.Image = My.Resources.ControlsRIGHT_JOG_1
                Case 2
                    sender.Image = My.Resources.ControlsAWAY_JOG_1
                Case 3
                    sender.Image = My.Resources.ControlsTOWARD_JOG_1
                Case 4
                    sender.Image = My.Resources.ControlsUP_JOG_1
                Case 5
                    sender.Image = My.Resources.ControlsDOWN_JOG_1
            End Select
        Else
            Select Case sender.tag
                Case 0
                    sender.Image = My.Resources.ControlsLEFT
                Case 1
                    sender.Image = My.Resources.ControlsRIGHT
                Case 2
                    sender.Image = My.Resources.ControlsAWAY
                Case 3
                    sender.Image = My.Resources.ControlsTOWARD
                Case 4
                    sender.Image = My.Resources.ControlsUP
                Case 5
                    sender.Image = My.Resources.ControlsDOWN
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Jogging starts only for an enabled direction, and the label's Tag is passed to JogStart as
    ''' the direction index.
    ''' </summary>
    Private Sub lblJog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblXmin.MouseDown, lblXpos.MouseDown, lblYmin.MouseDown, lblYpos.MouseDown, lblZmin.MouseDown, lblZpos.MouseDown
        If frmMaster.arrJogE(sender.tag) Then
            Select Case sender.tag
                Case 0
                    sender.Image = My.Resources.ControlsLEFT_JOG_3
                Case 1
                    sender.Image = My.Resources.ControlsRIGHT_JOG_3
                Case 2
                    sender.Image = My.Resources.ControlsAWAY_JOG_3
                Case 3
                    sender.Image = My.Resources.ControlsTOWARD_JOG_3
                Case 4
                    sender.Image = My.Resources.ControlsUP_JOG_3
                Case 5
                    sender.Image = My.Resources.ControlsDOWN_JOG_3
            End Select

            frmMaster.JogStart(sender.tag)
        End If
    End Sub

    ''' <summary>
    ''' The image returns to the hover state for an enabled direction, since the pointer is still
    ''' over the label, or to the plain image for a disabled one.
    ''' </summary>
    Private Sub lblJog_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblXmin.MouseUp, lblXpos.MouseUp, lblYmin.MouseUp, lblYpos.MouseUp, lblZmin.MouseUp, lblZpos.MouseUp
        If frmMaster.arrJogE(sender.tag) Then
            Select Case sender.tag
                Case 0
                    sender.Image = My.Resources.ControlsLEFT_JOG_2
                Case 1
                    sender.Image = My.Resources.ControlsRIGHT_JOG_2
                Case 2
                    sender.Image = My.Resources.ControlsAWAY_JOG_2
                Case 3
                    sender.Image = My.Resources.ControlsTOWARD_JOG_2
                Case 4
                    sender.Image = My.Resources.ControlsUP_JOG_2
                Case 5
                    sender.Image = My.Resources.ControlsDOWN_JOG_2
            End Select
        Else
            Select Case sender.tag
                Case 0
                    sender.Image = My.Resources.ControlsLEFT
                Case 1
                    sender.Image = My.Resources.ControlsRIGHT
                Case 2
                    sender.Image = My.Resources.ControlsAWAY
                Case 3
                    sender.Image = My.Resources.ControlsTOWARD
                Case 4
                    sender.Image = My.Resources.ControlsUP
                Case 5
                    sender.Image = My.Resources.ControlsDOWN
            End Select
        End If

        ' JogStop is called on every release, including releases on disabled directions where
        ' JogStart was never called.
        frmMaster.JogStop()

    End Sub

#End Region

End Class
