' Stand-in for the VB6 compatibility helpers the program calls as VB6.*: twips (1440 per inch)
' to and from pixels at the screen's resolution.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Private dpi As SizeF

        Private Function ScreenDpi() As SizeF
            If dpi.IsEmpty Then
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    dpi = New SizeF(g.DpiX, g.DpiY)
                End Using
            End If
            Return dpi
        End Function

        Public Function TwipsToPixelsX(ByVal x As Double) As Double
            Return x * ScreenDpi().Width / 1440
        End Function

        Public Function TwipsToPixelsY(ByVal y As Double) As Double
            Return y * ScreenDpi().Height / 1440
        End Function

        Public Function PixelsToTwipsX(ByVal x As Double) As Double
            Return x * 1440 / ScreenDpi().Width
        End Function

        Public Function PixelsToTwipsY(ByVal y As Double) As Double
            Return y * 1440 / ScreenDpi().Height
        End Function

    End Module

End Namespace
