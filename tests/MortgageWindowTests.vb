Imports System.IO

Public Class MortgageWindowTests
    Inherits FormTests

    <Fact>
    Public Sub FindMonthlyPaymentRoundsUpToTheCentFillsTotalsAndEnterRepeatsTheLastFind()
        Dim f As frmMortgage = Nothing
        UI.Run(Sub()
                   f = UI.ShowMortgage("100000", "6", "30", "")
                   f.btnFindMonthlyPayment.PerformClick()
                   ' 100,000 at 0.5% a month over 360 months needs about 599.5505, which is shown
                   ' rounded up as 599.56; paying 599.56 with a smaller final payment gives
                   ' 115,838.19 of interest rather than 360 × 599.56 − 100,000 = 115,841.60.
                   Assert.Equal("599.56", f.txtMonthlyPayment.Text)
                   Assert.EndsWith("115,838.19", f.txtTotalInterest.Text)
                   Assert.EndsWith("215,838.19", f.txtTotalPaid.Text)
                   Assert.True(f.btnShowReport.Enabled)
                   Assert.True(f.ShowReportToolStripMenuItem.Enabled)

                   ' Clicking Find Principal here makes it the last Find, which Return repeats
                   ' below once the payment is doubled.
                   f.btnFindPrincipal.PerformClick()
                   UI.Type(f.txtMonthlyPayment, "1199.10")
               End Sub)
        ' Keys reach the form only through the UI thread's own message loop, so Return is pressed
        ' between Runs and the result is awaited with Until; 1199.10 is just under twice 599.5505,
        ' hence 199,999.82.
        UI.Press(f, "Return")
        UI.Until(Function() f.txtPrincipal.Text = "199,999.82")
    End Sub

    <Fact>
    Public Sub FindPrincipal()
        UI.Run(Sub()
                   ' 599.55 divided by the 599.5505 that 100,000 needs at 6% over 30 years gives
                   ' 99,999.91.
                   Dim f = UI.ShowMortgage("", "6", "30", "599.55")
                   f.btnFindPrincipal.PerformClick()
                   Assert.Equal("99,999.91", f.txtPrincipal.Text)
                   Assert.True(f.btnShowReport.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub FindAnnualInterestRateByBisection()
        UI.Run(Sub()
                   Dim f = UI.ShowMortgage("100000", "", "30", "599.55")
                   f.btnFindAnnualInterestRate.PerformClick()
                   ' 599.55 is about half a cent under the 6% payment, so the rate found is just
                   ' below 6 and shows as 6.000 to three decimals.
                   Assert.Equal("6.000", f.txtAnnualInterestRate.Text)
                   Assert.True(f.btnShowReport.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub FindDurationAndItsPaymentThatCoversNoInterest()
        UI.Run(Sub()
                   Dim f = UI.ShowMortgage("100000", "6", "", "700")
                   f.btnFindDurationYears.PerformClick()
                   ' With r = 0.005, months = −ln(1 − 100000·r/700)/ln(1 + r) ≈ 251.18, which is
                   ' 20.932 years.
                   Assert.Equal("20.932", f.txtDurationYears.Text)
                   Assert.True(f.btnShowReport.Enabled)

                   Dim message As String = Nothing
                   UI.WhenMessage(Sub(text) message = text)
                   ' 500 is exactly the first month's interest, 100,000 × 0.005, so the balance
                   ' never falls and no duration exists; the failure also empties the box and
                   ' disables both report controls.
                   UI.Type(f.txtMonthlyPayment, "500")
                   f.btnFindDurationYears.PerformClick()
                   Assert.Equal("Loan duration can not be calculated for these values.", message)
                   Assert.Equal("", f.txtDurationYears.Text)
                   Assert.False(f.btnShowReport.Enabled)
                   Assert.False(f.ShowReportToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryOtherFindHasItsCanNotBeCalculatedBranch()
        UI.Run(Sub()
                   ' A rate this small leaves a monthly rate that no payment formula can divide by.
                   Dim f = UI.ShowMortgage("", "1E-320", "30", "599.55")
                   Dim message As String = Nothing
                   UI.WhenMessage(Sub(text) message = text)
                   f.btnFindPrincipal.PerformClick()
                   Assert.Equal("Principal can not be calculated for these values.", message)
                   Assert.Equal("", f.txtPrincipal.Text)

                   ' Once the principal is given, the same rate makes the payment fail too, and
                   ' each Find reports with its own wording.
                   UI.Type(f.txtPrincipal, "100000")
                   UI.WhenMessage(Sub(text) message = text)
                   f.btnFindMonthlyPayment.PerformClick()
                   Assert.Equal("Monthly payment can not be calculated for these values.", message)
                   Assert.Equal("", f.txtMonthlyPayment.Text)

                   ' The rate that pays a large payment on a tiny loan is past what a Double holds.
                   UI.Type(f.txtPrincipal, "1E-300")
                   UI.Type(f.txtMonthlyPayment, "1000000")
                   UI.WhenMessage(Sub(text) message = text)
                   f.btnFindAnnualInterestRate.PerformClick()
                   Assert.Equal("Annual interest rate can not be calculated for these values.", message)
                   Assert.Equal("", f.txtAnnualInterestRate.Text)
                   ' A failed Find leaves the report disabled, as it does after Find Duration.
                   Assert.False(f.btnShowReport.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub TypingEnablesEachFindOnlyWhileTheOtherThreeAreValidAndMarksInvalidText()
        UI.Run(Sub()
                   Dim f = UI.ShowMortgage("100000", "6", "30", "")
                   ' A successful Find comes first, so the later typing is seen to undo its
                   ' enabled report and its totals.
                   f.btnFindMonthlyPayment.PerformClick()
                   Assert.True(f.btnFindPrincipal.Enabled)
                   ' Another valid number leaves the found totals stale until the next Find.
                   UI.Type(f.txtPrincipal, "200000")
                   Assert.False(f.btnShowReport.Enabled)
                   Assert.Equal("Click a Find button", f.txtTotalPaid.Text)

                   ' Text that is not a number is marked with the parameter's invalidMessage; only
                   ' the Find for the rate itself stays enabled, since it needs just the other
                   ' three values.
                   UI.Type(f.txtAnnualInterestRate, "abc")
                   Assert.Equal(f.annualInterestRate.invalidMessage, f.myErrorProvider.GetError(f.txtAnnualInterestRate))
                   Assert.True(f.btnFindAnnualInterestRate.Enabled)
                   Assert.False(f.btnFindPrincipal.Enabled)
                   Assert.False(f.btnFindDurationYears.Enabled)
                   Assert.False(f.btnFindMonthlyPayment.Enabled)
                   Assert.False(f.btnShowReport.Enabled)
                   Assert.Equal("Click a Find button", f.txtTotalInterest.Text)
                   Assert.Equal("Click a Find button", f.txtTotalPaid.Text)

                   ' An empty box carries no error mark yet still counts as invalid, so the Finds
                   ' that need the rate stay disabled.
                   UI.Type(f.txtAnnualInterestRate, "")
                   Assert.Equal("", f.myErrorProvider.GetError(f.txtAnnualInterestRate))
                   Assert.False(f.btnFindPrincipal.Enabled)

                   ' 100 is the rate's upper bound and is accepted, while 100.5 is past it, which
                   ' matches LoanParameter's inclusive bounds.
                   UI.Type(f.txtAnnualInterestRate, "100.5")
                   Assert.Equal(f.annualInterestRate.invalidMessage, f.myErrorProvider.GetError(f.txtAnnualInterestRate))
                   UI.Type(f.txtAnnualInterestRate, "100")
                   Assert.Equal("", f.myErrorProvider.GetError(f.txtAnnualInterestRate))
                   Assert.True(f.btnFindMonthlyPayment.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearAllEmptiesTheFourBoxes()
        UI.Run(Sub()
                   Dim f = UI.ShowMortgage("100000", "6", "30", "599.55")
                   ' Clearing leaves every parameter empty, so no Find can run.
                   f.btnClearAll.PerformClick()
                   Assert.Equal({"", "", "", ""}, {f.txtPrincipal.Text, f.txtAnnualInterestRate.Text, f.txtDurationYears.Text, f.txtMonthlyPayment.Text})
                   Assert.False(f.btnFindPrincipal.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedOnCloseAndShownFormattedNextTime()
        UI.Run(Sub()
                   ' The rate is typed as text that is not a number, so the test sees how invalid
                   ' text is saved and shown again.
                   Dim f = UI.ShowMortgage("100000", "six", "30", "599.55")
                   Dim tooltips As Boolean = f.mnuShowTooltips.Checked
                   f.mnuShowTooltips.PerformClick()
                   ' Closing saves the boxes; the payment is stored as the G17 text of its parsed
                   ' value.
                   f.Close()
                   Assert.Equal((599.55).ToString("G17"), My.Settings.monthlyPayment)

                   ' The closed form was disposed, so My.Forms hands out a new default instance,
                   ' which loads the saved values.
                   Dim again = My.Forms.frmMortgage
                   Assert.NotSame(f, again)
                   again.Show()
                   ' Valid numbers come back in each parameter's format, either two decimals with
                   ' separators or three decimals, while invalid text comes back as typed and
                   ' marked.
                   Assert.Equal("100,000.00", again.txtPrincipal.Text)
                   Assert.Equal("six", again.txtAnnualInterestRate.Text)
                   Assert.Equal(again.annualInterestRate.invalidMessage, again.myErrorProvider.GetError(again.txtAnnualInterestRate))
                   Assert.Equal("30.000", again.txtDurationYears.Text)
                   Assert.Equal("599.55", again.txtMonthlyPayment.Text)
                   Assert.Equal(Not tooltips, again.mnuShowTooltips.Checked)
                   Assert.Equal(Not tooltips, again.ToolTipMortgage.Active)
                   ' Toggling back leaves the saved tooltip setting as it was for later tests.
                   again.mnuShowTooltips.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitButtonAndFileExitSaveAndClose()
        Dim f As frmMortgage = Nothing
        UI.Run(Sub()
                   f = UI.ShowMortgage("123456", "6", "30", "")
                   ' Exit saves before closing; GetSetting reads the Mortgage/MainWindow key that
                   ' the save wrote, which holds the principal as typed.
                   f.btnExit.PerformClick()
                   Assert.True(f.IsDisposed)
                   Assert.Equal("123456", GetSetting("Mortgage", "MainWindow", "principal"))
                   f = UI.ShowMortgage("654321", "6", "30", "")
               End Sub)
        ' Ctrl+E goes through File Exit and is pressed between Runs so the UI thread's own loop
        ' handles the shortcut.
        UI.Press(f, "ctrl+e")
        UI.Until(Function() f.IsDisposed)
        Assert.Equal("654321", GetSetting("Mortgage", "MainWindow", "principal"))
    End Sub

    <Fact>
    Public Sub ShowTooltipsTurnsTheWindowsAndTheReportsTooltipsOnAndOff()
        Dim f As frmMortgage = Nothing
        Dim tooltips As Boolean
        UI.Run(Sub()
                   f = UI.ShowMortgage("100000", "6", "30", "")
                   ' Finding a payment enables Show Report, which the second half opens twice.
                   f.btnFindMonthlyPayment.PerformClick()
                   tooltips = f.ToolTipMortgage.Active
               End Sub)
        ' Ctrl+T flips Show Tooltips, and the wait ends once its check mark changes.
        UI.Press(f, "ctrl+t")
        UI.Until(Function() f.mnuShowTooltips.Checked <> tooltips)
        UI.Run(Sub()
                   Assert.Equal(Not tooltips, f.ToolTipMortgage.Active)
                   Dim reportTips As Boolean = tooltips
                   ' Each report opened takes on the window's current tooltip setting, so it
                   ' follows every toggle.
                   UI.WhenReport(Sub(report) reportTips = report.ToolTipReport.Active)
                   f.btnShowReport.PerformClick()
                   Assert.Equal(Not tooltips, reportTips)

                   f.mnuShowTooltips.PerformClick()
                   Assert.Equal(tooltips, f.ToolTipMortgage.Active)
                   UI.WhenReport(Sub(report) reportTips = report.ToolTipReport.Active)
                   f.btnShowReport.PerformClick()
                   Assert.Equal(tooltips, reportTips)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblysInformationAndTheLinksOwnFailureMessage()
        Dim shown As String() = Nothing
        Dim message As String = Nothing
        Dim f As frmMortgage = Nothing
        UI.Run(Sub()
                   ' No values are needed, because the About box opens from Ctrl+A with the window
                   ' in any state.
                   f = UI.ShowMortgage("", "", "", "")
                   UI.WhenShown(Of MortgageAboutBox)(Sub(about)
                                                        shown = {about.Text, about.LabelProductName.Text, about.LabelVersion.Text, about.LabelCopyright.Text, about.TextBoxDescription.Text}
                                                        UI.WhenMessage(Sub(text) message = text)
                                                        ' OnLinkClicked is protected, so reflection raises
                                                        ' the link's click as a user's click would; starting
                                                        ' the browser fails here, and its message is caught.
                                                        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                                                            .Invoke(about.LinkLabelWebPage, {New LinkLabelLinkClickedEventArgs(about.LinkLabelWebPage.Links(0))})
                                                    End Sub)
               End Sub)
        UI.Press(f, "ctrl+a")
        ' The wait needs both the failure message and the About box closed by the watcher.
        UI.Until(Function() message IsNot Nothing AndAlso Not Application.OpenForms.OfType(Of MortgageAboutBox)().Any())
        Assert.Equal({"About Mortgage", "Mortgage Calculator", "Version 1.0"}, shown.Take(3))
        Assert.Contains("PRIROTRA Technologies", shown(3))
        Assert.StartsWith("Mortgage Calculator finds", shown(4))
        Assert.StartsWith("Failed to start web browser: " & vbLf, message)
    End Sub

    <Fact>
    Public Sub HelpContentsAsksForMortgageChmWhichShipsBesideTheProgram()
        UI.Run(Sub()
                   Dim f = UI.ShowMortgage("", "", "", "")
                   ' Mono's ShowHelp looks for a viewer that Debian lacks and says so.
                   Dim message As String = Nothing
                   UI.WhenMessage(Sub(text) message = text)
                   f.ShowInstructionsToolStripMenuItem.PerformClick()
                   ' The message names the help file the menu asked for, and that file must exist
                   ' in the folder the program's assembly was loaded from.
                   Assert.Contains("""Mortgage.chm""", message)
                   Dim folder As String = Path.GetDirectoryName(New Uri(GetType(frmMortgage).Assembly.CodeBase).LocalPath)
                   Assert.True(File.Exists(Path.Combine(folder, f.hpAdvancedCHM.HelpNamespace)))
               End Sub)
    End Sub

End Class
