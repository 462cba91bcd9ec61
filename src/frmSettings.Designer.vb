<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.chkCustom = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tNoticeText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nDays = New System.Windows.Forms.NumericUpDown()
        Me.btnBackColor = New System.Windows.Forms.Button()
        Me.btnForeColor = New System.Windows.Forms.Button()
        Me.LabelSample = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        CType(Me.nDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCustom
        '
        Me.chkCustom.AutoSize = True
        Me.chkCustom.Location = New System.Drawing.Point(12, 12)
        Me.chkCustom.Name = "chkCustom"
        Me.chkCustom.Size = New System.Drawing.Size(200, 17)
        Me.chkCustom.TabIndex = 0
        Me.chkCustom.Text = "Use one custom notice band"
        Me.chkCustom.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Text:"
        '
        'tNoticeText
        '
        Me.tNoticeText.Location = New System.Drawing.Point(80, 38)
        Me.tNoticeText.Name = "tNoticeText"
        Me.tNoticeText.Size = New System.Drawing.Size(180, 20)
        Me.tNoticeText.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Days before:"
        '
        'nDays
        '
        Me.nDays.Location = New System.Drawing.Point(80, 64)
        Me.nDays.Maximum = New Decimal(New Integer() {3650, 0, 0, 0})
        Me.nDays.Name = "nDays"
        Me.nDays.Size = New System.Drawing.Size(80, 20)
        Me.nDays.TabIndex = 4
        '
        'btnBackColor
        '
        Me.btnBackColor.Location = New System.Drawing.Point(12, 94)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.Size = New System.Drawing.Size(80, 23)
        Me.btnBackColor.TabIndex = 5
        Me.btnBackColor.Text = "Back colour"
        Me.btnBackColor.UseVisualStyleBackColor = True
        '
        'btnForeColor
        '
        Me.btnForeColor.Location = New System.Drawing.Point(98, 94)
        Me.btnForeColor.Name = "btnForeColor"
        Me.btnForeColor.Size = New System.Drawing.Size(80, 23)
        Me.btnForeColor.TabIndex = 6
        Me.btnForeColor.Text = "Text colour"
        Me.btnForeColor.UseVisualStyleBackColor = True
        '
        'LabelSample
        '
        Me.LabelSample.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelSample.Location = New System.Drawing.Point(184, 94)
        Me.LabelSample.Name = "LabelSample"
        Me.LabelSample.Size = New System.Drawing.Size(76, 23)
        Me.LabelSample.TabIndex = 7
        Me.LabelSample.Text = "Sample"
        Me.LabelSample.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(104, 130)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(185, 130)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(272, 165)
        Me.Controls.Add(Me.chkCustom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tNoticeText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nDays)
        Me.Controls.Add(Me.btnBackColor)
        Me.Controls.Add(Me.btnForeColor)
        Me.Controls.Add(Me.LabelSample)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        CType(Me.nDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkCustom As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tNoticeText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnBackColor As System.Windows.Forms.Button
    Friend WithEvents btnForeColor As System.Windows.Forms.Button
    Friend WithEvents LabelSample As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
