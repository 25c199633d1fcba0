<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rbUS = New System.Windows.Forms.RadioButton
        Me.rbCAN = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbPrincipal = New System.Windows.Forms.TextBox
        Me.tbInterest = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbLength = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.rtb1 = New System.Windows.Forms.RichTextBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnShareware = New System.Windows.Forms.Button
        Me.pdlList = New System.Windows.Forms.PrintDialog
        Me.pdList = New System.Drawing.Printing.PrintDocument
        Me.SuspendLayout()
        '
        'rbUS
        '
        Me.rbUS.AutoSize = True
        Me.rbUS.Checked = True
        Me.rbUS.ForeColor = System.Drawing.Color.Blue
        Me.rbUS.Location = New System.Drawing.Point(12, 96)
        Me.rbUS.Name = "rbUS"
        Me.rbUS.Size = New System.Drawing.Size(88, 17)
        Me.rbUS.TabIndex = 0
        Me.rbUS.TabStop = True
        Me.rbUS.Text = "US Mortgage"
        Me.rbUS.UseVisualStyleBackColor = True
        '
        'rbCAN
        '
        Me.rbCAN.AutoSize = True
        Me.rbCAN.ForeColor = System.Drawing.Color.Blue
        Me.rbCAN.Location = New System.Drawing.Point(11, 119)
        Me.rbCAN.Name = "rbCAN"
        Me.rbCAN.Size = New System.Drawing.Size(118, 17)
        Me.rbCAN.TabIndex = 1
        Me.rbCAN.Text = "Canadian Mortgage"
        Me.rbCAN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(7, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Mortgage"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(12, 174)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Principal"
        '
        'tbPrincipal
        '
        Me.tbPrincipal.Location = New System.Drawing.Point(15, 190)
        Me.tbPrincipal.Name = "tbPrincipal"
        Me.tbPrincipal.Size = New System.Drawing.Size(100, 20)
        Me.tbPrincipal.TabIndex = 4
        '
        'tbInterest
        '
        Me.tbInterest.Location = New System.Drawing.Point(15, 235)
        Me.tbInterest.Name = "tbInterest"
        Me.tbInterest.Size = New System.Drawing.Size(100, 20)
        Me.tbInterest.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(12, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Interest"
        '
        'tbLength
        '
        Me.tbLength.Location = New System.Drawing.Point(15, 281)
        Me.tbLength.Name = "tbLength"
        Me.tbLength.Size = New System.Drawing.Size(100, 20)
        Me.tbLength.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(12, 265)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Length in Years"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(7, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(225, 25)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Mortgage Calculator"
        '
        'rtb1
        '
        Me.rtb1.Location = New System.Drawing.Point(149, 75)
        Me.rtb1.Name = "rtb1"
        Me.rtb1.Size = New System.Drawing.Size(305, 363)
        Me.rtb1.TabIndex = 12
        Me.rtb1.Text = ""
        '
        'btnPrint
        '
        Me.btnPrint.ForeColor = System.Drawing.Color.Blue
        Me.btnPrint.Location = New System.Drawing.Point(40, 369)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 13
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.ForeColor = System.Drawing.Color.Blue
        Me.btnSubmit.Location = New System.Drawing.Point(40, 322)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 14
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.ForeColor = System.Drawing.Color.Blue
        Me.btnHelp.Location = New System.Drawing.Point(40, 415)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(75, 23)
        Me.btnHelp.TabIndex = 15
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.ForeColor = System.Drawing.Color.Blue
        Me.btnExit.Location = New System.Drawing.Point(354, 460)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 44)
        Me.btnExit.TabIndex = 16
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnShareware
        '
        Me.btnShareware.ForeColor = System.Drawing.Color.Blue
        Me.btnShareware.Location = New System.Drawing.Point(149, 471)
        Me.btnShareware.Name = "btnShareware"
        Me.btnShareware.Size = New System.Drawing.Size(123, 23)
        Me.btnShareware.TabIndex = 17
        Me.btnShareware.Text = "$15 USD Shareware"
        Me.btnShareware.UseVisualStyleBackColor = True
        '
        'pdlList
        '
        Me.pdlList.AllowCurrentPage = True
        Me.pdlList.AllowPrintToFile = False
        Me.pdlList.AllowSelection = True
        Me.pdlList.AllowSomePages = True
        Me.pdlList.UseEXDialog = True
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 516)
        Me.Controls.Add(Me.btnShareware)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.rtb1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbLength)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbInterest)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbPrincipal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbCAN)
        Me.Controls.Add(Me.rbUS)
        Me.ForeColor = System.Drawing.Color.Blue
        Me.Name = "main"
        Me.Text = "Example Software"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbUS As System.Windows.Forms.RadioButton
    Friend WithEvents rbCAN As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents tbInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbLength As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rtb1 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnShareware As System.Windows.Forms.Button
    Friend WithEvents pdlList As System.Windows.Forms.PrintDialog
    Friend WithEvents pdList As System.Drawing.Printing.PrintDocument

End Class
