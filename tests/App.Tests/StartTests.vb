''' <summary>Starts App.exe as the README does and ends it with its "Beenden" button.</summary>
Public Class StartTests
    Private Shared Function XDoTool(ByVal Arguments As String) As String
        Using Tool As Process = Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim Output As String = Tool.StandardOutput.ReadToEnd()
            Tool.WaitForExit()
            Return Output
        End Using
    End Function

    <Fact>
    Public Sub StartShowsMainFormAndEndStopsIt()
        Using App As Process = Process.Start(New ProcessStartInfo("mono", "App.exe") With {.UseShellExecute = False})
            ' The window may be shown before it takes clicks, so the click is repeated until the program ends.
            For Attempt As Integer = 1 To 10
                Dim Window As String = XDoTool("search --sync --name ""Vokabel Trainer""").Split(ChrW(10))(0)
                ' Mono scales the form to its fonts: the button's place (440, 412) of 503 x 455 is scaled alike.
                Dim Size() As String = XDoTool("getwindowgeometry " & Window).Split({"Geometry: "}, StringSplitOptions.None)(1).Trim().Split("x"c)
                XDoTool(String.Format("mousemove --window {0} {1} {2} click 1", Window, 440 * CInt(Size(0)) \ 503, 412 * CInt(Size(1)) \ 455))
                If App.WaitForExit(2000) Then Exit For
            Next
            Assert.True(App.HasExited)
            Assert.Equal(0, App.ExitCode)
        End Using
    End Sub
End Class
