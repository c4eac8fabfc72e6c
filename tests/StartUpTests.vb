''' <summary>
''' Starts the program with its settings and calibration files removed and no serial set, then
''' checks that it rejects a bad serial, shows the start-up warning and reaches the idle page online
''' and homed.
''' </summary>
Public Class StartUpTests
    <Fact>
    Public Sub NewMillAsksSerialGoesOnlineAndHomes()
        UI.Run(Sub()
                   If My.Forms.frmMaster.Visible Then My.Forms.frmMaster.Close() : Pump(0.5)
                   ' Without these files the start-up finds no calibration, which the message
                   ' check below expects.
                   For Each f In {"RevoCal.ini", "master.cal"}
                       File.Delete(Path.Combine(ExeDir, f))
                   Next
                   strSerialMill = ""
                   Answer(Of diaSerialMill)(Sub(d)
                                                ' The first ask sees no message yet and enters 12,
                                                ' which is rejected with the message checked as
                                                ' Messages(0); the next ask enters 3001.
                                                d.txtSerial.Text = If(Messages.Count = 0, "12", "3001")
                                                d.butOK.PerformClick()
                                            End Sub)
                   Dim warningShown As Boolean
                   Answer(Of diaStartUpWarning)(Sub(d)
                                                    warningShown = True
                                                    d.cmdOK.PerformClick()
                                                End Sub)
                   My.Forms.frmMaster.Show()
                   WaitForPage("Load a RVOC file.", 30)
                   Assert.True(warningShown)
                   Assert.Equal("Invalid: Invalid serial number!  Please recheck the number.", Messages(0))
                   Assert.Contains(Messages, Function(m) m.Contains("No calibration file found"))
                   Assert.Equal("3001", strSerialMill)
                   Assert.Equal("ONLINE", My.Forms.frmMaster.lblStatusConnection.Text)
                   Assert.True(bolHomed)
                   Assert.Equal(0.0, Mill.Flash.GetMX())
               End Sub)
    End Sub
End Class
