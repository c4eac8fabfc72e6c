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
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For
            If Answers.Any(Function(a) a(f)) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(f.Text & ": " & MessageText(f))
                f.DialogResult = DialogResult.OK
            End If
        Next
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

    ''' <summary>Pumps messages until cond holds; fails after the timeout.</summary>
    Public Sub WaitFor(ByVal cond As Func(Of Boolean), ByVal what As String, Optional ByVal seconds As Double = 20)
        Dim until = Now.AddSeconds(seconds)
        While Not cond()
            If Now > until Then Throw New TimeoutException("Timed out waiting for " & what & " (page text: " & PageText() & ")")
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    Public Sub Pump(ByVal seconds As Double)
        Dim until = Now.AddSeconds(seconds)
        While Now < until
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    Public Function PageText() As String
        Return modMainScreen.strt
    End Function

    Public Sub WaitForPage(ByVal text As String, Optional ByVal seconds As Double = 20)
        WaitFor(Function() PageText() IsNot Nothing AndAlso PageText().StartsWith(text) AndAlso TaskNow = ETasks.Finished, "page """ & text & """", seconds)
    End Sub
End Module
