''' <summary>
''' Lets the user set the Y and Z of MainCenter1 against the calibrated reference MainCenter1Cal,
''' either as an absolute value or as an offset from that reference. Each axis has an absolute box
''' and a difference box, and KeyUp handlers keep the two in step. Validating handlers keep focus in
''' a box until IsInputValid accepts its text. Set copies the absolute boxes into MainCenter1, and
''' Reset copies MainCenter1Cal back into it. Both go through HasChanged, so logging and
''' SaveAndSetCalibrations run only when at least one axis actually changed.
''' </summary>
Public Class diaManualCalibrationYZ

    ''' <summary>
    ''' The difference boxes show MainCenter1 minus MainCenter1Cal, so a Y of 12.5 against a
    ''' calibrated 10 shows 2.5.
    ''' </summary>
    Private Sub diaManualCalibrationYZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Display current values
        Me.txtVSpindleYCal.Text = MainCenter1Cal.Y
        Me.txtVSpindleZCal.Text = MainCenter1Cal.Z
        Me.txtVSpindleYMan.Text = MainCenter1.Y.ToString(Globalization.CultureInfo.InvariantCulture)
        Me.txtVSpindleZMan.Text = MainCenter1.Z.ToString(Globalization.CultureInfo.InvariantCulture)
        Me.txtVSpindleYDif.Text = (MainCenter1.Y - MainCenter1Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
        Me.txtVSpindleZDif.Text = (MainCenter1.Z - MainCenter1Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)

        'Logging
        LogWrite("Manual calibration (Y & Z) opened", modLogging.ELogMessageType.lmtInformation)
    End Sub
    Private Sub diaManualCalibrationYZ_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'Logging
        LogWrite("Manual calibration (Y & Z) closed", modLogging.ELogMessageType.lmtInformation)
    End Sub

#Region "Textbox Processing"
    Private Sub txtVSpindleYMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleYMan.KeyUp
        ' Val reads leading numeric text with a period decimal and gives 0 for empty or
        ' non-numeric text, so clearing the box shows the negated calibrated value. Setting Text
        ' in code raises no KeyUp, so the paired handler does not fire back.
        Me.txtVSpindleYDif.Text = (Val(Me.txtVSpindleYMan.Text) - MainCenter1Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub
    Private Sub txtVSpindleYMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleYMan.Validating
        ' Cancelling keeps focus here until IsInputValid accepts the text; all four editable boxes
        ' use the same check.
        e.Cancel = Not IsInputValid(sender.Text)  'Validate input value
    End Sub
    Private Sub txtVSpindleZMan_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleZMan.KeyUp
        Me.txtVSpindleZDif.Text = (Val(Me.txtVSpindleZMan.Text) - MainCenter1Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub
    Private Sub txtVSpindleZMan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleZMan.Validating
        e.Cancel = Not IsInputValid(sender.Text)  'Validate input value
    End Sub

    Private Sub txtVSpindleYDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleYDif.KeyUp
        ' This is the inverse of the absolute-box handler: absolute equals offset plus calibrated,
        ' so typing 1.5 with a calibrated Y of 10 writes 11.5.
        Me.txtVSpindleYMan.Text = (Val(Me.txtVSpindleYDif.Text) + MainCenter1Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub
    Private Sub txtVSpindleYDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleYDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)  'Validate input value
    End Sub
    Private Sub txtVSpindleZDif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVSpindleZDif.KeyUp
        Me.txtVSpindleZMan.Text = (Val(Me.txtVSpindleZDif.Text) + MainCenter1Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)
    End Sub
    Private Sub txtVSpindleZDif_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVSpindleZDif.Validating
        e.Cancel = Not IsInputValid(sender.Text)  'Validate input value
    End Sub

#End Region

#Region "Button Processing"
    Private Sub butReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReset.Click
        Dim Changed As Boolean = False
        ' Or is used rather than OrElse, so both calls run and each axis is overwritten with its
        ' calibrated value even after the first one reports a change.
        Changed = Changed Or HasChanged(MainCenter1.Y, MainCenter1Cal.Y)
        Changed = Changed Or HasChanged(MainCenter1.Z, MainCenter1Cal.Z)

        ' The boxes are rebuilt from the updated MainCenter1, so both difference boxes read 0
        ' after a reset.
        Me.txtVSpindleYMan.Text = MainCenter1.Y.ToString(Globalization.CultureInfo.InvariantCulture)
        Me.txtVSpindleZMan.Text = MainCenter1.Z.ToString(Globalization.CultureInfo.InvariantCulture)
        Me.txtVSpindleYDif.Text = (MainCenter1.Y - MainCenter1Cal.Y).ToString(Globalization.CultureInfo.InvariantCulture)
        Me.txtVSpindleZDif.Text = (MainCenter1.Z - MainCenter1Cal.Z).ToString(Globalization.CultureInfo.InvariantCulture)

        If Changed Then
            'Logging
            LogWrite("Manual calibration (Y & Z) reset", modLogging.ELogMessageType.lmtInformation)

            'Save
            SaveAndSetCalibrations(False)
        End If
    End Sub

    Private Sub butSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSet.Click
        Dim Changed As Boolean = False
        ' Only the absolute boxes are stored, and the difference boxes count only through the text
        ' they pushed into them. Val turns unparsable text into 0 before it is stored.
        Changed = Changed Or HasChanged(MainCenter1.Y, Val(txtVSpindleYMan.Text))
        Changed = Changed Or HasChanged(MainCenter1.Z, Val(txtVSpindleZMan.Text))

        If Changed Then
            'Logging
            LogWrite("Manual calibration (Y & Z) set", modLogging.ELogMessageType.lmtInformation)

            'Save
            SaveAndSetCalibrations(False)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The compare is late-bound on Object. When the values differ, the right value is written back
    ''' through the ByRef argument and True is returned, so equal values leave the target untouched.
    ''' </summary>
    Private Overloads Function HasChanged(ByRef valLHS As Object, ByVal valRHS As Object) As Boolean
        If valLHS <> valRHS Then
            valLHS = valRHS
            Return True
        Else
            Return False
        End If
    End Function


    Private Sub lnkHelp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHelp.LinkClicked
        ' Opens the PDF in the Docs folder beside the executable with the shell's default handler
        ' for that file type.
        Process.Start(My.Application.Info.DirectoryPath & "\Docs\Using Manual Y & Z  Calibration.pdf")
    End Sub
End Class
