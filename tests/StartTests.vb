Imports System.Diagnostics
Imports System.IO

Public Class StartTests
    Inherits FormTests

    ''' <summary>
    ''' Runs xdotool and returns its trimmed output; a search prints one window id per match, so an
    ''' empty string means no such window.
    ''' </summary>
    Private Shared Function xdotool(ByVal args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    <Fact>
    Public Sub ProgramStartsOnSplashWhichWritesMoveonAndShowsEulaThatEndsItOnDisagree()
        ' A new, empty working folder for the program, so moveon.txt can only come from this run.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "mortgage-start-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' The program runs in its own mono process, as a user starts it, so both its startup form
        ' and its ending with the last window can be seen.
        Dim start As New ProcessStartInfo("mono", """" & New Uri(GetType(frmMortgage).Assembly.CodeBase).LocalPath & """") With {.UseShellExecute = False, .WorkingDirectory = folder}
        Using program As Process = Process.Start(start)
            Try
                Dim splash As String = "search --onlyvisible --name ""^PRIROTRA Technologies$"""
                Assert.True(SpinWait.SpinUntil(Function() xdotool(splash) <> "", 20000))
                ' While the splash is up, moveon.txt has not been written yet; it holds "moveon"
                ' by the time the license window is visible.
                Assert.False(File.Exists(Path.Combine(folder, "moveon.txt")))
                Dim eula As String = ""
                Assert.True(SpinWait.SpinUntil(Function()
                                                   eula = xdotool("search --onlyvisible --name ""^License Agreement$""")
                                                   Return eula <> ""
                                               End Function, 10000))
                Assert.Equal("moveon", File.ReadAllText(Path.Combine(folder, "moveon.txt")))
                Assert.True(SpinWait.SpinUntil(Function() xdotool(splash) = "", 5000))
                Assert.False(program.HasExited)
                ' Escape clicks I Do Not Agree, and the program ends with its last window.
                xdotool("windowfocus " & eula & " key Escape")
                Assert.True(program.WaitForExit(10000))
            Finally
                ' A program that is still running would outlive the test, so it is killed.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EulaAgreeShowsTheMortgageWindowAndDisagreeLeavesNoWindow()
        UI.Run(Sub()
                   Dim agreed As EULA = My.Forms.EULA
                   agreed.Show()
                   ' Agree disposes the license form and shows the Mortgage window's default
                   ' instance, which is then closed so the second half starts with nothing open.
                   agreed.btnAgree.PerformClick()
                   Assert.True(agreed.IsDisposed)
                   Assert.True(My.Forms.frmMortgage.Visible)
                   My.Forms.frmMortgage.Close()

                   ' The disposed form is replaced, so My.Forms hands out a new license instance.
                   Dim refused As EULA = My.Forms.EULA
                   refused.Show()
                   refused.btnDisagree.PerformClick()
                   Assert.True(refused.IsDisposed)
                   Assert.Equal(0, Application.OpenForms.Count)
               End Sub)
    End Sub

End Class
