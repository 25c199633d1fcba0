''' <summary>The earlier version's window, which nothing in this version opens.</summary>
Public Class MainTests
    Inherits FormTests

    <Fact>
    Public Sub SubmitsLastPaymentIsItsInterestAndPrincipalAndPrintInAReadOnlyFolderShowsTheFailure()
        Dim message As String = Nothing
        UI.Run(Sub()
                   Dim window As New main
                   window.Show()
                   ' 100,000 at 6% for 2 years means 24 payments of 4432.06 at a monthly rate of
                   ' 0.005.
                   window.tbPrincipal.Text = "100000"
                   window.tbInterest.Text = "6"
                   window.tbLength.Text = "2"
                   window.btnSubmit.PerformClick()
                   Dim lines As String() = window.rtb1.Lines
                   ' The last of the 24 months pays 22.05 interest, which is 0.005 of the 4410.01
                   ' left, plus that principal, so its payment ends the loan; one trailing line
                   ' follows the block.
                   Assert.Equal({"Year 2 Month 12", "          Payment: 4432.06", "          Interest: 22.05", "          Principal: 4410.01", "          New Balance: 0"}, lines.Skip(lines.Length - 6).Take(5))

                   Dim folder As String = Environment.CurrentDirectory
                   ' With /proc as the current folder, writing Print.txt fails, and Finally
                   ' restores the folder for later tests.
                   Environment.CurrentDirectory = "/proc"
                   UI.WhenMessage(Sub(text) message = text)
                   Try
                       window.btnPrint.PerformClick()
                   Finally
                       Environment.CurrentDirectory = folder
                   End Try
                   UI.WaitFor(Function() message IsNot Nothing)
               End Sub)
        Assert.Contains("Print.txt", message)
    End Sub

End Class
