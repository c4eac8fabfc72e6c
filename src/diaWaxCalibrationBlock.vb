Public Class diaWaxCalibrationBlock

    ' This form is used to calibrate the center radiuses when using a calibration block

    Public dblWaxCalYDelta As Double
    Public dblWaxCalZDelta As Double
    Public dblWaxCalY2Delta As Double
    Public dblWaxCalZ2Delta As Double
    Public dblWaxCalXSpacing As Double

#Region "Form Load/Unload"

    Private Sub diaWaxCalibrationBlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LogWrite("Wax calibration block opened", ELogMessageType.lmtInformation)

    End Sub

    Private Sub diaWaxCalibrationBlock_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        LogWrite("Wax calibration block closed", ELogMessageType.lmtInformation)

    End Sub

#End Region

#Region "Buttons"

    Private Sub butCalculateOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCalculateOffset.Click

        ' Calculate the offset settings

        If Not IsInputValid() Then Exit Sub

        CalculateOffset()

    End Sub

    Private Sub butApplyOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butApplyOffset.Click

        ' Apply the offset settings to the current wax calibration settings

        If Not IsInputValid() Then Exit Sub

        ' Calculate the offset first

        CalculateOffset()

        LogWrite("Applying offsets", ELogMessageType.lmtInformation)

        ' Update the wax calibration settings

        MainCenter1Cal.Y = MainCenter1.Y + dblWaxCalYDelta
        MainCenter1Cal.Z = MainCenter1.Z + dblWaxCalZDelta

        MainCenter2Cal.Y = MainCenter2.Y + dblWaxCalY2Delta
        MainCenter2Cal.Z = MainCenter2.Z + dblWaxCalZ2Delta

        SpindleXSpacingCal = SpindleXSpacing + dblWaxCalXSpacing

        ' Update movement settings

        MainCenter1.Y = MainCenter1Cal.Y
        MainCenter1.Z = MainCenter1Cal.Z

        MainCenter2.Y = MainCenter2Cal.Y
        MainCenter2.Z = MainCenter2Cal.Z

        SpindleXSpacing = SpindleXSpacingCal

        ' Log the changes in variables

        LogWrite(ELogVariable.lvWaxCal1YDelta)
        LogWrite(ELogVariable.lvWaxCalZDelta)
        LogWrite(ELogVariable.lvWaxCal2YDelta)
        LogWrite(ELogVariable.lvWaxCal2ZDelta)
        LogWrite(ELogVariable.lvWaxCalXSpacingDelta)

        LogWrite(ELogVariable.lvMainCenter1Y)
        LogWrite(ELogVariable.lvMainCenter1Z)
        LogWrite(ELogVariable.lvMainCenter2Y)
        LogWrite(ELogVariable.lvMainCenter2Z)
        LogWrite(ELogVariable.lvSpindleXSpacing)

        MsgBox("New Offset settings have been Applied.", vbInformation, "Revo Mill.")

        LogWrite("Wax calibration block offset applied", ELogMessageType.lmtInformation)

        SaveAndSetCalibrations(False)

        ' The form is hidden rather than closed, so this clear is what stops old readings from
        ' being reapplied. It also makes a repeat Apply fail validation.
        Reset()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ' Hiding does not raise FormClosed, so the closed message is not logged here.
        Me.Hide()

    End Sub

    Private Sub butReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReset.Click

        Reset()

    End Sub

#End Region

#Region "Methods"

    Private Function IsInputValid() As Boolean

        ' Simply test to make sure that there is a number in every box

        ' Firstly check that the data is numeric

        If Not modMain.IsInputValid(txtWall0_Box1.Text, _
                                    txtWall1_Box3.Text, _
                                    txtWall2_Box4.Text, _
                                    txtWall3_Box2.Text, _
                                    txtXTop_Box5.Text, _
                                    txtXBase_Box6.Text, _
                                    txtBoxY_Box7.Text, _
                                    txtBoxZ_Box8.Text, _
                                    txtYOffsetLeft_Box9.Text, _
                                    txtYOffsetRight_Box10.Text) Then

            IsInputValid = False
            Exit Function

        End If

        ' Check the data is filled in

        If Val(txtWall0_Box1.Text) = 0 Or _
           Val(txtWall3_Box2.Text) = 0 Or _
           Val(txtWall1_Box3.Text) = 0 Or _
           Val(txtWall2_Box4.Text) = 0 Or _
           Val(txtXTop_Box5.Text) = 0 Or _
           Val(txtXBase_Box6.Text) = 0 Or _
           Val(txtBoxY_Box7.Text) = 0 Or _
           Val(txtBoxZ_Box8.Text) = 0 Or _
           Val(txtYOffsetLeft_Box9.Text) = 0 Or _
           Val(txtYOffsetRight_Box10.Text) = 0 Then
            MsgBox("Please enter values in all 10 boxes.", vbCritical, "Wax Calibration Block")
            IsInputValid = False
            Exit Function
        End If

        IsInputValid = True

    End Function

    Private Sub CalculateOffset()

        LogWrite("Calculating offsets", ELogMessageType.lmtInformation)

        ' Set variables

        ' Main Center 1 Cal Y - half the difference between the left and right Y offsets

        ' Main Center 1 Cal Z - half of 14mm less the average of the block Y and Z readings

        ' Main Center 2 Cal Y - half the difference between wall 1 and wall 2

        ' Main Center 2 Cal Z - half the difference between wall 0 and wall 3

        ' X Spacing - The offset distance is measured by Xtop - Xbase.

        dblWaxCalYDelta = ((Val(txtYOffsetLeft_Box9.Text) - Val(txtYOffsetRight_Box10.Text)) / 2)
        ' Half of 14 less the mean of the block Y and Z readings. For example, 13.8 and 13.9
        ' average to 13.85, so (14 - 13.85) / 2 = 0.075.
        dblWaxCalZDelta = (14 - ((Val(txtBoxY_Box7.Text) + Val(txtBoxZ_Box8.Text)) / 2)) / 2

        ' This equals half of (wall 1 - wall 2). For example, 2.10 and 1.90 give 0.1. Swapping the
        ' boxes flips the sign.
        dblWaxCalY2Delta = Val(txtWall1_Box3.Text) - ((Val(txtWall1_Box3.Text) + Val(txtWall2_Box4.Text)) / 2)
        ' This equals half of (wall 0 - wall 3), the same pattern as the line above.
        dblWaxCalZ2Delta = Val(txtWall0_Box1.Text) - ((Val(txtWall0_Box1.Text) + Val(txtWall3_Box2.Text)) / 2)

        ' Unlike the other offsets, the spacing is not halved. Top 10.05 and base 10.00 give 0.05.
        dblWaxCalXSpacing = (Val(txtXTop_Box5.Text) - Val(txtXBase_Box6.Text))

        ' Round all the numbers to 3 decimal places

        dblWaxCalYDelta = Math.Round(dblWaxCalYDelta, 3)
        dblWaxCalZDelta = Math.Round(dblWaxCalZDelta, 3)
        dblWaxCalZ2Delta = Math.Round(dblWaxCalZ2Delta, 3)
        dblWaxCalY2Delta = Math.Round(dblWaxCalY2Delta, 3)
        dblWaxCalXSpacing = Math.Round(dblWaxCalXSpacing, 3)

        ' Log the variables

        LogWrite(ELogVariable.lvWaxCal1)
        LogWrite(ELogVariable.lvWaxCal2)
        LogWrite(ELogVariable.lvWaxCal3)
        LogWrite(ELogVariable.lvWaxCal4)
        LogWrite(ELogVariable.lvWaxCal5)
        LogWrite(ELogVariable.lvWaxCal6)
        LogWrite(ELogVariable.lvWaxCal7)
        LogWrite(ELogVariable.lvWaxCal8)
        LogWrite(ELogVariable.lvWaxCal9)
        LogWrite(ELogVariable.lvWaxCal10)

        lblYOffsetVal.Text = CStr(dblWaxCalYDelta)
        lblZOffsetVal.Text = CStr(dblWaxCalZDelta)
        lblY2OffsetVal.Text = CStr(dblWaxCalY2Delta)
        lblZ2OffsetVal.Text = CStr(dblWaxCalZ2Delta)
        lblSOffsetVal.Text = CStr(dblWaxCalXSpacing)

    End Sub

    Private Sub Reset()

        txtBoxY_Box7.Text = CStr(0.0)
        txtBoxZ_Box8.Text = CStr(0.0)

        txtWall0_Box1.Text = CStr(0.0)
        txtWall1_Box3.Text = CStr(0.0)
        txtWall2_Box4.Text = CStr(0.0)
        txtWall3_Box2.Text = CStr(0.0)

        txtXBase_Box6.Text = CStr(0.0)
        txtXTop_Box5.Text = CStr(0.0)

        txtYOffsetLeft_Box9.Text = CStr(0.0)
        txtYOffsetRight_Box10.Text = CStr(0.0)

        dblWaxCalZDelta = 0
        dblWaxCalYDelta = 0
        dblWaxCalZ2Delta = 0
        dblWaxCalY2Delta = 0
        dblWaxCalXSpacing = 0

        lblYOffsetVal.Text = CStr(0.0)
        lblZOffsetVal.Text = CStr(0.0)
        lblY2OffsetVal.Text = CStr(0.0)
        lblZ2OffsetVal.Text = CStr(0.0)
        lblSOffsetVal.Text = CStr(0.0)

    End Sub

#End Region

End Class
