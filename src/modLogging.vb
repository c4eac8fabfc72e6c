' Writes the program's text logs and reads one of them back. The three LogWrite overloads each
' turn an enum value into a text label and append one line, stamped with the current general date
' and time, to a per-day file in the Log folder beside the executable. Error messages are also
' copied to errorLog.csv, and some calibration values to calibrationLog.csv. HomingLogWrite
' appends the current axis readings to homingLog.csv, HomingLogRead parses that file into a
' DataSet, and SaveLogs zips the log files together with the RevoCal ini files. A failed write
' shows a message box and is logged as an error through the message overload, and
' bolLogWriteFailing stops that from repeating without end.
Imports System.IO
Imports System.Data
Imports ZipIt

Module modLogging
    ''' <summary>
    ''' Events recorded by LogWrite(ELogEvent), where every value has its own label. Start-up,
    ''' shut-down, open, job and restart events add extra text after the label.
    ''' </summary>
    Public Enum ELogEvent
        leStartUp = 0
        leShutDown = 1
        leOpen = 2
        leGoOnline = 3
        leGoOffline = 4
        leSeekHome = 5
        leSeekPause = 6
        leSeekResume = 7
        leSeekVTool = 8
        leSeekHTool = 9
        leWaxCal = 10
        leHorizontalZCal = 11
        leHorizontalYCal = 12
        leCenterHubCal = 13
        leSetVToolSensorOffset = 14
        leSetHToolSensorOffset = 15
        leFactoryInitialCal = 16
        leFactoryInitialCommit = 17
        leFactoryInitialReset = 18
        leAAxisCal = 19
        leJobStart = 20
        leJobComplete = 21
        leJobPause = 22
        leJobResume = 23
        leJobRestart = 24
        lePause = 25
        leResume = 26
    End Enum

    ''' <summary>
    ''' Severity of a free-text entry, which picks the upper-case tag written after the time stamp.
    ''' lmtError also copies the line to errorLog.csv, and lmtPosition appends the four axis
    ''' readings.
    ''' </summary>
    Public Enum ELogMessageType
        lmtError
        lmtInformation
        lmtAttention
        lmtPosition
    End Enum
    ''' <summary>
    ''' Named values that LogWrite(ELogVariable) can record as name;value lines, reading each value
    ''' from a global or a dialog at the moment of the call.
    ''' </summary>
    Public Enum ELogVariable
        lvInitialCalOffsetX
        lvInitialCalOffsetY
        lvInitialCalOffsetZ
        lvInitialCalOffset2X
        lvInitialCalOffset2Y
        lvInitialCalOffset2Z
        lvToolCalV
        lvSpindleCalV
        lvToolCalH
        lvSpindleCalH
        lvMainCenter1X
        lvMainCenter1Y
        lvMainCenter1Z
        lvMainCenter1A
        lvMainCenter2Y
        lvMainCenter2Z
        lvMainCenter3X
        lvMainCenter3A
        lvZBacklash
        lvManualX
        lvSpindleZtoX
        lvSpindleXSpacing
        lvCutterVLength
        lvCutterHLength
        lvCutterVLengthChange
        lvCutterHLengthChange
        lvWaxCal1
        lvWaxCal2
        lvWaxCal3
        lvWaxCal4
        lvWaxCal5
        lvWaxCal6
        lvWaxCal7
        lvWaxCal8
        lvWaxCal9
        lvWaxCal10
        lvWaxCal1YDelta
        lvWaxCalZDelta
        lvWaxCal2YDelta
        lvWaxCal2ZDelta
        lvWaxCalXSpacingDelta
        lvHubCalXOffset
        lvHubCalAOffset
    End Enum
    ' Set while a failed write is being logged, so a second failure is not logged again.
    Private bolLogWriteFailing As Boolean

    ''' <summary>
    ''' Logs that a log file could not be written, unless this entry is itself failing.
    ''' </summary>
    Private Sub LogWriteFailed(ByVal strMessage As String)
        ' A call made while a failure is already being logged returns at once, so a write error
        ' inside this logging cannot loop back into itself.
        If bolLogWriteFailing Then Exit Sub
        bolLogWriteFailing = True
        Try
            LogWrite(strMessage, ELogMessageType.lmtError)
        Finally
            ' Resetting in Finally clears the guard even if LogWrite throws, so a later, separate
            ' failure is logged again.
            bolLogWriteFailing = False
        End Try
    End Sub

    ''' <summary>
    ''' Appends a free-text line tagged with its severity to today's log file and, for errors, to
    ''' errorLog.csv as well. An unknown type gives an empty tag, so the line reads time;:  message.
    ''' </summary>
    Public Sub LogWrite(ByVal strMessage As String, ByVal which As ELogMessageType)
        Dim strMessageType As String
        Select Case which
            Case ELogMessageType.lmtError
                strMessageType = "ERROR"
            Case ELogMessageType.lmtInformation
                strMessageType = "INFORMATION"
            Case ELogMessageType.lmtAttention
                strMessageType = "ATTENTION"
            Case ELogMessageType.lmtPosition
                strMessageType = "POSITION"
            Case Else
                strMessageType = String.Empty
        End Select

        Try
            ' The log folder sits beside the executable and is created on first use.
            Dim strDirectory As String = My.Application.Info.DirectoryPath & "\Log"
            If Not System.IO.Directory.Exists(strDirectory) Then
                System.IO.Directory.CreateDirectory(strDirectory)
            End If

            ' The file name carries the date as yyyy-MM-dd, so a new file starts each day, and
            ' opening with append set to True keeps the earlier lines of the same day.
            Dim sw As New StreamWriter(strDirectory & "\log" & Now.ToString("yyyy-MM-dd") & ".csv", True)

            Try
                ' Position entries end with the X, Y, Z and A readings from frmMaster.Flash, comma
                ' separated after the tag. With no message the tag is followed directly by the
                ' readings, e.g. time;POSITION,1.5,2,0,90 rather than time;POSITION:
                ' text,1.5,2,0,90.
                If which = ELogMessageType.lmtPosition Then
                    If String.IsNullOrEmpty(strMessage) Then
                        sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strMessageType & "," & frmMaster.Flash.GetMX & "," & frmMaster.Flash.GetMY & "," & frmMaster.Flash.GetMZ & "," & frmMaster.Flash.GetMA)
                    Else
                        sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strMessageType & ":  " & strMessage & "," & frmMaster.Flash.GetMX & "," & frmMaster.Flash.GetMY & "," & frmMaster.Flash.GetMZ & "," & frmMaster.Flash.GetMA)
                    End If
                Else
                    sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strMessageType & ":  " & strMessage)
                End If

            Catch exIO As Exception
                ' Any exception during the write is caught here, not only I/O errors. The user is
                ' told, and the failure is recorded through LogWriteFailed, whose own nested
                ' failure is stopped by the guard.
                MsgBox("Unable to write to log file!", MsgBoxStyle.Critical, "Error")
                LogWriteFailed("Unable to write to log file")
            End Try
            ' Closing after the inner Try releases the writer whether or not the line was written,
            ' so the next call can open the same day file again.
            sw.Close()
        Catch exIO As IOException
            ' Only IOException is caught around creating the folder and opening the file, so other
            ' exception types from those steps reach the caller.
            MsgBox("Unable to write to log file!", MsgBoxStyle.Critical, "Error")
            LogWriteFailed("Unable to write to log file")
        End Try

        ' Errors are also appended to errorLog.csv in the application folder, in the same
        ' time;TAG:  message shape but without position readings.
        If which = ELogMessageType.lmtError Then
            Try
                Dim sw2 As New StreamWriter(My.Application.Info.DirectoryPath & "\errorLog.csv", True)
                Try
                    sw2.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strMessageType & ":  " & strMessage)
                Catch exIO As Exception
                    MsgBox("Unable to write to error log file!", MsgBoxStyle.Critical, "Error")
                    ' Logging this failure as an error tries errorLog.csv again, and
                    ' bolLogWriteFailing makes that nested attempt the last one.
                    LogWriteFailed("Unable to write to error log file")
                End Try
                sw2.Close()
            Catch exIO As IOException
                MsgBox("Unable to write to error log file!", MsgBoxStyle.Critical, "Error")
                LogWriteFailed("Unable to write to error log file")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Appends the label of a machine or job event to today's log file. Some events append context
    ''' read from other forms and globals at the time of the call.
    ''' </summary>
    Public Sub LogWrite(ByVal which As ELogEvent)
        Dim strNotify As String
        Select Case which
            Case ELogEvent.leStartUp
                strNotify = "StartUp"
            Case ELogEvent.leShutDown
                strNotify = "ShutDown"
            Case ELogEvent.leOpen
                strNotify = "Open"
            Case ELogEvent.leGoOnline
                strNotify = "Go Online"
            Case ELogEvent.leGoOffline
                strNotify = "Go Offline"
            Case ELogEvent.leSeekHome
                strNotify = "Seek Home"
            Case ELogEvent.leSeekPause
                strNotify = "Seek Home Pause"
            Case ELogEvent.leSeekResume
                strNotify = "Seek Home Resume"
            Case ELogEvent.leSeekVTool
                strNotify = "Seek V Tool"
            Case ELogEvent.leSeekHTool
                strNotify = "Seek H Tool"
            Case ELogEvent.leWaxCal
                strNotify = "Wax Calibration"
            Case ELogEvent.leHorizontalZCal
                strNotify = "Horizontol Z Calibration"
            Case ELogEvent.leHorizontalYCal
                strNotify = "Horizontal Y Calibration"
            Case ELogEvent.leCenterHubCal
                strNotify = "Center Hub Calibration"
            Case ELogEvent.leSetVToolSensorOffset
                strNotify = "Set Tool Sensor Offset V"
            Case ELogEvent.leSetHToolSensorOffset
                strNotify = "Set Tool Sensor Offset H"
            Case ELogEvent.leFactoryInitialCal
                strNotify = "Factory Initial Calibration"
            Case ELogEvent.leFactoryInitialCommit
                strNotify = "Commit Factory Initial Calibration"
            Case ELogEvent.leFactoryInitialReset
                strNotify = "Reset Factory Initial Calibration"
            Case ELogEvent.leAAxisCal
                strNotify = "A Axis Calibration"
            Case ELogEvent.leJobStart
                strNotify = "Job Start"
            Case ELogEvent.leJobComplete
                strNotify = "Job Complete"
            Case ELogEvent.leJobPause
                strNotify = "Job Pause"
            Case ELogEvent.leJobResume
                strNotify = "Job Resume"
            Case ELogEvent.leJobRestart
                strNotify = "Job Restart"
            Case ELogEvent.lePause
                strNotify = "Pause"
            Case ELogEvent.leResume
                strNotify = "Resume"
            Case Else
                strNotify = String.Empty
        End Select
        Try
            Dim strDirectory As String = My.Application.Info.DirectoryPath & "\Log"
            If Not System.IO.Directory.Exists(strDirectory) Then
                System.IO.Directory.CreateDirectory(strDirectory)
            End If

            Dim sw As New StreamWriter(strDirectory & "\log" & Now.ToString("yyyy-MM-dd") & ".csv", True)

            Try
                ' Start-up and shut-down lines append the VersionDate and VersionRevision values
                ' after the label.
                If which = ELogEvent.leStartUp Or which = ELogEvent.leShutDown Then
                    sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strNotify & " Version " & VersionDate & " Revision " & VersionRevision)
                ElseIf which = ELogEvent.leOpen Then
                    ' With both file names set, the line lists both joined by &; with one set,
                    ' only that name; with neither, N/A. Only the file part of each path is
                    ' written, e.g. C:\Jobs\a.rvo gives a.rvo.
                    Dim strFileName As String = "N/A"
                    If (Not String.IsNullOrEmpty(diaFileBrowser.Filename1)) And (Not String.IsNullOrEmpty(diaFileBrowser.Filename2)) Then
                        strFileName = (Path.GetFileName(diaFileBrowser.Filename1)) & " & " & (Path.GetFileName(diaFileBrowser.Filename2))
                    ElseIf (Not String.IsNullOrEmpty(diaFileBrowser.Filename1)) Then
                        strFileName = (Path.GetFileName(diaFileBrowser.Filename1))
                    ElseIf (Not String.IsNullOrEmpty(diaFileBrowser.Filename2)) Then
                        strFileName = (Path.GetFileName(diaFileBrowser.Filename2))
                    End If

                    sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strNotify & " " & strFileName)
                ElseIf which = ELogEvent.leJobStart Or which = ELogEvent.leJobComplete Or which = ELogEvent.leJobPause Or which = ELogEvent.leJobResume Then
                    ' Job events name the current job's file, so jobs(intCurrentJob) must refer to
                    ' a valid entry when these are logged. An exception here is caught below and
                    ' reported as a log write failure.
                    sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strNotify & " " & Path.GetFileName(jobs(intCurrentJob).strRVOCFilename))
                ElseIf which = ELogEvent.leJobRestart Then
                    ' A restart records the text currently in diaGCodeLine.txtGCodeLine, as it
                    ' stands.
                    sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strNotify & " from " & diaGCodeLine.txtGCodeLine.Text)
                Else
                    sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strNotify)
                End If
            Catch exIO As Exception
                MsgBox("Unable to write to log file!", MsgBoxStyle.Critical, "Error")
                ' This overload reports failures by calling the message overload directly, and
                ' that overload then guards its own nested failures.
                LogWrite("Unable to write to log file", modLogging.ELogMessageType.lmtError)
            End Try
            sw.Close()
        Catch exIO As IOException
            MsgBox("Unable to write to log file!", MsgBoxStyle.Critical, "Error")
            LogWrite("Unable to write to log file", modLogging.ELogMessageType.lmtError)
        End Try
    End Sub

    ''' <summary>
    ''' Appends name;value for one chosen value to today's log. The MainCenter, ManualX and spindle
    ''' spacing values are also copied to calibrationLog.csv.
    ''' </summary>
    Public Sub LogWrite(ByVal which As ELogVariable)
        Dim dblCurrentVariable As Double
        Dim strCurrentVariable As String
        Select Case which
            Case ELogVariable.lvInitialCalOffsetX
                strCurrentVariable = "InitialCalOffset.X"
                dblCurrentVariable = InitialCalOffset.X
            Case ELogVariable.lvInitialCalOffsetY
                strCurrentVariable = "InitialCalOffset.Y"
                dblCurrentVariable = InitialCalOffset.Y
            Case ELogVariable.lvInitialCalOffset2Y
                strCurrentVariable = "InitialCalOffset2.Y"
                dblCurrentVariable = InitialCalOffset2.Y
            Case ELogVariable.lvInitialCalOffset2Z
                strCurrentVariable = "InitialCalOffset2.Z"
                dblCurrentVariable = InitialCalOffset2.Z
            Case ELogVariable.lvToolCalV
                strCurrentVariable = "ToolCalV"
                dblCurrentVariable = ToolCalV
            Case ELogVariable.lvSpindleCalV
                strCurrentVariable = "SpindleCalV"
                dblCurrentVariable = SpindleCalV
            Case ELogVariable.lvToolCalH
                strCurrentVariable = "ToolCalH"
                dblCurrentVariable = ToolCalH
            Case ELogVariable.lvSpindleCalH
                strCurrentVariable = "SpindleCalH"
                dblCurrentVariable = SpindleCalH
            Case ELogVariable.lvMainCenter1X
                strCurrentVariable = "MainCenter1.X"
                dblCurrentVariable = MainCenter1.X
            Case ELogVariable.lvMainCenter1Y
                strCurrentVariable = "MainCenter1.Y"
                dblCurrentVariable = MainCenter1.Y
            Case ELogVariable.lvMainCenter1Z
                strCurrentVariable = "MainCenter1.Z"
                dblCurrentVariable = MainCenter1.Z
            Case ELogVariable.lvMainCenter1A
                strCurrentVariable = "MainCenter1.A"
                dblCurrentVariable = MainCenter1.A
            Case ELogVariable.lvMainCenter2Y
                strCurrentVariable = "MainCenter2.Y"
                dblCurrentVariable = MainCenter2.Y
            Case ELogVariable.lvMainCenter2Z
                strCurrentVariable = "MainCenter2.Z"
                dblCurrentVariable = MainCenter2.Z
            Case ELogVariable.lvMainCenter3X
                strCurrentVariable = "MainCenter3.X"
                dblCurrentVariable = MainCenter3.X
            Case ELogVariable.lvMainCenter3A
                strCurrentVariable = "MainCenter3.A"
                dblCurrentVariable = MainCenter3.A
            Case ELogVariable.lvManualX
                strCurrentVariable = "ManualX"
                dblCurrentVariable = ManualX
            Case ELogVariable.lvSpindleZtoX
                strCurrentVariable = "SpindleZtoX"
                dblCurrentVariable = SpindleZtoX
            Case ELogVariable.lvSpindleXSpacing
                strCurrentVariable = "SpindleXSpacing"
                dblCurrentVariable = SpindleXSpacing
            Case ELogVariable.lvCutterVLength
                strCurrentVariable = "CutterV.Length"
                dblCurrentVariable = CutterV.Length
            Case ELogVariable.lvCutterHLength
                strCurrentVariable = "CutterH.Length"
                dblCurrentVariable = CutterH.Length
            Case ELogVariable.lvCutterVLengthChange
                strCurrentVariable = "CutterV.LengthChange"
                dblCurrentVariable = CutterV.LengthChange
            Case ELogVariable.lvCutterHLengthChange
                strCurrentVariable = "CutterH.LengthChange"
                dblCurrentVariable = CutterH.LengthChange
            ' Wax calibration entries read the dialog's text boxes with Val, which parses the
            ' leading number with a dot decimal and returns 0 when the text does not start with
            ' one, so a blank box is logged as 0. The logged names follow box numbers, not enum
            ' order, e.g. lvWaxCal1 is Box 9.
            Case ELogVariable.lvWaxCal1
                strCurrentVariable = "WaxCalBlock_09_YOffsetLeft"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtYOffsetLeft_Box9.Text)
            Case ELogVariable.lvWaxCal2
                strCurrentVariable = "WaxCalBlock_10_YOffsetRight"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtYOffsetRight_Box10.Text)
            Case ELogVariable.lvWaxCal3
                strCurrentVariable = "WaxCalBlock_07_BoxY"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtBoxY_Box7.Text)
            Case ELogVariable.lvWaxCal4
                strCurrentVariable = "WaxCalBlock_08_BoxZ"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtBoxZ_Box8.Text)
            Case ELogVariable.lvWaxCal5
                strCurrentVariable = "WaxCalBlock_01_Wall0"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtWall0_Box1.Text)
            Case ELogVariable.lvWaxCal6
                strCurrentVariable = "WaxCalBlock_03_Wall1"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtWall1_Box3.Text)
            Case ELogVariable.lvWaxCal7
                strCurrentVariable = "WaxCalBlock_04_Wall2"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtWall2_Box4.Text)
            Case ELogVariable.lvWaxCal8
                strCurrentVariable = "WaxCalBlock_02_Wall3"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtWall3_Box2.Text)
            Case ELogVariable.lvWaxCal9
                strCurrentVariable = "WaxCalBlock_05_XTop"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtXTop_Box5.Text)
            Case ELogVariable.lvWaxCal10
                strCurrentVariable = "WaxCalBlock_06_XBase"
                dblCurrentVariable = Val(diaWaxCalibrationBlock.txtXBase_Box6.Text)
            ' The delta values come from fields of diaWaxCalibrationBlock, so they are whatever
            ' that dialog last stored.
            Case ELogVariable.lvWaxCal1YDelta
                strCurrentVariable = "dblWaxCalYDelta"
                dblCurrentVariable = diaWaxCalibrationBlock.dblWaxCalYDelta
            Case ELogVariable.lvWaxCalZDelta
                strCurrentVariable = "dblWaxCalZDelta"
                dblCurrentVariable = diaWaxCalibrationBlock.dblWaxCalZDelta
            Case ELogVariable.lvWaxCal2YDelta
                strCurrentVariable = "dblWaxCalY2Delta"
                dblCurrentVariable = diaWaxCalibrationBlock.dblWaxCalY2Delta
            Case ELogVariable.lvWaxCal2ZDelta
                strCurrentVariable = "dblWaxCalZ2Delta"
                dblCurrentVariable = diaWaxCalibrationBlock.dblWaxCalZ2Delta
            Case ELogVariable.lvWaxCalXSpacingDelta
                strCurrentVariable = "dblWaxCalXSpacing"
                dblCurrentVariable = diaWaxCalibrationBlock.dblWaxCalXSpacing
            Case ELogVariable.lvHubCalXOffset
                strCurrentVariable = "HubCalXOffset"
                dblCurrentVariable = diaHubCalX.offset
            Case ELogVariable.lvHubCalAOffset
                strCurrentVariable = "HubCalAOffset"
                dblCurrentVariable = diaHubCalA.offset
            ' Any value without its own case is written with an empty name and a value of 0.
            Case Else
                strCurrentVariable = String.Empty
                dblCurrentVariable = 0.0
        End Select
        Try
            Dim strDirectory As String = My.Application.Info.DirectoryPath & "\Log"
            If Not System.IO.Directory.Exists(strDirectory) Then
                System.IO.Directory.CreateDirectory(strDirectory)
            End If

            Dim sw As New StreamWriter(strDirectory & "\log" & Now.ToString("yyyy-MM-dd") & ".csv", True)

            Try
                ' The Double is turned into text by &, which uses the current culture, so on a
                ' comma-decimal system 1.5 is written as 1,5. The ; separators keep that comma
                ' from splitting the value.
                sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strCurrentVariable & ";" & dblCurrentVariable)
            Catch exIO As Exception
                MsgBox("Unable to write to log file!", MsgBoxStyle.Critical, "Error")
                LogWrite("Unable to write to log file", modLogging.ELogMessageType.lmtError)
            End Try
            sw.Close()
        Catch exIO As IOException
            MsgBox("Unable to write to log file!", MsgBoxStyle.Critical, "Error")
            LogWrite("Unable to write to log file", modLogging.ELogMessageType.lmtError)
        End Try

        ' Only the MainCenter, ManualX, SpindleZtoX and SpindleXSpacing values are copied to
        ' calibrationLog.csv, which keeps a separate history of those settings.
        If which = ELogVariable.lvMainCenter1X Or which = ELogVariable.lvMainCenter1Y Or which = ELogVariable.lvMainCenter1Z Or which = ELogVariable.lvMainCenter1A Or which = ELogVariable.lvMainCenter2Y Or which = ELogVariable.lvMainCenter2Z Or which = ELogVariable.lvMainCenter3X Or which = ELogVariable.lvMainCenter3A Or which = ELogVariable.lvManualX Or which = ELogVariable.lvSpindleZtoX Or which = ELogVariable.lvSpindleXSpacing Then
            Try
                Dim sw As New StreamWriter(My.Application.Info.DirectoryPath & "\calibrationLog.csv", True)
                Try
                    sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & strCurrentVariable & ";" & dblCurrentVariable)
                Catch exIO As Exception
                    MsgBox("Unable to write to calibration log file!", MsgBoxStyle.Critical, "Error")
                    LogWrite("Unable to write to calibration log file", modLogging.ELogMessageType.lmtError)
                End Try
                sw.Close()
            Catch exIO As IOException
                MsgBox("Unable to write to calibration log file!", MsgBoxStyle.Critical, "Error")
                LogWrite("Unable to write to calibration log file", modLogging.ELogMessageType.lmtError)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads homingLog.csv into a DataSet holding one table named Record. Date and Time is typed as
    ''' DateTime and the other columns as text. A missing file produces a message box, an error log
    ''' line and an empty table rather than an exception.
    ''' </summary>
    Public Function HomingLogRead() As DataSet
        Dim dtHomingLog As New DataTable("Record")
        Dim dtcDateTime As New DataColumn("Date and Time", Type.GetType("System.DateTime"))
        Dim dtcJob As New DataColumn("Job", Type.GetType("System.String"))
        Dim dtcX As New DataColumn("X", Type.GetType("System.String"))
        Dim dtcY As New DataColumn("Y", Type.GetType("System.String"))
        Dim dtcZ As New DataColumn("Z", Type.GetType("System.String"))
        Dim dtcA As New DataColumn("A", Type.GetType("System.String"))

        dtHomingLog.Columns.Add(dtcDateTime)
        dtHomingLog.Columns.Add(dtcJob)
        dtHomingLog.Columns.Add(dtcX)
        dtHomingLog.Columns.Add(dtcY)
        dtHomingLog.Columns.Add(dtcZ)
        dtHomingLog.Columns.Add(dtcA)

        Try
            ' Each line written by HomingLogWrite has six ;-separated fields: time, X, Y, Z, A and
            ' file name. Lines with any other count are skipped, including one whose file name
            ' itself contains ;.
            Dim srRead As New StreamReader(My.Application.Info.DirectoryPath & "\homingLog.csv")
            Do Until srRead.EndOfStream
                Dim strCurrentRecord As String = srRead.ReadLine
                Dim strCurrentVariables() As String = strCurrentRecord.Split(";"c)
                If (strCurrentVariables.Length = 6) Then
                    Dim drhomingLog As DataRow = dtHomingLog.NewRow

                    Dim enUS As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
                    Dim esES As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CreateSpecificCulture("es-ES")

                    Dim cultureStyle As Globalization.DateTimeStyles = Globalization.DateTimeStyles.None
                    Dim parsedDate As DateTime
                    Dim dateText As String = Trim(strCurrentVariables(0))

                    ' The date was written in the writing machine's culture. Text with AM or PM is
                    ' parsed with the current culture; otherwise day-first es-ES is tried before
                    ' month-first en-US. A text that fits both is read day first, and a line that
                    ' fits neither is skipped by Continue Do.
                    If dateText.Contains("AM") Or dateText.Contains("PM") Then
                        If Not DateTime.TryParse(dateText, parsedDate) Then Continue Do
                        drhomingLog.Item(0) = parsedDate

                    ElseIf DateTime.TryParse(dateText, esES, cultureStyle, parsedDate) Then
                        drhomingLog.Item(0) = parsedDate
                    ElseIf DateTime.TryParse(dateText, enUS, cultureStyle, parsedDate) Then
                        drhomingLog.Item(0) = parsedDate
                    Else
                        Continue Do
                    End If

                    drhomingLog.Item(0) = parsedDate

                    ' The file name, stored last in the file, goes to the second column, Job, and
                    ' the four axis values move to columns 2 to 5. Trim removes the leading spaces
                    ' that HomingLogWrite pads.
                    drhomingLog.Item(1) = Trim(strCurrentVariables(5))
                    drhomingLog.Item(2) = Trim(strCurrentVariables(1))
                    drhomingLog.Item(3) = Trim(strCurrentVariables(2))
                    drhomingLog.Item(4) = Trim(strCurrentVariables(3))
                    drhomingLog.Item(5) = Trim(strCurrentVariables(4))

                    dtHomingLog.Rows.Add(drhomingLog)
                End If
            Loop

            srRead.Close()
        Catch exIO As FileNotFoundException
            MsgBox("There is no log of this machine being homed.", MsgBoxStyle.Information, "Revo")
            LogWrite("Unable to find home log", modLogging.ELogMessageType.lmtError)
        End Try

        Dim resultDataSet As New DataSet

        resultDataSet.Tables.Add(dtHomingLog)
        Return resultDataSet

    End Function
    ''' <summary>
    ''' Appends the current axis readings and the first loaded file name to homingLog.csv, then logs
    ''' the same four axes as name;value lines in today's log.
    ''' </summary>
    Public Sub HomingLogWrite()

        Dim strFileName As String

        If (Not String.IsNullOrEmpty(diaFileBrowser.Filename1)) Then
            ' The name is the text after the last backslash of Filename1. A name with no backslash
            ' is kept whole, because LastIndexOf returns -1 and the substring starts at 0.
            ' Filename2 is not used here.
            strFileName = diaFileBrowser.Filename1.Substring(diaFileBrowser.Filename1.LastIndexOf("\") + 1)
        Else
            strFileName = "N/A"
        End If

        Try
            Dim sw As New StreamWriter(My.Application.Info.DirectoryPath & "\homingLog.csv", True)

            Dim dblNewX As Double = frmMaster.Flash.GetMX
            Dim dblNewY As Double = frmMaster.Flash.GetMY
            Dim dblNewZ As Double = frmMaster.Flash.GetMZ
            Dim dblNewA As Double = frmMaster.Flash.GetMA
            ' A is brought into the range -180 to just under 180 by whole turns: 190 becomes -170,
            ' -200 becomes 160, and 540 becomes 0 after two passes.
            Do While dblNewA >= 180
                dblNewA = dblNewA - 360
            Loop
            Do While dblNewA < -180
                dblNewA = dblNewA + 360
            Loop

            ' Non-negative values get a leading space so they line up with negative ones, and
            ' every axis is rounded to three decimals. For example, 1.5 gives " 1.500" and -2
            ' gives "-2.000".
            Dim strWriteString As String = FormatDateTime(Now, DateFormat.GeneralDate) & ";"
            If dblNewX >= 0 Then
                strWriteString = strWriteString & " "
            End If
            strWriteString = strWriteString & Format(dblNewX, "0.000") & ";"
            If dblNewY >= 0 Then
                strWriteString = strWriteString & " "
            End If
            strWriteString = strWriteString & Format(dblNewY, "0.000") & ";"
            If dblNewZ >= 0 Then
                strWriteString = strWriteString & " "
            End If
            strWriteString = strWriteString & Format(dblNewZ, "0.000") & ";"
            If dblNewA >= 0 Then
                strWriteString = strWriteString & " "
            End If
            strWriteString = strWriteString & Format(dblNewA, "0.000") & ";"
            strWriteString = strWriteString & strFileName

            Try
                sw.WriteLine(strWriteString)
            Catch exIO As Exception
                MsgBox("Unable to write to log file!", MsgBoxStyle.Critical, "Error")
                LogWrite("Unable to write to log file", modLogging.ELogMessageType.lmtError)
            End Try
            sw.Close()
        Catch exIO As IOException
            MsgBox("Unable to write to log file!", MsgBoxStyle.Critical, "Error")
            LogWrite("Unable to write to log file", modLogging.ELogMessageType.lmtError)
        End Try
        Try
            Dim strDirectory As String = My.Application.Info.DirectoryPath & "\Log"
            If Not System.IO.Directory.Exists(strDirectory) Then
                System.IO.Directory.CreateDirectory(strDirectory)
            End If

            Dim sw As New StreamWriter(strDirectory & "\log" & Now.ToString("yyyy-MM-dd") & ".csv", True)
            Try
                ' These lines read the axes again and write them unrounded, with A not wrapped, so
                ' they can differ from the homing file line.
                sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & "SeekHomeX;" & frmMaster.Flash.GetMX())
                sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & "SeekHomeY;" & frmMaster.Flash.GetMY())
                sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & "SeekHomeZ;" & frmMaster.Flash.GetMZ())
                sw.WriteLine(FormatDateTime(Now, DateFormat.GeneralDate) & ";" & "SeekHomeA;" & frmMaster.Flash.GetMA())
                ' The writer is closed here and again after the Try, so it is also released when a
                ' write throws. The second Close on an already closed writer has no effect.
                sw.Close()
            Catch exIO As Exception
                MsgBox("Unable to write to homing log file!", MsgBoxStyle.Critical, "Error")
                LogWrite("Unable to write to homing log file", modLogging.ELogMessageType.lmtError)
            End Try
            sw.Close()
        Catch exIO As IOException
            MsgBox("Unable to write to homing log file!", MsgBoxStyle.Critical, "Error")
            LogWrite("Unable to write to homing log file", modLogging.ELogMessageType.lmtError)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a .zip path and packs the ini and log files from the application folder into it.
    ''' Returns True after the archive is closed; cancelling the dialog leaves the default False.
    ''' </summary>
    Public Function SaveLogs() As Boolean
        Dim sfdSaveFile As New SaveFileDialog

        With sfdSaveFile
            .DefaultExt = "zip"
            .FileName = "logs.zip"
            .Filter = "ZIP archive (*.zip)|*.zip"
            .FilterIndex = 1
            .OverwritePrompt = True
            .Title = "Save As"
        End With

        If sfdSaveFile.ShowDialog = DialogResult.OK Then
            Dim fileZip As New zipFile
            fileZip.ZipFileCreate(sfdSaveFile.FileName)
            ' Each fixed file is added only if it exists, so a machine without a homing or error
            ' log still gets an archive. The first ini name includes strSerialMill.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\RevoCal" & strSerialMill & ".ini") Then
                fileZip.ZipFileAddFile(My.Application.Info.DirectoryPath, "RevoCal" & strSerialMill & ".ini")
            End If
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\RevoCal.ini") Then
                fileZip.ZipFileAddFile(My.Application.Info.DirectoryPath, "RevoCal.ini")
            End If
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\homingLog.csv") Then
                fileZip.ZipFileAddFile(My.Application.Info.DirectoryPath, "homingLog.csv")
            End If
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\calibrationLog.csv") Then
                fileZip.ZipFileAddFile(My.Application.Info.DirectoryPath, "calibrationLog.csv")
            End If
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\errorLog.csv") Then
                fileZip.ZipFileAddFile(My.Application.Info.DirectoryPath, "errorLog.csv")
            End If

            ' Every file in the Log folder is added, including each daily log. The folder and the
            ' file name are passed separately, as for the files above.
            Dim dirLogFiles As New IO.DirectoryInfo(My.Application.Info.DirectoryPath & "\Log")
            Dim filLogFiles As IO.FileInfo() = dirLogFiles.GetFiles()

            For i As Integer = 0 To filLogFiles.Length - 1
                fileZip.ZipFileAddFile(My.Application.Info.DirectoryPath & "\Log", filLogFiles(i).Name)
            Next
            ' The archive is closed after the last file is added, and only then is True set as the
            ' result.
            fileZip.ZipFileClose()
            SaveLogs = True
        End If

        sfdSaveFile.Dispose()
    End Function

End Module
