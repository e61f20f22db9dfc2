Imports System.Diagnostics
Imports System.IO
Imports Xunit

''' <summary>
''' Starts the built program as the README does (mono, MONO_IOMAP=all, on the display that
''' xvfb-run gives) and drives its window with xdotool.
''' </summary>
Public Class ProcessTests
    Private Const WindowTitle As String = "ShredIT - Windows File Shredding"

    Private Shared Function StartProgram() As Process
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ShredIT.exe") & """")
        info.UseShellExecute = False
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    Private Shared Function Xdotool(arguments As String) As String
        Dim info As New ProcessStartInfo("xdotool", arguments)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using tool As Process = Process.Start(info)
            Dim output As String = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    ''' <summary>Waits up to a minute for the main window; Nothing if the program ended first.</summary>
    Private Shared Function WaitForWindow(program As Process) As String
        Dim deadline As Date = Date.Now.AddSeconds(60)
        Do While Date.Now < deadline AndAlso Not program.HasExited
            Dim found As String = Xdotool("search --onlyvisible --name """ & WindowTitle & """")
            If found <> "" Then Return found.Split(ControlChars.Lf)(0)
            Threading.Thread.Sleep(500)
        Loop
        Return Nothing
    End Function

    <Fact>
    Public Sub StartShowsTheMainWindow()
        Using program As Process = StartProgram()
            Try
                Assert.NotNull(WaitForWindow(program))
                Assert.False(program.HasExited)
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub QuitEndsTheProgramWithExitCodeZero()
        Using program As Process = StartProgram()
            Try
                Dim window As String = WaitForWindow(program)
                Assert.NotNull(window)
                ' Mono scales the 596x376 form to its font, so the Quit button's centre
                ' (55, 337 in the designer) is scaled to the window's real size.
                Dim geometry As String() = Xdotool("getwindowgeometry --shell " & window).Split(ControlChars.Lf)
                Dim width As Integer = CInt(geometry(3).Split("="c)(1))
                Dim height As Integer = CInt(geometry(4).Split("="c)(1))
                ' The window can map before its buttons take input, so a click that is lost is
                ' made again, as a user would.
                For attempt As Integer = 1 To 30
                    Xdotool("mousemove --window " & window & " " & (55 * width \ 596) & " " & (337 * height \ 376) & " click 1")
                    If program.WaitForExit(1000) Then Exit For
                Next
                Assert.True(program.HasExited)
                Assert.Equal(0, program.ExitCode)
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub
End Class
