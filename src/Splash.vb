' Shows a bulleted feature list on load, then on the first timer tick opens the EULA form and
' closes itself, writing a moveon.txt marker beforehand when none exists.
Imports System.IO


Public Class Splash

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rtbCopy.Text = _
            vbCrLf & "   " & Chr(149) & "     US and Canadian Mortage" & vbCrLf & "   " & _
             Chr(149) & "     Amortization Table" & vbCrLf & "   " & Chr(149) & "     Unlimited Free Shareware" & vbCrLf & "   " & _
            Chr(149) & "     Shareware Appreciated"

    End Sub

    Private Sub tmrSplash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSplash.Tick
        ' Stopping and disposing the timer before handing off means only one tick reaches moveon,
        ' so EULA is shown once.
        tmrSplash.Stop()
        tmrSplash.Dispose()
        moveon()
    End Sub

    Private Sub moveon()
        ' The relative path resolves against the current working directory, and only the file's
        ' existence is checked, never its content.
        If System.IO.File.Exists("moveon.txt") Then
            EULA.Show()
            Me.Close()
        Else
            'create moveon file
            Dim moveonFile As New FileStream("moveon.txt", FileMode.Create, FileAccess.Write)
            Dim sw As New StreamWriter(moveonFile)
            sw.Write("moveon")
            sw.Close()
            EULA.Show()
            Me.Visible = False
            Me.Close()
            EULA.Focus()
        End If
    End Sub

End Class
