Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs every test body on one thread that owns all forms, as the program's own UI thread does,
''' and answers the modal dialogs and message boxes the program opens.
''' </summary>
Friend Module UI
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private answerTimer As Windows.Forms.Timer
    Private answering As Boolean
    ''' <summary>Answers tried in order on each open form; one that returns True has handled it.</summary>
    Public ReadOnly Answers As New List(Of Func(Of Form, Boolean))
    ''' <summary>Title and text of every message box the program showed.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public ReadOnly Property ExeDir As String
        Get
            Return My.Application.Info.DirectoryPath
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      For Each a In work.GetConsumingEnumerable()
                                          a()
                                      Next
                                  End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        work.Add(Sub()
                     Try
                         If answerTimer Is Nothing Then
                             answerTimer = New Windows.Forms.Timer With {.Interval = 50}
                             AddHandler answerTimer.Tick, AddressOf AnswerForms
                             answerTimer.Start()
                         End If
                         Answers.Clear()
                         Messages.Clear()
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.WaitOne()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub AnswerForms(ByVal sender As Object, ByVal e As EventArgs)
        ' Under Mono a form left to the finalizer can crash the process while it detaches from
        ' its owner, so no form the program opened is finalized.
        For Each x As Form In Application.OpenForms
            GC.SuppressFinalize(x)
        Next
        ' Only the topmost modal form is answered: the ones under it wait for it to close.
        ' An answer runs after the tick returns, since a timer does not tick again while its own
        ' handler waits in a dialog the answer opened.
        Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
        If f Is Nothing OrElse answering Then Return
        answering = True
        f.BeginInvoke(New Action(Sub()
                                     answering = False
                                     If Not f.Visible OrElse Answers.Any(Function(a) a(f)) Then Return
                                     If f.GetType().Name = "MessageBoxForm" Then
                                         Messages.Add(f.Text & ": " & MessageText(f))
                                         f.DialogResult = DialogResult.OK
                                     End If
                                 End Sub))
    End Sub

    Public Function MessageText(ByVal f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fi Is Nothing, "", CStr(fi.GetValue(f)))
    End Function

    ''' <summary>Answers the next open form of type T with the given action.</summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Answers.Add(Function(f)
                        If TypeOf f Is T Then act(DirectCast(f, T)) : Return True
                        Return False
                    End Function)
    End Sub

    ''' <summary>Raises a control's protected On&lt;Event&gt; as the mouse, a key or a click on it would:
    ''' mouse events default to the left button at (40, 40), others to plain EventArgs.</summary>
    Public Sub Raise(ByVal c As Object, ByVal onEvent As String, Optional ByVal e As EventArgs = Nothing)
        If e Is Nothing Then e = If(onEvent.StartsWith("OnMouse") AndAlso onEvent <> "OnMouseEnter", Click(40, 40), EventArgs.Empty)
        c.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Public Function Click(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ''' <summary>Pumps messages until cond holds; fails after the timeout.</summary>
    Public Sub WaitFor(ByVal cond As Func(Of Boolean), ByVal what As String, Optional ByVal seconds As Double = 20)
        Dim until = Now.AddSeconds(seconds)
        While Not cond()
            If Now > until Then Throw New TimeoutException("Timed out waiting for " & what & " (page text: " & PageText() & ")")
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>Presses the action picture on each page, as a user does, until done holds. It stops
    ''' at "Load a RVOC file.", whose action opens the file browser.</summary>
    Public Sub PressUntil(ByVal done As Func(Of Boolean), ByVal what As String)
        For i = 1 To 120
            WaitFor(Function() done() OrElse (TaskNow = ETasks.Finished AndAlso Mill.Flash.IsIdle), what, 30)
            If done() Then Return
            If PageText().StartsWith("Load a RVOC file.") Then Exit For
            MainOK_Click()
        Next
        Throw New TimeoutException("Not reached: " & what & " (page text: " & PageText() & ")")
    End Sub

    Public Sub Pump(ByVal seconds As Double)
        Dim until = Now.AddSeconds(seconds)
        While Now < until
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    Public Function PageText() As String
        Return modMainScreen.strInstructionsText
    End Function

    Public Sub WaitForPage(ByVal text As String, Optional ByVal seconds As Double = 20)
        WaitFor(Function() PageText() IsNot Nothing AndAlso PageText().StartsWith(text) AndAlso TaskNow = ETasks.Finished, "page """ & text & """", seconds)
    End Sub
End Module

''' <summary>Starts the program's main form once and brings it back to the idle page.</summary>
Friend Module Mill
    Public ReadOnly Property Form As frmMaster
        Get
            Return My.Forms.frmMaster
        End Get
    End Property

    Public ReadOnly Property Flash As AxXFLASHLib.AxXFlash
        Get
            Return My.Forms.frmMaster.Flash
        End Get
    End Property

    ''' <summary>Answers the start-up dialogs: serial 3001 when asked, OK on the warning.</summary>
    Public Sub AnswerStartUp()
        Answer(Of diaSerialMill)(Sub(d)
                                     d.txtSerial.Text = "3001"
                                     d.butOK.PerformClick()
                                 End Sub)
        Answer(Of diaStartUpWarning)(Sub(d) d.cmdOK.PerformClick())
    End Sub

    ''' <summary>The program started, online, homed, on "Load a RVOC file.".</summary>
    Public Sub Ready()
        If Not My.Forms.frmMaster.Visible Then
            AnswerStartUp()
            My.Forms.frmMaster.Show()
        ElseIf Not bolOnline Then
            AnswerStartUp()
            My.Forms.frmMaster.GoOnline()
        End If
        WaitFor(Function() TaskNow = ETasks.Finished AndAlso bolHomed AndAlso strInstructionsText IsNot Nothing AndAlso strInstructionsText.StartsWith("Load a RVOC file."), "start-up", 30)
        Answers.Clear()
    End Sub

    ''' <summary>Back to the idle page as a user would: Seek > Seek Home, OK on the homing report.</summary>
    Public Sub SeekHomeToIdle()
        Answer(Of diaHomingReport)(Sub(d) d.butOK.PerformClick())
        My.Forms.frmMaster.SeekHomeToolStripMenuItem.PerformClick()
        WaitForPage("Load a RVOC file.", 30)
    End Sub
End Module

''' <summary>Writes .rvoc job packages (a zip of revo.ini and mdlgfile&lt;i&gt;.mgc) for tests.</summary>
Friend Module Rvoc
    ''' <summary>One job per entry of fixtures (revo.ini Fixture codes), each with the given cutter type.</summary>
    Public Function Make(ByVal path As String, ByVal fixtures As Integer(), Optional ByVal cutterTypes As Integer() = Nothing, Optional ByVal version As String = "6.6", Optional ByVal gcode As String = "G90" & vbCrLf & "M03 M21" & vbCrLf & "G01 X1 Y-1 Z-1 F500" & vbCrLf & "G01 X2 Y-2 Z-2" & vbCrLf & "M05" & vbCrLf & "M30") As String
        Dim ini As New Text.StringBuilder
        ini.AppendLine("[RevoMillSettings]").AppendLine("RevoVersion=" & version).AppendLine("RVODate=2013-07-31")
        ini.AppendLine("WaxName=46x42x10mm").AppendLine("WaxType=1").AppendLine("WaxDiameter=0").AppendLine("SplitModel=False")
        ini.AppendLine("HubWidth=0").AppendLine("ToolPathWidth=20").AppendLine("ToolPathMaxX=10").AppendLine("ToolPathMinX=-10")
        ini.AppendLine("[FixtureOffsets]").AppendLine("Count=1").AppendLine("[FixtureOffset1]").AppendLine("Fixture=1").AppendLine("Angle=0")
        ini.AppendLine("[Jobs]").AppendLine("Count=" & fixtures.Length)
        For i = 1 To fixtures.Length
            Dim t = If(cutterTypes Is Nothing, 1, cutterTypes(i - 1))
            ini.AppendLine("[Job" & i & "]").AppendLine("Fixture=" & fixtures(i - 1)).AppendLine("Cutter=Cutter " & i & " type " & t)
            ini.AppendLine("CutterType=" & t).AppendLine("CutterAngle=0").AppendLine("CutterTip=0.5").AppendLine("Pause=0")
        Next
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        IO.File.Delete(path)
        Using z = IO.Compression.ZipFile.Open(path, IO.Compression.ZipArchiveMode.Create)
            Using w As New IO.StreamWriter(z.CreateEntry("revo.ini").Open())
                w.Write(ini.ToString())
            End Using
            For i = 1 To fixtures.Length
                Using w As New IO.StreamWriter(z.CreateEntry("mdlgfile" & i & ".mgc").Open())
                    w.Write(gcode)
                End Using
            Next
        End Using
        Return path
    End Function

    ''' <summary>A fresh empty folder under the system's temp folder.</summary>
    Public Function TempDir(ByVal name As String) As String
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "mm30-" & name)
        If IO.Directory.Exists(d) Then IO.Directory.Delete(d, True)
        IO.Directory.CreateDirectory(d)
        Return d
    End Function
End Module
