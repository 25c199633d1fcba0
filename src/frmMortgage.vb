' Solves the standard fixed-rate loan equation for whichever of principal, annual interest rate,
' duration or monthly payment is wanted, given the other three. The four LoanParameter fields are
' the shared state. Each text box's ModifiedChanged handler parses its text into one field and
' refreshes which Find buttons are enabled. A Find button computes the fourth value, writes it to
' its box and shows the totals. Load reads the last values from the VB registry settings store
' before buttons and error icons are set, and FormClosing writes them back, keeping unparseable
' input as raw text.
Imports System.Math
Imports System.Object
Imports System.Single
Imports System.Windows.Forms
Imports System.Windows.Forms.Help
Imports System.Drawing.Printing
'
Public Class frmMortgage
    Friend myPrinterSettings As PrinterSettings = Nothing
    '
    Friend Const errorValue = 0.0#
    ''' <summary>
    ''' Double.Epsilon is the smallest positive Double, so as a lower limit it admits every positive
    ''' number while the errorValue of 0 falls below it.
    ''' </summary>
    Private Const myMin As Double = Double.Epsilon
    ''' <summary>
    ''' These four parameters are shared across the form: the text-box handlers write their values,
    ''' each Find handler reads three and writes the fourth, and showTotals, normalizeTextBoxesText
    ''' and saveMySettings read all four.
    ''' </summary>
    Friend principal As New LoanParameter(myMin, 100000000.0#, "###,###,##0.00", "The loan principal ($) must be a number greater than 0.00 and no greater than 100,000,000.", errorValue)
    Friend annualInterestRate As New LoanParameter(myMin, 100.0#, "##0.000", "The annual interest rate (%) must be a number greater than 0.0 and no greater than 100.0.", errorValue)
    Friend durationYears As New LoanParameter(myMin, 100.0#, "##0.000", "The loan duration (years) must be a number greater than 0.0 and no greater than 100.0.", errorValue)
    Friend monthlyPayment As New LoanParameter(myMin, 10000000.0#, "##,###,##0.00", "The monthly payment ($) must be a number greater than 0.00 and no greater than 10,000,000.", errorValue)
    '
    Private Sub Mortgage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: stored values must be loaded before getValuesAndSetEnabledStatus
        ' decides which Find buttons to enable and before markInvalidInputs decides which boxes
        ' get an error icon.
        getMySettings()
        getValuesAndSetEnabledStatus()
        markInvalidInputs()
        clearTotals()
        ' Pressing Enter then runs Find Monthly Payment until another Find button is used.
        Me.AcceptButton = Me.btnFindMonthlyPayment
    End Sub
    Private Sub markInvalidInputs()
        Dim ctrl As Control
        ' Only controls placed directly on the form are visited. Each TextBox among them needs a
        ' non-null Tag, because ctrl.Tag.ToString throws on Nothing. A Tag other than the four
        ' parameter names leaves that box unmarked.
        For Each ctrl In Me.Controls
            If TypeOf (ctrl) Is TextBox Then
                Dim tbRequirement As String = ctrl.Tag.ToString
                If tbRequirement = "principal" Then
                    markOneInput(principal.isValid, ctrl, principal.invalidMessage)
                ElseIf tbRequirement = "annualInterestRate" Then
                    markOneInput(annualInterestRate.isValid, ctrl, annualInterestRate.invalidMessage)
                ElseIf tbRequirement = "durationYears" Then
                    markOneInput(durationYears.isValid, ctrl, durationYears.invalidMessage)
                ElseIf tbRequirement = "monthlyPayment" Then
                    markOneInput(monthlyPayment.isValid, ctrl, monthlyPayment.invalidMessage)
                End If
            End If
        Next
    End Sub
    Private Sub markOneInput(ByVal isValid As Boolean, ByVal ctrl As Control, ByVal invalidMessage As String)
        ' An empty box counts as not yet entered, so it gets no error icon even though its value
        ' is errorValue. Passing an empty string to SetError removes any icon already shown.
        If isValid Or ctrl.Text = String.Empty Then
            Me.myErrorProvider.SetError(ctrl, String.Empty)
        Else
            Me.myErrorProvider.SetError(ctrl, invalidMessage)
        End If
    End Sub
    '
    Private Sub frmMortgage_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        saveMySettings()
    End Sub
    '
    Private Sub exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click, ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    '
    Private Sub saveMySettings()
        ' Save the user's settings for principal, rate of interest, repayment period (years), monthly payment, 
        ' and whether to show tooltips.
        ' Save principal.
        On Error Resume Next
        ' Because of On Error Resume Next, a failing SaveSetting is skipped and the remaining
        ' settings are still written. Valid values are stored with "G17", which keeps enough
        ' digits to read back the same Double. Invalid ones store the raw text, so the user sees
        ' it again on the next run.
        If principal.isValid Then
            SaveSetting(My.Application.Info.Title, "MainWindow", "principal", principal.value.ToString("G17"))
        Else
            SaveSetting(My.Application.Info.Title, "MainWindow", "principal", txtPrincipal.Text)
        End If
        ' Save annual interest rate.
        If annualInterestRate.isValid Then
            SaveSetting(My.Application.Info.Title, "MainWindow", "interestRate", annualInterestRate.value.ToString("G17"))
        Else
            SaveSetting(My.Application.Info.Title, "MainWindow", "interestRate", txtAnnualInterestRate.Text)
        End If
        ' Save duration, in years.
        If durationYears.isValid Then
            SaveSetting(My.Application.Info.Title, "MainWindow", "durationYears", durationYears.value.ToString("G17"))
        Else
            SaveSetting(My.Application.Info.Title, "MainWindow", "durationYears", txtDurationYears.Text)
        End If
        ' Save monthly payment.
        If monthlyPayment.isValid Then
            SaveSetting(My.Application.Info.Title, "MainWindow", "monthlyPayment", monthlyPayment.value.ToString("G17"))
            ' Only the valid monthly payment is also copied to My.Settings; every other value goes
            ' through SaveSetting alone.
            My.Settings.monthlyPayment = monthlyPayment.value.ToString("G17")
        Else
            SaveSetting(My.Application.Info.Title, "MainWindow", "monthlyPayment", txtMonthlyPayment.Text)
        End If
        ' Save setting for whether to show tooltips.
        SaveSetting(My.Application.Info.Title, "MainWindow", "showTooltips", CStr(Me.mnuShowTooltips.Checked))
    End Sub
    '
    Private Sub getMySettings()
        ' Get the user's past settings for principal, rate of interest, repayment period (years), monthly payment,
        ' and whether to show tooltips.
        ' If it's a number, put in the textbox formatted, else put in the raw string.

        ' Get past setting for principal.
        Dim savedSetting As String
        ' With nothing stored, GetSetting returns the empty default, the conversion throws, and
        ' the box stays empty with value errorValue. A stored "abc" likewise comes back as raw
        ' text with value errorValue, which markInvalidInputs then flags.
        savedSetting = GetSetting(My.Application.Info.Title, "MainWindow", "principal", "")
        Try
            principal.value = CType(savedSetting, Double)
            Me.txtPrincipal.Text = principal.value.ToString(principal.format)
        Catch ex As Exception
            Me.txtPrincipal.Text = savedSetting
            principal.value = errorValue
        End Try
        ' Get past setting for annual interest rate.
        savedSetting = GetSetting(My.Application.Info.Title, "MainWindow", "interestRate", "")
        Try
            annualInterestRate.value = CType(savedSetting, Double)
            Me.txtAnnualInterestRate.Text = annualInterestRate.value.ToString(annualInterestRate.format)
        Catch ex As Exception
            Me.txtAnnualInterestRate.Text = savedSetting
            annualInterestRate.value = errorValue
        End Try
        ' Get past setting for duration, in years.
        savedSetting = GetSetting(My.Application.Info.Title, "MainWindow", "durationYears", "")
        Try
            durationYears.value = CType(savedSetting, Double)
            Me.txtDurationYears.Text = durationYears.value.ToString(durationYears.format)
        Catch ex As Exception
            Me.txtDurationYears.Text = savedSetting
            durationYears.value = errorValue
        End Try
        ' Get past setting for monthly payment.
        savedSetting = GetSetting(My.Application.Info.Title, "MainWindow", "monthlyPayment", "")
        Try
            monthlyPayment.value = CType(savedSetting, Double)
            Me.txtMonthlyPayment.Text = monthlyPayment.value.ToString(monthlyPayment.format)
        Catch ex As Exception
            Me.txtMonthlyPayment.Text = savedSetting
            monthlyPayment.value = errorValue
        End Try
        ' Get past setting for showing tooltips.
        Try
            ' A stored value that CBool cannot read falls back to showing tooltips, the same as a
            ' missing one.
            Me.mnuShowTooltips.Checked = CBool(GetSetting(My.Application.Info.Title, "MainWindow", "showTooltips", CStr(True)))
        Catch ex As Exception
            Me.mnuShowTooltips.Checked = True
        End Try
        Me.ToolTipMortgage.Active = Me.mnuShowTooltips.Checked

    End Sub
    '
    Private Function centCeiling(ByVal z As Double) As Double
        ' Round up to the next cent, after rounding off binary error below a millionth of a cent.
        Return Math.Ceiling(Math.Round(z * 100.0#, 6)) / 100.0#
    End Function
    '
    Private Sub btnFindPrincipal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPrincipal.Click
        ' Calculate and show principal.
        If annualInterestRate.isValid() And durationYears.isValid() And monthlyPayment.isValid Then
            Dim annuityNumerator, months, monthlyRate As Double
            ' Duration may be fractional, so months need not be whole: 2.5 years gives 30 months.
            months = durationYears.value * 12.0#
            monthlyRate = annualInterestRate.value / 1200.0#
            ' annuityNumerator = 1 - (1 + r)^-n. With r = 0.005 and n = 360, (1.005)^360 is about
            ' 6.0226, so annuityNumerator is about 0.83396.
            annuityNumerator = 1.0# - 1.0# / (1.0# + monthlyRate) ^ months
            ' P = M / r * annuityNumerator. A payment of 599.55 with the example above gives about
            ' 100,000.
            principal.value = monthlyPayment.value / monthlyRate * annuityNumerator
            ' Inputs that pass validation can still break the formula. For example, a rate so
            ' small that 1 + r rounds to 1 makes annuityNumerator 0. NaN and Infinity are caught
            ' here so they never reach the box.
            If Double.IsNaN(principal.value) Or Double.IsInfinity(principal.value) Then
                MsgBox("Principal can not be calculated for these values.", MsgBoxStyle.Exclamation)
                Me.txtPrincipal.Text = String.Empty
                ' Setting Modified raises ModifiedChanged, so getValuesAndSetEnabledStatus
                ' re-reads the emptied box as errorValue and the failed result is not kept as the
                ' principal.
                Me.txtPrincipal.Modified = True
                Me.btnShowReport.Enabled = False
                Me.ShowReportToolStripMenuItem.Enabled = False
            Else
                Me.txtPrincipal.Text = principal.value.ToString(principal.format)
                showTotals()
                Me.btnShowReport.Enabled = True
                Me.ShowReportToolStripMenuItem.Enabled = True
                ' Refresh the Find buttons now that the computed parameter holds a usable value,
                ' then clear any error icon left on the box just filled in.
                getValuesAndSetEnabledStatus()
                markInvalidInputs()
            End If
        Else
            Me.btnShowReport.Enabled = False
            Me.ShowReportToolStripMenuItem.Enabled = False
        End If
        ' Enter now repeats whichever Find button was used last; the other three Find handlers end
        ' the same way.
        Me.AcceptButton = Me.btnFindPrincipal
    End Sub
    '
    Private Sub btnFindAnnualInterestRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindAnnualInterestRate.Click
        ' Calculate and show annual interest rate.
        If principal.isValid() And durationYears.isValid() And monthlyPayment.isValid Then
            Dim months, monthlyRate, lowRate, highRate As Double

            ' The following constitutes the standard mortgage formula.
            months = durationYears.value * 12.0#
            ' This starting rate is replaced by the first midpoint. It survives only when the
            ' payment is below 0.0001, so that the loop never runs.
            monthlyRate = annualInterestRate.value / 1200.0#
            ' A bisection method is used to find the annual interest rate.
            lowRate = 0.0#
            ' For any positive rate r, the payment exceeds P times r, so r cannot exceed M / P.
            ' With P = 100,000 and M = 599.55, the search starts between 0 and 0.0059955 a month.
            highRate = monthlyPayment.value / principal.value
            Dim trialPayment As Double = 0.0#
            ' trialPayment starts at 0, so the loop runs at least once for any payment of 0.0001
            ' or more. It stops once the trial payment is within a hundredth of a cent of the
            ' target.
            While (Abs(trialPayment - monthlyPayment.value) >= 0.0001)
                monthlyRate = (lowRate + highRate) / 2.0#
                ' This is the standard payment formula evaluated at the trial rate.
                trialPayment = principal.value * monthlyRate / (1.0# - 1.0# / (1.0# + monthlyRate) ^ months)
                ' The payment grows with the rate. A trial payment that is too low means the true
                ' rate lies above the midpoint, so the lower bound moves up; one that is too high
                ' moves the upper bound down.
                If trialPayment < monthlyPayment.value Then lowRate = monthlyRate
                If trialPayment > monthlyPayment.value Then highRate = monthlyRate
            End While
            ' monthlyRate is a monthly fraction, so multiplying by 1200 gives an annual percent:
            ' 0.005 becomes 6.0.
            annualInterestRate.value = monthlyRate * 1200.0#
            ' Payments that add up to no more than the principal leave no positive rate to find:
            ' the search then ends at or near 0 and its result is not the answer.
            If monthlyPayment.value * months <= principal.value Or Double.IsNaN(annualInterestRate.value) Or Double.IsInfinity(annualInterestRate.value) Then
                MsgBox("Annual interest rate can not be calculated for these values.", MsgBoxStyle.Exclamation)
                Me.txtAnnualInterestRate.Text = String.Empty
                Me.txtAnnualInterestRate.Modified = True
                Me.btnShowReport.Enabled = False
                Me.ShowReportToolStripMenuItem.Enabled = False
            Else
                Me.txtAnnualInterestRate.Text = annualInterestRate.value.ToString(annualInterestRate.format)
                showTotals()
                Me.btnShowReport.Enabled = True
                Me.ShowReportToolStripMenuItem.Enabled = True
                getValuesAndSetEnabledStatus()
                markInvalidInputs()
            End If
        Else
            Me.btnShowReport.Enabled = False
            Me.ShowReportToolStripMenuItem.Enabled = False
        End If
        Me.AcceptButton = Me.btnFindAnnualInterestRate
    End Sub
    '
    Private Sub btnFindDurationYears_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDurationYears.Click
        ' Calculate and show repayment period in years.
        If principal.isValid() And annualInterestRate.isValid() And monthlyPayment.isValid Then
            Dim monthlyRate, months As Double

            ' The following constitutes the standard mortgage formula.
            monthlyRate = annualInterestRate.value / 1200.0#
            ' Solve for the number of months; then convert to years.
            months = Math.Log(monthlyPayment.value / (monthlyPayment.value - principal.value * monthlyRate)) / Math.Log(1.0# + monthlyRate)
            durationYears.value = months / 12.0#
            ' When the payment does not exceed the first month's interest, M - P r is zero or
            ' negative. The logarithm then yields Infinity or NaN, and this branch reports that no
            ' duration exists.
            If Double.IsNaN(durationYears.value) Or Double.IsInfinity(durationYears.value) Then
                MsgBox("Loan duration can not be calculated for these values.", MsgBoxStyle.Exclamation)
                Me.txtDurationYears.Text = String.Empty
                Me.txtDurationYears.Modified = True
                Me.btnShowReport.Enabled = False
                Me.ShowReportToolStripMenuItem.Enabled = False
            Else
                Me.txtDurationYears.Text = durationYears.value.ToString(durationYears.format)
                showTotals()
                Me.btnShowReport.Enabled = True
                Me.ShowReportToolStripMenuItem.Enabled = True
                getValuesAndSetEnabledStatus()
                markInvalidInputs()
            End If
        Else
            Me.btnShowReport.Enabled = False
            Me.ShowReportToolStripMenuItem.Enabled = False
        End If
        Me.AcceptButton = Me.btnFindDurationYears
    End Sub
    '
    Private Sub btnFindMonthlyPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindMonthlyPayment.Click
        ' Calculate and show monthly payment.
        If principal.isValid() And annualInterestRate.isValid() And durationYears.isValid() Then
            Dim annuityNumerator, months, monthlyRate As Double

            ' The following constitutes the standard mortgage formula.
            months = durationYears.value * 12.0#
            monthlyRate = annualInterestRate.value / 1200.0#
            annuityNumerator = 1.0# - 1.0# / (1.0# + monthlyRate) ^ months
            ' M = P * r / annuityNumerator. For 100,000 at 6% over 30 years this is about 599.55.
            monthlyPayment.value = principal.value * monthlyRate / annuityNumerator
            If Double.IsNaN(monthlyPayment.value) Or Double.IsInfinity(monthlyPayment.value) Then
                MsgBox("Monthly payment can not be calculated for these values.", MsgBoxStyle.Exclamation)
                Me.txtMonthlyPayment.Text = String.Empty
                Me.txtMonthlyPayment.Modified = True
                Me.btnShowReport.Enabled = False
                Me.ShowReportToolStripMenuItem.Enabled = False
            Else
                ' The box shows the payment rounded up to the cent, while monthlyPayment.value
                ' keeps the unrounded result that showTotals and saveMySettings use. centCeiling
                ' rounds to six places before taking the ceiling so binary error cannot add a
                ' cent: 0.07 * 100 evaluates to 7.000000000000001, whose ceiling would give 0.08,
                ' but rounding first gives 7 and so 0.07. A true fraction such as 599.5505 still
                ' becomes 599.56.
                Me.txtMonthlyPayment.Text = centCeiling(monthlyPayment.value).ToString(monthlyPayment.format)
                showTotals()
                Me.btnShowReport.Enabled = True
                Me.ShowReportToolStripMenuItem.Enabled = True
                getValuesAndSetEnabledStatus()
                markInvalidInputs()
            End If
        Else
            Me.btnShowReport.Enabled = False
            Me.ShowReportToolStripMenuItem.Enabled = False
        End If
        Me.AcceptButton = Me.btnFindMonthlyPayment
    End Sub
    '
    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        ' Each Modified = True raises ModifiedChanged. Its handler re-parses the now empty box to
        ' errorValue, disables the Find buttons that depend on it and clears the totals. Because
        ' the box is empty, no error icon appears.
        Me.txtPrincipal.Text = String.Empty
        Me.txtPrincipal.Modified = True
        Me.txtAnnualInterestRate.Text = String.Empty
        Me.txtAnnualInterestRate.Modified = True
        Me.txtDurationYears.Text = String.Empty
        Me.txtDurationYears.Modified = True
        Me.txtMonthlyPayment.Text = String.Empty
        Me.txtMonthlyPayment.Modified = True
    End Sub
    '
    Private Sub ShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReport.Click, ShowReportToolStripMenuItem.Click
        ' Show a loan repayment report, one row per payment.
        showReport()
    End Sub
    '
    Private Sub showReport()

        ' The boxes are rewritten from the stored values so they show formatted numbers rather
        ' than the text as typed; the payment is again shown rounded up to the cent.
        normalizeTextBoxesText()

        Dim mortgageReportObject As New MortgageReport
        mortgageReportObject.ShowDialog()
        ' A form shown with ShowDialog is only hidden when closed, so it is disposed here
        ' explicitly.
        mortgageReportObject.Dispose()
    End Sub
    ' 

    Private Sub normalizeTextBoxesText()
        ' A value still at errorValue would be written as a formatted zero such as "0.00". The
        ' report buttons are enabled only after a successful Find, when all four values are valid.
        Me.txtPrincipal.Text = principal.value.ToString(principal.format)
        Me.txtAnnualInterestRate.Text = annualInterestRate.value.ToString(annualInterestRate.format)
        Me.txtDurationYears.Text = durationYears.value.ToString(durationYears.format)
        Me.txtMonthlyPayment.Text = centCeiling(monthlyPayment.value).ToString(monthlyPayment.format)
    End Sub
    ' 
    Private Sub getValuesAndSetEnabledStatus()
        ' Get values from textboxes and disable each Find button unless the other three input values are valid,
        ' and the report unless all four are valid.
        Dim edited As Boolean = Me.txtPrincipal.Modified Or Me.txtAnnualInterestRate.Modified Or Me.txtDurationYears.Modified Or Me.txtMonthlyPayment.Modified
        ' edited is captured above, before the flags are reset. Any box typed into since the last
        ' call therefore marks the totals stale, even when all four values stay valid. Unparseable
        ' text, including an empty box, becomes errorValue. The Finally clears the flag so the box
        ' is not parsed again until the next edit.
        If (Me.txtPrincipal.Modified) Then
            Try
                principal.value = CType(txtPrincipal.Text, Double)
            Catch ex As Exception
                principal.value = errorValue
            Finally
                Me.txtPrincipal.Modified = False
            End Try
        End If
        If (Me.txtAnnualInterestRate.Modified) Then
            Try
                annualInterestRate.value = CType(txtAnnualInterestRate.Text, Double)
            Catch ex As Exception
                annualInterestRate.value = errorValue
            Finally
                Me.txtAnnualInterestRate.Modified = False
            End Try
        End If
        If (Me.txtDurationYears.Modified) Then
            Try
                durationYears.value = CType(txtDurationYears.Text, Double)
            Catch ex As Exception
                durationYears.value = errorValue
            Finally
                Me.txtDurationYears.Modified = False
            End Try
        End If
        If (Me.txtMonthlyPayment.Modified) Then
            Try
                monthlyPayment.value = CType(txtMonthlyPayment.Text, Double)
            Catch ex As Exception
                monthlyPayment.value = errorValue
            Finally
                Me.txtMonthlyPayment.Modified = False
            End Try
        End If
        ' Each Find button needs the other three values valid. With only the rate box empty, just
        ' Find Annual Interest Rate is enabled.
        Me.btnFindPrincipal.Enabled = annualInterestRate.isValid() And durationYears.isValid() And monthlyPayment.isValid()
        Me.btnFindAnnualInterestRate.Enabled = principal.isValid() And durationYears.isValid() And monthlyPayment.isValid()
        Me.btnFindDurationYears.Enabled = principal.isValid() And annualInterestRate.isValid() And monthlyPayment.isValid()
        Me.btnFindMonthlyPayment.Enabled = principal.isValid() And annualInterestRate.isValid() And durationYears.isValid()
        ' This only disables the report, also after an edit, whose totals are stale. Enabling it
        ' happens solely after a successful Find.
        If edited Or Not principal.isValid() Or Not annualInterestRate.isValid() Or Not durationYears.isValid() Or Not monthlyPayment.isValid() Then
            clearTotals()
            Me.btnShowReport.Enabled = False
            Me.ShowReportToolStripMenuItem.Enabled = False
        End If
    End Sub
    '
    Private Sub showTotals()
        ' Show total interest and total paid.
        Dim totalPaid As Double
        ' The payment count is years times 12, and the unrounded payment is used. For example, 30
        ' years at 599.55 is 360 payments totalling 215,838.00, of which 115,838.00 is interest on
        ' 100,000. The C2 format uses the current culture's currency symbol.
        totalPaid = durationYears.value * 12.0# * monthlyPayment.value
        Me.txtTotalInterest.Text = String.Format("{0:C2}", totalPaid - principal.value)
        Me.txtTotalPaid.Text = String.Format("{0:C2}", totalPaid)
    End Sub
    '
    Private Sub clearTotals()
        ' Show when total interest and total paid have not been calculated.
        Me.txtTotalInterest.Text = "Click a Find button"
        ' Both boxes show the same prompt until a Find succeeds.
        Me.txtTotalPaid.Text = txtTotalInterest.Text
    End Sub
    '
    Private Sub txtPrincipal_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrincipal.ModifiedChanged
        ' Typing into the box sets Modified and raises this event. getValuesAndSetEnabledStatus
        ' then parses the text and clears the flag, so the next keystroke raises it again and the
        ' value follows the text as it is typed. sender is the box itself, so only its own error
        ' icon is updated.
        getValuesAndSetEnabledStatus()
        markOneInput(principal.isValid, sender, principal.invalidMessage)
    End Sub
    '
    Private Sub txtAnnualInterestRate_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnnualInterestRate.ModifiedChanged
        ' Same flow as the principal handler, applied to the rate box.
        getValuesAndSetEnabledStatus()
        markOneInput(annualInterestRate.isValid, sender, annualInterestRate.invalidMessage)
    End Sub
    '
    Private Sub txtDurationYears_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDurationYears.ModifiedChanged
        getValuesAndSetEnabledStatus()
        markOneInput(durationYears.isValid, sender, durationYears.invalidMessage)
    End Sub
    '
    Private Sub txtMonthlyPayment_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonthlyPayment.ModifiedChanged
        getValuesAndSetEnabledStatus()
        markOneInput(monthlyPayment.isValid, sender, monthlyPayment.invalidMessage)
    End Sub
    '
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim mortgageAboutBoxObject As New MortgageAboutBox
        mortgageAboutBoxObject.ShowDialog()
    End Sub
    '
    Private Sub ShowInstructionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowInstructionsToolStripMenuItem.Click
        ' Opens the help file named by the HelpNamespace of hpAdvancedCHM.
        ShowHelp(Me, hpAdvancedCHM.HelpNamespace)
    End Sub
    '
    Private Sub mnuShowTooltips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowTooltips.Click
        Me.mnuShowTooltips.Checked = Not Me.mnuShowTooltips.Checked
        Me.ToolTipMortgage.Active = Me.mnuShowTooltips.Checked
        ' The choice applies to the main form's tooltips and to the report's tooltip component
        ' together. saveMySettings stores it on exit, and getMySettings restores it on the next
        ' run.
        MortgageReport.ToolTipReport.Active = Me.mnuShowTooltips.Checked
    End Sub

End Class
