''' <summary>
''' Starts the built Database.exe under mono and passes only if it is still running four seconds
''' later, then kills it.
''' </summary>
Public Class StartTests
    <Fact>
    Sub TheProgramStartsAndKeepsRunning()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database.exe")
        Using program As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Threading.Thread.Sleep(4000)
            Assert.False(program.HasExited)
            program.Kill()
        End Using
    End Sub
End Class
