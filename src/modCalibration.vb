' Loads, range-checks and saves the machine's calibration values in INI files, measures spindle
' and tool positions by driving sensor seeks on the motion controller through frmMaster.Flash, and
' turns the calibrated centers into fixture offsets pushed to that controller. LoadCalibrations
' reads RevoCal.ini through LoadCalibrationsMain and then CheckCalibrationValues, which recolors
' the main form. A seek runs Calibrate or StartSeek, then SensorFound, which sets up three sensor
' positions and a direction, then approach moves, homing onto the sensor, capture into CalPos,
' restore of the controller setup and retreat moves, and finally CalibrationFinished. Confirmed
' Set routines call SaveAndSetCalibrations, which writes the INI file and then has
' SetFixtureOffsets recompute, send and save the offsets. SeekToolReset restores the controller
' from arrays that only LoadRevoINIFile fills, so that load must come first.
Option Strict Off
Option Explicit On

Module modCalibration
	' ********************************************************************************************************
	' This module contains functions used in Calibration of the machine.
	' ********************************************************************************************************
	
	' *******************************************
	' ********** VARIABLES ******************
	' *******************************************
	
	' ********* CALIBRATION DATA
	
	Public LinXYCalUse As Boolean
	''' <summary>
	''' Together with LinXYCalUse, the ARunOut and LinCal fields below are declared here but are not
	''' read or written by any routine in this module.
	''' </summary>
	Public ARunOutUse As Boolean
	Public ARunOutA As Double
	Public ARunOutR As Double
	Public LinXCal As Double
	Public LinYCal As Double
	
	' ********** SENSOR POSITTIONS
	
	Public SensorPos1 As Point4D
	Public SensorPos2 As Point4D
	Public SensorPos3 As Point4D
	
	' ********** VARIOUS
	Public bolHomeSet As Boolean
	''' <summary>
	''' bolHomeSet is cleared by SeekToolSetup while the controller's inputs are repurposed for the
	''' sensor and set again by SeekToolReset once the saved setup is back in place.
	''' </summary>
	Public dblShowA As Double
	''' <summary>
	''' SeekNow is the calibration in progress, and the Finished routines branch on it. SeekLast
	''' keeps the most recently completed one.
	''' </summary>
	Private SeekNow As ESeekTask
	Private SeekLast As ESeekTask
	''' <summary>
	''' SeekDir encodes both axis and direction: Int(SeekDir / 2) is the axis index and SeekDir Mod
	''' 2 picks the switch direction, so 4 means axis 2 and 1 means axis 0 (see SeekToolSetup).
	''' </summary>
	Public SeekDir As Double
	Public HomeSpeed As Double
	''' <summary>
	''' CalPos holds the machine position latched in CalibrationSensorHit, and the Finished routine
	''' takes Z or X from it as the measured value.
	''' </summary>
	Public CalPos As Point4D

	' ********** CONTROLLER SETUP (Revo-02.stp), put back by SeekToolReset
	Public FixOffsets(31) As Point4D
	''' <summary>
	''' Each array has indices 0 to 7, one per controller input. They are a snapshot of the stp
	''' file's input setup that SeekToolReset writes back after SeekToolSetup has overwritten it.
	''' </summary>
	Public intInputiFunction(7), intInputiAxis(7), intInputiDirection(7) As Integer
	''' <summary>
	''' Per-axis (0 to 3) homing setup from the stp file, also restored by SeekToolReset.
	''' </summary>
	Public intAxisbHomeAxis(3), intAxisiAxisSign(3), intAxisiHomeOrder(3) As Integer
	Public dblAxisdHomeSwitchDist(3) As Double
	Public intJogLinear(3), intJogRotary(3) As Integer ' slow to fast; mm/min, deg/min
	''' <summary>
	''' intHomeAttempts is loaded from the stp file but not used by any routine in this module,
	''' because CalibrationSeekSensor sets three attempts directly.
	''' </summary>
	Public intHomeAttempts As Integer
	
	''' <summary>
	''' The enum order gives the integer that SensorFound shows for an unmatched value.
	''' </summary>
	Enum ESeekTask
		findSeekSpindleV
		findSeekSpindleH
		findSeekPinX
		findSeekToolV
		findSeekToolH
	End Enum

	Public jawLength As Double = 22
	Public strSerialCenterHub As String
	Public strSerialMill As String
	Public strCalVer As String
	
	''' <summary>
	''' Small manual corrections added to the hard-coded sensor coordinates in SensorFound:
	''' InitialCalOffset for the V spindle seeks (X, Y) and InitialCalOffset2 for the pin and H
	''' seeks (Y, Z).
	''' </summary>
	Public InitialCalOffset As PointXY
	Public InitialCalOffset2 As PointYZ
	
	' CUTTER LENGTHS, cutter length calibration
	Public ToolCalV As Double
	Public SpindleCalV As Double
	Public ToolCalH As Double
	Public SpindleCalH As Double
	Public SpindleZtoX As Double
	
	' ************ MAIN CENTER ***********
	Public MainCenter1 As Point4D ' Wax clamped in V Spindle
	Public MainCenter2 As PointYZ ' Wax is clamped in H Spindle (30 degrees in Z)
	Public MainCenter3 As PointXA ' Hubs
	Public SpindleXSpacing As Double
	
	' ************* possibly calibrated
	Public MainCenter1Cal As Point4D ' Wax clamped in V Spindle
	Public MainCenter2Cal As PointYZ ' Wax is clamped in H Spindle (30 degrees in Z)
	Public MainCenter3Cal As PointXA ' Hubs
	Public SpindleXSpacingCal As Double
			
	' ************* online calibration
	Public OnlineTime As Date
	
	Public ManualX As Double

	''' <summary>
	''' Reads the shared RevoCal.ini, not the per-serial file. With On Error Resume Next, a failed
	''' read leaves the field as it was and loading continues.
	''' </summary>
	Public Sub LoadCalibrations()
		
		Dim strFilename As String

		On Error Resume Next

		strFilename = My.Application.Info.DirectoryPath & "\RevoCal.ini"

		If System.IO.File.Exists(strFilename) Then
			Call LogWrite("Loading calibration values...", ELogMessageType.lmtInformation)

			' An empty CalVersion marks a file that SaveCalibrations has not written, since
			' SaveCalibrations always stores "1" here.
			strCalVer = INIRead(strFilename, "CalVersion", "Version")

			' The same RevoCal.ini is passed in. This also reloads strSerialMill from the file,
			' which decides the name of the backup file checked later.
			Call LoadCalibrationsMain(strFilename)

			ManualX = Val(INIRead(strFilename, "Settings", "ManualX"))
			TotalMillingHours = CLng(Val(INIRead(strFilename, "Settings", "TotalRunTimeHours")))
			TotalMillingMinutes = CLng(Val(INIRead(strFilename, "Settings", "TotalRunTimeMinutes")))

			' For an unversioned file the X center comes from SpindleZtoX instead of the stored
			' value. For example, SpindleZtoX 149 gives MainCenter1.X 134, the same relation
			' CalibrationFinished uses for the pin seek.
			If String.IsNullOrEmpty(strCalVer) Then
				' Set the default spindle Z to X (Hard coded offset added or subtracted from cal pin)
				MainCenter1Cal.X = SpindleZtoX - 15
				MainCenter1.X = MainCenter1Cal.X
			End If
			
			Call LogWrite("Loading calibration values complete", ELogMessageType.lmtInformation)

			Call MasterReadCutters()
		
		Else
			Call LogWrite("No calibration file found", ELogMessageType.lmtInformation)
			' With no file, every field is still zero, so this replaces the MainCenter zeros with
			' the 1, -1 and 145 values. Its True result is not used here.
			Call CheckDefaultCalibrationValuesMain()
		End If
		
		' Runs on both paths so the form color and error picture reflect the loaded values. False
		' suppresses the message box.
		Call CheckCalibrationValues(False)
		
		frmMaster.lblStatusTotalTime.Text = CStr(TotalMillingHours) & " HRS"
		
	End Sub
	
	''' <summary>
	''' This overload uses the per-serial file name RevoCal&lt;serial&gt;.ini, so strSerialMill must
	''' already be set, or the name becomes plain RevoCal.ini.
	''' </summary>
	Public Sub LoadCalibrationsMain()
		
		Call LoadCalibrationsMain(My.Application.Info.DirectoryPath & "\RevoCal" & strSerialMill & ".ini")
		
	End Sub
	
	''' <summary>
	''' Fills every calibration field from one INI file. Missing keys become 0 through Val of an
	''' empty string.
	''' </summary>
	Public Sub LoadCalibrationsMain(ByVal strFilename As String)
		
		On Error Resume Next
		
		Call LogWrite("Loading main calibration values...", ELogMessageType.lmtInformation)
		
		' The serial is read from the file itself, so loading a file replaces the serial that may
		' have chosen it.
		strSerialCenterHub = INIRead(strFilename, "Mill", "SerialCenterHub")
		strSerialMill = INIRead(strFilename, "Mill", "Serial")
		
		InitialCalOffset.X = Val(INIRead(strFilename, "Settings", "InitialCalOffsetX"))
		InitialCalOffset.Y = Val(INIRead(strFilename, "Settings", "InitialCalOffsetY"))
		
		InitialCalOffset2.Y = Val(INIRead(strFilename, "Settings", "InitialCalOffset2Y"))
		InitialCalOffset2.Z = Val(INIRead(strFilename, "Settings", "InitialCalOffset2Z"))

		ToolCalV = Val(INIRead(strFilename, "CutterV", "ToolCal"))
		
		SpindleCalV = Val(INIRead(strFilename, "CutterV", "SpindleCal"))

		ToolCalH = Val(INIRead(strFilename, "CutterH", "ToolCal"))
		
		SpindleCalH = Val(INIRead(strFilename, "CutterH", "SpindleCal"))

		MainCenter1.X = Val(INIRead(strFilename, "Settings", "MainCenterX"))
		MainCenter1.Y = Val(INIRead(strFilename, "Settings", "MainCenterY"))
		MainCenter1.Z = Val(INIRead(strFilename, "Settings", "MainCenterZ"))
		MainCenter1.A = Val(INIRead(strFilename, "Settings", "MainCenterA"))

		MainCenter2.Y = Val(INIRead(strFilename, "Settings", "MainCenter2Y"))
		MainCenter2.Z = Val(INIRead(strFilename, "Settings", "MainCenter2Z"))
		
		MainCenter3.X = Val(INIRead(strFilename, "Settings", "MainCenter3X"))
		MainCenter3.A = Val(INIRead(strFilename, "Settings", "MainCenter3A"))
		
		SpindleXSpacing = Val(INIRead(strFilename, "Settings", "SpindleXSpacing"))
			
		' The uncalibrated value just read is passed as the extra INIRead argument, so these
		' CalibratedSettings reads must stay after the Settings reads above.
		MainCenter1Cal.X = Val(INIRead(strFilename, "CalibratedSettings", "MainCenterX", CStr(MainCenter1.X)))
		MainCenter1Cal.Y = Val(INIRead(strFilename, "CalibratedSettings", "MainCenterY", CStr(MainCenter1.Y)))
		MainCenter1Cal.Z = Val(INIRead(strFilename, "CalibratedSettings", "MainCenterZ", CStr(MainCenter1.Z)))
		MainCenter1Cal.A = Val(INIRead(strFilename, "CalibratedSettings", "MainCenterA", CStr(MainCenter1.A)))

		MainCenter2Cal.Y = Val(INIRead(strFilename, "CalibratedSettings", "MainCenter2Y", CStr(MainCenter2.Y)))
		MainCenter2Cal.Z = Val(INIRead(strFilename, "CalibratedSettings", "MainCenter2Z", CStr(MainCenter2.Z)))
		
		MainCenter3Cal.X = Val(INIRead(strFilename, "CalibratedSettings", "MainCenter3X", CStr(MainCenter3.X)))
		MainCenter3Cal.A = Val(INIRead(strFilename, "CalibratedSettings", "MainCenter3A", CStr(MainCenter3.A)))

		SpindleXSpacingCal = Val(INIRead(strFilename, "CalibratedSettings", "SpindleXSpacing", CStr(SpindleXSpacing)))
		
		SpindleZtoX = Val(INIRead(strFilename, "Settings", "SpindleZtoX"))
		
		' The check also replaces zero centers with 1 or -1, so the zeros are not kept after
		' loading.
		If CheckDefaultCalibrationValuesMain Then
			
			' First run ... (or, just mistyped).  STARTCAL will run through list and force calibrations.
			
			Call MsgBox("Zero values where found in the calibration file, your calibration file is invalid.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Error")
			Call LogWrite("Zero values found in calibration file", ELogMessageType.lmtError)
			
		End If
		
		Call LogWrite("Loading main calibration values complete", ELogMessageType.lmtInformation)
		
	End Sub
	
	''' <summary>
	''' Zero means never calibrated. Such values, and values already holding their own replacement
	''' (1 for MainCenter1.X, -1 for the Y/Z centers), are set to that replacement and make the
	''' result True. MainCenter3.X 0 becomes 145. Nonzero values are left unchanged.
	''' </summary>
	Public Function CheckDefaultCalibrationValuesMain() As Boolean
		
		' Return true if anything is reset
		
		Dim returnVal As Boolean
		
		'MainCenter1
		If MainCenter1.X = 0 Or MainCenter1.X = 1 Then
			MainCenter1.X = 1
			returnVal = True
		End If
		If MainCenter1.Y = 0 Or MainCenter1.Y = -1 Then
			MainCenter1.Y = -1
			returnVal = True
		End If
		If MainCenter1.Z = 0 Or MainCenter1.Z = -1 Then
			MainCenter1.Z = -1
			returnVal = True
		End If

		'MainCenter2
		If MainCenter2.Y = 0 Or MainCenter2.Y = -1 Then
			MainCenter2.Y = -1
			returnVal = True
		End If
		If MainCenter2.Z = 0 Or MainCenter2.Z = -1 Then
			MainCenter2.Z = -1
			returnVal = True
		End If
		
		'MainCenter3
		If MainCenter3.X = 0 Then
			MainCenter3.X = 145
			returnVal = True
		End If
		
		CheckDefaultCalibrationValuesMain = returnVal
		
	End Function
	
	''' <summary>
	''' The order matters: the INI file is written first, then the fixture offsets are recomputed
	''' from the same fields and sent to the controller.
	''' </summary>
	Public Sub SaveAndSetCalibrations(Optional ByVal doClean As Object = False)
		
		Call SaveCalibrations(doClean)
		Call SetFixtureOffsets()

	End Sub
	
	''' <summary>
	''' Writes the shared RevoCal.ini with version "1", the main values, the tool measurements and
	''' ManualX, and then the cutter files.
	''' </summary>
	Public Sub SaveCalibrations(Optional ByVal doClean As Object = False)
		
		Dim strFilename As String
		
		Call LogWrite("Saving calibration values...", ELogMessageType.lmtInformation)
		
		strFilename = My.Application.Info.DirectoryPath & "\RevoCal.ini"
		
		' Nothing is written when any MainCenter1 axis is zero. This refuses to overwrite a file
		' with uncalibrated centers. The 1 and -1 replacements set on load do pass this test.
		If MainCenter1.X = 0 Or MainCenter1.Y = 0 Or MainCenter1.Z = 0 Then
			Call MsgBox("The master calibration values are zero.  The calibration setting will not be saved.")
			Call LogWrite("Zero values found in calibration file", ELogMessageType.lmtError)
			Exit Sub
		End If

		' doClean is an Object under Option Strict Off, so And is evaluated late-bound. The
		' default False never deletes. When deleted, keys that this save does not write, such as
		' the run-time totals, are lost.
		If doClean And System.IO.File.Exists(strFilename) Then System.IO.File.Delete(strFilename)
		
		' Marks the file as versioned, so the next LoadCalibrations keeps the stored MainCenter1.X
		' instead of deriving it from SpindleZtoX.
		strCalVer = "1"
		Call INIWrite(strFilename, "CalVersion", "Version", strCalVer)
		
		Call SaveCalibrationsMain(strFilename)
		
		' ToolCal values are written only here, not in SaveCalibrationsMain, so the per-serial
		' file holds the spindle measurements but not the tool ones.
		Call INIWrite(strFilename, "CutterV", "ToolCal", ToolCalV)
		Call INIWrite(strFilename, "CutterH", "ToolCal", ToolCalH)
		
		Call INIWrite(strFilename, "Settings", "ManualX", ManualX)
		
		Call LogWrite("Saving calibration values complete", ELogMessageType.lmtInformation)
		' Recolors the form for the values just saved, without a message.
		Call CheckCalibrationValues(False)
		
		Call WriteCutterV()
		Call WriteCutterH()

	End Sub
	
	Public Sub SaveCalibrationsMain()

		Call SaveCalibrationsMain(My.Application.Info.DirectoryPath & "\RevoCal" & strSerialMill & ".ini")
		
	End Sub
	
	''' <summary>
	''' Mirrors LoadCalibrationsMain key for key, so a file written here can be read back by it,
	''' with the ToolCal keys being the exception noted above.
	''' </summary>
	Public Sub SaveCalibrationsMain(ByVal strFilename As String)
		
		Call LogWrite("Saving main calibration values...", ELogMessageType.lmtInformation)
		
		Call INIWrite(strFilename, "Mill", "SerialCenterHub", strSerialCenterHub)
		Call INIWrite(strFilename, "Mill", "Serial", strSerialMill)
				
		Call INIWrite(strFilename, "Settings", "InitialCalOffsetX", InitialCalOffset.X)
		Call INIWrite(strFilename, "Settings", "InitialCalOffsetY", InitialCalOffset.Y)
		
		Call INIWrite(strFilename, "Settings", "InitialCalOffset2Y", InitialCalOffset2.Y)
		Call INIWrite(strFilename, "Settings", "InitialCalOffset2Z", InitialCalOffset2.Z)
		
		Call INIWrite(strFilename, "CutterV", "SpindleCal", SpindleCalV)
		
		Call INIWrite(strFilename, "CutterH", "SpindleCal", SpindleCalH)
		
		Call INIWrite(strFilename, "Settings", "MainCenterX", MainCenter1.X)
		Call INIWrite(strFilename, "Settings", "MainCenterY", MainCenter1.Y)
		Call INIWrite(strFilename, "Settings", "MainCenterZ", MainCenter1.Z)
		Call INIWrite(strFilename, "Settings", "MainCenterA", MainCenter1.A)
		
		Call INIWrite(strFilename, "Settings", "MainCenter2Y", MainCenter2.Y)
		Call INIWrite(strFilename, "Settings", "MainCenter2Z", MainCenter2.Z)
		
		Call INIWrite(strFilename, "Settings", "MainCenter3X", MainCenter3.X)
		Call INIWrite(strFilename, "Settings", "MainCenter3A", MainCenter3.A)
		
		Call INIWrite(strFilename, "Settings", "SpindleXSpacing", SpindleXSpacing)
		
		Call INIWrite(strFilename, "CalibratedSettings", "MainCenterX", MainCenter1Cal.X)
		Call INIWrite(strFilename, "CalibratedSettings", "MainCenterY", MainCenter1Cal.Y)
		Call INIWrite(strFilename, "CalibratedSettings", "MainCenterZ", MainCenter1Cal.Z)
		Call INIWrite(strFilename, "CalibratedSettings", "MainCenterA", MainCenter1Cal.A)

		Call INIWrite(strFilename, "CalibratedSettings", "MainCenter2Y", MainCenter2Cal.Y)
		Call INIWrite(strFilename, "CalibratedSettings", "MainCenter2Z", MainCenter2Cal.Z)
		
		Call INIWrite(strFilename, "CalibratedSettings", "MainCenter3X", MainCenter3Cal.X)
		Call INIWrite(strFilename, "CalibratedSettings", "MainCenter3A", MainCenter3Cal.A)
		
		Call INIWrite(strFilename, "CalibratedSettings", "SpindleXSpacing", SpindleXSpacingCal)
		
		Call INIWrite(strFilename, "Settings", "SpindleZtoX", SpindleZtoX)
		
		Call LogWrite("Saving main calibration values complete...", ELogMessageType.lmtInformation)
		
	End Sub
	
	''' <summary>
	''' True only when a serial is known and RevoCal&lt;serial&gt;.ini exists in the application
	''' folder. CheckCalibrationValues uses this to skip all range checks.
	''' </summary>
	Public Function HasCalibrationsBackup() As Boolean

		Dim strFilename As String

		' get the serial number to get the correct .ini file
		If String.IsNullOrEmpty(strSerialMill) Then Return False

		strFilename = My.Application.Info.DirectoryPath & "\RevoCal" & strSerialMill & ".ini"

		If System.IO.File.Exists(strFilename) Then
			Return True
		Else
			Return False
		End If

	End Function

	''' <summary>
	''' Looks in the master.cal archive in the application folder for an entry named
	''' RevoCal&lt;serial&gt;.ini and extracts it next to the program. Returns False with no serial
	''' or no matching entry.
	''' </summary>
	Public Function ExtractCalibrationBackup() As Boolean

		Dim strFilename As String
		Dim cal As ZipIt.zipFile
		Dim index As Integer

		' get the serial number to get the correct .ini file
		If String.IsNullOrEmpty(strSerialMill) Then Return False

		strFilename = "RevoCal" & strSerialMill & ".ini"
		cal = New ZipIt.zipFile(My.Application.Info.DirectoryPath & "\master.cal")

		' make sure the calibration file is in the backup file
		index = -1
		' The = comparison is case-sensitive under the default binary Option Compare. If names
		' repeat, the last match wins.
		For i As Integer = 0 To cal.LocalFilesCount() - 1
			If strFilename = cal.rFilename(i) Then index = i
		Next
		' The archive is closed on both the not-found path and the success path.
		If index < 0 Then
			cal.ZipFileClose()
			Return False
		End If

		' extract the backup file
		cal.ZipFileExtractFile(index, System.IO.Path.Combine(My.Application.Info.DirectoryPath, strFilename))
		cal.ZipFileClose()

		Return True

	End Function

	' **************************************************************************************************************************************
	' *************************CALIBRATION RUN FUNCTIONS******************************************************
	' **************************************************************************************************************************************
	' ************************************ Various Calibration Actions ********************************************************************
	' Old action relied on strWhichOne of STARTCAL, probably a stupid way of doing it. came from old "Rainbow" system.
	' strWhichOne = 1: used for Tool V Deflection, moving calibration tool 0 to TDeflV1.x, 0
	' strWhichOne = 2: used for Tool H Deflection, moving calibration tool 0 to TDeflH1.x, TDeflH1.y, TDeflH1.z
	' strWhichOne = 3: used for Tool V Length, moving calibration tool 2 to TLenV1.x
	' strWhichOne = 4: used for H Length or Spindle Center calibration, moving calibration tool 2 to TLenH1.x, TLenH1.y, TLenH1.z
	
	Public Sub Calibrate(ByVal CalType As ESeekTask)

		' Ignored unless no other task is running. The call then does nothing and shows no
		' message.
		If TaskNow = ETasks.Finished Then
			If bolOnline Then
				If bolHomed Then
					Call StartSeek(CalType)
				Else
					Call MsgBox("Must be homed before you can perform this task.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Revo Mill")
				End If
			Else
				' When offline but homed, no machine moves are made. CalibrationFinishedOffline
				' applies fixed values for the chosen calibration instead.
				If bolHomed Then
					SeekNow = CalType
					CalibrationFinishedOffline()
				Else
					' Reached when offline and not homed.
					Call MsgBox("Mill must be online to perform this task.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Revo Mill")
				End If
			End If
		End If

	End Sub

	''' <summary>
	''' Records the calibration in progress and puts the task state into CheckSensor before asking
	''' the controller for its input lines. SensorFound later branches on SeekNow.
	''' </summary>
	Public Sub StartSeek(ByVal seektype As ESeekTask)

		SeekNow = seektype
		TaskNow = ETasks.CheckSensor
		frmMaster.Flash.GetInputLines()
		
	End Sub
	
	''' <summary>
	''' Sets the approach, homing-start and retreat points for the current seek, then starts it. V
	''' seeks use direction 4 (axis 2, negative switch direction, descending to the sensor from Z 0
	''' to -110). Pin and H seeks use direction 1 (axis 0, positive direction, starting 20 apart in
	''' X). The tool and spindle variants of each side share positions, so only CalibrationFinished
	''' tells them apart.
	''' </summary>
	Public Sub SensorFound()

		' Overload each of the settings with by calibration class to get set right

		Select Case SeekNow
			Case ESeekTask.findSeekSpindleV
				Call sensorset1(12 + InitialCalOffset.X, -10.26 + InitialCalOffset.Y, 0, 0)
				Call sensorset2(12 + InitialCalOffset.X, -10.26 + InitialCalOffset.Y, -110, 0)
				' SensorPos3 at all zeros makes the last retreat (CalibrationSeekAway2) go to X 0,
				' Y 0, Z 0, A 0.
				Call sensorset3(0, 0, 0, 0)
				Call CalibrationStart(4, 100)
			Case ESeekTask.findSeekToolV
				Call sensorset1(12 + InitialCalOffset.X, -10.26 + InitialCalOffset.Y, 0, 0)
				Call sensorset2(12 + InitialCalOffset.X, -10.26 + InitialCalOffset.Y, -110, 0)
				Call sensorset3(0, 0, 0, 0)
				Call CalibrationStart(4, 100)
			Case ESeekTask.findSeekPinX
				Call sensorset1(100, -59 + InitialCalOffset2.Y, -120 + InitialCalOffset2.Z, 45)
				Call sensorset2(120, -59 + InitialCalOffset2.Y, -120 + InitialCalOffset2.Z, 45)
				Call sensorset3(0, 0, 0, 0)
				Call CalibrationStart(1, 100)
			Case ESeekTask.findSeekSpindleH
				Call sensorset1(60, -85.5 + InitialCalOffset2.Y, -155 + InitialCalOffset2.Z, 0)
				Call sensorset2(80, -85.5 + InitialCalOffset2.Y, -155 + InitialCalOffset2.Z, 0)
				Call sensorset3(0, 0, 0, 0)
				Call CalibrationStart(1, 100)
			Case ESeekTask.findSeekToolH
				Call sensorset1(60, -85.5 + InitialCalOffset2.Y, -155 + InitialCalOffset2.Z, 0)
				Call sensorset2(80, -85.5 + InitialCalOffset2.Y, -155 + InitialCalOffset2.Z, 0)
				Call sensorset3(0, 0, 0, 0)
				Call CalibrationStart(1, 100)
			' The enum has five members and all are handled above, so this branch only catches an
			' SeekNow integer outside them.
			Case Else
				Call MsgBox("Unknown calibration " & CStr(CInt(SeekNow)), MsgBoxStyle.Critical, "Error")
				Call LogWrite("Unknown calibration", ELogMessageType.lmtError)
		End Select

	End Sub

	''' <summary>
	''' Limits X to 0 through the X axis size and Y and Z to minus the axis size through 0, working
	''' on its own ByVal copies.
	''' </summary>
	Public Sub checkXYZ(ByVal X As Double, ByVal Y As Double, ByVal Z As Double)

		If X < 0 Then X = 0
		If X > frmMaster.Flash.AxisdAxisSize(0) Then X = frmMaster.Flash.AxisdAxisSize(0)

		If Y > 0 Then Y = 0
		If Y < -frmMaster.Flash.AxisdAxisSize(1) Then Y = -frmMaster.Flash.AxisdAxisSize(1)

		If Z > 0 Then Z = 0
		If Z < -frmMaster.Flash.AxisdAxisSize(2) Then Z = -frmMaster.Flash.AxisdAxisSize(2)

	End Sub

	''' <summary>
	''' Stores one sensor point in SensorPos1. The sensorset2 and sensorset3 routines below do the
	''' same for the other two points.
	''' </summary>
	Private Sub sensorset1(ByVal X As Double, ByVal Y As Double, ByVal Z As Double, ByVal A As Double)
		Call checkXYZ(X, Y, Z)
		SensorPos1.X = X
		SensorPos1.Y = Y
		SensorPos1.Z = Z
		SensorPos1.A = A
	End Sub

	Private Sub sensorset2(ByVal X As Double, ByVal Y As Double, ByVal Z As Double, ByVal A As Double)
		Call checkXYZ(X, Y, Z)
		SensorPos2.X = X
		SensorPos2.Y = Y
		SensorPos2.Z = Z
		SensorPos2.A = A
	End Sub

	Private Sub sensorset3(ByVal X As Double, ByVal Y As Double, ByVal Z As Double, ByVal A As Double)
		Call checkXYZ(X, Y, Z)
		SensorPos3.X = X
		SensorPos3.Y = Y
		SensorPos3.Z = Z
		SensorPos3.A = A
	End Sub
	
	''' <summary>
	''' SeekDir and HomeSpeed must be set before the first move because CalibrationSeekSensor reads
	''' both later. The speed of 100 passed from SensorFound becomes the homing speed.
	''' </summary>
	Private Sub CalibrationStart(ByVal direction As Integer, ByVal speed As Integer)
		SeekDir = direction
		HomeSpeed = speed
		CalibrationSeekRef0()
	End Sub
	
	''' <summary>
	''' Each Seek/Away routine sets a distinct TaskNow value and then issues one JogMove, so the
	''' task state shows which leg is in progress. Only the seventh argument varies between legs:
	''' 1200 here, 600 for Ref1 and 2400 for the retreats.
	''' </summary>
	Public Sub CalibrationSeekRef0()
		TaskNow = ETasks.MoveCalRef0
		frmMaster.Flash.JogMove(1, SensorPos1.X, SensorPos1.Y, SensorPos1.Z, SensorPos1.A, 0, 1200, 1800)
	End Sub
	
	Public Sub CalibrationSeekRef1()
		TaskNow = ETasks.MoveCalRef1
		frmMaster.Flash.JogMove(1, SensorPos2.X, SensorPos2.Y, SensorPos2.Z, SensorPos2.A, 0, 600, 1800)
	End Sub
	
	''' <summary>
	''' The controller's inputs are reconfigured before homing, so Home stops on the calibration
	''' sensor for the seek axis rather than on the normal home switches. Three attempts are
	''' allowed.
	''' </summary>
	Public Sub CalibrationSeekSensor()
		
		' slowly back onto sensor
		Call SeekToolSetup()
		TaskNow = ETasks.MoveCalToSensor
		frmMaster.Flash.HomeAttempts = 3
		frmMaster.Flash.Home(CInt(HomeSpeed))

	End Sub
	
	''' <summary>
	''' The position is latched before SeekToolReset, so the restore and the retreat moves cannot
	''' change the measured value.
	''' </summary>
	Public Sub CalibrationSensorHit()
		
		CalPos.X = frmMaster.Flash.GetMX
		CalPos.Y = frmMaster.Flash.GetMY
		CalPos.Z = frmMaster.Flash.GetMZ
		CalPos.A = frmMaster.Flash.GetMA
		' Puts the normal input and homing setup back before any further move. Until then the
		' machine only knows the sensor as its home switch.
		Call SeekToolReset()
		Call CalibrationSeekAway0()
		
	End Sub

	Public Sub CalibrationSeekAway0()
		TaskNow = ETasks.MoveCalAway0
		frmMaster.Flash.JogMove(1, SensorPos2.X, SensorPos2.Y, SensorPos2.Z, SensorPos2.A, 0, 2400, 1800)
	End Sub
	
	Public Sub CalibrationSeekAway1()
		TaskNow = ETasks.MoveCalAway1
		' Moves Z alone to SensorPos3.Z (0 for every seek SensorFound sets up) while X, Y and A
		' stay at SensorPos2, so the tool clears upward before the final move to SensorPos3.
		frmMaster.Flash.JogMove(1, SensorPos2.X, SensorPos2.Y, SensorPos3.Z, SensorPos2.A, 0, 2400, 1800)
		
	End Sub
	
	Public Sub CalibrationSeekAway2()
		TaskNow = ETasks.MoveCalAway2
		frmMaster.Flash.JogMove(1, SensorPos3.X, SensorPos3.Y, SensorPos3.Z, SensorPos3.A, 0, 2400, 1800)
		
	End Sub
	
	''' <summary>
	''' Turns CalPos into calibration values according to SeekNow. The spindle and pin cases ask
	''' first, and Cancel calls MainSkip_Click. The tool cases apply without asking. Saving,
	''' SeekLast and the page change happen in every case.
	''' </summary>
	Public Sub CalibrationFinished()
		Select Case SeekNow
			Case ESeekTask.findSeekSpindleV
				If MessageBox.Show("You are about to set the value of SpindleCalV.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
					SpindleCalV = CalPos.Z
					Call LogWrite(ELogVariable.lvSpindleCalV)
				Else
					Call MainSkip_Click()
				End If

			Case ESeekTask.findSeekPinX
				If MessageBox.Show("You are about to set the values of SpindleZtoX, SpindleXSpacing and MainCenter1.X.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
					' Example: CalPos.X 149 with SpindleCalH 122.5 gives SpindleXSpacing 149 +
					' 1.5875 - 122.5 = 28.0875 and MainCenter1.X 134, both inside their check
					' ranges.
					SpindleZtoX = CalPos.X
					SpindleXSpacingCal = SpindleZtoX + 1.5875 - SpindleCalH
					SpindleXSpacing = SpindleXSpacingCal
					MainCenter1Cal.X = SpindleZtoX - 15
					MainCenter1.X = MainCenter1Cal.X
					Call LogWrite(ELogVariable.lvSpindleZtoX)
					Call LogWrite(ELogVariable.lvSpindleXSpacing)
					Call LogWrite(ELogVariable.lvMainCenter1X)
				Else
					Call MainSkip_Click()
				End If

			Case ESeekTask.findSeekSpindleH
				If MessageBox.Show("You are about to set the values of SpindleCalH and SpindleXSpacing.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
					SpindleCalH = CalPos.X
					' The spacing formula uses SpindleZtoX from the pin seek and SpindleCalH from
					' this one, so whichever of the two runs last sets the spacing from both
					' current values.
					SpindleXSpacingCal = SpindleZtoX + 1.5875 - SpindleCalH
					SpindleXSpacing = SpindleXSpacingCal
					Call LogWrite(ELogVariable.lvSpindleCalH)
					Call LogWrite(ELogVariable.lvSpindleXSpacing)
				Else
					Call MainSkip_Click()
				End If

			Case ESeekTask.findSeekToolV
				ToolCalV = CalPos.Z
				Call LogWrite(ELogVariable.lvToolCalV)
				' Cutter V length is the Z difference between tool tip and bare spindle. For
				' example, ToolCalV -125 and SpindleCalV -150 give 25. SpindleCalV must already be
				' calibrated.
				Call modCutters.SetCutterVLength(ToolCalV - SpindleCalV)
			Case ESeekTask.findSeekToolH
				ToolCalH = CalPos.X
				Call LogWrite(ELogVariable.lvToolCalH)
				' For H the sign is reversed because the measurement is along X. For example,
				' SpindleCalH 122 and ToolCalH 97 give 25.
				Call modCutters.SetCutterHLength(SpindleCalH - ToolCalH)
		End Select

		' Runs even when the user skipped, so the fixture offsets are refreshed from the unchanged
		' values.
		Call SaveAndSetCalibrations(False)

		' last seek stores most recent calibration that has been performed
		SeekLast = SeekNow
		Call SetPage(EPageAction.ActionComplete)

	End Sub
	
	''' <summary>
	''' The offline variant of CalibrationFinished. It assigns fixed numbers instead of CalPos. Here
	''' saving happens only inside the confirmed branches, and the tool cases do not save at all.
	''' </summary>
	Public Sub CalibrationFinishedOffline()

		Select Case SeekNow
			Case ESeekTask.findSeekSpindleV
				If MessageBox.Show("You are about to set the value of SpindleCalV.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
					SpindleCalV = -155
					Call LogWrite(ELogVariable.lvSpindleCalV)
					Call SaveAndSetCalibrations(False)
				Else
					Call MainSkip_Click()
				End If

			Case ESeekTask.findSeekPinX
				If MessageBox.Show("You are about to set the values of SpindleZtoX, SpindleXSpacing and MainCenter1.X.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
					SpindleZtoX = 145
					SpindleXSpacingCal = SpindleZtoX + 1.5875 - SpindleCalH
					SpindleXSpacing = SpindleXSpacingCal
					MainCenter1Cal.X = SpindleZtoX - 15
					MainCenter1.X = MainCenter1Cal.X
					Call LogWrite(ELogVariable.lvSpindleZtoX)
					Call LogWrite(ELogVariable.lvSpindleXSpacing)
					Call LogWrite(ELogVariable.lvMainCenter1X)
					Call SaveAndSetCalibrations(False)
				Else
					Call MainSkip_Click()
				End If

			Case ESeekTask.findSeekSpindleH
				If MessageBox.Show("You are about to set the values of SpindleCalH and SpindleXSpacing.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
					SpindleCalH = 115
					SpindleXSpacingCal = SpindleZtoX + 1.5875 - SpindleCalH
					SpindleXSpacing = SpindleXSpacingCal
					Call LogWrite(ELogVariable.lvSpindleCalH)
					Call LogWrite(ELogVariable.lvSpindleXSpacing)
					Call SaveAndSetCalibrations(False)
				Else
					Call MainSkip_Click()
				End If

			Case ESeekTask.findSeekToolV
				' Placing the tool 25 from the spindle value makes the cutter length set below
				' exactly 25, for both V and H.
				ToolCalV = SpindleCalV + (25)
				Call LogWrite(ELogVariable.lvToolCalV)
				Call modCutters.SetCutterVLength(ToolCalV - SpindleCalV)
			Case ESeekTask.findSeekToolH
				ToolCalH = SpindleCalH - (25)
				Call LogWrite(ELogVariable.lvToolCalH)
				Call modCutters.SetCutterHLength(SpindleCalH - ToolCalH)
		End Select

		SeekLast = SeekNow
		Call SetPage(EPageAction.ActionComplete)

	End Sub
	
	''' <summary>
	''' Recomputes the controller's fixture offsets from the calibrated centers for each fixture of
	''' the current job, sends them, sets the tool-0 Z offset to the V cutter length, reconfigures
	''' the controller and saves everything to the setup files.
	''' </summary>
	Public Sub SetFixtureOffsets()
		
		Dim DualStockOffset() As Point4D
		Dim i As Integer
		
		Call LogWrite("Setting fixture offsets...", ELogMessageType.lmtInformation)
		
		' Index 0 stays all zero. Indices 1 and 2 are the two dual-stock positions, the same 27
		' offset with A 180 apart, selected by the job's intFixturePosition.
		ReDim DualStockOffset(2)
		DualStockOffset(1).X = 0
		DualStockOffset(1).Y = 27
		DualStockOffset(1).A = 0
		DualStockOffset(2).X = 0
		DualStockOffset(2).Y = 27
		DualStockOffset(2).A = 180
		
		' Jobs are only processed when the index is positive. Otherwise only the tool offset and
		' controller configuration below are applied.
		If intCurrentJob > 0 Then
			' Job fixture i maps to controller slot i + 5, so fixture 1 is slot 6.
			' SaveFixtureOffsets persists slots up to 17, which covers fixture indices up to 12.
			For i = 1 To UBound(jobs(intCurrentJob).enumFixtureTypes)
				Select Case jobs(intCurrentJob).enumFixtureTypes(i)
					Case EFixtureJob.BaseClampV
						' Example: MainCenter1.X 134 and a tool path max X of 20 give an offset of
						' 134 + 1 - 20 = 115. H variants also subtract the H cutter length and the
						' spindle spacing and use the MainCenter2 Y/Z with the V cutter length
						' taken off Z.
						FixOffsets(i + 5).X = Math.Round(MainCenter1.X + 1 - jobs(intCurrentJob).dblToolPathMaxX, 3)
						FixOffsets(i + 5).Y = Math.Round(MainCenter1.Y, 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter1.Z, 3)
						FixOffsets(i + 5).A = Math.Round(MainCenter1.A, 3)
					Case EFixtureJob.BaseClampH
						FixOffsets(i + 5).X = Math.Round(MainCenter1.X + 1 - CutterH.Length - SpindleXSpacing - jobs(intCurrentJob).dblToolPathMaxX, 3)
						FixOffsets(i + 5).Y = Math.Round(MainCenter2.Y, 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter2.Z - CutterV.Length, 3)
						FixOffsets(i + 5).A = Math.Round(MainCenter1.A, 3)
					Case EFixtureJob.ThreeJawChuckV
						' Three-jaw chucks start from the operator-set ManualX and the tool path
						' minimum instead of a spindle center.
						FixOffsets(i + 5).X = Math.Round(ManualX - jobs(intCurrentJob).dblToolPathMinX, 3)
						FixOffsets(i + 5).Y = Math.Round(MainCenter1.Y, 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter1.Z, 3)
						FixOffsets(i + 5).A = Math.Round(MainCenter1.A, 3)
					Case EFixtureJob.ThreeJawChuckH
						FixOffsets(i + 5).X = Math.Round(ManualX - CutterH.Length - SpindleXSpacing - jobs(intCurrentJob).dblToolPathMinX, 3)
						FixOffsets(i + 5).Y = Math.Round(MainCenter2.Y, 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter2.Z - CutterV.Length, 3)
						FixOffsets(i + 5).A = Math.Round(MainCenter1.A, 3)
					Case EFixtureJob.CenterHubV
						' Half the hub width is subtracted here, undoing the half added in
						' SetMainCenter3. For example, a center of 147 with width 14 gives back
						' 140.
						FixOffsets(i + 5).X = Math.Round(MainCenter3.X - jobs(intCurrentJob).dblHubWidth / 2, 3)
						FixOffsets(i + 5).Y = Math.Round(MainCenter1.Y, 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter1.Z, 3)
						FixOffsets(i + 5).A = Math.Round(MainCenter3.A, 3)
					Case EFixtureJob.CenterHubH
						FixOffsets(i + 5).X = Math.Round(MainCenter3.X - jobs(intCurrentJob).dblHubWidth / 2 - CutterH.Length - SpindleXSpacing, 3)
						FixOffsets(i + 5).Y = Math.Round(MainCenter2.Y, 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter2.Z - CutterV.Length, 3)
						FixOffsets(i + 5).A = Math.Round(MainCenter3.A, 3)
					Case EFixtureJob.DualThreeSidedV
						FixOffsets(i + 5).X = Math.Round(MainCenter1.X + DualStockOffset(jobs(intCurrentJob).intFixturePosition).X, 3)
						' The 27 stock offset is split between Y and Z by the cosine and sine of
						' the fixture's angle, so the offset rotates with the part around A.
						FixOffsets(i + 5).Y = Math.Round(MainCenter1.Y + DualStockOffset(jobs(intCurrentJob).intFixturePosition).Y * Math.Cos(CDbl(Rad(jobs(intCurrentJob).dblFixtureAngles(i)))), 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter1.Z + DualStockOffset(jobs(intCurrentJob).intFixturePosition).Y * Math.Sin(CDbl(Rad(jobs(intCurrentJob).dblFixtureAngles(i)))), 3)
						FixOffsets(i + 5).A = Math.Round(MainCenter1.A + DualStockOffset(jobs(intCurrentJob).intFixturePosition).A, 3)
					Case EFixtureJob.DualThreeSidedVPart2
						FixOffsets(i + 5).X = Math.Round(MainCenter1.X + DualStockOffset(jobs(intCurrentJob).intFixturePosition).X, 3)
						FixOffsets(i + 5).Y = Math.Round(MainCenter1.Y + DualStockOffset(jobs(intCurrentJob).intFixturePosition).Y * Math.Cos(CDbl(Rad(jobs(intCurrentJob).dblFixtureAngles(i)))), 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter1.Z + DualStockOffset(jobs(intCurrentJob).intFixturePosition).Y * Math.Sin(CDbl(Rad(jobs(intCurrentJob).dblFixtureAngles(i)))), 3)
						' The second part of a dual three-sided job is turned a further 180 in A
						' from the first.
						FixOffsets(i + 5).A = Math.Round(MainCenter1.A + DualStockOffset(jobs(intCurrentJob).intFixturePosition).A + 180, 3)
					Case EFixtureJob.XLFlatV
						' The XL flat fixture sits 24.2 below the V center in X. Its zero
						' multipliers leave Y, Z and A equal to MainCenter1.
						FixOffsets(i + 5).X = Math.Round(MainCenter1.X - 24.2, 3)
						FixOffsets(i + 5).Y = Math.Round(MainCenter1.Y + 0 * Math.Cos(CDbl(Rad(jobs(intCurrentJob).dblFixtureAngles(i)))), 3)
						FixOffsets(i + 5).Z = Math.Round(MainCenter1.Z + 0 * Math.Sin(CDbl(Rad(jobs(intCurrentJob).dblFixtureAngles(i)))), 3)
						FixOffsets(i + 5).A = Math.Round(MainCenter1.A + 0, 3)
					' For an unknown type the slot keeps its previous values, which are still sent
					' to the controller below.
					Case Else
						Call MsgBox("Unknown offset type", MsgBoxStyle.Critical, "Error")
						Call LogWrite("Unknown offset type", ELogMessageType.lmtError)
				End Select

				Call frmMaster.Flash.set_FixtureoffGeom((i + 5), 0, Math.Round(FixOffsets(i + 5).X, 3))
				Call frmMaster.Flash.set_FixtureoffGeom((i + 5), 1, Math.Round(FixOffsets(i + 5).Y, 3))
				Call frmMaster.Flash.set_FixtureoffGeom((i + 5), 2, Math.Round(FixOffsets(i + 5).Z, 3))
				Call frmMaster.Flash.set_FixtureoffGeom((i + 5), 3, Math.Round(FixOffsets(i + 5).A, 3))
			Next
		End If
			
		frmMaster.Flash.BacklashOn = 0
		frmMaster.Flash.ToolOffset(0, 0) = 0
		frmMaster.Flash.ToolOffset(0, 1) = 0
		' Tool 0 carries the V cutter length as its Z offset. SaveFixtureOffsets writes this same
		' value into the tool file.
		frmMaster.Flash.ToolOffset(0, 2) = Math.Round(CutterV.Length, 3)
		frmMaster.Flash.ToolOffset(0, 3) = 0
		' The pauses separate the offset writes, tool selection and Configure so the controller
		' applies them in order.
		Call Wait(2)
		frmMaster.Flash.SetTool(1)
		Call Wait(2)
		frmMaster.Flash.Configure()
		
		Call LogWrite("Setting fixture offsets complete", ELogMessageType.lmtInformation)
		
		Call SaveFixtureOffsets()
		
	End Sub
	
	''' <summary>
	''' Writes slots 0 to 17 of FixOffsets into the fixture sections of Revo-02.stp, the same keys
	''' LoadRevoINIFile reads, plus the tool-0 Z offset into the tool file.
	''' </summary>
	Public Sub SaveFixtureOffsets()
		
		Dim strFilenameConfig As String
		Dim i As Integer
		
		Call LogWrite("Saving fixture offsets...", ELogMessageType.lmtInformation)
		
		strFilenameConfig = My.Application.Info.DirectoryPath & "\Revo-02.stp"
		
		For i = 0 To 17
			Call INIWrite(strFilenameConfig, "fixture" & CStr(i), "m_offGeom.0", CStr(FixOffsets(i).X))
			Call INIWrite(strFilenameConfig, "fixture" & CStr(i), "m_offGeom.1", CStr(FixOffsets(i).Y))
			Call INIWrite(strFilenameConfig, "fixture" & CStr(i), "m_offGeom.2", CStr(FixOffsets(i).Z))
			Call INIWrite(strFilenameConfig, "fixture" & CStr(i), "m_offGeom.3", CStr(FixOffsets(i).A))
		Next
		
		Call INIWrite(My.Application.Info.DirectoryPath & "\Revo-Tool-01.tlg", "tool0", "m_offGeom.2", CStr(frmMaster.Flash.ToolOffset(0, 2)))
		
		Call LogWrite("Saving fixture offsets complete", ELogMessageType.lmtInformation)
		
	End Sub
	
	''' <summary>
	''' Captures the controller's input, axis homing, jog, home-attempt and fixture settings from
	''' Revo-02.stp into the module arrays. SeekToolReset restores from these, so without this load
	''' it would write zeros back.
	''' </summary>
	Public Sub LoadRevoINIFile()
		
		Dim strFilenameConfig As String = My.Application.Info.DirectoryPath & "\Revo-02.stp"
		Dim i As Integer
		
		For i = 0 To 7
			intInputiFunction(i) = CInt(Val(INIRead(strFilenameConfig, "input" & CStr(i), "m_iFunction")))
			intInputiAxis(i) = CInt(Val(INIRead(strFilenameConfig, "input" & CStr(i), "m_iAxis")))
			intInputiDirection(i) = CInt(Val(INIRead(strFilenameConfig, "input" & CStr(i), "m_iDirection")))
		Next
		For i = 0 To 3
			intAxisbHomeAxis(i) = CInt(Val(INIRead(strFilenameConfig, "axis" & CStr(i), "m_bHomeAxis")))
			intAxisiAxisSign(i) = CInt(Val(INIRead(strFilenameConfig, "axis" & CStr(i), "m_iAxisSign")))
			intAxisiHomeOrder(i) = CInt(Val(INIRead(strFilenameConfig, "axis" & CStr(i), "m_iHomeOrder")))
			dblAxisdHomeSwitchDist(i) = Val(INIRead(strFilenameConfig, "axis" & CStr(i), "m_dHomeSwitchDist"))
			intJogLinear(i) = CInt(Val(INIRead(strFilenameConfig, "jog", "m_iLinear." & CStr(i))))
			intJogRotary(i) = CInt(Val(INIRead(strFilenameConfig, "jog", "m_iRotary." & CStr(i))))
		Next
		intHomeAttempts = CInt(Val(INIRead(strFilenameConfig, "home", "m_iHomeAttempts")))
		For i = 0 To 17
			FixOffsets(i).X = Val(INIRead(strFilenameConfig, "fixture" & CStr(i), "m_offGeom.0"))
			FixOffsets(i).Y = Val(INIRead(strFilenameConfig, "fixture" & CStr(i), "m_offGeom.1"))
			FixOffsets(i).Z = Val(INIRead(strFilenameConfig, "fixture" & CStr(i), "m_offGeom.2"))
			FixOffsets(i).A = Val(INIRead(strFilenameConfig, "fixture" & CStr(i), "m_offGeom.3"))
		Next
		
	End Sub
	
	''' <summary>
	''' Turns input 7 into the home switch for the seek axis. Inputs 0 to 6 get function 6, only the
	''' seek axis is homeable, and all switch distances become zero. For example, SeekDir 1 gives
	''' axis Int(0.5) = 0, direction 1 and sign -1, while SeekDir 4 gives axis 2, direction -1 and
	''' sign 1.
	''' </summary>
	Private Sub SeekToolSetup()
		
		bolHomeSet = False
		Dim i As Integer
		For i = 0 To 6
			frmMaster.Flash.InputiFunction(i) = 6
		Next i

		frmMaster.Flash.InputiFunction(7) = 1                            ' set home limit switch from default
		frmMaster.Flash.InputiAxis(7) = Int(SeekDir / 2)              ' can be 0 or 1 for rainbow, set for axes 0, 1, 2, or 3 here
		If SeekDir Mod 2 = 0 Then                              ' 0 or 2 (so far)
			frmMaster.Flash.InputiDirection(7) = -1
			frmMaster.Flash.AxisiAxisSign(Int(SeekDir / 2)) = 1
		Else                                                   ' 1 or 3 (so far)
			frmMaster.Flash.InputiDirection(7) = 1
			frmMaster.Flash.AxisiAxisSign(Int(SeekDir / 2)) = -1
		End If

		frmMaster.Flash.AxisbHomeAxis(0) = 0                             ' set homeable axis for each axis from default
		frmMaster.Flash.AxisbHomeAxis(1) = 0
		frmMaster.Flash.AxisbHomeAxis(2) = 0
		frmMaster.Flash.AxisbHomeAxis(3) = 0
		frmMaster.Flash.AxisbHomeAxis(Int(SeekDir / 2)) = 1

		frmMaster.Flash.AxisdHomeSwitchDist(0) = 0
		frmMaster.Flash.AxisdHomeSwitchDist(1) = 0
		frmMaster.Flash.AxisdHomeSwitchDist(2) = 0
		frmMaster.Flash.AxisdHomeSwitchDist(3) = 0
		Call Wait(1)

	End Sub
	
	''' <summary>
	''' Writes every saved input and axis setting back, then Configure applies them. bolHomeSet is
	''' set only after the final pause, marking the normal homing setup as back in force.
	''' </summary>
	Public Sub SeekToolReset()
		
		Dim i As Integer
		For i = 7 To 0 Step -1
			frmMaster.Flash.InputiFunction(i) = intInputiFunction(i)  ' put them back
			frmMaster.Flash.InputiAxis(i) = intInputiAxis(i)
			frmMaster.Flash.InputiDirection(i) = intInputiDirection(i)
		Next i

		For i = 0 To 3
			frmMaster.Flash.AxisbHomeAxis(i) = intAxisbHomeAxis(i)
			frmMaster.Flash.AxisdHomeSwitchDist(i) = dblAxisdHomeSwitchDist(i)
			frmMaster.Flash.AxisiAxisSign(i) = intAxisiAxisSign(i)
			frmMaster.Flash.AxisiHomeOrder(i) = intAxisiHomeOrder(i)
		Next i
		Call Wait(1)
		frmMaster.Flash.Configure()
		Call Wait(2)
		bolHomeSet = True
		
	End Sub
	
	'
	' MainCenter1 Calibrations
	'
	Public Sub SetMainCenter()
		
		If MessageBox.Show("You are about to set the values of MainCenter1.Y and MainCenter1.Z.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
			MainCenter1Cal.Y = frmMaster.Flash.GetMY
			MainCenter1Cal.Z = frmMaster.Flash.GetMZ - CutterV.Length
			MainCenter1.Y = MainCenter1Cal.Y
			MainCenter1.Z = MainCenter1Cal.Z
			Call LogWrite(ELogVariable.lvMainCenter1Y)
			Call LogWrite(ELogVariable.lvMainCenter1Z)
			Call SaveAndSetCalibrations(False)
			TaskNow = ETasks.MovingToHome
			' After saving, the machine is sent back to the all-zero position and the page waits
			' for confirmation.
			frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 0, 600, 360)
			Call SetPage(EPageAction.ButtonConfirm)
		Else
			Call MainSkip_Click()
		End If
		
	End Sub
	
	''' <summary>
	''' Moves X, Y and Z to 0 while turning A to the calibrated V-spindle angle.
	''' </summary>
	Public Sub ShowMainCenter()
		TaskNow = ETasks.JoggingInc
		frmMaster.Flash.JogMove(1, 0, 0, 0, MainCenter1.A, 0, 600, 360)
	End Sub

	Public Sub ShowManualX()
		TaskNow = ETasks.JoggingInc
		' Without a valid current job there is no wax size, so only X moves to ManualX.
		If IsNothing(jobs) OrElse jobs.Length <= 0 OrElse intCurrentJob >= jobs.Length Then
			frmMaster.Flash.JogMove(1, ManualX, 0, 0, 0, 0, 600, 360)
		Else
			Dim waxRadius As Double = jobs(intCurrentJob).dblWaxOutsideDia / 2.0

			If waxRadius = 0 Then
				' A zero diameter means no wax size is known, so Z clears the center by the cutter
				' length plus 30 instead.
				frmMaster.Flash.JogMove(1, ManualX, MainCenter1.Y, MainCenter1.Z + CutterV.Length + 30, MainCenter1.A, 0, 600, 360)
			Else
				' The clearance is the radius plus the cutter length plus 20, capped at -5: Z -135, radius 10 and cutter 25 give -80.
				Dim z As Double = MainCenter1.Z + waxRadius + CutterV.Length + 20
				If z > -5 Then z = -5
				frmMaster.Flash.JogMove(1, ManualX, MainCenter1.Y, z, MainCenter1.A, 0, 600, 360)
			End If
		End If
	End Sub

	'
	' MainCenter2 Calibrations
	'
	Public Sub SetMainCenter2()

		If MessageBox.Show("You are about to set the values of MainCenter2.Y, and MainCenter2.Z.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
			MainCenter2Cal.Y = frmMaster.Flash.GetMY
			MainCenter2Cal.Z = frmMaster.Flash.GetMZ
			MainCenter2.Y = MainCenter2Cal.Y
			MainCenter2.Z = MainCenter2Cal.Z
			Call LogWrite(ELogVariable.lvMainCenter2Y)
			Call LogWrite(ELogVariable.lvMainCenter2Z)
			Call SaveAndSetCalibrations(False)
			TaskNow = ETasks.MovingToHome
			frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 0, 600, 360)
			Call SetPage(EPageAction.ButtonConfirm)
		Else
			Call MainSkip_Click()
		End If

	End Sub

	'
	' MainCenter3 Calibrations
	'
	Public Sub SetMainCenter3()

		MainCenter3Cal.X = frmMaster.Flash.GetMX + ((jobs(intCurrentJob).dblHubWidth) / 2)
		MainCenter3Cal.A = frmMaster.Flash.GetMA

		MainCenter3.X = MainCenter3Cal.X
		MainCenter3.A = MainCenter3Cal.A
		Call LogWrite(ELogVariable.lvMainCenter3X)
		Call LogWrite(ELogVariable.lvMainCenter3A)
		Call SaveAndSetCalibrations(False)
		TaskNow = ETasks.MovingToHome
		frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 0, 600, 360)
		Call SetPage(EPageAction.ButtonConfirm)

	End Sub
	
	Public Sub ShowMainCenter3()
		TaskNow = ETasks.JoggingInc
		' Stops 3 short of the hub center in X, with Z at 0, at the Y of the V spindle center.
		frmMaster.Flash.JogMove(1, MainCenter3.X - 3, MainCenter1.Y, 0, MainCenter3.A, 0, 600, 360)
	End Sub

	''' <summary>
	''' Minimum wax length: the spindle spacing plus 21 and 1, plus the current job's tool path
	''' width when jobs exist. For example, spacing 28 and width 10 give 60.
	''' </summary>
	Public Function GetMinWaxLength() As Double

		Dim result As Double

		' spindle offset from waxine jig in y
		Dim y1 As Double

		' z offset from center of spindle to the bottom edge of the protective bezel
		Dim z2 As Double

		y1 = 21
		z2 = 1
		result = SpindleXSpacing + y1 + z2

		If jobs.Length > 0 Then
			result = result + jobs(intCurrentJob).dblToolPathWidth
		End If

		Return Math.Round(result, 3)

	End Function

	''' <summary>
	''' Upper limit for ManualX. For example, SpindleCalH 122, spacing 28 and wax length 60 give 122
	''' + 70 + 28 - (50 + 60 + 1) = 109.
	''' </summary>
	Public Function GetMinManualX() As Double

		Dim result As Double

		Dim pl As Double
		Dim ex As Double

		' Preferred min distance to back allow of resin (or wax) behind jaws
		pl = 50

		' extra plastic to clear the jaws
		ex = 1

		Dim waxLength As Double = GetMinWaxLength()

		result = SpindleCalH + 70 + SpindleXSpacing - (pl + waxLength + ex)

		Return Math.Round(result, 3)

	End Function

	Public Sub SetManualX()

		Dim minX As Double = GetMinManualX()

		' The current X must not exceed the limit, so a position of 110 against 109 is rejected
		' and nothing is saved or moved.
		If frmMaster.Flash.GetMX > minX Then
			Call MsgBox("The current wax edge offset is too small.  Set a larger offset.", MsgBoxStyle.Exclamation, "Warning")
			Call LogWrite("Wax edge offset is too small", ELogMessageType.lmtAttention)
			Exit Sub
		End If

		ManualX = frmMaster.Flash.GetMX

		Call LogWrite(ELogVariable.lvManualX)
		Call SaveAndSetCalibrations(False)
		TaskNow = ETasks.MovingToHome
		frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 0, 600, 360)
		Call SetPage(EPageAction.ButtonConfirm)

	End Sub
	
	''' <summary>
	''' Stores the current A position as the calibrated V-spindle angle, after confirmation.
	''' </summary>
	Public Sub SetMainA()
		
		If MessageBox.Show("You are about to set the value of MainCenter1.A.  Click OK to continue or Cancel to skip.", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
			MainCenter1Cal.A = frmMaster.Flash.GetMA
			MainCenter1.A = MainCenter1Cal.A
			Call LogWrite(ELogVariable.lvMainCenter1A)
			Call SaveAndSetCalibrations(False)
			TaskNow = ETasks.MovingToHome
			frmMaster.Flash.JogMove(1, 0, 0, 0, 0, 0, 600, 360)
			Call SetPage(EPageAction.ButtonConfirm)
		Else
			Call MainSkip_Click()
		End If
		
	End Sub
	
	''' <summary>
	''' The result is the string form of a Boolean, "True" or "False", not a Boolean. Each failing
	''' range adds one line to the error text, and the form turns dark red with the error picture
	''' shown.
	''' </summary>
	Public Function CheckCalibrationValues(Optional ByVal doMessage As Boolean = True) As String
		
		' Returns "True" if the values are good, otherwise "False".  Shows the error message if doMessage is set.
		
		Dim ErrorMsg As String
		Dim msg As String
		Dim returnValue As String
		Dim okayFlag As Boolean
		
		msg = ""
		ErrorMsg = "Errors:"
		okayFlag = True

		' if a calibration backup file exists then don't check calibrations.
		If HasCalibrationsBackup() Then
			okayFlag = True
			GoTo CheckDone
		End If

		msg = CheckValue(InitialCalOffset.X, -1.756, 3.16, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "Manual V Spindle X:  " & msg
			okayFlag = False
		End If
		msg = CheckValue(InitialCalOffset.Y, -2.06, 1.2, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "Manual V Spindle Y:  " & msg
			okayFlag = False
		End If
		
		msg = CheckValue(InitialCalOffset2.Y, -2.156, 1.88, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "Manual H Spindle Y:  " & msg
			okayFlag = False
		End If
		msg = CheckValue(InitialCalOffset2.Z, -4, 1.472, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "Manual H Spindle Z:  " & msg
			okayFlag = False
		End If
		
		' The ranges are widened by CheckValue. This one, 131.932 to 136.092, accepts 131.516 to
		' 136.508.
		msg = CheckValue(MainCenter1.X, 131.932, 136.092, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "V Spindle X:  " & msg
			okayFlag = False
		End If
		msg = CheckValue(MainCenter1.Y, -61.598, -57.691, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "V Spindle Y:  " & msg
			okayFlag = False
		End If
		msg = CheckValue(MainCenter1.Z, -138.271, -131.046, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "V Spindle Z:  " & msg
			okayFlag = False
		End If
		msg = CheckValue(MainCenter1.A, -7.02, 1.56, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "A Rotation from Home:  " & msg
			okayFlag = False
		End If
		
		msg = CheckValue(MainCenter2.Y, -87.556, -83.848, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "H Spindle Y:  " & msg
			okayFlag = False
		End If
		msg = CheckValue(MainCenter2.Z, -158.97, -153.648, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "H Spindle Z:  " & msg
			okayFlag = False
		End If
		
		msg = CheckValue(MainCenter3.X, 144.636, 149.604, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "Hub Fixture X:  " & msg
			okayFlag = False
		End If
		
		msg = CheckValue(SpindleZtoX, 146.932, 151.092, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "V Spindle to A Axis:  " & msg
			okayFlag = False
		End If
		msg = CheckValue(SpindleXSpacing, 27.404, 28.176, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "Spindles X Spacing:  " & msg
			okayFlag = False
		End If
		msg = CheckValue(SpindleCalV, -155.204, -148.388, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "V Spindle No Tool:  " & msg
			okayFlag = False
		End If
		
		msg = CheckValue(SpindleCalH, 120.132, 124.964, 0.2)
		If Not String.IsNullOrEmpty(msg) Then
			ErrorMsg = ErrorMsg & vbCr & "H Spindle No Tool:  " & msg
			okayFlag = False
		End If
		
CheckDone:
		' The normal color depends on bolEndless: goldenrod when set, black otherwise.
		If okayFlag Then
			If bolEndless Then
				frmMaster.BackColor = System.Drawing.Color.Goldenrod
				frmMaster.pnlPosition.BackColor = System.Drawing.Color.Goldenrod
			Else
				frmMaster.BackColor = System.Drawing.Color.Black
				frmMaster.pnlPosition.BackColor = System.Drawing.Color.Black
			End If
			frmMaster.picCalibrationError.Visible = False
			returnValue = CStr(True)
		Else
			frmMaster.BackColor = System.Drawing.Color.DarkRed
			frmMaster.pnlPosition.BackColor = System.Drawing.Color.DarkRed
			frmMaster.picCalibrationError.Visible = True
			returnValue = CStr(False)
		End If
		
		If doMessage Then
			Call MsgBox(ErrorMsg, MsgBoxStyle.Critical, "Calibration Errors")
			Call LogWrite("Calibration errors", ELogMessageType.lmtError)
		End If
		
		CheckCalibrationValues = returnValue
		
	End Function
	
	''' <summary>
	''' Widens the range by tolerance times its width, split evenly on both ends, then returns an
	''' empty string when the value fits or a message with the widened bounds. For example, -2.06 to
	''' 1.2 has width 3.26, half of 0.652 is 0.326, and the range becomes -2.386 to 1.526.
	''' </summary>
	Private Function CheckValue(ByVal value As Double, ByVal minValue As Double, ByVal maxValue As Double, Optional ByVal tolerance As Double = 0.2) As String
		
		Dim halfDelta As Double
		Dim adjustedMin As Double
		Dim adjustedMax As Double
		
		halfDelta = (((maxValue - minValue) * tolerance) / 2)
		adjustedMin = minValue - halfDelta
		adjustedMax = maxValue + halfDelta
		
		If (value < adjustedMin) Or (value > adjustedMax) Then
			CheckValue = "Expected value in range " & adjustedMin.ToString("0.000") & " to " & adjustedMax.ToString("0.000") & " but found " & value.ToString("0.000") & "."
		Else
			CheckValue = ""
		End If
		
	End Function
	
End Module
