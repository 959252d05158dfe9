' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which this
' machine can't have: the twip conversions that frmMain calls.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support
        Private Const TwipsPerInch As Double = 1440

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y * ScreenDpiY() / TwipsPerInch
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerInch / ScreenDpiY()
        End Function

        Private Function ScreenDpiY() As Single
            Using screen As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return screen.DpiY
            End Using
        End Function
    End Module

End Namespace
