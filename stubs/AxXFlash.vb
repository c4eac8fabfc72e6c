' Stand-in for the mill's motion controller ActiveX control (AxXFLASHLib.AxXFlash): a simulated
' four-axis controller written from the program's calls; events come later from one WinForms timer.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace AxXFLASHLib

    Public Class _DXFlashEvents_MessageCEvent
        Public code As Integer
        Public Sub New(ByVal code As Integer)
            Me.code = code
        End Sub
    End Class

    Public Class _DXFlashEvents_LimitSwitchTrippedEvent
        Public lineTripped As Integer
        Public Sub New(ByVal lineTripped As Integer)
            Me.lineTripped = lineTripped
        End Sub
    End Class

    Public Class _DXFlashEvents_OutputLinesEvent
        Public line As Integer, setTo As Integer
        Public Sub New(ByVal line As Integer, ByVal setTo As Integer)
            Me.line = line : Me.setTo = setTo
        End Sub
    End Class

    Public Class _DXFlashEvents_InputLinesEvent
        Public line As Integer, setTo As Integer
        Public Sub New(ByVal line As Integer, ByVal setTo As Integer)
            Me.line = line : Me.setTo = setTo
        End Sub
    End Class

    Public Class _DXFlashEvents_ProgramErrorEvent
        Public errorNum As Integer, errorLine As Integer
        Public Sub New(ByVal errorNum As Integer, ByVal errorLine As Integer)
            Me.errorNum = errorNum : Me.errorLine = errorLine
        End Sub
    End Class

    Public Class _DXFlashEvents_ProgressEvent
        Public pType As Integer, totalTime As Double
        Public Sub New(ByVal pType As Integer, ByVal totalTime As Double)
            Me.pType = pType : Me.totalTime = totalTime
        End Sub
    End Class

    Public Class _DXFlashEvents_ScanCompleteEvent
        Public scanSuccessful As Integer, mX As Double, mY As Double, mZ As Double, mA As Double, feedRate As Double
        Public Sub New(ByVal ok As Integer, ByVal p() As Double, ByVal feedRate As Double)
            scanSuccessful = ok : mX = p(0) : mY = p(1) : mZ = p(2) : mA = p(3) : Me.feedRate = feedRate
        End Sub
    End Class

    Public Class _DXFlashEvents_SetGCodeLineEvent
        Public lineNumber As Integer
        Public Sub New(ByVal lineNumber As Integer)
            Me.lineNumber = lineNumber
        End Sub
    End Class

    Public Class _DXFlashEvents_PosProgramEvent
        Public dX As Double, dY As Double, dZ As Double, dA As Double
        Public Sub New(ByVal p() As Double)
            dX = p(0) : dY = p(1) : dZ = p(2) : dA = p(3)
        End Sub
    End Class

    ''' <summary>
    ''' This class derives from Control, so no ActiveX control is created or hosted and all of its
    ''' behaviour is simulated in managed code, unlike an imported ActiveX wrapper, which derives
    ''' from AxHost.
    ''' </summary>
    Public Class AxXFlash
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event StatusOnline(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event StatusOffline(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event MotionStopped(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event ProgramLoaded(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event HomingComplete(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event MessageC(ByVal sender As Object, ByVal e As _DXFlashEvents_MessageCEvent)
        Public Event LimitSwitchTripped(ByVal sender As Object, ByVal e As _DXFlashEvents_LimitSwitchTrippedEvent)
        Public Event OutputLines(ByVal sender As Object, ByVal e As _DXFlashEvents_OutputLinesEvent)
        Public Event InputLines(ByVal sender As Object, ByVal e As _DXFlashEvents_InputLinesEvent)
        Public Event ProgramError(ByVal sender As Object, ByVal e As _DXFlashEvents_ProgramErrorEvent)
        Public Event Progress(ByVal sender As Object, ByVal e As _DXFlashEvents_ProgressEvent)
        Public Event ScanComplete(ByVal sender As Object, ByVal e As _DXFlashEvents_ScanCompleteEvent)
        Public Event SetGCodeLine(ByVal sender As Object, ByVal e As _DXFlashEvents_SetGCodeLineEvent)
        Public Event PosProgram(ByVal sender As Object, ByVal e As _DXFlashEvents_PosProgramEvent)

        ' One queued motion: a move (JogMove, Home, Home1), a continuous jog or a program run.
        Private Enum MKind
            Move
            Home
            Jog
            Run
        End Enum

        Private Class Motion
            Public Kind As MKind, Relative As Boolean, Started As Boolean
            Public Target(3) As Double, From(3) As Double, Lin As Double, Rot As Double
            Public Axis As Integer, Dir As Integer, Ticks As Integer, TicksDone As Integer
            Public Abs As Boolean, Feed As Double
        End Class

        Private Const LinesPerTick As Integer = 10
        Private Shared ReadOnly Words As New Regex("([A-Z])\s*([-+]?[0-9]*\.?[0-9]+)")

        Private WithEvents tmr As New System.Windows.Forms.Timer With {.Interval = 20}
        Private ReadOnly steps As New Queue(Of Action)
        Private ReadOnly motions As New List(Of Motion)
        Private busy As Boolean, outPending As Boolean, online As Boolean
        Private ReadOnly machine(3) As Double, origin(3) As Double
        Friend feedOverride As Double = 1

        ' The loaded program: lines, line pointer (1-based) and, per line n, the state after it.
        Private path As String, prog() As String, ptr As Integer = 1
        Private pAbs() As Boolean, pFeed() As Double, pPos(,) As Double, pCum() As Double, total As Double

        ' Stored setup values.
        Private ReadOnly inFn(15) As Integer, inAx(15) As Integer, inDir(15) As Integer
        Private ReadOnly axSign(3) As Integer, axHome(3) As Integer, axOrder(3) As Integer, axSwitch(3) As Double
        Private ReadOnly axSize() As Double = {180, 120, 180, 0}
        Private ReadOnly toolOff(15, 3) As Double
        Private ReadOnly fixGeom As New Dictionary(Of Integer, Double)

        ' For tests: I/O lines and where the tool sensor trips (Z for the V seeks; X for the pin seek
        ' near the V spindle's Y, and for the H spindle seek further back in Y).
        Friend ReadOnly Inputs(15) As Integer, Outputs(15) As Integer
        Friend SensorZ As Double = -151.8, SensorXPin As Double = 149.0, SensorXH As Double = 122.8

        Public Property HomeAttempts As Integer
        Public Property BacklashOn As Integer

        ''' <summary>
        ''' The getter here always gives Nothing and the setter throws the value away, unlike
        ''' AxHost, whose OcxState holds the control's persisted state and applies it when the
        ''' ActiveX control is created.
        ''' </summary>
        Public Property OcxState As System.Windows.Forms.AxHost.State
            Get
                Return Nothing
            End Get
            Set(ByVal value As System.Windows.Forms.AxHost.State)
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

#Region "Setup values"
        Public Property ToolOffset(ByVal tool As Integer, ByVal axis As Integer) As Double
            Get
                Return toolOff(tool, axis)
            End Get
            Set(ByVal value As Double)
                toolOff(tool, axis) = value
            End Set
        End Property

        Public Sub set_FixtureoffGeom(ByVal fixture As Integer, ByVal axis As Integer, ByVal value As Double)
            fixGeom(fixture * 4 + axis) = value
        End Sub

        Public Property InputiFunction(ByVal i As Integer) As Integer
            Get
                Return inFn(i)
            End Get
            Set(ByVal value As Integer)
                inFn(i) = value
            End Set
        End Property

        Public Property InputiAxis(ByVal i As Integer) As Integer
            Get
                Return inAx(i)
            End Get
            Set(ByVal value As Integer)
                inAx(i) = value
            End Set
        End Property

        Public Property InputiDirection(ByVal i As Integer) As Integer
            Get
                Return inDir(i)
            End Get
            Set(ByVal value As Integer)
                inDir(i) = value
            End Set
        End Property

        Public Property AxisiAxisSign(ByVal i As Integer) As Integer
            Get
                Return axSign(i)
            End Get
            Set(ByVal value As Integer)
                axSign(i) = value
            End Set
        End Property

        Public Property AxisbHomeAxis(ByVal i As Integer) As Integer
            Get
                Return axHome(i)
            End Get
            Set(ByVal value As Integer)
                axHome(i) = value
            End Set
        End Property

        Public Property AxisiHomeOrder(ByVal i As Integer) As Integer
            Get
                Return axOrder(i)
            End Get
            Set(ByVal value As Integer)
                axOrder(i) = value
            End Set
        End Property

        Public Property AxisdHomeSwitchDist(ByVal i As Integer) As Double
            Get
                Return axSwitch(i)
            End Get
            Set(ByVal value As Double)
                axSwitch(i) = value
            End Set
        End Property

        Public ReadOnly Property AxisdAxisSize(ByVal i As Integer) As Double
            Get
                Return axSize(i)
            End Get
        End Property

        Public Sub Configure()
        End Sub

        Public Sub SetTool(ByVal t As Integer)
        End Sub
#End Region

#Region "Connection and position"
        Public Sub Initialize()
            tmr.Stop()
            steps.Clear() : motions.Clear()
            Array.Clear(machine, 0, 4) : Array.Clear(origin, 0, 4)
            Array.Clear(Inputs, 0, 16) : Array.Clear(Outputs, 0, 16)
            online = False : busy = False : outPending = False : feedOverride = 1
            prog = Nothing : ptr = 1
            If Not IsHandleCreated Then CreateHandle()
            tmr.Start()
        End Sub

        Public Sub GoOnline()
            online = True
            Post(Sub() RaiseEvent StatusOnline(Me, EventArgs.Empty))
        End Sub

        Public Sub GoOffline()
            motions.Clear()
            online = False
            Post(Sub() RaiseEvent StatusOffline(Me, EventArgs.Empty))
        End Sub

        Public Function GetMX() As Double
            Return machine(0)
        End Function

        Public Function GetMY() As Double
            Return machine(1)
        End Function

        Public Function GetMZ() As Double
            Return machine(2)
        End Function

        Public Function GetMA() As Double
            Return machine(3)
        End Function

        Public Sub ZeroMachineCoordinates()
            Array.Clear(machine, 0, 4)
            Post(AddressOf RaisePos)
        End Sub

        Public Sub SetProgramCoordinates(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal a As Double)
            Dim p() As Double = {x, y, z, a}
            For i As Integer = 0 To 3
                origin(i) = machine(i) - p(i)
            Next
            Post(AddressOf RaisePos)
        End Sub
#End Region

#Region "Motion"
        Public Sub JogMove(ByVal mode As Integer, ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal a As Double,
                           ByVal flag As Integer, ByVal linSpeed As Double, ByVal rotSpeed As Double)
            If Offline() Then Return
            motions.Add(New Motion With {.Kind = MKind.Move, .Relative = (mode = 3), .Target = {x, y, z, a}, .Lin = linSpeed, .Rot = rotSpeed})
        End Sub

        Public Sub JogStart(ByVal axis As Integer, ByVal dir As Integer, ByVal speed As Double)
            If Offline() Then Return
            motions.Add(New Motion With {.Kind = MKind.Jog, .Axis = axis, .Dir = Math.Sign(dir), .Lin = speed})
        End Sub

        Public Sub JogStop()
            Dim j As Integer = motions.FindIndex(Function(mo) mo.Kind = MKind.Jog)
            If j < 0 Then Return
            motions.RemoveAt(j)
            Post(AddressOf RaisePos)
        End Sub

        Public Sub Home1(ByVal fast As Double, ByVal slow As Double)
            If Offline() Then Return
            motions.Add(New Motion With {.Kind = MKind.Home, .Axis = -1, .Lin = fast, .Rot = fast})
        End Sub

        ' Seeks the tool sensor on the axis input 7 is set for; the trip point is looked up at the start.
        Public Sub Home(ByVal speed As Double)
            If Offline() Then Return
            motions.Add(New Motion With {.Kind = MKind.Home, .Axis = inAx(7), .Dir = inDir(7), .Lin = speed, .Rot = speed})
        End Sub

        Public Sub [Stop]()
            If motions.Count = 0 Then Return
            motions.Clear()
            ptr = 1
            Post(AddressOf RaiseStopped)
        End Sub

        Public Sub Pause()
            If motions.Count > 0 AndAlso motions(0).Kind = MKind.Run Then
                motions.Clear()
                Post(AddressOf RaiseStopped)
            Else
                [Stop]()
            End If
        End Sub

        Public Sub SetFeedrateOverride(ByVal f As Double)
            feedOverride = f
        End Sub
#End Region

#Region "Program"
        Public Property LoadFile As String
            Get
                Return path
            End Get
            Set(ByVal value As String)
                path = value
                Post(Sub() LoadStep(True))
            End Set
        End Property

        Public Sub ReLoadForScan()
            Post(Sub() LoadStep(False))
        End Sub

        Public Sub Unload()
            prog = Nothing
            motions.RemoveAll(Function(mo) mo.Kind = MKind.Run)
        End Sub

        Public Sub Start(ByVal mode As Integer)
            If Offline() Then Return
            If prog Is Nothing Then
                Post(Sub() RaiseEvent ProgramError(Me, New _DXFlashEvents_ProgramErrorEvent(1, 0)))
                Return
            End If
            If motions.Exists(Function(mo) mo.Kind = MKind.Run) Then Return
            motions.Add(New Motion With {.Kind = MKind.Run})
        End Sub

        Public Sub Scan(ByVal line As Integer)
            Post(Sub() ScanStep(line))
        End Sub
#End Region

#Region "Outputs and inputs"
        Public Sub SetOutput(ByVal line As Integer, ByVal value As Double)
            Outputs(line) = If(value <> 0, 1, 0)
            If outPending Then Return
            outPending = True
            Post(Sub()
                     outPending = False
                     For i As Integer = 0 To 15
                         RaiseEvent OutputLines(Me, New _DXFlashEvents_OutputLinesEvent(i, Outputs(i)))
                     Next
                 End Sub)
        End Sub

        Public Sub GetInputLines()
            Post(Sub()
                     For i As Integer = 0 To 15
                         RaiseEvent InputLines(Me, New _DXFlashEvents_InputLinesEvent(i, Inputs(i)))
                     Next
                 End Sub)
        End Sub

        ' For tests: set an input; opening the doors (input 4) while moving trips limit line 4.
        Friend Sub SetInput(ByVal line As Integer, ByVal value As Integer)
            Inputs(line) = value
            If line = 4 AndAlso value <> 0 AndAlso motions.Count > 0 Then TripLimitSwitch(4)
        End Sub

        Friend Sub TripLimitSwitch(ByVal line As Integer)
            Post(Sub() RaiseEvent LimitSwitchTripped(Me, New _DXFlashEvents_LimitSwitchTrippedEvent(line)))
        End Sub

        Friend ReadOnly Property IsIdle As Boolean
            Get
                Return steps.Count = 0 AndAlso motions.Count = 0 AndAlso Not busy
            End Get
        End Property
#End Region

#Region "Dispatch"
        Private Sub Post(ByVal a As Action)
            steps.Enqueue(a)
        End Sub

        Private Function Offline() As Boolean
            If Not online Then Post(Sub() Msg(1901))
            Return Not online
        End Function

        ' One step per tick: queued events first, else one slice of the current motion. Nothing starts
        ' while a handler of an earlier step still runs (handlers call back in and pump DoEvents).
        Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
            If busy Then Return
            busy = True
            Try
                If steps.Count > 0 Then
                    steps.Dequeue()()
                ElseIf motions.Count > 0 Then
                    Dim mo As Motion = motions(0)
                    If mo.Kind = MKind.Jog Then
                        JogSlice(mo)
                    ElseIf mo.Kind = MKind.Run Then
                        RunSlice(mo)
                    Else
                        MoveSlice(mo)
                    End If
                End If
            Finally
                busy = False
            End Try
        End Sub

        Private Function ProgPos() As Double()
            Return {machine(0) - origin(0), machine(1) - origin(1), machine(2) - origin(2), machine(3) - origin(3)}
        End Function

        Private Sub RaisePos()
            RaiseEvent PosProgram(Me, New _DXFlashEvents_PosProgramEvent(ProgPos()))
        End Sub

        Private Sub Msg(ByVal code As Integer)
            RaiseEvent MessageC(Me, New _DXFlashEvents_MessageCEvent(code))
        End Sub

        Private Sub RaiseStopped()
            Msg(501)
            RaiseEvent MotionStopped(Me, EventArgs.Empty)
        End Sub

        ' Moves last a short simulated time: 1 to 25 ticks, about 1/20 of the machine time.
        Private Sub MoveSlice(ByVal mo As Motion)
            If Not mo.Started Then
                mo.Started = True
                Array.Copy(machine, mo.From, 4)
                If mo.Kind = MKind.Home Then
                    mo.Target = If(mo.Axis < 0, New Double() {0, 0, 0, 0}, CType(machine.Clone(), Double()))
                    If mo.Axis >= 0 AndAlso mo.Axis <= 3 Then mo.Target(mo.Axis) = SensorTrip(mo.Axis)
                ElseIf mo.Relative Then
                    For i As Integer = 0 To 3
                        mo.Target(i) += machine(i)
                    Next
                End If
                Dim lin As Double = Math.Max(Math.Max(Math.Abs(mo.Target(0) - machine(0)), Math.Abs(mo.Target(1) - machine(1))), Math.Abs(mo.Target(2) - machine(2)))
                Dim t As Double = lin / Math.Max(mo.Lin, 1) + Math.Abs(mo.Target(3) - machine(3)) / Math.Max(mo.Rot, 1)
                mo.Ticks = CInt(Math.Min(25, Math.Max(1, Math.Ceiling(t * 150 / Math.Max(feedOverride, 0.1)))))
            End If
            mo.TicksDone += 1
            For i As Integer = 0 To 3
                machine(i) = mo.From(i) + (mo.Target(i) - mo.From(i)) * mo.TicksDone / mo.Ticks
            Next
            If mo.TicksDone < mo.Ticks Then RaisePos() : Return
            motions.Remove(mo)
            RaisePos()
            If mo.Kind = MKind.Home Then RaiseEvent HomingComplete(Me, EventArgs.Empty) Else Msg(731)
        End Sub

        Private Function SensorTrip(ByVal axis As Integer) As Double
            If axis = 2 Then Return SensorZ
            If axis = 0 Then Return If(machine(1) > -72.25, SensorXPin, SensorXH)
            Return machine(axis)
        End Function

        Private Sub JogSlice(ByVal mo As Motion)
            Dim i As Integer = mo.Axis
            machine(i) += mo.Dir * mo.Lin / 60.0 * tmr.Interval / 1000.0
            If i = 0 Then machine(0) = Math.Min(Math.Max(machine(0), 0), axSize(0))
            If i = 1 OrElse i = 2 Then machine(i) = Math.Min(Math.Max(machine(i), -axSize(i)), 0)
            RaisePos()
        End Sub

        Private Sub RunSlice(ByVal mo As Motion)
            If prog Is Nothing Then motions.Remove(mo) : Return
            If Not mo.Started Then
                mo.Started = True
                mo.Abs = pAbs(Math.Min(ptr, prog.Length + 1) - 1) : mo.Feed = pFeed(Math.Min(ptr, prog.Length + 1) - 1)
            End If
            For k As Integer = 1 To Math.Max(1, CInt(LinesPerTick * feedOverride))
                If ptr > prog.Length Then EndRun(mo) : Return
                Dim n As Integer = ptr
                RaiseEvent SetGCodeLine(Me, New _DXFlashEvents_SetGCodeLineEvent(n))
                If Not motions.Contains(mo) Then Return
                Dim p() As Double = ProgPos()
                Dim mc As Integer = ApplyLine(prog(n - 1), p, mo.Abs, mo.Feed)
                For i As Integer = 0 To 3
                    machine(i) = p(i) + origin(i)
                Next
                ptr = n + 1
                RaisePos()
                If Not motions.Contains(mo) Then Return
                If mc = 0 Then motions.Remove(mo) : RaiseStopped() : Return
                If mc = 2 OrElse mc = 30 Then EndRun(mo) : Return
            Next
            RaiseEvent Progress(Me, New _DXFlashEvents_ProgressEvent(1, pCum(ptr - 1)))
        End Sub

        Private Sub EndRun(ByVal mo As Motion)
            motions.Remove(mo)
            ptr = 1
            RaiseEvent Progress(Me, New _DXFlashEvents_ProgressEvent(1, total))
            Msg(708)
        End Sub

        Private Sub LoadStep(ByVal fresh As Boolean)
            Try
                prog = IO.File.ReadAllLines(path)
            Catch ex As Exception
                prog = Nothing
                RaiseEvent ProgramError(Me, New _DXFlashEvents_ProgramErrorEvent(2, 0))
                Return
            End Try
            ' Per line: modal state and program position after it, and the running time estimate.
            Dim c As Integer = prog.Length
            ReDim pAbs(c), pFeed(c), pPos(c, 3), pCum(c)
            Dim p() As Double = ProgPos(), abs As Boolean = True, feed As Double = 0
            pAbs(0) = True
            For i As Integer = 0 To 3
                pPos(0, i) = p(i)
            Next
            For n As Integer = 1 To c
                Dim q() As Double = CType(p.Clone(), Double())
                ApplyLine(prog(n - 1), p, abs, feed)
                Dim d As Double = Math.Sqrt((p(0) - q(0)) ^ 2 + (p(1) - q(1)) ^ 2 + (p(2) - q(2)) ^ 2) + Math.Abs(p(3) - q(3))
                pCum(n) = pCum(n - 1) + d / If(feed > 0, feed, 500) * 60
                pAbs(n) = abs : pFeed(n) = feed
                For i As Integer = 0 To 3
                    pPos(n, i) = p(i)
                Next
            Next
            total = Math.Max(pCum(c), 1)
            ptr = 1
            If fresh Then RaiseEvent SetGCodeLine(Me, New _DXFlashEvents_SetGCodeLineEvent(1))
            RaiseEvent Progress(Me, New _DXFlashEvents_ProgressEvent(0, total))
            RaiseEvent ProgramLoaded(Me, EventArgs.Empty)
        End Sub

        Private Sub ScanStep(ByVal line As Integer)
            If prog Is Nothing OrElse line < 1 OrElse line > prog.Length Then
                RaiseEvent ScanComplete(Me, New _DXFlashEvents_ScanCompleteEvent(0, New Double(3) {}, 0))
                Return
            End If
            ptr = line
            RaiseEvent SetGCodeLine(Me, New _DXFlashEvents_SetGCodeLineEvent(line))
            Dim p() As Double = {pPos(line - 1, 0), pPos(line - 1, 1), pPos(line - 1, 2), pPos(line - 1, 3)}
            RaiseEvent ScanComplete(Me, New _DXFlashEvents_ScanCompleteEvent(1, p, pFeed(line - 1)))
        End Sub

        ' Applies one G-code line to p (X/Y/Z/A words, G90/G91, F); returns M0, M2 or M30 if present, else -1.
        Private Shared Function ApplyLine(ByVal s As String, ByVal p() As Double, ByRef abs As Boolean, ByRef feed As Double) As Integer
            Dim mc As Integer = -1, v(3) As Double, has(3) As Boolean
            If s.IndexOf(";"c) >= 0 Then s = s.Substring(0, s.IndexOf(";"c))
            s = Regex.Replace(s, "\([^)]*\)", "").ToUpperInvariant()
            For Each w As Match In Words.Matches(s)
                Dim n As Double = Double.Parse(w.Groups(2).Value, CultureInfo.InvariantCulture)
                Dim k As Integer = "XYZA".IndexOf(w.Groups(1).Value)
                Select Case w.Groups(1).Value
                    Case "G"
                        If n = 90 Then abs = True
                        If n = 91 Then abs = False
                    Case "F"
                        feed = n
                    Case "M"
                        If n = 0 OrElse n = 2 OrElse n = 30 Then mc = CInt(n)
                    Case Else
                        If k >= 0 Then v(k) = n : has(k) = True
                End Select
            Next
            For k As Integer = 0 To 3
                If has(k) Then p(k) = If(abs, v(k), p(k) + v(k))
            Next
            Return mc
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then tmr.Dispose()
            MyBase.Dispose(disposing)
        End Sub
#End Region

    End Class

End Namespace
