' Builds a month-by-month loan amortization schedule from the values on the main form frmMortgage,
' with the first row falling in the month after a chosen closing month and year. On load the form
' restores the saved closing date, copies the main form's summary fields, and calls showReport,
' which passes principal, rate and payment to makeReportText to fill reportRichTextBox. Changing
' the closing month or year restarts a one-shot timer whose Tick rebuilds the report. The closing
' date is stored through SaveSetting when the form closes. The copy and print paths both
' reassemble the summary, column labels and rows. Printing hands these to a TextDocument whose
' offsets Doc_PrintPage advances across successive page calls.
Option Explicit On
Option Strict On

Imports System.Text.StringBuilder
Imports System.Drawing.Printing

Public Class MortgageReport
    ''' <summary>
    ''' Built strings use a bare line feed here; copyReportToClipboard converts each one to CR LF
    ''' only when placing text on the Clipboard.
    ''' </summary>
    Const LF As String = ControlChars.Lf

    ''' <summary>
    ''' Uses a 12-hour clock with an AM/PM designator, so "hh" needs "tt" to tell morning from
    ''' afternoon.
    ''' </summary>
    Private Const dateTimeFormat As String = "yyyy-MM-dd hh:mm:ss tt"

    ''' <summary>
    ''' Two label lines joined by vbLf; their column widths match the PadLeft widths of 15, 16, 16
    ''' and 15 used for each row in makeReportText, so headings sit over the numbers.
    ''' </summary>
    Private Const printColumnLabel As String _
        = "                        Interest Paid   Principal Paid    Remaining" & vbLf _
        & "Mo Year    Payment ($)  This Month ($)  This Month ($)  Principal ($)"

    Private Const printColumnDivider As String _
        = "—— ————  —————————————  ——————————————  ——————————————  —————————————"

    ''' <summary>
    ''' Rounds up to the next whole cent; for example, 12.341 becomes 12.35. The product is first
    ''' rounded to a millionth of a cent, so binary error leaves a whole-cent amount as it is.
    ''' </summary>
    Private Function centCeiling(ByVal z As Double) As Double
        Return Math.Ceiling(Math.Round(z * 100.0, 6)) / 100.0
    End Function

    ''' <summary>
    ''' KeyPreview lets the form see keystrokes before the focused control does, so
    ''' MortgageReport_KeyPress can catch Ctrl+C anywhere on the form.
    ''' </summary>
    Private Sub MortgageReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        KeyPreview = True
        loadMyReportSettings()
        ' The report's tooltips are switched on or off to match the main form's tooltip setting.
        ToolTipReport.Active = frmMortgage.ToolTipMortgage.Active
        Dim summary As String

        With frmMortgage
            summary = "Loan Amount:          $" & .txtPrincipal.Text.PadRight(16) _
                & "Total Interest Paid: " & .txtTotalInterest.Text & LF _
                & "Annual Interest Rate: " & (.txtAnnualInterestRate.Text & "%").PadRight(17) _
                & "Total Paid:          " & .txtTotalPaid.Text & LF _
                & "Loan Duration:        " & .txtDurationYears.Text & " Years" & LF _
                & "Monthly Payment:      $" & .txtMonthlyPayment.Text
        End With

        ' Splitting on LF turns the three line breaks into four separate summary lines.
        ' makeReportDoc later reuses them as the printed summary.
        txtSummary.Lines = summary.Split(vbLf.ToCharArray)
        lblColumnLabel.Text = printColumnLabel
        showReport()
    End Sub

    Private Sub MortgageReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        saveMyReportSettings()
    End Sub

    Private Sub MortgageReport_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' ChrW(3) is the character Ctrl+C produces. The message points the user to btnCopy, which
        ' adds the headings and divider that a plain text copy would lack.
        If e.KeyChar = ChrW(3) Then
            MsgBox("Please use the Copy button to copy the report to the system Clipboard.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub saveMyReportSettings()
        SaveSetting(My.Application.Info.Title, "ReportWindow", "closingMonth", ClosingMonthNumericUpDown.Value.ToString)
        SaveSetting(My.Application.Info.Title, "ReportWindow", "closingYear", ClosingYearNumericUpDown.Value.ToString)
    End Sub

    ''' <summary>
    ''' If no setting is stored, the current month and year are the defaults. Setting each Value
    ''' raises its ValueChanged event, which starts the refresh timers.
    ''' </summary>
    Private Sub loadMyReportSettings()
        Dim time As Date = Now
        Try
            ClosingMonthNumericUpDown.Value = CDec(GetSetting(My.Application.Info.Title, "ReportWindow", "closingMonth", CStr(time.Month)))
            ClosingYearNumericUpDown.Value = CDec(GetSetting(My.Application.Info.Title, "ReportWindow", "closingYear", CStr(time.Year)))
        Catch
            ClosingMonthNumericUpDown.Value = time.Month
            ClosingYearNumericUpDown.Value = time.Year
        End Try
    End Sub

    Private Sub showReport()
        With frmMortgage
            reportRichTextBox.Text = makeReportText(.principal.value, .annualInterestRate.value, .durationYears.value, .monthlyPayment.value)
        End With
    End Sub

    ''' <summary>
    ''' Simulates the loan one month at a time until the balance reaches zero, writing one
    ''' fixed-width row per month. durationYears is not read; the loop ends only when the balance
    ''' runs out.
    ''' </summary>
    Private Function makeReportText(ByVal remainingPrincipal As Double, ByVal interestRate As Double, ByVal durationYears As Double, ByVal payment As Double) As String
        Dim rpt As Text.StringBuilder
        Dim monthlyInterest As Double
        Dim principalPaid As Double
        Dim month As Integer = CInt(ClosingMonthNumericUpDown.Value)
        Dim year As Integer = CInt(ClosingYearNumericUpDown.Value)
        ' The payment is rounded up to whole cents, so each month pays at least the computed
        ' amount and the balance does not lag by fractions of a cent.
        payment = centCeiling(payment)

        rpt = New Text.StringBuilder(28800)

        Do While remainingPrincipal > 0
            ' Advances to the next month and wraps after December. For example, closing month 12
            ' gives (12 + 1) Mod 13 = 0, which becomes month 1, and the year goes up by one.
            month = (month + 1) Mod 13
            If month = 0 Then month = 1 : year += 1
            ' This is briefly the balance plus one month's interest, used only to cap the final
            ' payment. With a balance of 100 at 6%, it is 100 × 1.005 = 100.50. A payment of 500
            ' would drop to 100.50, paying 0.50 interest and 100 principal.
            monthlyInterest = remainingPrincipal * (1.0 + interestRate / 1200.0)
            If payment > (monthlyInterest) Then payment = monthlyInterest

            ' Recomputed as the month's interest alone, which is what the row reports and what is
            ' subtracted from the payment.
            monthlyInterest = interestRate / 1200.0 * remainingPrincipal
            principalPaid = payment - monthlyInterest

            remainingPrincipal -= principalPaid
            ' A leftover of a cent or less is treated as paid, so rounding residue cannot add an
            ' extra row with a near-zero balance.
            If remainingPrincipal <= 0.01 Then
                remainingPrincipal = 0.0
            End If

            ' The "00/" format pads the month to two digits and appends a literal slash, so March
            ' becomes "03/" followed by the year.
            rpt.Append(month.ToString("00/"))
            rpt.Append(year.ToString("####"))
            rpt.Append(payment.ToString("#####,##0.00").PadLeft(15))
            rpt.Append(monthlyInterest.ToString("#####,##0.00").PadLeft(16))
            rpt.Append(principalPaid.ToString("#####,##0.00").PadLeft(16))
            rpt.Append(remainingPrincipal.ToString("#####,##0.00").PadLeft(15) & ControlChars.Lf)
        Loop

        ' TrimEnd(Nothing) removes trailing white space, including the final row's line feed, so
        ' the text box does not end with an empty line.
        Return rpt.ToString.TrimEnd(Nothing)
    End Function

    Private Sub ClosingMonthNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ClosingMonthNumericUpDown.ValueChanged
        ' Turning the timer off and on again restarts its interval. Rapid spinning of the control
        ' therefore rebuilds the report once, after the changes stop.
        tmrClosingMonth.Enabled = False
        tmrClosingMonth.Enabled = True
    End Sub

    Private Sub tmrClosingMonth_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClosingMonth.Tick
        ' The timer disables itself so each burst of changes leads to a single refresh.
        tmrClosingMonth.Enabled = False
        showReport()
    End Sub

    Private Sub ClosingYearNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ClosingYearNumericUpDown.ValueChanged
        tmrClosingYear.Enabled = False
        tmrClosingYear.Enabled = True
    End Sub

    Private Sub tmrClosingYear_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClosingYear.Tick
        tmrClosingYear.Enabled = False
        showReport()
    End Sub

    Private Sub btnClosingDateNow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClosingDateNow.Click
        ' Assigning these values raises ValueChanged, so the report refreshes through the timers
        ' instead of being rebuilt here.
        ClosingMonthNumericUpDown.Value = Today.Month
        ClosingYearNumericUpDown.Value = Today.Year
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub copyReportToClipboard(sender As Object, e As EventArgs) Handles btnCopy.Click, CopyToolStripMenuItem.Click
        Dim copy As String

        Try
            ' A failure to clear is only reported; the method still goes on to try SetText.
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            Dim message As String = "Failed to clear the system Clipboard:" & LF & ex.Message
            MsgBox(message, MsgBoxStyle.Exclamation, Text)
        End Try

        ' The copy stamps the current time, then adds the summary, both label lines, the divider
        ' and every row, each block separated by a blank line.
        copy = "Mortgage Report copied " & Now.ToString(dateTimeFormat) & LF & LF _
            & txtSummary.Text & LF & LF & printColumnLabel & LF & printColumnDivider & LF _
            & reportRichTextBox.Text & LF

        Try
            My.Computer.Clipboard.SetText(copy.Replace(LF, ControlChars.CrLf))
        Catch ex As Exception
            Dim message As String = "Failed to copy to the system Clipboard:" & LF & ex.Message
            MsgBox(message, MsgBoxStyle.Exclamation, Text)
        End Try
    End Sub

    Private Function makeReportDoc() As TextDocument
        ' "%p" is a placeholder that insertPageNumber replaces with the page number each time a
        ' page is drawn.
        Dim header() As String _
            = {"Mortgage Report printed " & Now.ToString(dateTimeFormat), "Page %p"}
        Dim summary() As String = txtSummary.Lines
        ' Splitting yields three lines: the two label lines from printColumnLabel and the divider.
        Dim columnLabel() As String = (printColumnLabel & LF & printColumnDivider).Split(vbLf.ToCharArray)
        Dim doc As New TextDocument(header, summary, columnLabel, reportRichTextBox.Lines)

        ' Doc_PrintPage keeps its position in the document's offset fields between calls, so each
        ' new document starts from the first page.
        AddHandler doc.PrintPage, AddressOf Doc_PrintPage
        Return doc
    End Function

    Private Sub printPreviewReport(sender As Object, e As EventArgs) Handles PrintPreviewToolStripMenuItem.Click, btnPrintPreview.Click
        Dim preview As New PrintPreviewDialog With {
            .Document = makeReportDoc(),
            .WindowState = FormWindowState.Maximized
        }
        preview.ShowDialog()
        preview.Dispose()
    End Sub

    Private Sub printReport(ByVal sender As Object, e As EventArgs) Handles PrintAllToolStripMenuItem.Click, btnPrint.Click
        Dim printer As New PrintDialog
        Dim doc As TextDocument = makeReportDoc()
        printer.Document = doc
        ' Settings chosen in an earlier print from this form or the main form are offered again. A
        ' valid choice is stored back into frmMortgage.myPrinterSettings for next time.
        If frmMortgage.myPrinterSettings IsNot Nothing Then
            printer.PrinterSettings = frmMortgage.myPrinterSettings
        End If

        Try
            If (printer.ShowDialog() = DialogResult.OK) Then
                If (printer.PrinterSettings.IsValid) Then
                    doc.PrinterSettings = printer.PrinterSettings
                    frmMortgage.myPrinterSettings = printer.PrinterSettings
                    doc.Print()
                Else
                    MsgBox("Printer settings are invalid.", MsgBoxStyle.Exclamation, Text)
                End If
            End If
        Catch ex As Exception
            ' An exception carrying this exact message is dropped without a message box; any other
            ' message is shown as a print failure.
            If ex.Message = "The operation completed successfully" Then
                Exit Sub
            Else
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text & ": Print Failure")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per page. Each page repeats the header and column labels, while only page 1 gets
    ''' the summary. A line is drawn only if a whole lineHeight still fits above the bottom margin.
    ''' </summary>
    Private Sub Doc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim doc As TextDocument = CType(sender, TextDocument)

        Using printFont As New Drawing.Font("Courier New", 10.0!)
            Dim lineHeight As Single = printFont.GetHeight(e.Graphics)
            Dim s As String
            Dim xpos As Single = e.MarginBounds.Left
            Dim ypos As Single = e.MarginBounds.Top
            ' Incremented before the header is drawn, so insertPageNumber prints 1 on the first
            ' page.
            doc.PageNumber += 1

            While (ypos + lineHeight) < e.MarginBounds.Bottom And doc.headerOffset <= doc.header.GetUpperBound(0)
                s = insertPageNumber(doc.header(doc.headerOffset), doc)
                e.Graphics.DrawString(s, printFont, Brushes.Black, xpos, ypos)
                doc.headerOffset += 1
                ypos += lineHeight
            End While
            doc.headerOffset = 0 ' Reset to first line after each page
            ypos += lineHeight 'Print a blank line at the end of the header area

            If doc.PageNumber = 1 Then
                While (ypos + lineHeight) < e.MarginBounds.Bottom And doc.summaryOffset <= doc.summary.GetUpperBound(0)
                    e.Graphics.DrawString(doc.summary(doc.summaryOffset), printFont, Brushes.Black, xpos, ypos)
                    doc.summaryOffset += 1
                    ypos += lineHeight
                End While

                doc.summaryOffset = 0 'Reset to first line after each page
                ypos += lineHeight 'Print a blank line at the end of the summary
            End If

            While (ypos + lineHeight) < e.MarginBounds.Bottom And doc.columnLabelOffset <= doc.columnLabel.GetUpperBound(0)
                e.Graphics.DrawString(doc.columnLabel(doc.columnLabelOffset), printFont, Brushes.Black, xpos, ypos)
                doc.columnLabelOffset += 1
                ypos += lineHeight
            End While
            doc.columnLabelOffset = 0 ' Reset to first line after each page

            ' Shading restarts on every page: the first row of each page stays white and every
            ' second row gets a light gray band.
            Dim GrayShade As Boolean = False
            Dim BGColor As Drawing.Brush = New Drawing.SolidBrush(Drawing.Color.FromArgb(220, 220, 220))
            Dim width As Single = e.MarginBounds.Right - e.MarginBounds.Left
            ' Unlike the header and label offsets, textOffset is not reset here. It carries over
            ' so the next page continues at the first row that did not fit.
            While (ypos + lineHeight) < e.MarginBounds.Bottom And doc.textOffset <= doc.Text.GetUpperBound(0)
                If GrayShade Then
                    e.Graphics.FillRectangle(BGColor, xpos, ypos, width, lineHeight)
                End If
                GrayShade = Not GrayShade
                e.Graphics.DrawString(doc.Text(doc.textOffset), printFont, Brushes.Black, xpos, ypos)
                doc.textOffset += 1
                ypos += lineHeight
            End While
            BGColor.Dispose()

            ' Resetting textOffset and PageNumber after the last page lets the same document be
            ' printed again from the top.
            If doc.textOffset <= doc.Text.GetUpperBound(0) Then
                e.HasMorePages = True
            Else
                doc.textOffset = 0 ' Reset textOffset
                doc.PageNumber = 0
            End If
        End Using
    End Sub

    Private Function insertPageNumber(ByVal s As String, ByVal doc As TextDocument) As String
        ' Every "%p" in the line is replaced; a line without it is returned unchanged.
        Return s.Replace("%p", doc.PageNumber.ToString)
    End Function
End Class
