Imports System.Diagnostics
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

Public Class ReportTests
    Inherits FormTests

    ''' <summary>Shows the Mortgage window with 100,000 at 6% for 30 years found.</summary>
    Private Shared Function showLoan() As frmMortgage
        Dim f = UI.ShowMortgage("100000", "6", "30", "")
        ' Finding the payment (599.56) enables Show Report and its Ctrl+R shortcut.
        f.btnFindMonthlyPayment.PerformClick()
        Return f
    End Function

    ''' <summary>The text of each page of the first PDF that the printer in stubs/ writes after since.</summary>
    Private Shared Function printedPages(ByVal since As Date) As String()
        ' The stub printer writes into a PDF folder in the user's home; the first PDF newer than
        ' since is taken, and up to 60 seconds are allowed.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim pdf As FileInfo = Nothing
        UI.WaitFor(Function()
                       pdf = If(Directory.Exists(folder), New DirectoryInfo(folder).GetFiles("*.pdf").FirstOrDefault(Function(p) p.LastWriteTime > since), Nothing)
                       Return pdf IsNot Nothing
                   End Function, 60)
        Assert.NotNull(pdf)
        Dim text As String = ""
        ' The text is retried for up to 30 seconds, a second apart, because a PDF still being
        ' written may not parse yet; a zero exit code marks success.
        UI.WaitFor(Function()
                       Thread.Sleep(1000)
                       Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                           text = p.StandardOutput.ReadToEnd()
                           p.WaitForExit()
                           Return p.ExitCode = 0
                       End Using
                   End Function, 30)
        ' pdftotext ends each page with a form feed (char 12), so trimming the last one before
        ' splitting gives exactly one entry per page.
        Return text.TrimEnd(ChrW(12)).Split(ChrW(12))
    End Function

    <Fact>
    Public Sub ReportHasTheSummaryLabelsAndOneRowAMonthAfterTheClosingDateEndingAtZero()
        Dim summary As String() = Nothing, label As String = Nothing, rows As String() = Nothing
        Dim closing As Date
        Dim f As frmMortgage = Nothing
        UI.Run(Sub()
                   f = showLoan()
                   UI.WhenReport(Sub(report)
                                     summary = report.txtSummary.Lines
                                     label = report.lblColumnLabel.Text
                                     rows = report.reportRichTextBox.Lines
                                     ' The closing date is whatever month and year the report
                                     ' loaded, so rows are checked against it rather than against
                                     ' a fixed date.
                                     closing = New Date(CInt(report.ClosingYearNumericUpDown.Value), CInt(report.ClosingMonthNumericUpDown.Value), 1)
                                 End Sub)
               End Sub)
        ' Ctrl+R opens the report through the window's shortcut; the watcher reads the report and
        ' closes it, and the wait ends when it is gone.
        UI.Press(f, "ctrl+r")
        UI.Until(Function() rows IsNot Nothing AndAlso Not Application.OpenForms.OfType(Of MortgageReport)().Any())
        Assert.StartsWith("Loan Amount:          $100,000.00      Total Interest Paid: ", summary(0))
        Assert.EndsWith("115,838.19", summary(0))
        Assert.StartsWith("Annual Interest Rate: 6.000%           Total Paid:          ", summary(1))
        Assert.Equal("Loan Duration:        30.000 Years", summary(2))
        Assert.Equal("Monthly Payment:      $599.56", summary(3))
        Assert.EndsWith("Mo Year    Payment ($)  This Month ($)  This Month ($)  Principal ($)", label)
        Assert.Equal(360, rows.Length)
        For i As Integer = 0 To rows.Length - 1
            ' Row i is dated i+1 months after the closing month, as MM/yyyy, so the first payment
            ' falls in the month after closing.
            Assert.StartsWith(closing.AddMonths(i + 1).ToString("MM/yyyy"), rows(i))
        Next
        ' Only the columns after the seven-character date are compared: month one pays 100,000 ×
        ' 0.005 = 500.00 interest, which leaves 99.56 of the 599.56 for principal and 99,900.44
        ' owed.
        Assert.Equal("01/2027         599.56          500.00           99.56      99,900.44".Substring(7), rows(0).Substring(7))
        ' The last payment is capped to what is left: its interest and principal, and no more.
        Dim last As String = rows(359)
        ' The columns are fixed: payment in characters 7–21, interest in 22–37, principal in
        ' 38–53, and the balance from 54 on.
        Dim payment As Double = CDbl(last.Substring(7, 15)), interest As Double = CDbl(last.Substring(22, 16)), principalPaid As Double = CDbl(last.Substring(38, 16))
        Assert.True(payment < 599.56)
        ' The payment and its parts are each rounded to cents, so their difference may be off by
        ' one cent.
        Assert.InRange(payment - interest - principalPaid, -0.011, 0.011)
        Assert.Equal("0.00", last.Substring(54).Trim())
    End Sub

    <Fact>
    Public Sub ClosingDateRebuildsTheReportASecondLaterRollsTheYearOverAndIsSaved()
        Dim firstRows As New List(Of String)
        Dim reopened As Decimal() = Nothing
        UI.Run(Sub()
                   Dim f = showLoan()
                   UI.WhenReport(Sub(report)
                                     ' Closing Date Now loads this month and year, which starts
                                     ' the one-second rebuild that WaitForRebuild pumps past.
                                     report.btnClosingDateNow.PerformClick()
                                     Assert.Equal({Today.Month, Today.Year}, {CInt(report.ClosingMonthNumericUpDown.Value), CInt(report.ClosingYearNumericUpDown.Value)})
                                     UI.WaitForRebuild(report)
                                     firstRows.Add(report.reportRichTextBox.Lines(0))
                                     ' December 2020 is chosen so the first row, one month on,
                                     ' crosses into January 2021.
                                     report.ClosingMonthNumericUpDown.Value = 12
                                     report.ClosingYearNumericUpDown.Value = 2020
                                     ' Read before the timer fires, the first row still shows the
                                     ' old date, because the rebuild comes only after the delay.
                                     firstRows.Add(report.reportRichTextBox.Lines(0))
                                     UI.WaitForRebuild(report)
                                     firstRows.Add(report.reportRichTextBox.Lines(0))
                                 End Sub)
                   f.btnShowReport.PerformClick()
                   ' Opening the report again shows the closing date saved from the previous
                   ' report.
                   UI.WhenReport(Sub(report) reopened = {report.ClosingMonthNumericUpDown.Value, report.ClosingYearNumericUpDown.Value})
                   f.btnShowReport.PerformClick()
               End Sub)
        Assert.StartsWith(Today.AddMonths(1).ToString("MM/yyyy"), firstRows(0))
        Assert.Equal(firstRows(0), firstRows(1))
        Assert.StartsWith("01/2021", firstRows(2))
        Assert.Equal({12D, 2020D}, reopened)
    End Sub

    <Fact>
    Public Sub CopyPutsTheWholeReportOnTheClipboardWithCrlfAndCtrlCWarns()
        Dim copied As String = Nothing, copiedAll As String = Nothing, expected As String = Nothing, warning As String = Nothing
        Dim f As frmMortgage = Nothing
        UI.Run(Sub()
                   f = showLoan()
                   UI.WhenReport(Sub(report)
                                     ' The Copy button copies a heading line, a blank line and
                                     ' then the report; the Copy menu item gives text that ends
                                     ' with the same report.
                                     report.btnCopy.PerformClick()
                                     copied = Clipboard.GetText()
                                     Clipboard.Clear()
                                     report.CopyToolStripMenuItem.PerformClick()
                                     copiedAll = Clipboard.GetText()
                                     ' The expected report is the summary lines, a blank line, the
                                     ' column label with its LF breaks made CRLF, a dash rule
                                     ' under each column, and the rows, with each line ended by
                                     ' CRLF.
                                     expected = String.Join(vbCrLf, report.txtSummary.Lines) & vbCrLf & vbCrLf & report.lblColumnLabel.Text.Replace(vbLf, vbCrLf) & vbCrLf _
                                         & "—— ————  —————————————  ——————————————  ——————————————  —————————————" & vbCrLf _
                                         & String.Join(vbCrLf, report.reportRichTextBox.Lines) & vbCrLf
                                     UI.WhenMessage(Sub(text) warning = text)
                                     ' Ctrl+C typed in the report text (a WM_CHAR of 3), which KeyPreview hands to the form.
                                     Dim ctrlC As Message = Message.Create(report.reportRichTextBox.Handle, &H102, New IntPtr(3), IntPtr.Zero)
                                     ' ProcessKeyMessage is protected, so reflection feeds the
                                     ' message in as the keyboard would; the form answers with a
                                     ' warning instead of copying.
                                     GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(report.reportRichTextBox, {ctrlC})
                                 End Sub)
               End Sub)
        ' Ctrl+R opens the report between Runs so that the watcher set above handles it.
        UI.Press(f, "ctrl+r")
        UI.Until(Function() warning IsNot Nothing AndAlso Not Application.OpenForms.OfType(Of MortgageReport)().Any())
        Assert.StartsWith("Mortgage Report copied ", copied)
        Assert.EndsWith(vbCrLf & vbCrLf & expected, copied)
        ' Splitting at LF and at CRLF gives as many pieces only if every LF is preceded by CR.
        Assert.Equal(copied.Split(ControlChars.Lf).Length, copied.Split({vbCrLf}, StringSplitOptions.None).Length)
        Assert.EndsWith(expected, copiedAll)
        Assert.Equal("Please use the Copy button to copy the report to the system Clipboard.", warning)
    End Sub

    <Fact>
    Public Sub PrintPreviewShadesEverySecondRowAndItsDocumentPrintsAgainFromPageOne()
        Dim pageImages As New List(Of Bitmap)
        Dim started As Date = Date.Now
        Dim pages As String() = Nothing
        UI.Run(Sub()
                   Dim f = showLoan()
                   UI.WhenReport(Sub(report)
                                     UI.WhenShown(Of PrintPreviewDialog)(
                                         Sub(preview)
                                             ' The preview keeps its rendered pages in the private
                                             ' page_infos field, which is filled once rendering
                                             ' ends; each page is copied because the images go
                                             ' with the dialog when it closes.
                                             Dim pageInfos As FieldInfo = GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.Instance Or BindingFlags.NonPublic)
                                             UI.WaitFor(Function() pageInfos.GetValue(preview.PrintPreviewControl) IsNot Nothing)
                                             For Each page As PreviewPageInfo In CType(pageInfos.GetValue(preview.PrintPreviewControl), PreviewPageInfo())
                                                 pageImages.Add(New Bitmap(page.Image))
                                             Next
                                             ' The preview's print button prints the same document again, as it
                                             ' was before the preview (Mono's preview leaves its own controller).
                                             preview.Document.PrintController = New StandardPrintController()
                                             preview.Document.Print()
                                             ' Pages are read from the PDF written after the test
                                             ' started, while the preview is still open.
                                             pages = printedPages(started)
                                         End Sub)
                                     report.PrintPreviewToolStripMenuItem.PerformClick()
                                 End Sub)
                   f.btnShowReport.PerformClick()
               End Sub)
        Assert.True(pageImages.Count > 1)
        ' Every second row is shaded with RGB 220,220,220, so sampling every other pixel row down
        ' the middle column must hit that shade on each page.
        Dim shade As Color = Color.FromArgb(220, 220, 220)
        For Each image In pageImages
            Dim shaded As Boolean = False
            For y As Integer = 0 To image.Height - 1 Step 2
                If image.GetPixel(image.Width \ 2, y).ToArgb() = shade.ToArgb() Then shaded = True : Exit For
            Next
            Assert.True(shaded)
        Next
        Assert.True(pages.Length > 1)
        ' Each page has its header with the page number and the column label; only the first page
        ' has the summary, which shows that printing restarted from page one rather than
        ' continuing the preview's count.
        For i As Integer = 0 To pages.Length - 1
            Assert.Contains("Mortgage Report printed ", pages(i))
            Assert.Contains("Page " & (i + 1) & vbLf, pages(i))
            Assert.Contains("Mo Year", pages(i))
            Assert.Equal(i = 0, pages(i).Contains("Loan Amount:"))
        Next
    End Sub

    <Fact>
    Public Sub PrintPrintsTheWholeReportOnTheChosenPrinterAndKeepsItsSettings()
        Dim started As Date = Date.Now
        Dim pages As String() = Nothing
        Dim firstRow As String = Nothing
        Dim f As frmMortgage = Nothing
        UI.Run(Sub()
                   f = showLoan()
                   UI.WhenReport(Sub(report)
                                     firstRow = report.reportRichTextBox.Lines(0).Substring(0, 7)
                                     ' The print dialog is a form of type DialogForm, and its OK
                                     ' button is found by a breadth-first walk of its control
                                     ' tree.
                                     UI.WhenShown(Function(dialog) dialog.GetType().Name = "DialogForm",
                                                  Sub(dialog)
                                                      Dim controls As New List(Of Control) From {dialog}
                                                      ' The list grows as children are appended, so the
                                                      ' index visits every control level by level until OK
                                                      ' is found and the loop exits.
                                                      For i As Integer = 0 To Integer.MaxValue
                                                          If TypeOf controls(i) Is Button AndAlso controls(i).Text = "OK" Then CType(controls(i), Button).PerformClick() : Exit For
                                                          controls.AddRange(controls(i).Controls.Cast(Of Control)())
                                                      Next
                                                  End Sub)
                                     report.btnPrint.PerformClick()
                                 End Sub)
                   f.btnShowReport.PerformClick()
                   ' Pages are read once the report has been shown, printed and closed.
                   pages = printedPages(started)
               End Sub)
        ' The printer picked in the dialog is kept in the window's printer settings for later
        ' prints.
        Assert.Equal("PDF", f.myPrinterSettings.PrinterName)
        Assert.True(pages.Length > 1)
        Assert.Contains("Loan Amount:          $100,000.00", pages(0))
        ' The first row's date, followed by a space, starts a line on page one, so the rows follow
        ' the summary there.
        Assert.Contains(vbLf & firstRow & " ", pages(0))
        For i As Integer = 0 To pages.Length - 1
            Assert.Contains("Page " & (i + 1) & vbLf, pages(i))
        Next
    End Sub

    <Fact>
    Public Sub OkClosesTheReport()
        Dim result As DialogResult
        UI.Run(Sub()
                   Dim f = showLoan()
                   UI.WhenReport(Sub(report)
                                     report.OK_Button.PerformClick()
                                     ' OK closes the report with DialogResult OK, which is read
                                     ' before the watcher's own Close.
                                     result = report.DialogResult
                                 End Sub)
                   f.btnShowReport.PerformClick()
               End Sub)
        Assert.Equal(DialogResult.OK, result)
    End Sub

End Class
