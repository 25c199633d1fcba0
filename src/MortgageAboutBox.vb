''' <summary>
''' Fills an About dialog from the running assembly's metadata when the form loads, closes it on OK,
''' and opens a fixed web page when the link is clicked, showing any launch failure in a message box
''' instead of letting it propagate.
''' </summary>
Public NotInheritable Class MortgageAboutBox

    Private Sub MortgageAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty Title attribute falls back to the assembly name with any extension stripped, so
        ' the caption still names the program.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        With My.Application.Info
            Me.LabelProductName.Text = .ProductName
            Me.LabelVersion.Text = String.Format("Version {0}.{1}", .Version.Major.ToString, .Version.Minor.ToString)
            Me.LabelCopyright.Text = .Copyright
            Me.TextBoxDescription.Text = .Description
        End With
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub LinkLabelWebPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelWebPage.LinkClicked
        Try
            ' Starting a process from a URL leaves the choice of browser to the shell; any
            ' exception it raises is caught below.
            System.Diagnostics.Process.Start("http://www.loan-calculator.example/")
        Catch ex As Exception
            ' The vbLf puts the exception message on its own line, and the caption reuses the
            ' title set at load, such as "About X: Error".
            MsgBox("Failed to start web browser: " & vbLf & ex.Message, MsgBoxStyle.Exclamation, Me.Text & ": Error")
        End Try
    End Sub

End Class
