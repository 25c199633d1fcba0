<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMortgage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMortgage))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowInstructionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowTooltips = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblPrincipal = New System.Windows.Forms.Label()
        Me.lblAnnualInterestRate = New System.Windows.Forms.Label()
        Me.lblDurationYears = New System.Windows.Forms.Label()
        Me.lblMonthlyPayment = New System.Windows.Forms.Label()
        Me.btnFindPrincipal = New System.Windows.Forms.Button()
        Me.btnFindAnnualInterestRate = New System.Windows.Forms.Button()
        Me.btnFindDurationYears = New System.Windows.Forms.Button()
        Me.btnFindMonthlyPayment = New System.Windows.Forms.Button()
        Me.btnShowReport = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.txtPrincipal = New System.Windows.Forms.TextBox()
        Me.txtAnnualInterestRate = New System.Windows.Forms.TextBox()
        Me.txtDurationYears = New System.Windows.Forms.TextBox()
        Me.txtMonthlyPayment = New System.Windows.Forms.TextBox()
        Me.lblTotalInterest = New System.Windows.Forms.Label()
        Me.txtTotalInterest = New System.Windows.Forms.TextBox()
        Me.txtTotalPaid = New System.Windows.Forms.TextBox()
        Me.lblTotalPaid = New System.Windows.Forms.Label()
        Me.btnClearAll = New System.Windows.Forms.Button()
        Me.myErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.hpAdvancedCHM = New System.Windows.Forms.HelpProvider()
        Me.ToolTipMortgage = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        CType(Me.myErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(332, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowReportToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ShowReportToolStripMenuItem
        '
        Me.ShowReportToolStripMenuItem.Enabled = False
        Me.ShowReportToolStripMenuItem.Name = "ShowReportToolStripMenuItem"
        Me.ShowReportToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ShowReportToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ShowReportToolStripMenuItem.Text = "Show &Report"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowInstructionsToolStripMenuItem, Me.mnuShowTooltips, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ShowInstructionsToolStripMenuItem
        '
        Me.ShowInstructionsToolStripMenuItem.Name = "ShowInstructionsToolStripMenuItem"
        Me.ShowInstructionsToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ShowInstructionsToolStripMenuItem.Text = "&Contents"
        '
        'mnuShowTooltips
        '
        Me.mnuShowTooltips.Checked = True
        Me.mnuShowTooltips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuShowTooltips.Name = "mnuShowTooltips"
        Me.mnuShowTooltips.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuShowTooltips.Size = New System.Drawing.Size(189, 22)
        Me.mnuShowTooltips.Text = "Show &Tooltips"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'lblPrincipal
        '
        Me.lblPrincipal.AutoSize = True
        Me.lblPrincipal.Location = New System.Drawing.Point(78, 37)
        Me.lblPrincipal.Name = "lblPrincipal"
        Me.lblPrincipal.Size = New System.Drawing.Size(62, 13)
        Me.lblPrincipal.TabIndex = 11
        Me.lblPrincipal.Text = "Principal ($)"
        Me.lblPrincipal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTipMortgage.SetToolTip(Me.lblPrincipal, "The amount you want to borrow, in dollars")
        '
        'lblAnnualInterestRate
        '
        Me.lblAnnualInterestRate.AutoSize = True
        Me.lblAnnualInterestRate.Location = New System.Drawing.Point(19, 65)
        Me.lblAnnualInterestRate.Name = "lblAnnualInterestRate"
        Me.lblAnnualInterestRate.Size = New System.Drawing.Size(121, 13)
        Me.lblAnnualInterestRate.TabIndex = 12
        Me.lblAnnualInterestRate.Text = "Annual Interest Rate (%)"
        Me.lblAnnualInterestRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipMortgage.SetToolTip(Me.lblAnnualInterestRate, "The yearly interest rate, in percent")
        '
        'lblDurationYears
        '
        Me.lblDurationYears.AutoSize = True
        Me.lblDurationYears.Location = New System.Drawing.Point(57, 92)
        Me.lblDurationYears.Name = "lblDurationYears"
        Me.lblDurationYears.Size = New System.Drawing.Size(83, 13)
        Me.lblDurationYears.TabIndex = 13
        Me.lblDurationYears.Text = "Duration (Years)"
        Me.ToolTipMortgage.SetToolTip(Me.lblDurationYears, "How long to pay off the loan, in years")
        '
        'lblMonthlyPayment
        '
        Me.lblMonthlyPayment.AutoSize = True
        Me.lblMonthlyPayment.Location = New System.Drawing.Point(37, 121)
        Me.lblMonthlyPayment.Name = "lblMonthlyPayment"
        Me.lblMonthlyPayment.Size = New System.Drawing.Size(103, 13)
        Me.lblMonthlyPayment.TabIndex = 14
        Me.lblMonthlyPayment.Text = "Monthly Payment ($)"
        Me.ToolTipMortgage.SetToolTip(Me.lblMonthlyPayment, "How much you will pay each month, in dollars." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See the Examples section of Mortgage help for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "how pre" & _
                "payments work.")
        '
        'btnFindPrincipal
        '
        Me.btnFindPrincipal.Enabled = False
        Me.btnFindPrincipal.Location = New System.Drawing.Point(261, 33)
        Me.btnFindPrincipal.Name = "btnFindPrincipal"
        Me.btnFindPrincipal.Size = New System.Drawing.Size(51, 20)
        Me.btnFindPrincipal.TabIndex = 4
        Me.btnFindPrincipal.Text = "Find"
        Me.ToolTipMortgage.SetToolTip(Me.btnFindPrincipal, "Calculate the Principal.")
        Me.btnFindPrincipal.UseVisualStyleBackColor = True
        '
        'btnFindAnnualInterestRate
        '
        Me.btnFindAnnualInterestRate.Enabled = False
        Me.btnFindAnnualInterestRate.Location = New System.Drawing.Point(261, 61)
        Me.btnFindAnnualInterestRate.Name = "btnFindAnnualInterestRate"
        Me.btnFindAnnualInterestRate.Size = New System.Drawing.Size(51, 20)
        Me.btnFindAnnualInterestRate.TabIndex = 5
        Me.btnFindAnnualInterestRate.Text = "Find"
        Me.ToolTipMortgage.SetToolTip(Me.btnFindAnnualInterestRate, "Calculate the Annual Interest Rate.")
        Me.btnFindAnnualInterestRate.UseVisualStyleBackColor = True
        '
        'btnFindDurationYears
        '
        Me.btnFindDurationYears.Enabled = False
        Me.btnFindDurationYears.Location = New System.Drawing.Point(261, 89)
        Me.btnFindDurationYears.Name = "btnFindDurationYears"
        Me.btnFindDurationYears.Size = New System.Drawing.Size(51, 20)
        Me.btnFindDurationYears.TabIndex = 6
        Me.btnFindDurationYears.Text = "Find"
        Me.ToolTipMortgage.SetToolTip(Me.btnFindDurationYears, "Calculate the length of the loan.")
        Me.btnFindDurationYears.UseVisualStyleBackColor = True
        '
        'btnFindMonthlyPayment
        '
        Me.btnFindMonthlyPayment.Enabled = False
        Me.btnFindMonthlyPayment.Location = New System.Drawing.Point(261, 117)
        Me.btnFindMonthlyPayment.Name = "btnFindMonthlyPayment"
        Me.btnFindMonthlyPayment.Size = New System.Drawing.Size(51, 20)
        Me.btnFindMonthlyPayment.TabIndex = 7
        Me.btnFindMonthlyPayment.Text = "Find"
        Me.ToolTipMortgage.SetToolTip(Me.btnFindMonthlyPayment, "Calculate the amount you will pay each month.")
        Me.btnFindMonthlyPayment.UseVisualStyleBackColor = True
        '
        'btnShowReport
        '
        Me.btnShowReport.Enabled = False
        Me.btnShowReport.Location = New System.Drawing.Point(144, 240)
        Me.btnShowReport.Name = "btnShowReport"
        Me.btnShowReport.Size = New System.Drawing.Size(82, 22)
        Me.btnShowReport.TabIndex = 8
        Me.btnShowReport.Text = "Show &Report"
        Me.ToolTipMortgage.SetToolTip(Me.btnShowReport, "Show a loan repayment schedule," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "month by month.")
        Me.btnShowReport.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(261, 240)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(50, 22)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "E&xit"
        Me.ToolTipMortgage.SetToolTip(Me.btnExit, "Close the program after saving the four loan" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "numbers automatically.")
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'txtPrincipal
        '
        Me.txtPrincipal.Location = New System.Drawing.Point(146, 33)
        Me.txtPrincipal.Name = "txtPrincipal"
        Me.txtPrincipal.Size = New System.Drawing.Size(109, 20)
        Me.txtPrincipal.TabIndex = 0
        Me.txtPrincipal.Tag = "principal"
        Me.ToolTipMortgage.SetToolTip(Me.txtPrincipal, "The amount you want to borrow, in dollars")
        '
        'txtAnnualInterestRate
        '
        Me.txtAnnualInterestRate.Location = New System.Drawing.Point(146, 62)
        Me.txtAnnualInterestRate.Name = "txtAnnualInterestRate"
        Me.txtAnnualInterestRate.Size = New System.Drawing.Size(109, 20)
        Me.txtAnnualInterestRate.TabIndex = 1
        Me.txtAnnualInterestRate.Tag = "annualInterestRate"
        Me.ToolTipMortgage.SetToolTip(Me.txtAnnualInterestRate, "The yearly interest rate, in percent")
        '
        'txtDurationYears
        '
        Me.txtDurationYears.Location = New System.Drawing.Point(146, 89)
        Me.txtDurationYears.Name = "txtDurationYears"
        Me.txtDurationYears.Size = New System.Drawing.Size(109, 20)
        Me.txtDurationYears.TabIndex = 2
        Me.txtDurationYears.Tag = "durationYears"
        Me.ToolTipMortgage.SetToolTip(Me.txtDurationYears, "How long to pay off the loan, in years")
        '
        'txtMonthlyPayment
        '
        Me.txtMonthlyPayment.Location = New System.Drawing.Point(146, 117)
        Me.txtMonthlyPayment.Name = "txtMonthlyPayment"
        Me.txtMonthlyPayment.Size = New System.Drawing.Size(109, 20)
        Me.txtMonthlyPayment.TabIndex = 3
        Me.txtMonthlyPayment.Tag = "monthlyPayment"
        Me.ToolTipMortgage.SetToolTip(Me.txtMonthlyPayment, "How much you will pay each month, in dollars." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "See the Examples section of Mortgage help for" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "how prepayme" & _
                "nts work.")
        '
        'lblTotalInterest
        '
        Me.lblTotalInterest.AutoSize = True
        Me.lblTotalInterest.Location = New System.Drawing.Point(56, 171)
        Me.lblTotalInterest.Name = "lblTotalInterest"
        Me.lblTotalInterest.Size = New System.Drawing.Size(84, 13)
        Me.lblTotalInterest.TabIndex = 15
        Me.lblTotalInterest.Text = "Total Interest ($)"
        Me.lblTotalInterest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipMortgage.SetToolTip(Me.lblTotalInterest, "The total interest paid over the life of the loan.")
        '
        'txtTotalInterest
        '
        Me.txtTotalInterest.Location = New System.Drawing.Point(146, 168)
        Me.txtTotalInterest.Name = "txtTotalInterest"
        Me.txtTotalInterest.ReadOnly = True
        Me.txtTotalInterest.Size = New System.Drawing.Size(109, 20)
        Me.txtTotalInterest.TabIndex = 16
        Me.txtTotalInterest.Tag = "Dummy"
        Me.ToolTipMortgage.SetToolTip(Me.txtTotalInterest, "The total interest paid over the life of the loan.")
        '
        'txtTotalPaid
        '
        Me.txtTotalPaid.Location = New System.Drawing.Point(146, 196)
        Me.txtTotalPaid.Name = "txtTotalPaid"
        Me.txtTotalPaid.ReadOnly = True
        Me.txtTotalPaid.Size = New System.Drawing.Size(109, 20)
        Me.txtTotalPaid.TabIndex = 18
        Me.txtTotalPaid.Tag = "dummy"
        Me.ToolTipMortgage.SetToolTip(Me.txtTotalPaid, "The sum of the total interest paid and the amount borrowed.")
        '
        'lblTotalPaid
        '
        Me.lblTotalPaid.AutoSize = True
        Me.lblTotalPaid.Location = New System.Drawing.Point(70, 199)
        Me.lblTotalPaid.Name = "lblTotalPaid"
        Me.lblTotalPaid.Size = New System.Drawing.Size(70, 13)
        Me.lblTotalPaid.TabIndex = 17
        Me.lblTotalPaid.Text = "Total Paid ($)"
        Me.lblTotalPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipMortgage.SetToolTip(Me.lblTotalPaid, "The sum of the total interest paid and the amount borrowed.")
        '
        'btnClearAll
        '
        Me.btnClearAll.Location = New System.Drawing.Point(22, 240)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(82, 22)
        Me.btnClearAll.TabIndex = 19
        Me.btnClearAll.Text = "&Clear All"
        Me.ToolTipMortgage.SetToolTip(Me.btnClearAll, "Clear all loan numbers.")
        Me.btnClearAll.UseVisualStyleBackColor = True
        '
        'myErrorProvider
        '
        Me.myErrorProvider.ContainerControl = Me
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = ""
        '
        'hpAdvancedCHM
        '
        Me.hpAdvancedCHM.HelpNamespace = "Mortgage.chm"
        '
        'ToolTipMortgage
        '
        Me.ToolTipMortgage.IsBalloon = True
        Me.ToolTipMortgage.UseAnimation = False
        Me.ToolTipMortgage.UseFading = False
        '
        'frmMortgage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(332, 279)
        Me.Controls.Add(Me.btnClearAll)
        Me.Controls.Add(Me.txtTotalPaid)
        Me.Controls.Add(Me.lblTotalPaid)
        Me.Controls.Add(Me.txtTotalInterest)
        Me.Controls.Add(Me.lblTotalInterest)
        Me.Controls.Add(Me.txtMonthlyPayment)
        Me.Controls.Add(Me.txtDurationYears)
        Me.Controls.Add(Me.txtAnnualInterestRate)
        Me.Controls.Add(Me.txtPrincipal)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnShowReport)
        Me.Controls.Add(Me.btnFindMonthlyPayment)
        Me.Controls.Add(Me.btnFindDurationYears)
        Me.Controls.Add(Me.btnFindAnnualInterestRate)
        Me.Controls.Add(Me.btnFindPrincipal)
        Me.Controls.Add(Me.lblMonthlyPayment)
        Me.Controls.Add(Me.lblDurationYears)
        Me.Controls.Add(Me.lblAnnualInterestRate)
        Me.Controls.Add(Me.lblPrincipal)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMortgage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mortgage"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.myErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPrincipal As System.Windows.Forms.Label
    Friend WithEvents lblAnnualInterestRate As System.Windows.Forms.Label
    Friend WithEvents lblDurationYears As System.Windows.Forms.Label
    Friend WithEvents lblMonthlyPayment As System.Windows.Forms.Label
    Friend WithEvents btnFindPrincipal As System.Windows.Forms.Button
    Friend WithEvents btnFindAnnualInterestRate As System.Windows.Forms.Button
    Friend WithEvents btnFindDurationYears As System.Windows.Forms.Button
    Friend WithEvents btnFindMonthlyPayment As System.Windows.Forms.Button
    Friend WithEvents btnShowReport As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowInstructionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents txtAnnualInterestRate As System.Windows.Forms.TextBox
    Friend WithEvents txtDurationYears As System.Windows.Forms.TextBox
    Friend WithEvents txtMonthlyPayment As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalInterest As System.Windows.Forms.Label
    Friend WithEvents txtTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalPaid As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalPaid As System.Windows.Forms.Label
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents myErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents hpAdvancedCHM As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTipMortgage As System.Windows.Forms.ToolTip
    Friend WithEvents mnuShowTooltips As System.Windows.Forms.ToolStripMenuItem

End Class
