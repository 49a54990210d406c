Imports System.Runtime.InteropServices

''' <summary>
''' The program as its players start it, in a process of its own, seen, pressed and closed through
''' the X display as a window manager would.
''' </summary>
Public Class ProgramTests
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (ByVal display As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef name As IntPtr) As Integer
    Private Declare Ansi Function XInternAtom Lib "libX11.so.6" (ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Integer) As Long
    Private Declare Function XKeysymToKeycode Lib "libX11.so.6" (ByVal display As IntPtr, ByVal keysym As Long) As Byte
    ' The event is an XEvent, 24 longs, laid out as Xlib's header gives it for 64-bit machines.
    Private Declare Function XSendEvent Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByVal propagate As Integer, ByVal mask As Long, ByVal e() As Long) As Integer
    Private Declare Function XFlush Lib "libX11.so.6" (ByVal display As IntPtr) As Integer

    ' The first top-level window whose name begins so, waiting up to 20 seconds for it. X gives each
    ' program's windows ids from a range of its own, so a window of the game shares the high bits
    ' of another of its windows (the test host's hidden forms bear the same names).
    Private Shared Function WaitForWindow(ByVal display As IntPtr, ByVal name As String, ByVal sibling As IntPtr) As IntPtr
        Dim until = Now.AddSeconds(20)
        While Now < until
            Dim root, parent, children As IntPtr, count As Integer
            XQueryTree(display, XDefaultRootWindow(display), root, parent, children, count)
            For i As Integer = 0 To count - 1
                Dim window = Marshal.ReadIntPtr(children, i * IntPtr.Size), text As IntPtr
                If XFetchName(display, window, text) <> 0 AndAlso Marshal.PtrToStringAnsi(text).StartsWith(name) _
                    AndAlso (sibling = IntPtr.Zero Or window.ToInt64() >> 21 = sibling.ToInt64() >> 21) Then Return window
            Next
            Threading.Thread.Sleep(50)
        End While
        Throw New TimeoutException("no window " & name)
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Start_ShowsTheSplashThenTheTitle_AndClosingTheTitleOrTheStoryEndsTheProgram(ByVal newGame As Boolean)
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BigProducer.exe") & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = IO.Path.Combine(IO.Path.GetTempPath(), "BigProducer.Tests")
        Dim display = XOpenDisplay(IntPtr.Zero)
        Using game = Process.Start(start)
            Try
                Dim splash = WaitForWindow(display, "ANSoft", IntPtr.Zero)
                Threading.Thread.Sleep(500)   ' the splash stays up a moment, not shown and gone at once
                Assert.Equal(splash, WaitForWindow(display, "ANSoft", splash))
                Dim window = WaitForWindow(display, "Big Producer", splash)
                If newGame Then
                    ' Return on the title's focused button, はじめから, then the story's window.
                    Dim key(23) As Long
                    key(4) = window.ToInt64() : key(5) = XDefaultRootWindow(display).ToInt64()
                    key(10) = CLng(XKeysymToKeycode(display, &HFF0D)) << 32 : key(11) = 1
                    For Each type In {2, 3}   ' KeyPress, KeyRelease
                        key(0) = type
                        XSendEvent(display, window, 0, 0, key)
                    Next
                    window = WaitForWindow(display, "Big Producer ", splash)
                End If
                Dim close(23) As Long   ' a ClientMessage: WM_PROTOCOLS, WM_DELETE_WINDOW
                close(0) = 33 : close(4) = window.ToInt64() : close(6) = 32
                close(5) = XInternAtom(display, "WM_PROTOCOLS", 0) : close(7) = XInternAtom(display, "WM_DELETE_WINDOW", 0)
                XSendEvent(display, window, 0, 0, close)
                XFlush(display)
                Assert.True(game.WaitForExit(20000), "the program goes on after its window closed")
                Assert.Equal(0, game.ExitCode)
            Finally
                If Not game.HasExited Then game.Kill()
            End Try
        End Using
    End Sub
End Class
