<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RGBColorInput
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RGBLabel = New System.Windows.Forms.Button()
        Me.RGBColorLabelButton = New System.Windows.Forms.Button()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Panel1.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.RGBLabel)
        Me.Panel1.Controls.Add(Me.RGBColorLabelButton)
        Me.Panel1.Controls.Add(Me.NumericUpDown3)
        Me.Panel1.Controls.Add(Me.NumericUpDown2)
        Me.Panel1.Controls.Add(Me.NumericUpDown1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(375, 26)
        Me.Panel1.TabIndex = 10
        '
        'RGBLabel
        '
        Me.RGBLabel.BackColor = Me.Panel1.BackColor
        Me.RGBLabel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.RGBLabel.FlatAppearance.BorderSize = 0
        Me.RGBLabel.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.RGBLabel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.RGBLabel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.RGBLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RGBLabel.Font = New System.Drawing.Font("Arial Black", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.RGBLabel.ForeColor = System.Drawing.Color.Yellow
        Me.RGBLabel.Location = New System.Drawing.Point(0, 0)
        Me.RGBLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.RGBLabel.Name = "RGBLabel"
        Me.RGBLabel.Size = New System.Drawing.Size(40, 26)
        Me.RGBLabel.TabIndex = 9
        Me.RGBLabel.TabStop = False
        Me.RGBLabel.Text = "RGB"
        Me.RGBLabel.UseVisualStyleBackColor = False
        '
        'RGBColorLabelButton
        '
        Me.RGBColorLabelButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RGBColorLabelButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RGBColorLabelButton.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.RGBColorLabelButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RGBColorLabelButton.Location = New System.Drawing.Point(340, 1)
        Me.RGBColorLabelButton.Name = "RGBColorLabelButton"
        Me.RGBColorLabelButton.Size = New System.Drawing.Size(24, 24)
        Me.RGBColorLabelButton.TabIndex = 4
        Me.RGBColorLabelButton.UseVisualStyleBackColor = False
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.AccessibleName = "B"
        Me.NumericUpDown3.BackColor = System.Drawing.Color.Black
        Me.NumericUpDown3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NumericUpDown3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.NumericUpDown3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NumericUpDown3.Location = New System.Drawing.Point(271, 3)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(55, 21)
        Me.NumericUpDown3.TabIndex = 3
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown3.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.AccessibleName = "G"
        Me.NumericUpDown2.BackColor = System.Drawing.Color.Black
        Me.NumericUpDown2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NumericUpDown2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.NumericUpDown2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NumericUpDown2.Location = New System.Drawing.Point(156, 3)
        Me.NumericUpDown2.Margin = New System.Windows.Forms.Padding(0)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(55, 21)
        Me.NumericUpDown2.TabIndex = 2
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown2.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.AccessibleName = "R"
        Me.NumericUpDown1.BackColor = System.Drawing.Color.Black
        Me.NumericUpDown1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.NumericUpDown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NumericUpDown1.Location = New System.Drawing.Point(41, 3)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(0)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(55, 21)
        Me.NumericUpDown1.TabIndex = 1
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown1.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'RGBColorInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Name = "RGBColorInput"
        Me.Size = New System.Drawing.Size(378, 29)
        Me.Panel1.ResumeLayout(False)
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents RGBLabel As System.Windows.Forms.Button
    Protected WithEvents RGBColorLabelButton As System.Windows.Forms.Button
    Protected WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown

End Class
