''' <summary>
''' Holds the shared state, types and helpers for a mill control program: machine and task flags,
''' loaded G-code arrays, job records and a fixture table of nine slots. SetStrategyTypes fills the
''' fixture name and spindle tables and sets up the two built-in cutters, so it must run before
''' those tables are read. StartMillingGCode logs the job start, can apply the spindle and coolant
''' outputs stored for the current G-code line through CheckOutputs, switches TaskNow to Milling and
''' starts the motion controller. The output routines pace each relay change with Wait, which keeps
''' the UI responding while it delays.
''' </summary>
Module modMain
    Private Const pi As Double = 3.14159265358979
    ''' <summary>
    ''' Degrees per radian; Deg multiplies by it and Rad divides by it.
    ''' </summary>
    Private Const RadtoDeg As Double = (180 / pi)
    Private Const R90 As Double = (pi / 2)
    Private Const R180 As Double = pi
    Private Const R270 As Double = (3 * pi / 2)
    Private Const R360 As Double = 2 * pi
    Private timer As Windows.Forms.Timer

    ' machine state
    Public bolOnline As Boolean
    Public bolHomed As Boolean
    Public bolRestart As Boolean
    Public bolAutoHome As Boolean

    ' tasks and jogging modes
    Public TaskNow As ETasks, TaskNext As ETasks
    Public intJogSpeedIndex As Integer

    ' working gcode information
    Public bolGCodeLoaded As Boolean
    Public strRingSize As String, strFixturePlate As String
    Public lngTotalLines As Long, lngLineNumber As Long
    ''' <summary>
    ''' intGCodeStatus is indexed by lngLineNumber in CheckOutputs. Each entry packs spindle bits in
    ''' the low two bits and coolant bits in the next two.
    ''' </summary>
    Public strGCodeLines() As String, intGCodeStatus() As Integer
    Public dProg, MillRestart As Point4D

    ' version information
    Public VersionDate As String = "07/31/2013"
    Public VersionRevision As String = "3.0.1041"

    ' settings read in from ini
    Public bolMultiPart As Boolean
    Public jobs() As Job
    Public intCurrentJob As Integer

    ''' <summary>
    ''' Each fixture table has nine entries, indices 0 to 8. Index 0 is the unknown slot, and
    ''' SetStrategyTypes fills all three tables.
    ''' </summary>
    Public arrFixtureMap(8) As EFixture ' holds list of fixture types for each fixture in fixture plate arrangement
    Public arrFixtureNameMap(8) As String
    Public arrFixtureSpindleMap(8) As ESpindle

    ' mill and tool info for report
    Public TotalMillingHours As Long
    Public TotalMillingMinutes As Long
    Public bolSpinV As Boolean, bolSpinH As Boolean
    Public bolCoolV As Boolean, bolCoolH As Boolean

    ''' <summary>
    ''' Each array has 16 elements, indices 0 to 15.
    ''' </summary>
    Public intInputLines(15) As Integer, intOutputLines(15) As Integer

#Region "Declarations for Diagnostics"

    ''' <summary>
    ''' Members take implicit values from 0 upward, so inserting a member shifts the value of every
    ''' member after it.
    ''' </summary>
    Public Enum ETasks
        Finished
        GoingOnline
        GoingOffline
        Home
        HomeFast
        HomeSlow
        HomeFastJogOfA
        HomeSlowJogOfA
        HomeFastJogX
        HomeFastJog0
        HomeFastJog1
        HomeFastJog2
        HomeFastJog3
        JoggingCont
        JoggingInc
        DisplayingInputs
        CheckSensor
        CheckIncJog
        CheckDoors
        Milling
        GCodeLineSetting
        GCodeLineRescan
        GCodeLineReSetting
        JoggingToRestartV0
        JoggingToRestartV1
        JoggingToRestartV2
        JoggingToRestartV3
        JoggingToRestartV4
        JoggingToRestartV5
        JoggingToRestartV6
        JoggingToRestartH0
        JoggingToRestartH1
        JoggingToRestartH2
        JoggingToRestartH3
        JoggingToRestartH4
        JoggingToRestartH5
        JoggingToRestartH6
        MoveCalRef0
        MoveCalRef1
        MoveCalToSensor
        MoveCalAway0
        MoveCalAway1
        MoveCalAway2
        LoadingGCode
        MovingToToolHPos
        MovingToToolHRemovePos
        MovingToToolVPos
        MovingToHome
        MovingToHomePageBack
        MovingToHomePageSkip
        MovingToHubReadPos
        PausedByM00
        PausedToChangeFeedRate
        ChangingFeedrate
        Nudge
    End Enum
#End Region

#Region "Stage Info"

    Public Enum EFixture
        Unknown
        BaseClamp
        ThreeJawChuck
        CenterHub
        DualThreeSided
        XLFlat
    End Enum

    ''' <summary>
    ''' StartMillingGCode writes enumJobType to the ini file as its number. Reordering these members
    ''' changes what a saved value means when it is read back.
    ''' </summary>
    Public Enum EFixtureJob
        Unknown
        BaseClampV
        BaseClampH
        ThreeJawChuckV
        ThreeJawChuckH
        CenterHubV
        CenterHubH
        DualThreeSidedV
        XLFlatV
        DualThreeSidedVPart2
    End Enum

    Public Enum EWaxType
        WaxUnknown
        WaxBlock0
        WaxBlock1
        WaxBlockEnd
        WaxBlockFlat0
        WaxBlockFlat1
        WaxCylinder
        WaxCylinderX
        WaxCylinderZ
        WaxTube
        WaxLast
    End Enum

#End Region
    Public Enum EOutputs
        O_SpindleSelect
        O_SpindleOn
        O_CoolantOn
        O_CoolantStep
        O_CoolantDir
        O_CoolantDuration
        O_CoolantPulse
        O_CoolantSelect
    End Enum

    ' spindle types for fixture-job matching (tool changing)
    Public Enum ESpindle
        UnkownCutter
        VCutter
        HCutter
    End Enum

    Public Enum EMillOppPause
        MContinue
        MRemoveWaxPart
        MPauseHubCal
        MPauseWaxCal
        MPauseNotUsed0
        MPauseNotUsed1
        MPauseHubInitCal1
        MPauseHubInitCal2
    End Enum

    Public Structure Point3D
        Public X, Y, Z As Double
    End Structure

    Public Structure Point4D
        Public X As Double
        Public Y As Double
        Public Z As Double
        Public A As Double
    End Structure

    Public Structure PointXY
        Dim X, Y As Double
    End Structure

    Public Structure PointYZ
        Dim Y, Z As Double
    End Structure

    Public Structure PointXA
        Dim X, A As Double
    End Structure

    ''' <summary>
    ''' A value type, so assigning a Job copies its fields. The two array fields and cutter still
    ''' point at the same objects as the original.
    ''' </summary>
    Public Structure Job
        Public strRVOCDate As String
        Public strRVOCFilename As String
        Public strJobFilename As String
        Public strPreviewFilename As String
        Public strWaxName As String
        Public strWaxType As String
        Public dblWaxOutsideDia As Double
        Public bolSplitModel As Boolean
        Public dblHubWidth As Double
        Public dblToolPathWidth As Double
        Public dblToolPathMaxX As Double
        Public dblToolPathMinX As Double
        Public enumJobType As EFixtureJob
        Public cutter As CCutter
        Public enumJobPause As EMillOppPause
        Public intFixturePosition As Integer
        Public enumFixtureTypes() As EFixtureJob
        Public dblFixtureAngles() As Double
    End Structure

    ' pause the application while still processing events
    Public Sub Wait(ByVal dblWaitTime As Double)
        Dim sw As New Stopwatch
        sw.Start()

        ' Each unit of dblWaitTime is 100 ms, so Wait(3) lasts about 300 ms. DoEvents keeps
        ' handling UI messages during the busy loop, so event handlers can run before Wait
        ' returns.
        While (sw.ElapsedMilliseconds < dblWaitTime * 100)
            System.Windows.Forms.Application.DoEvents()
        End While

        sw.Stop()

    End Sub

    ''' <summary>
    ''' Fixture slots come in pairs that share a name. In slots 1 to 6 the odd slot maps to the V
    ''' cutter and the even slot to the H cutter, while slots 7 and 8 both use the V cutter.
    ''' </summary>
    Public Sub SetStrategyTypes()

        CutterNone.Name = "None"
        CutterNone.Angle = 0
        CutterNone.Type = ECutterType.None
        CutterNone.Tip = 0
        SetCutterPic(CutterNone)

        CutterPin.Name = "Calibration Pin"
        CutterPin.Angle = 0
        CutterPin.Type = ECutterType.Pin
        CutterPin.Tip = 0
        SetCutterPic(CutterPin)

        ' fixture map setup
        arrFixtureMap(0) = EFixture.Unknown
        arrFixtureMap(1) = EFixture.BaseClamp
        arrFixtureMap(2) = EFixture.BaseClamp
        arrFixtureMap(3) = EFixture.ThreeJawChuck
        arrFixtureMap(4) = EFixture.ThreeJawChuck
        arrFixtureMap(5) = EFixture.CenterHub
        arrFixtureMap(6) = EFixture.CenterHub
        arrFixtureMap(7) = EFixture.DualThreeSided
        arrFixtureMap(8) = EFixture.XLFlat

        arrFixtureNameMap(0) = "Unknown"
        arrFixtureNameMap(1) = "Fixture 1 (Base Clamp)"
        arrFixtureNameMap(2) = "Fixture 1 (Base Clamp)"
        arrFixtureNameMap(3) = "Fixture 2 (3 Jaw Chuck)"
        arrFixtureNameMap(4) = "Fixture 2 (3 Jaw Chuck)"
        arrFixtureNameMap(5) = "Fixture 3 (Center Hub)"
        arrFixtureNameMap(6) = "Fixture 3 (Center Hub)"
        arrFixtureNameMap(7) = "Fixture 4 (Dual 3 Sided)"
        arrFixtureNameMap(8) = "Fixture 5 (XL Flat)"

        arrFixtureSpindleMap(0) = ESpindle.UnkownCutter
        arrFixtureSpindleMap(1) = ESpindle.VCutter
        arrFixtureSpindleMap(2) = ESpindle.HCutter
        arrFixtureSpindleMap(3) = ESpindle.VCutter
        arrFixtureSpindleMap(4) = ESpindle.HCutter
        arrFixtureSpindleMap(5) = ESpindle.VCutter
        arrFixtureSpindleMap(6) = ESpindle.HCutter
        arrFixtureSpindleMap(7) = ESpindle.VCutter
        arrFixtureSpindleMap(8) = ESpindle.VCutter

    End Sub


    ''' <summary>
    ''' Late bound through Object, so any numeric argument works and the result type follows VB's
    ''' runtime arithmetic. Rad undoes Deg: Rad(Deg(x)) gives x back, apart from rounding.
    ''' </summary>
    Public Function Deg(ByVal number As Object) As Object
        Return number * RadtoDeg
    End Function

    Public Function Rad(ByVal number As Object) As Object
        Return number / RadtoDeg
    End Function

    ''' <summary>
    ''' The result lies in [0, 2π) and is measured from the positive Y axis, growing toward positive
    ''' X. For example, (1,1) gives π/4, (1,0) gives π/2, (0,-1) gives π, and (-1,1) gives
    ''' atan(-1)+2π = 7π/4.
    ''' </summary>
    Public Function AngleofPoint(ByVal x As Double, ByVal y As Double) As Double
        'Returns the angle that a point makes from the positive X-axis, self explanatory
        'Using this function and the magnitude of a point you can find the vector and polar coords 
        'of a definded point handy

        If y = 0 Then
            If x > 0 Then
                Return R90
            Else
                ' Any point with y = 0 and x ≤ 0 ends up here, the origin (0,0) included.
                Return R270
            End If
        ElseIf y < 0 Then
            ' When y < 0, atan alone gives a value in (-π/2, π/2), and adding π puts it in the
            ' lower half, (π/2, 3π/2).
            Return Math.Atan(x / y) + pi
        Else
            If x < 0 Then
                Return Math.Atan(x / y) + R360
            Else
                Return Math.Atan(x / y)
            End If
        End If
    End Function

    Public Function GetFileName(ByRef strPath As String, Optional ByVal maxLength As Integer = 0) As String
        Dim strReturn As String = System.IO.Path.GetFileName(strPath)

        ' A maxLength of 0 turns truncation off. Otherwise a long name is cut to maxLength
        ' characters and "..." is added, so the result can be maxLength+3 long. For example,
        ' "report.txt" with maxLength 4 gives "repo...".
        If maxLength <> 0 And strReturn.Length > maxLength Then strReturn = strReturn.Substring(0, maxLength) & "..."

        Return strReturn
    End Function

    Public Function CheckFileAttribute(ByVal strPath As String, ByVal attribute As IO.FileAttributes) As Boolean

        ' see if file exists first
        If Not IO.File.Exists(strPath) Then Return False

        Dim attr As IO.FileAttributes

        attr = IO.File.GetAttributes(strPath)

        ' True if any bit in the mask is set. When several attributes are combined in one
        ' argument, one match is enough.
        Return ((attr And attribute) > 0)

    End Function

    Public Function IsInputValid(ByVal ParamArray args As String()) As Boolean

        ' Stops at the first value with a comma and shows one message. With no arguments the
        ' method returns True.
        For Each val As String In args

            If val.Contains(",") Then

                ' current cultur uses comma (,) not decimal (.), print error message
                MsgBox("Decimal comma (,) is not supported.  Please use decimal point (.) instead.", vbCritical, "Input Error")

                Return False

            End If

        Next

        Return True

    End Function

    Public Function isin(v, ParamArray arrA())
        Dim element

        For Each element In arrA
            ' Uses late-bound equality, so the comparison follows VB's runtime conversion rules
            ' for the two types. With an empty list the result is False.
            If v = element Then Return True
        Next

        Return False

    End Function

    Public Sub ClearBit(ByRef MyByte, ByVal MyBit)
        ' 2 ^ MyBit is a Double that is narrowed to Short, so MyBit must be 0 to 14. At 15, 32768
        ' does not fit in a Short and the conversion overflows. The same range applies to the
        ' other three bit routines.
        Dim compare As Short = 2 ^ MyBit
        ' Not flips every bit of the mask, and And then clears only bit MyBit. For example, MyByte
        ' 7 with MyBit 1 gives 5.
        MyByte = MyByte And Not compare
    End Sub

    Public Function ExamineBit(ByVal MyByte, ByVal MyBit) As Boolean
        Dim compare As Short = 2 ^ MyBit
        Return ((MyByte And compare) > 0)
    End Function

    Public Sub SetBit(ByRef MyByte, ByVal MyBit)
        Dim compare As Short = 2 ^ MyBit
        MyByte = MyByte Or compare
    End Sub

    Public Sub ToggleBit(ByRef MyByte, ByVal MyBit)
        Dim compare As Short = 2 ^ MyBit
        MyByte = MyByte Xor compare
    End Sub

    Public Sub StartMillingGCode(ByVal bolCheckOutputs As Boolean)
        ' The steps run in order: log the start, apply the current line's outputs if asked, set
        ' the task, save the job type, then start motion.
        LogWrite(ELogEvent.leJobStart)
        If bolCheckOutputs Then CheckOutputs()
        TaskNow = modMain.ETasks.Milling
        ' Requires intCurrentJob to be a valid index into jobs. The value is stored under section
        ' LastJob, key Direction.
        INIWrite(My.Application.Info.DirectoryPath & "\RevoCal.ini", "LastJob", "Direction", jobs(intCurrentJob).enumJobType)
        frmMaster.Flash.Start(0)
    End Sub

    Public Sub CheckOutputs()

        ' return if array is not filled yet
        If intGCodeStatus Is Nothing Then Exit Sub

        ' get outputs for current line
        Dim intIO As Integer = intGCodeStatus(lngLineNumber)

        ' retrieve outputs
        Dim bolOutV As Boolean = ((intIO And 3) = 1)
        Dim bolOutH As Boolean = ((intIO And 3) = 3)
        Dim bolOutCoolV As Boolean = ((intIO And 12) = 4)
        Dim bolOutCoolH As Boolean = ((intIO And 12) = 12)

        ' check to see if outputs need to be changed
        If bolOutV <> bolSpinV Or bolOutH <> bolSpinH Then

            ' need to change spinenable
            frmMaster.Flash.SetOutput(EOutputs.O_SpindleSelect, (Not intIO And 2) / 2)
            ' The selector is set and given 300 ms to settle before the on/off pin changes.
            Wait(3)

            frmMaster.Flash.SetOutput(EOutputs.O_SpindleOn, intIO And 1)
            Wait(2)

        End If

        If bolOutCoolV <> bolCoolV Or bolOutCoolH <> bolCoolH Then

            ' need to change coolant
            frmMaster.Flash.SetOutput(EOutputs.O_CoolantSelect, (intIO And 8) / 8)
            Wait(1)

            frmMaster.Flash.SetOutput(EOutputs.O_CoolantOn, (intIO And 4) / 4)
            Wait(1)

        End If

    End Sub

    Public Sub PumpPrime()
        ' sets bits for direction and selection of pumps then actuates pump relay
        Dim iSave As Integer = frmMaster.scrollPulse.Value
        ' scrollPulse is pushed to its maximum while priming, and the saved value is put back at
        ' the end.
        frmMaster.scrollPulse.Value = frmMaster.scrollPulse.Max

        frmMaster.Flash.SetOutput(EOutputs.O_CoolantSelect, 0)
        Wait(1)
        frmMaster.Flash.SetOutput(EOutputs.O_CoolantOn, 1)
        ' Runs the pump on selector 0 for about one second, then on selector 1 for the same time,
        ' with 100 ms gaps between changes.
        Wait(10)
        frmMaster.Flash.SetOutput(EOutputs.O_CoolantOn, 0)

        Wait(1)

        frmMaster.Flash.SetOutput(EOutputs.O_CoolantSelect, 1)
        Wait(1)
        frmMaster.Flash.SetOutput(EOutputs.O_CoolantOn, 1)
        Wait(10)
        frmMaster.Flash.SetOutput(EOutputs.O_CoolantOn, 0)

        Wait(1)

        frmMaster.scrollPulse.Value = iSave
    End Sub

    Public Function TimeAsStringShort(ByVal timeSpan As TimeSpan) As String
        ' + binds tighter than &, so whole days are turned into hours before the text is joined.
        ' For example, 1 day, 2 hours and 5 minutes gives "26 HRS 5 MIN", and seconds are dropped.
        Return timeSpan.Hours + timeSpan.Days * 24 & " HRS " & timeSpan.Minutes & " MIN"
    End Function

    Public Function TimeAsString(ByVal timeSpan As TimeSpan) As String
        ' Hours include whole days and are not padded, while minutes and seconds are always two
        ' digits. For example, 1 day, 2 hours, 5 minutes and 7 seconds gives "26:05:07".
        Return timeSpan.Hours + timeSpan.Days * 24 & ":" & timeSpan.Minutes.ToString("00") & ":" & timeSpan.Seconds.ToString("00")
    End Function

    Public Function TimeAsString(ByVal dateTime As DateTime) As String
        ' Uses the 24-hour clock with the hour unpadded, so 9:05:03 in the morning prints as
        ' "9:05:03".
        Return dateTime.Hour & ":" & dateTime.Minute.ToString("00") & ":" & dateTime.Second.ToString("00")
    End Function
End Module
