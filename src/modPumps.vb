''' <summary>
''' Moves two coolant settings, pulse and duration, by pulsing digital outputs on frmMaster.Flash,
''' and keeps each setting's last commanded position in a shared module field. Each setter takes the
''' difference from the stored position, sets the direction line, raises its own select line, then
''' sends one step pulse per unit of difference. When a reset flag is set, the next call first
''' assumes position 100 and steps down to 0 before moving to the target.
''' </summary>
Module modPumps

    Public intPulse, intDuration As Int32
    Public bolPReset, bolDReset As Boolean

    Public Sub SetPulse(ByVal intNewPulse As Int32)


        ' The flag is cleared before the recursive call so that call steps 100 units down to 0 and
        ' does not reset again.
        If bolPReset = True Then
            intPulse = 100
            bolPReset = False
            SetPulse(0)
        End If
        Dim intPulseErr, intPulseSteps, intPulseSign As Int32

        ' Example: moving from 40 to 25 gives error -15, sign -1 and 15 steps.
        intPulseErr = intNewPulse - intPulse
        intPulseSign = Math.Sign(intPulseErr)
        intPulseSteps = Math.Abs(intPulseErr)

        frmMaster.Flash.SetOutput(EOutputs.O_CoolantDuration, 0)
        frmMaster.Flash.SetOutput(EOutputs.O_CoolantPulse, 0)
        frmMaster.Flash.SetOutput(EOutputs.O_CoolantStep, 0)

        ' A zero difference takes the Else branch, but the loop then runs zero times.
        If intPulseSign > 0 Then
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantDir, 0)
        Else
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantDir, 1)
        End If


        frmMaster.Flash.SetOutput(EOutputs.O_CoolantPulse, 1)



        ' Each step is a high then low pulse, with Wait(0.01) after each edge.
        For intPulseCount As Int32 = 1 To intPulseSteps
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantStep, 1)
            Wait(0.01)
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantStep, 0)
            Wait(0.01)
        Next


        frmMaster.Flash.SetOutput(EOutputs.O_CoolantPulse, 0)

        ' Later calls measure their difference from this stored position.
        intPulse = intNewPulse
    End Sub

    Public Sub SetDuration(ByVal intNewDuration As Int32)

        If bolDReset = True Then
            intDuration = 100
            bolDReset = False
            SetDuration(0)
        End If

        Dim intDurationErr, intDurationSteps, intDurationSign As Int32

        intDurationErr = intNewDuration - intDuration
        intDurationSign = Math.Sign(intDurationErr)
        intDurationSteps = Math.Abs(intDurationErr)

        frmMaster.Flash.SetOutput(EOutputs.O_CoolantDuration, 0)
        frmMaster.Flash.SetOutput(EOutputs.O_CoolantPulse, 0)
        frmMaster.Flash.SetOutput(EOutputs.O_CoolantStep, 0)

        ' The direction polarity is the reverse of SetPulse, where an increase drives the line to
        ' 0.
        If intDurationSign > 0 Then
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantDir, 1)
        Else
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantDir, 0)
        End If


        frmMaster.Flash.SetOutput(EOutputs.O_CoolantDuration, 1)

        For intDurationCount As Int32 = 1 To intDurationSteps
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantStep, 1)
            Wait(0.01)
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantStep, 0)
            Wait(0.01)
        Next

        frmMaster.Flash.SetOutput(EOutputs.O_CoolantDuration, 0)

        intDuration = intNewDuration

    End Sub

End Module
