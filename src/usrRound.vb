' Draws a round dial with a needle and turns left-button drags on it into a Value from 0 to 100.
' Every property setter and the Load handler call Redraw, which paints a new bitmap into
' picBackground. CheckMouse turns the pointer into an angle through AngleofPoint and back into
' Value. MScroll reports each change and MUp reports Value on release. Min and Max appear only as
' labels.
Partial Public Class usrRound

    Const pi = 3.14159265358979
    Const R90 As Double = pi / 2
    Const R180 As Double = pi
    Const R270 As Double = pi * 1.5
    Const R360 As Double = pi * 2

    ''' <summary>
    ''' MUp is raised on every mouse release, whether or not Value changed.
    ''' </summary>
    Event MScroll(ByVal mp As Integer)
    Event MUp(ByVal mp As Integer)

#Region "Properties"

    Private _Caption As String
    Public Property Caption() As String
        Get
            Return _Caption
        End Get
        Set(ByVal value As String)
            _Caption = value
            Redraw()
        End Set
    End Property

    Private _InnerBackgroundColor As Color
    Public Property InnerBackgroundColor() As Color
        Get
            Return _InnerBackgroundColor
        End Get
        Set(ByVal value As Color)
            _InnerBackgroundColor = value
            Redraw()
        End Set
    End Property

    Private _Max As Integer
    Public Property Max() As Integer
        Get
            Return _Max
        End Get
        Set(ByVal value As Integer)
            _Max = value
            Redraw()
        End Set
    End Property

    Private _Min As Integer
    Public Property Min() As Integer
        Get
            Return _Min
        End Get
        Set(ByVal value As Integer)
            _Min = value
            Redraw()
        End Set
    End Property

    Private _Value As Integer
    Public Property Value() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            _Value = value
            Redraw()
            ' Exceptions from MScroll handlers are swallowed here. Unlike CheckMouse, this setter
            ' does not clamp the value.
            Try
                RaiseEvent MScroll(Me.Value)
            Catch ex As Exception
            End Try
        End Set
    End Property


#End Region

    Private Sub usrRound_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Redraw()
    End Sub

    Private Sub picBackground_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBackground.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            CheckMouse(e.X, e.Y)
        End If
    End Sub

    Private Sub picBackground_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBackground.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            CheckMouse(e.X, e.Y)
        End If

    End Sub

    Private Sub picBackground_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBackground.MouseUp
        RaiseEvent MUp(Value)
    End Sub

    Private Sub CheckMouse(ByVal MouseX As Integer, ByVal MouseY As Integer)
        ' Reverses the angle formula in Redraw, measuring the pointer from (61, 66). For example,
        ' a pointer straight above that point gives angle pi, so mv = 100 - (2.6 / 5.2) * 100 =
        ' 50. Angles within the 0.54-radian gaps beside straight down fall outside 0..100 and are
        ' clamped.
        Dim mv As Integer = CInt(100 - ((AngleofPoint(MouseX - 61, MouseY - 66) - 0.54) / 5.2) * 100)
        If mv < 0 Then mv = 0
        If mv > 100 Then mv = 100
        ' Setting the field instead of the property means each real change causes one Redraw and
        ' one MScroll.
        If mv <> Value Then
            _Value = mv
            Redraw()
            RaiseEvent MScroll(Value)
        End If
    End Sub

    Private Sub Redraw()

        Dim bm As New Bitmap(Width, Height)
        Dim g As Graphics = Graphics.FromImage(bm)

        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

        ' Value 0 gives 5.74 radians and 100 gives 0.54. For example, Value 50 gives pi, so x2 =
        ' 58 and y2 = 66 - 48 = 18, and the needle points straight up from the hub.
        Dim ca As Double = ((1 - Value / 100) * 5.2) + 0.54

        Dim br As SolidBrush
        Dim brt As SolidBrush
        Dim p As Pen

        ' Sine drives x and cosine drives y, so angle 0 points down and pi/2 points right. Value 0
        ' therefore sits lower left, near the Min label, and 100 sits lower right, near Max.
        Dim x2 As Integer = CInt(58 + 48 * Math.Sin(ca))
        Dim y2 As Integer = CInt(66 + 48 * Math.Cos(ca))

        p = New Pen(Me.ForeColor, 5)
        br = New SolidBrush(InnerBackgroundColor)
        brt = New SolidBrush(Me.ForeColor)
        g.FillEllipse(br, 3, 11, 110, 110)
        g.DrawEllipse(p, 3, 11, 110, 110)
        g.FillEllipse(brt, 31, 104, 5, 5)
        g.FillEllipse(brt, 80, 104, 5, 5)

        Dim f As New Font("Tahoma", 8, FontStyle.Regular, GraphicsUnit.Point)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(Caption, f, brt, 59, 93, sf)
        g.DrawString(CStr(Max), f, brt, 103, 123, sf)
        g.DrawString(CStr(Min), f, brt, 15, 123, sf)

        p.Dispose()
        p = New Pen(Color.FromArgb(247, 132, 41), 2)
        g.DrawLine(p, 58, 66, x2, y2)
        br.Dispose()
        br = New SolidBrush(Color.FromArgb(247, 132, 41))
        g.FillEllipse(br, 53, 61, 10, 10)
        g.FillEllipse(br, x2 - 3, y2 - 3, 6, 6)

        g.Dispose()
        p.Dispose()
        br.Dispose()
        brt.Dispose()
        f.Dispose()
        sf.Dispose()
        ' The previous bitmap is disposed before it is replaced, so old images are released on
        ' each redraw.
        If picBackground.Image IsNot Nothing Then picBackground.Image.Dispose()
        picBackground.Image = bm

    End Sub

    ''' <summary>
    ''' Returns the direction of (x, y) from 0 to 2 pi, with 0 along +y and pi/2 along +x. Atan
    ''' covers only half the circle, so y &lt; 0 adds pi and x &lt; 0 with y &gt; 0 adds 2 pi. The
    ''' origin returns R270.
    ''' </summary>
    Private Function AngleofPoint(ByVal x As Double, ByVal y As Double) As Double
        Dim ang As Double

        If y = 0 Then
            If x > 0 Then ang = R90 Else ang = R270
        ElseIf y < 0 Then
            ang = Math.Atan(x / y) + pi
        ElseIf x < 0 Then
            ang = Math.Atan(x / y) + R360
        Else
            ang = Math.Atan(x / y)
        End If
        Return ang
    End Function

End Class
