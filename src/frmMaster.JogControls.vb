#Region "Class Description"
' ---------------------------------------------------------------------------------------------
' Name:			    frmMaster
' Project:		    BrireTro
' Namespace:	    Matrix_Mill_3._0
' Inherits:         Form
'
' Control Panel for manual control of the CCM.
'
' Functions:
'   lblGo_MouseUp           -- Handles Movement.
'   SetJogSpeed             -- Shows the current jog speed.
'   lblJog_MouseEnter       -- Button design change.
'   lblJog_MouseLeave       -- Button design change.
'   lblJog_MouseDown        -- Button design change, starts jog by calling JogStart.
'   lblJog_MouseUp          -- Button design change, stops jog by calling JogStop.
'   SetJogEnable            -- Enables and Disables the Jog Buttons on the GUI.
'
' ---------------------------------------------------------------------------------------------
#End Region

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the manual jog panel: eight direction buttons, plus a Go button that starts a move from
    ''' the typed values. Each direction label's Tag is its index in arrJogE, and that array decides
    ''' whether a press reaches JogStart and which image set shows: plain when disabled, _1 idle, _2
    ''' hover, _3 pressed. SetJogEnable writes arrJogE and redraws the buttons, while the mouse
    ''' handlers only read it. Releasing a direction button always calls JogStop. SetJogSpeed shows
    ''' intJogSpeedIndex on this form and on diaToolSensorOffset, and the Go handler hands off
    ''' through TaskNow and Flash.GetInputLines.
    ''' </summary>
    Private Sub lblGo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblGo.MouseUp
        ' The image is reset before any check, so the button returns to this look even when the
        ' input is rejected or a task is still running.
        lblGo.Image = My.Resources.Go2

        ' Gathers the eight jog text boxes in a fixed order, minus then plus for X, Y, Z and A, so
        ' that IsInputValid receives all of them in one call.
        Dim TB(7) As String
        TB(0) = txtJogXMinus.Text
        TB(1) = txtJogXPlus.Text
        TB(2) = txtJogYMinus.Text
        TB(3) = txtJogYPlus.Text
        TB(4) = txtJogZMinus.Text
        TB(5) = txtJogZPlus.Text
        TB(6) = txtJogAMinus.Text
        TB(7) = txtJogAPlus.Text

        If (IsInputValid(TB) = True) Then
            ' The request is accepted only while TaskNow is ETasks.Finished, and a click during
            ' any other task is dropped, not queued. TaskNow is changed before Flash.GetInputLines
            ' is called, so the new state is already in place when that call runs.
            If TaskNow = ETasks.Finished Then
                TaskNow = ETasks.CheckIncJog
                Flash.GetInputLines()
            End If
        End If


    End Sub


    ''' <summary>
    ''' Maps intJogSpeedIndex 0 to 3, slow to fast, onto the same image on this form and on
    ''' diaToolSensorOffset, so both show one speed. Any other value leaves both images as they
    ''' were.
    ''' </summary>
    Public Sub SetJogSpeed()
        Select Case intJogSpeedIndex
            Case 0
                lblSpeedText.Image = My.Resources.SpeedSLOW
                diaToolSensorOffset.lblSpeedText.Image = My.Resources.SpeedSLOW
            Case 1
                lblSpeedText.Image = My.Resources.SpeedMedSLOW
                diaToolSensorOffset.lblSpeedText.Image = My.Resources.SpeedMedSLOW
            Case 2
                lblSpeedText.Image = My.Resources.SpeedMedFAST
                diaToolSensorOffset.lblSpeedText.Image = My.Resources.SpeedMedFAST
            Case 3
                lblSpeedText.Image = My.Resources.SpeedFAST
                diaToolSensorOffset.lblSpeedText.Image = My.Resources.SpeedFAST
        End Select
    End Sub

    ''' <summary>
    ''' Only enabled buttons get the hover look (_2), and a disabled button keeps its plain image.
    ''' sender.Tag is both the arrJogE index and the key that picks the image, so Tag 0 gives LEFT
    ''' and Tag 7 gives CLOCKWISE.
    ''' </summary>
    Private Sub lblJog_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblXmin.MouseEnter, lblYmin.MouseEnter, lblZmin.MouseEnter, lblAmin.MouseEnter, lblXpos.MouseEnter, lblYpos.MouseEnter, lblZpos.MouseEnter, lblAPos.MouseEnter
        If arrJogE(sender.tag()) = True Then
            Select Case sender.tag()
                Case Is = 0
                    sender.Image = My.Resources.ControlsLEFT_JOG_2
                Case Is = 1
                    sender.Image = My.Resources.ControlsRIGHT_JOG_2
                Case Is = 2
                    sender.Image = My.Resources.ControlsAWAY_JOG_2
                Case Is = 3
                    sender.Image = My.Resources.ControlsTOWARD_JOG_2
                Case Is = 4
                    sender.Image = My.Resources.ControlsUP_JOG_2
                Case Is = 5
                    sender.Image = My.Resources.ControlsDOWN_JOG_2
                Case Is = 6
                    sender.Image = My.Resources.ControlsCOUNTERCW_JOG_2
                Case Is = 7
                    sender.Image = My.Resources.ControlsCLOCKWISE_JOG_2
            End Select
        End If

    End Sub
    ''' <summary>
    ''' On leave, enabled buttons go back to the idle enabled look (_1) and disabled ones get the
    ''' plain image. A button disabled while the pointer was over it therefore still ends up drawn
    ''' as disabled.
    ''' </summary>
    Private Sub lblJog_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblXmin.MouseLeave, lblYmin.MouseLeave, lblZmin.MouseLeave, lblAmin.MouseLeave, lblXpos.MouseLeave, lblYpos.MouseLeave, lblZpos.MouseLeave, lblAPos.MouseLeave
        If arrJogE(sender.tag()) = True Then
            Select Case sender.tag()
                Case Is = 0
                    sender.Image = My.Resources.ControlsLEFT_JOG_1
                Case Is = 1
                    sender.Image = My.Resources.ControlsRIGHT_JOG_1
                Case Is = 2
                    sender.Image = My.Resources.ControlsAWAY_JOG_1
                Case Is = 3
                    sender.Image = My.Resources.ControlsTOWARD_JOG_1
                Case Is = 4
                    sender.Image = My.Resources.ControlsUP_JOG_1
                Case Is = 5
                    sender.Image = My.Resources.ControlsDOWN_JOG_1
                Case Is = 6
                    sender.Image = My.Resources.ControlsCOUNTERCW_JOG_1
                Case Is = 7
                    sender.Image = My.Resources.ControlsCLOCKWISE_JOG_1
            End Select
        Else
            Select Case sender.tag()
                Case Is = 0
                    sender.Image = My.Resources.ControlsLEFT
                Case Is = 1
                    sender.Image = My.Resources.ControlsRIGHT
                Case Is = 2
                    sender.Image = My.Resources.ControlsAWAY
                Case Is = 3
                    sender.Image = My.Resources.ControlsTOWARD
                Case Is = 4
                    sender.Image = My.Resources.ControlsUP
                Case Is = 5
                    sender.Image = My.Resources.ControlsDOWN
                Case Is = 6
                    sender.Image = My.Resources.ControlsCOUNTERCW
                Case Is = 7
                    sender.Image = My.Resources.ControlsCLOCKWISE
            End Select
        End If

    End Sub
    ''' <summary>
    ''' The pressed look (_3) and JogStart happen only when arrJogE allows that direction. For
    ''' example, Tag 3 shows TOWARD_JOG_3 and calls JogStart(3). A press on a disabled button
    ''' changes nothing.
    ''' </summary>
    Private Sub lblJog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblXmin.MouseDown, lblYmin.MouseDown, lblZmin.MouseDown, lblAmin.MouseDown, lblXpos.MouseDown, lblYpos.MouseDown, lblZpos.MouseDown, lblAPos.MouseDown
        If arrJogE(sender.tag()) = True Then
            Select Case sender.tag()
                Case Is = 0
                    sender.Image = My.Resources.ControlsLEFT_JOG_3
                Case Is = 1
                    sender.Image = My.Resources.ControlsRIGHT_JOG_3
                Case Is = 2
                    sender.Image = My.Resources.ControlsAWAY_JOG_3
                Case Is = 3
                    sender.Image = My.Resources.ControlsTOWARD_JOG_3
                Case Is = 4
                    sender.Image = My.Resources.ControlsUP_JOG_3
                Case Is = 5
                    sender.Image = My.Resources.ControlsDOWN_JOG_3
                Case Is = 6
                    sender.Image = My.Resources.ControlsCOUNTERCW_JOG_3
                Case Is = 7
                    sender.Image = My.Resources.ControlsCLOCKWISE_JOG_3
            End Select
            JogStart(sender.tag())
        End If
    End Sub
    ''' <summary>
    ''' Uses the same image choice as MouseLeave, except that enabled buttons return to the hover
    ''' look (_2) because the pointer is still over them.
    ''' </summary>
    Private Sub lblJog_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblXmin.MouseUp, lblYmin.MouseUp, lblZmin.MouseUp, lblAmin.MouseUp, lblXpos.MouseUp, lblYpos.MouseUp, lblZpos.MouseUp, lblAPos.MouseUp
        If arrJogE(sender.tag()) = True Then
            Select Case sender.tag()
                Case Is = 0
                    sender.Image = My.Resources.ControlsLEFT_JOG_2
                Case Is = 1
                    sender.Image = My.Resources.ControlsRIGHT_JOG_2
                Case Is = 2
                    sender.Image = My.Resources.ControlsAWAY_JOG_2
                Case Is = 3
                    sender.Image = My.Resources.ControlsTOWARD_JOG_2
                Case Is = 4
                    sender.Image = My.Resources.ControlsUP_JOG_2
                Case Is = 5
                    sender.Image = My.Resources.ControlsDOWN_JOG_2
                Case Is = 6
                    sender.Image = My.Resources.ControlsCOUNTERCW_JOG_2
                Case Is = 7
                    sender.Image = My.Resources.ControlsCLOCKWISE_JOG_2
            End Select
        Else
            Select Case sender.tag()
                Case Is = 0
                    sender.Image = My.Resources.ControlsLEFT
                Case Is = 1
                    sender.Image = My.Resources.ControlsRIGHT
                Case Is = 2
                    sender.Image = My.Resources.ControlsAWAY
                Case Is = 3
                    sender.Image = My.Resources.ControlsTOWARD
                Case Is = 4
                    sender.Image = My.Resources.ControlsUP
                Case Is = 5
                    sender.Image = My.Resources.ControlsDOWN
                Case Is = 6
                    sender.Image = My.Resources.ControlsCOUNTERCW
                Case Is = 7
                    sender.Image = My.Resources.ControlsCLOCKWISE
            End Select


        End If
        ' Called outside the enabled check, so releasing the button stops the jog even if the
        ' button was disabled while it was held.
        JogStop()
    End Sub


    ''' <summary>
    ''' Mode 0 disables all eight directions, mode 1 enables only indices 0 and 1 (lblXmin and
    ''' lblXpos), and mode 2 enables all of them. Any other mode leaves arrJogE unchanged but still
    ''' redraws the buttons below.
    ''' </summary>
    Public Sub SetJogEnable(ByVal intMode As Integer)
        Select Case intMode
            Case Is = 0
                arrJogE(0) = False
                arrJogE(1) = False
                arrJogE(2) = False
                arrJogE(3) = False
                arrJogE(4) = False
                arrJogE(5) = False
                arrJogE(6) = False
                arrJogE(7) = False
            Case Is = 1
                arrJogE(0) = True                               'JOG LEFT
                arrJogE(1) = True                               'JOG RIGHT
                arrJogE(2) = False
                arrJogE(3) = False
                arrJogE(4) = False
                arrJogE(5) = False
                arrJogE(6) = False
                arrJogE(7) = False
            Case Is = 2
                arrJogE(0) = True
                arrJogE(1) = True
                arrJogE(2) = True
                arrJogE(3) = True
                arrJogE(4) = True
                arrJogE(5) = True
                arrJogE(6) = True
                arrJogE(7) = True
        End Select

        ' Redraws every button from arrJogE after the mode switch. The index-to-label pairing here
        ' (0 lblXmin, 1 lblXpos, 2 lblYmin, 3 lblYpos, 4 lblZmin, 5 lblZpos, 6 lblAmin, 7 lblAPos)
        ' matches the images the mouse handlers pick per Tag, so each label's Tag must equal its
        ' index here.
        If arrJogE(0) = True Then
            lblXmin.Image = My.Resources.ControlsLEFT_JOG_1
        Else
            lblXmin.Image = My.Resources.ControlsLEFT
        End If

        If arrJogE(1) = True Then
            lblXpos.Image = My.Resources.ControlsRIGHT_JOG_1
        Else
            lblXpos.Image = My.Resources.ControlsRIGHT
        End If

        If arrJogE(2) = True Then
            lblYmin.Image = My.Resources.ControlsAWAY_JOG_1
        Else
            lblYmin.Image = My.Resources.ControlsAWAY
        End If

        If arrJogE(3) = True Then
            lblYpos.Image = My.Resources.ControlsTOWARD_JOG_1
        Else
            lblYpos.Image = My.Resources.ControlsTOWARD
        End If

        If arrJogE(4) = True Then
            lblZmin.Image = My.Resources.ControlsUP_JOG_1
        Else
            lblZmin.Image = My.Resources.ControlsUP
        End If

        If arrJogE(5) = True Then
            lblZpos.Image = My.Resources.ControlsDOWN_JOG_1
        Else
            lblZpos.Image = My.Resources.ControlsDOWN
        End If

        If arrJogE(6) = True Then
            lblAmin.Image = My.Resources.ControlsCOUNTERCW_JOG_1
        Else
            lblAmin.Image = My.Resources.ControlsCOUNTERCW
        End If

        ' The last button follows the same rule as the rest: the _1 idle image when enabled, which
        ' is the image MouseLeave restores, and the plain image otherwise.
        If arrJogE(7) = True Then
            lblAPos.Image = My.Resources.ControlsCLOCKWISE_JOG_1
        Else
            lblAPos.Image = My.Resources.ControlsCLOCKWISE
        End If
    End Sub


End Class
