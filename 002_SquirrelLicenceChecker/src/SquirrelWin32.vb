Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices

Namespace SquirrelWin32

    ''' <summary>
    ''' The system idle time through user32's GetLastInputInfo. Under Mono the call goes to
    ''' libuser32.so in the program's folder, which answers from the X server's idle time.
    ''' </summary>
    Friend NotInheritable Class Win32

        ''' <summary>
        ''' cbSize must hold the structure's size before the call; dwTime is the tick count of the
        ''' last input.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential)>
        Friend Structure LASTINPUTINFO
            Friend cbSize As UInteger
            Friend dwTime As UInteger
        End Structure

        <DllImport("user32.dll")>
        Private Shared Function GetLastInputInfo(ByRef plii As LASTINPUTINFO) As Boolean
        End Function

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Milliseconds since the last keyboard or mouse input; 0 when the call fails.
        ''' </summary>
        Friend Shared Function GetIdleTime() As Integer
            Dim info As New LASTINPUTINFO()
            info.cbSize = CUInt(Marshal.SizeOf(GetType(LASTINPUTINFO)))
            If Not GetLastInputInfo(info) Then
                Return 0
            End If
            ' Both tick counts wrap around; the difference is taken in 32 bits so the wrap
            ' doesn't matter.
            Dim elapsed As Long = (CLng(Environment.TickCount) - CLng(info.dwTime)) And &HFFFFFFFFL
            Return CInt(Math.Min(elapsed, Integer.MaxValue))
        End Function

    End Class

End Namespace
