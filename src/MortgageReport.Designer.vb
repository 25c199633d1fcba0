<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MortgageReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MortgageReport))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.reportRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClosingYearNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.ClosingDateGroupBox = New System.Windows.Forms.GroupBox()
        Me.btnClosingDateNow = New System.Windows.Forms.Button()
        Me.lblClosingYear = New System.Windows.Forms.Label()
        Me.lblClosingMonth = New System.Windows.Forms.Label()
        Me.ClosingMonthNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.tmrClosingMonth = New System.Windows.Forms.Timer(Me.components)
        Me.tmrClosingYear = New System.Windows.Forms.Timer(Me.components)
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.txtSummary = New System.Windows.Forms.TextBox()
        Me.lblColumnLabel = New System.Windows.Forms.Label()
        Me.btnPrintPreview = New System.Windows.Forms.Button()
        Me.ToolTipReport = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.ClosingYearNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClosingDateGroupBox.SuspendLayout()
        CType(Me.ClosingMonthNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(541, 490)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(81, 23)
        Me.OK_Button.TabIndex = 3
        Me.OK_Button.Text = "&OK"
        Me.ToolTipReport.SetToolTip(Me.OK_Button, "Close the Mortgage Report window and return" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to Mortgage's main window.")
        '
        'reportRichTextBox
        '
        Me.reportRichTextBox.ContextMenuStrip = Me.ContextMenuStrip1
        Me.reportRichTextBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reportRichTextBox.HideSelection = False
        Me.reportRichTextBox.Location = New System.Drawing.Point(13, 151)
        Me.reportRichTextBox.Name = "reportRichTextBox"
        Me.reportRichTextBox.ReadOnly = True
        Me.reportRichTextBox.Size = New System.Drawing.Size(609, 294)
        Me.reportRichTextBox.TabIndex = 0
        Me.reportRichTextBox.Text = "reportRichTextBox"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintAllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 70)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy All"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'PrintAllToolStripMenuItem
        '
        Me.PrintAllToolStripMenuItem.Name = "PrintAllToolStripMenuItem"
        Me.PrintAllToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PrintAllToolStripMenuItem.Text = "&Print All"
        '
        'ClosingYearNumericUpDown
        '
        Me.ClosingYearNumericUpDown.Location = New System.Drawing.Point(66, 32)
        Me.ClosingYearNumericUpDown.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.ClosingYearNumericUpDown.Minimum = New Decimal(New Integer() {1902, 0, 0, 0})
        Me.ClosingYearNumericUpDown.Name = "ClosingYearNumericUpDown"
        Me.ClosingYearNumericUpDown.ReadOnly = True
        Me.ClosingYearNumericUpDown.Size = New System.Drawing.Size(64, 20)
        Me.ClosingYearNumericUpDown.TabIndex = 3
        Me.ToolTipReport.SetToolTip(Me.ClosingYearNumericUpDown, "The year you sign you loan contract.")
        Me.ClosingYearNumericUpDown.Value = New Decimal(New Integer() {1970, 0, 0, 0})
        '
        'ClosingDateGroupBox
        '
        Me.ClosingDateGroupBox.Controls.Add(Me.btnClosingDateNow)
        Me.ClosingDateGroupBox.Controls.Add(Me.lblClosingYear)
        Me.ClosingDateGroupBox.Controls.Add(Me.lblClosingMonth)
        Me.ClosingDateGroupBox.Controls.Add(Me.ClosingMonthNumericUpDown)
        Me.ClosingDateGroupBox.Controls.Add(Me.ClosingYearNumericUpDown)
        Me.ClosingDateGroupBox.Location = New System.Drawing.Point(13, 461)
        Me.ClosingDateGroupBox.Name = "ClosingDateGroupBox"
        Me.ClosingDateGroupBox.Size = New System.Drawing.Size(218, 60)
        Me.ClosingDateGroupBox.TabIndex = 4
        Me.ClosingDateGroupBox.TabStop = False
        Me.ClosingDateGroupBox.Text = "Closing Date"
        '
        'btnClosingDateNow
        '
        Me.btnClosingDateNow.Location = New System.Drawing.Point(147, 29)
        Me.btnClosingDateNow.Name = "btnClosingDateNow"
        Me.btnClosingDateNow.Size = New System.Drawing.Size(51, 23)
        Me.btnClosingDateNow.TabIndex = 1
        Me.btnClosingDateNow.Text = "&Now"
        Me.ToolTipReport.SetToolTip(Me.btnClosingDateNow, "Set the closing date to the current date.")
        Me.btnClosingDateNow.UseVisualStyleBackColor = True
        '
        'lblClosingYear
        '
        Me.lblClosingYear.AutoSize = True
        Me.lblClosingYear.Location = New System.Drawing.Point(78, 15)
        Me.lblClosingYear.Name = "lblClosingYear"
        Me.lblClosingYear.Size = New System.Drawing.Size(29, 13)
        Me.lblClosingYear.TabIndex = 0
        Me.lblClosingYear.Text = "Year"
        '
        'lblClosingMonth
        '
        Me.lblClosingMonth.AutoSize = True
        Me.lblClosingMonth.Location = New System.Drawing.Point(21, 15)
        Me.lblClosingMonth.Name = "lblClosingMonth"
        Me.lblClosingMonth.Size = New System.Drawing.Size(37, 13)
        Me.lblClosingMonth.TabIndex = 0
        Me.lblClosingMonth.Text = "Month"
        '
        'ClosingMonthNumericUpDown
        '
        Me.ClosingMonthNumericUpDown.Location = New System.Drawing.Point(18, 32)
        Me.ClosingMonthNumericUpDown.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.ClosingMonthNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ClosingMonthNumericUpDown.Name = "ClosingMonthNumericUpDown"
        Me.ClosingMonthNumericUpDown.ReadOnly = True
        Me.ClosingMonthNumericUpDown.Size = New System.Drawing.Size(42, 20)
        Me.ClosingMonthNumericUpDown.TabIndex = 2
        Me.ToolTipReport.SetToolTip(Me.ClosingMonthNumericUpDown, "The month you sign you loan contract.")
        Me.ClosingMonthNumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(441, 490)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(81, 23)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "&Print"
        Me.ToolTipReport.SetToolTip(Me.btnPrint, "Open the print dialog so the report" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "can be printed.")
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'tmrClosingMonth
        '
        Me.tmrClosingMonth.Interval = 1000
        '
        'tmrClosingYear
        '
        Me.tmrClosingYear.Interval = 1000
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(241, 490)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(81, 23)
        Me.btnCopy.TabIndex = 1
        Me.btnCopy.Text = "&Copy"
        Me.ToolTipReport.SetToolTip(Me.btnCopy, "Copy the report to the system clipboard so" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "it may be pasted into other appli" & _
        "cations.")
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'txtSummary
        '
        Me.txtSummary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSummary.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtSummary.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.txtSummary.Location = New System.Drawing.Point(13, 21)
        Me.txtSummary.Multiline = True
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.ReadOnly = True
        Me.txtSummary.Size = New System.Drawing.Size(608, 75)
        Me.txtSummary.TabIndex = 5
        Me.txtSummary.Text = "txtSummary"
        '
        'lblColumnLabel
        '
        Me.lblColumnLabel.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColumnLabel.Location = New System.Drawing.Point(12, 110)
        Me.lblColumnLabel.Name = "lblColumnLabel"
        Me.lblColumnLabel.Size = New System.Drawing.Size(606, 38)
        Me.lblColumnLabel.TabIndex = 6
        Me.lblColumnLabel.Text = "lblColumnLabel"
        Me.lblColumnLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Location = New System.Drawing.Point(341, 490)
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(81, 23)
        Me.btnPrintPreview.TabIndex = 7
        Me.btnPrintPreview.Text = "Print Pre&view"
        Me.ToolTipReport.SetToolTip(Me.btnPrintPreview, "Show a preview window of how" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the printed report will appear.")
        Me.btnPrintPreview.UseVisualStyleBackColor = True
        '
        'ToolTipReport
        '
        Me.ToolTipReport.IsBalloon = True
        '
        'MortgageReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 533)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.txtSummary)
        Me.Controls.Add(Me.ClosingDateGroupBox)
        Me.Controls.Add(Me.reportRichTextBox)
        Me.Controls.Add(Me.btnPrintPreview)
        Me.Controls.Add(Me.lblColumnLabel)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.btnPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MortgageReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mortgage Report"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.ClosingYearNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClosingDateGroupBox.ResumeLayout(False)
        Me.ClosingDateGroupBox.PerformLayout()
        CType(Me.ClosingMonthNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents reportRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents ClosingYearNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ClosingDateGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents btnClosingDateNow As System.Windows.Forms.Button
    Friend WithEvents lblClosingYear As System.Windows.Forms.Label
    Friend WithEvents lblClosingMonth As System.Windows.Forms.Label
    Friend WithEvents ClosingMonthNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents tmrClosingMonth As System.Windows.Forms.Timer
    Friend WithEvents tmrClosingYear As System.Windows.Forms.Timer
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents lblColumnLabel As System.Windows.Forms.Label
    Friend WithEvents PrintAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrintPreview As System.Windows.Forms.Button
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTipReport As System.Windows.Forms.ToolTip

End Class
