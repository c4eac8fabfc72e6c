''' <summary>
''' Lets an operator compare and edit eight live spindle offsets against their calibrated
''' counterparts: X, Y, Z and A of MainCenter1, X and A of MainCenter3, and Y and Z of MainCenter2,
''' set against the matching MainCenter1Cal, MainCenter3Cal and MainCenter2Cal values. Each offset
''' has a calibrated box, an editable live box (Man) and a difference box (Dif). The KeyUp handlers
''' keep Dif = Man - Cal true whichever of the two is typed in. The live offsets change only when
''' Set copies the Man boxes into them or Reset copies the calibrated values over them, and
''' SaveAndSetCalibrations runs only if at least one value really changed.
''' </summary>
Public Class diaManualCalibration

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills all three columns from the stored offsets when the form opens, so the boxes start
    ''' consistent before any key handler runs.
    ''' </summary>
    Private Sub diaManualCalibration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtVSpindleXCal.Text = MainCenter1Cal.X
        txtVSpindleYCal.Text = MainCenter1Cal.Y
        txtVSpindleZCal.Text = MainCenter1Cal.Z
        txtVSpindleACal.Text = MainCenter1Cal.A

        txtVSpindleXHubCal.Text = MainCenter3Cal.X
        txtVSpindleAHubCal.Text = MainCenter3Cal.A

        txtHSpindleYCal.Text = MainCenter2Cal.Y
        txtHSpindleZCal.Text = MainCenter2Cal.Z

        ' Live values and differences are formatted with InvariantCulture so the decimal separator
        ' is a period, the only one Val recognises when these boxes are parsed later; a
        ' comma-decimal culture would otherwise make Val read "1,5" as 1.
        txtVSpindleXMan.Text = MainCenter1.X.ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleYMan.Text = MainCenter1.Y.ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleZMan.Text = MainCenter1.Z.ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleAMan.Text = MainCenter1.A.ToString(Globalization.CultureInfo.InvariantCulture)

        txtVSpindleXHubMan.Text = MainCenter3.X.ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleAHubMan.Text = MainCenter3.A.ToString(Globalization.CultureInfo.InvariantCulture)

        txtHSpindleYMan.Text = MainCenter2.Y.ToString(Globalization.CultureInfo.InvariantCulture)
        txtHSpindleZMan.Text = MainCenter2.Z.ToString(Globalization.CultureInfo.InvariantCulture)

        ' Differences come from the stored numbers rather than from parsed text, e.g. live X 10.5
        ' and calibrated X 10 show 0.5.
        txtVSpindleXDif.Text = (MainCenter1.X - MainCenter1Cal.X).ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleYDif.Text = (MainCenter1.Y - MainCenter1Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleZDif.Text = (MainCenter1.Z - MainCenter1Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleADif.Text = (MainCenter1.A - MainCenter1Cal.A).ToString(Globalization.CultureInfo.InvariantCulture)

        txtVSpindleXHubDif.Text = (MainCenter3.X - MainCenter3Cal.X).ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleAHubDif.Text = (MainCenter3.A - MainCenter3Cal.A).ToString(Globalization.CultureInfo.InvariantCulture)

        txtHSpindleYDif.Text = (MainCenter2.Y - MainCenter2Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
        txtHSpindleZDif.Text = (MainCenter2.Z - MainCenter2Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)

        ' Paired with the entry written in FormClosed so the log brackets each session in this
        ' dialog.
        LogWrite("Manual calibration opened", ELogMessageType.lmtInformation)
    End Sub

    Private Sub diaManualCalibration_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        LogWrite("Manual calibration closed", ELogMessageType.lmtInformation)
    End Sub

    ''' <summary>
    ''' Recomputes the difference after every key release, so it tracks partial input; Val reads the
    ''' leading number and stops at the first character it cannot use, giving 0 for an empty box or
    ''' a lone "-", so typing "-" with calibrated X 10 briefly shows -10. Setting the Dif box's Text
    ''' from code raises no KeyUp there, so the two boxes never update each other in a loop.
    ''' </summary>
    Private Sub txtVSpindleXMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleXMan.KeyUp
        txtVSpindleXDif.Text = (Val(txtVSpindleXMan.Text) - MainCenter1Cal.X).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    ''' <summary>
    ''' Cancelling Validating keeps focus in the box until IsInputValid accepts its text; the same
    ''' check guards every Man and Dif box.
    ''' </summary>
    Private Sub txtVSpindleXMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleXMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtVSpindleYMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleYMan.KeyUp
        txtVSpindleYDif.Text = (Val(txtVSpindleYMan.Text) - MainCenter1Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleYMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleYMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtVSpindleZMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleZMan.KeyUp
        txtVSpindleZDif.Text = (Val(txtVSpindleZMan.Text) - MainCenter1Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleZMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleZMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtVSpindleAMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleAMan.KeyUp
        txtVSpindleADif.Text = (Val(txtVSpindleAMan.Text) - MainCenter1Cal.A).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleAMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleAMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    ''' <summary>
    ''' The hub boxes subtract MainCenter3Cal, not MainCenter1Cal, even though they sit beside the
    ''' other vertical-spindle boxes.
    ''' </summary>
    Private Sub txtVSpindleXHubMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleXHubMan.KeyUp
        txtVSpindleXHubDif.Text = (Val(txtVSpindleXHubMan.Text) - MainCenter3Cal.X).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleXHubMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleXHubMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtVSpindleAHubMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleAHubMan.KeyUp
        txtVSpindleAHubDif.Text = (Val(txtVSpindleAHubMan.Text) - MainCenter3Cal.A).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleAHubMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleAHubMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    ''' <summary>
    ''' The horizontal-spindle boxes work against MainCenter2Cal and cover only Y and Z.
    ''' </summary>
    Private Sub txtHSpindleYMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHSpindleYMan.KeyUp
        txtHSpindleYDif.Text = (Val(txtHSpindleYMan.Text) - MainCenter2Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtHSpindleYMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHSpindleYMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtHSpindleZMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHSpindleZMan.KeyUp
        txtHSpindleZDif.Text = (Val(txtHSpindleZMan.Text) - MainCenter2Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtHSpindleZMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHSpindleZMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    ''' <summary>
    ''' Reverse direction: typing a difference rebuilds the live value as difference plus calibrated
    ''' value, e.g. 0.5 with calibrated X 10 gives Man 10.5; the result goes to the text box only,
    ''' not to MainCenter1.
    ''' </summary>
    Private Sub txtVSpindleXDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleXDif.KeyUp
        txtVSpindleXMan.Text = (Val(txtVSpindleXDif.Text) + MainCenter1Cal.X).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleXDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleXDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtVSpindleYDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleYDif.KeyUp
        txtVSpindleYMan.Text = (Val(txtVSpindleYDif.Text) + MainCenter1Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleYDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleYDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtVSpindleZDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleZDif.KeyUp
        txtVSpindleZMan.Text = (Val(txtVSpindleZDif.Text) + MainCenter1Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleZDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleZDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtVSpindleADif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleADif.KeyUp
        txtVSpindleAMan.Text = (Val(txtVSpindleADif.Text) + MainCenter1Cal.A).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleADif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleADif.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    ''' <summary>
    ''' Hub difference mapped back onto MainCenter3Cal.X.
    ''' </summary>
    Private Sub txtVSpindleXHubDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleXHubDif.KeyUp
        txtVSpindleXHubMan.Text = (Val(txtVSpindleXHubDif.Text) + MainCenter3Cal.X).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleXHubDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleXHubDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtVSpindleAHubDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleAHubDif.KeyUp
        txtVSpindleAHubMan.Text = (Val(txtVSpindleAHubDif.Text) + MainCenter3Cal.A).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtVSpindleAHubDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleAHubDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    ''' <summary>
    ''' Horizontal-spindle difference mapped back onto MainCenter2Cal.
    ''' </summary>
    Private Sub txtHSpindleYDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHSpindleYDif.KeyUp
        txtHSpindleYMan.Text = (Val(txtHSpindleYDif.Text) + MainCenter2Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtHSpindleYDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHSpindleYDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    Private Sub txtHSpindleZDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHSpindleZDif.KeyUp
        txtHSpindleZMan.Text = (Val(txtHSpindleZDif.Text) + MainCenter2Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Sub txtHSpindleZDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHSpindleZDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)
    End Sub

    ''' <summary>
    ''' Starts a jog only when TaskNow is Finished, and sets TaskNow before calling JogMove, so
    ''' further clicks are ignored until other code returns it to Finished. The A target is the
    ''' value typed in the Man box, not the stored MainCenter1.A, so a position can be shown before
    ''' Set is pressed.
    ''' </summary>
    Private Sub butVSpindleAShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butVSpindleAShow.Click
        If TaskNow = ETasks.Finished Then
            TaskNow = ETasks.MovingToHome
            frmMaster.Flash.JogMove(1, 0, 0, 0, Val(txtVSpindleAMan.Text), 0, 600, 1000)
        End If
    End Sub

    ''' <summary>
    ''' Same guarded jog, using the hub A value typed in txtVSpindleAHubMan.
    ''' </summary>
    Private Sub butVSpindleAHubShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butVSpindleAHubShow.Click
        If TaskNow = ETasks.Finished Then
            TaskNow = ETasks.MovingToHome
            frmMaster.Flash.JogMove(1, 0, 0, 0, Val(txtVSpindleAHubMan.Text), 0, 600, 1000)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every live offset with its calibrated value, redisplays the live boxes and zeroes
    ''' the differences, saving only if something was actually different.
    ''' </summary>
    Private Sub butReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butReset.Click
        Dim changed As Boolean = False

        ' Or, unlike OrElse, always evaluates both sides, so every HasChanged call runs and
        ' performs its assignment even after changed is already True; OrElse would skip the later
        ' copies.
        changed = changed Or HasChanged(MainCenter1.X, MainCenter1Cal.X)
        changed = changed Or HasChanged(MainCenter1.Y, MainCenter1Cal.Y)
        changed = changed Or HasChanged(MainCenter1.Z, MainCenter1Cal.Z)
        changed = changed Or HasChanged(MainCenter1.A, MainCenter1Cal.A)

        changed = changed Or HasChanged(MainCenter3.X, MainCenter3Cal.X)
        changed = changed Or HasChanged(MainCenter3.A, MainCenter3Cal.A)

        changed = changed Or HasChanged(MainCenter2.Y, MainCenter2Cal.Y)
        changed = changed Or HasChanged(MainCenter2.Z, MainCenter2Cal.Z)

        ' The live boxes are refreshed from the offsets just written, so they show the calibrated
        ' values in invariant format.
        txtVSpindleXMan.Text = MainCenter1.X.ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleYMan.Text = MainCenter1.Y.ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleZMan.Text = MainCenter1.Z.ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleAMan.Text = MainCenter1.A.ToString(Globalization.CultureInfo.InvariantCulture)

        txtVSpindleXHubMan.Text = MainCenter3.X.ToString(Globalization.CultureInfo.InvariantCulture)
        txtVSpindleAHubMan.Text = MainCenter3.A.ToString(Globalization.CultureInfo.InvariantCulture)

        txtHSpindleYMan.Text = MainCenter2.Y.ToString(Globalization.CultureInfo.InvariantCulture)
        txtHSpindleZMan.Text = MainCenter2.Z.ToString(Globalization.CultureInfo.InvariantCulture)

        ' Every live offset now equals its calibrated value, so every difference is 0.
        For Each box As TextBox In {txtVSpindleXDif, txtVSpindleYDif, txtVSpindleZDif, txtVSpindleADif, txtVSpindleXHubDif, txtVSpindleAHubDif, txtHSpindleYDif, txtHSpindleZDif}
            box.Text = "0"
        Next

        ' With every offset already equal to its calibrated value, no log entry is written and
        ' nothing is saved.
        If changed Then
            LogWrite("Manual calibration reset", ELogMessageType.lmtInformation)
            SaveAndSetCalibrations(False)
        End If
    End Sub

    ''' <summary>
    ''' Copies the eight Man boxes into the live offsets; the calibrated values are not touched, so
    ''' the Dif boxes stay valid as displayed.
    ''' </summary>
    Private Sub butSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSet.Click
        Dim changed As Boolean = False

        ' Val parses the box text directly, so text that IsInputValid never checked, or a trailing
        ' non-numeric part, still becomes a number, and an empty box becomes 0.
        changed = changed Or HasChanged(MainCenter1.X, Val(txtVSpindleXMan.Text))
        changed = changed Or HasChanged(MainCenter1.Y, Val(txtVSpindleYMan.Text))
        changed = changed Or HasChanged(MainCenter1.Z, Val(txtVSpindleZMan.Text))
        changed = changed Or HasChanged(MainCenter1.A, Val(txtVSpindleAMan.Text))

        changed = changed Or HasChanged(MainCenter3.X, Val(txtVSpindleXHubMan.Text))
        changed = changed Or HasChanged(MainCenter3.A, Val(txtVSpindleAHubMan.Text))

        changed = changed Or HasChanged(MainCenter2.Y, Val(txtHSpindleYMan.Text))
        changed = changed Or HasChanged(MainCenter2.Z, Val(txtHSpindleZMan.Text))

        ' SaveAndSetCalibrations is called only when at least one offset differed from its box, so
        ' pressing Set twice saves once.
        If changed Then
            LogWrite("Manual calibration set", ELogMessageType.lmtInformation)
            SaveAndSetCalibrations(False)
        End If
    End Sub

    ''' <summary>
    ''' Compares and assigns in one call: because valLHS is ByRef, the assignment writes back into
    ''' the argument passed, so callers such as MainCenter1.X take the new value. It returns True
    ''' only when the values differed, which lets the callers collect one changed flag across all
    ''' eight offsets.
    ''' </summary>
    Private Function HasChanged(ByRef valLHS As Object, ByVal valRHS As Object) As Boolean
        ' With both sides typed Object, <> is resolved at run time from the actual values, so a
        ' Double offset is compared numerically with the Double from Val.
        If valLHS <> valRHS Then
            valLHS = valRHS
            Return True
        Else
            Return False
        End If
    End Function
End Class
