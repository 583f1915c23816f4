<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorSchemaSmall
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.prpSchema = New System.Windows.Forms.Panel
        Me.Schema8 = New System.Windows.Forms.RadioButton
        Me.Schema7 = New System.Windows.Forms.RadioButton
        Me.Schema6 = New System.Windows.Forms.RadioButton
        Me.Schema5 = New System.Windows.Forms.RadioButton
        Me.Schema4 = New System.Windows.Forms.RadioButton
        Me.Schema3 = New System.Windows.Forms.RadioButton
        Me.Schema2 = New System.Windows.Forms.RadioButton
        Me.Schema1 = New System.Windows.Forms.RadioButton
        Me.prpSchema.SuspendLayout()
        Me.SuspendLayout()
        '
        'prpSchema
        '
        Me.prpSchema.BackColor = System.Drawing.Color.Transparent
        Me.prpSchema.Controls.Add(Me.Schema8)
        Me.prpSchema.Controls.Add(Me.Schema7)
        Me.prpSchema.Controls.Add(Me.Schema6)
        Me.prpSchema.Controls.Add(Me.Schema5)
        Me.prpSchema.Controls.Add(Me.Schema4)
        Me.prpSchema.Controls.Add(Me.Schema3)
        Me.prpSchema.Controls.Add(Me.Schema2)
        Me.prpSchema.Controls.Add(Me.Schema1)
        Me.prpSchema.Location = New System.Drawing.Point(0, 0)
        Me.prpSchema.Margin = New System.Windows.Forms.Padding(0)
        Me.prpSchema.Name = "prpSchema"
        Me.prpSchema.Size = New System.Drawing.Size(210, 26)
        Me.prpSchema.TabIndex = 162
        Me.prpSchema.Tag = "1"
        '
        'Schema8
        '
        Me.Schema8.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schema8.BackColor = System.Drawing.Color.Transparent
        Me.Schema8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Schema8.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Schema8.FlatAppearance.BorderSize = 2
        Me.Schema8.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schema8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Schema8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schema8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schema8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Schema8.ForeColor = System.Drawing.Color.Gray
        Me.Schema8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Schema8.Location = New System.Drawing.Point(182, 0)
        Me.Schema8.Margin = New System.Windows.Forms.Padding(0)
        Me.Schema8.Name = "Schema8"
        Me.Schema8.Size = New System.Drawing.Size(24, 24)
        Me.Schema8.TabIndex = 43
        Me.Schema8.Tag = "8"
        Me.Schema8.Text = "8"
        Me.Schema8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Schema8.UseCompatibleTextRendering = True
        Me.Schema8.UseVisualStyleBackColor = False
        '
        'Schema7
        '
        Me.Schema7.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schema7.BackColor = System.Drawing.Color.Transparent
        Me.Schema7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Schema7.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Schema7.FlatAppearance.BorderSize = 2
        Me.Schema7.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schema7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Schema7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schema7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schema7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Schema7.ForeColor = System.Drawing.Color.Gray
        Me.Schema7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Schema7.Location = New System.Drawing.Point(156, 0)
        Me.Schema7.Margin = New System.Windows.Forms.Padding(0)
        Me.Schema7.Name = "Schema7"
        Me.Schema7.Size = New System.Drawing.Size(24, 24)
        Me.Schema7.TabIndex = 42
        Me.Schema7.Tag = "7"
        Me.Schema7.Text = "7"
        Me.Schema7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Schema7.UseCompatibleTextRendering = True
        Me.Schema7.UseVisualStyleBackColor = False
        '
        'Schema6
        '
        Me.Schema6.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schema6.BackColor = System.Drawing.Color.Transparent
        Me.Schema6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Schema6.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Schema6.FlatAppearance.BorderSize = 2
        Me.Schema6.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schema6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Schema6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schema6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schema6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Schema6.ForeColor = System.Drawing.Color.Gray
        Me.Schema6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Schema6.Location = New System.Drawing.Point(130, 0)
        Me.Schema6.Margin = New System.Windows.Forms.Padding(0)
        Me.Schema6.Name = "Schema6"
        Me.Schema6.Size = New System.Drawing.Size(24, 24)
        Me.Schema6.TabIndex = 41
        Me.Schema6.Tag = "6"
        Me.Schema6.Text = "6"
        Me.Schema6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Schema6.UseCompatibleTextRendering = True
        Me.Schema6.UseVisualStyleBackColor = False
        '
        'Schema5
        '
        Me.Schema5.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schema5.BackColor = System.Drawing.Color.Transparent
        Me.Schema5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Schema5.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Schema5.FlatAppearance.BorderSize = 2
        Me.Schema5.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schema5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Schema5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schema5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schema5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Schema5.ForeColor = System.Drawing.Color.Gray
        Me.Schema5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Schema5.Location = New System.Drawing.Point(104, 0)
        Me.Schema5.Margin = New System.Windows.Forms.Padding(0)
        Me.Schema5.Name = "Schema5"
        Me.Schema5.Size = New System.Drawing.Size(24, 24)
        Me.Schema5.TabIndex = 40
        Me.Schema5.Tag = "5"
        Me.Schema5.Text = "5"
        Me.Schema5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Schema5.UseCompatibleTextRendering = True
        Me.Schema5.UseVisualStyleBackColor = False
        '
        'Schema4
        '
        Me.Schema4.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schema4.BackColor = System.Drawing.Color.Transparent
        Me.Schema4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Schema4.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Schema4.FlatAppearance.BorderSize = 2
        Me.Schema4.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schema4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Schema4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schema4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schema4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Schema4.ForeColor = System.Drawing.Color.Gray
        Me.Schema4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Schema4.Location = New System.Drawing.Point(78, 0)
        Me.Schema4.Margin = New System.Windows.Forms.Padding(0)
        Me.Schema4.Name = "Schema4"
        Me.Schema4.Size = New System.Drawing.Size(24, 24)
        Me.Schema4.TabIndex = 39
        Me.Schema4.Tag = "4"
        Me.Schema4.Text = "4"
        Me.Schema4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Schema4.UseCompatibleTextRendering = True
        Me.Schema4.UseVisualStyleBackColor = False
        '
        'Schema3
        '
        Me.Schema3.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schema3.BackColor = System.Drawing.Color.Transparent
        Me.Schema3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Schema3.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Schema3.FlatAppearance.BorderSize = 2
        Me.Schema3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schema3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Schema3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schema3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schema3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Schema3.ForeColor = System.Drawing.Color.Gray
        Me.Schema3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Schema3.Location = New System.Drawing.Point(52, 0)
        Me.Schema3.Margin = New System.Windows.Forms.Padding(0)
        Me.Schema3.Name = "Schema3"
        Me.Schema3.Size = New System.Drawing.Size(24, 24)
        Me.Schema3.TabIndex = 37
        Me.Schema3.Tag = "3"
        Me.Schema3.Text = "3"
        Me.Schema3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Schema3.UseCompatibleTextRendering = True
        Me.Schema3.UseVisualStyleBackColor = False
        '
        'Schema2
        '
        Me.Schema2.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schema2.BackColor = System.Drawing.Color.Transparent
        Me.Schema2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Schema2.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Schema2.FlatAppearance.BorderSize = 2
        Me.Schema2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schema2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Schema2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schema2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schema2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Schema2.ForeColor = System.Drawing.Color.Gray
        Me.Schema2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Schema2.Location = New System.Drawing.Point(26, 0)
        Me.Schema2.Margin = New System.Windows.Forms.Padding(0)
        Me.Schema2.Name = "Schema2"
        Me.Schema2.Size = New System.Drawing.Size(24, 24)
        Me.Schema2.TabIndex = 35
        Me.Schema2.Tag = "2"
        Me.Schema2.Text = "2"
        Me.Schema2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Schema2.UseCompatibleTextRendering = True
        Me.Schema2.UseVisualStyleBackColor = False
        '
        'Schema1
        '
        Me.Schema1.Appearance = System.Windows.Forms.Appearance.Button
        Me.Schema1.BackColor = System.Drawing.Color.Transparent
        Me.Schema1.Checked = True
        Me.Schema1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Schema1.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.Schema1.FlatAppearance.BorderSize = 2
        Me.Schema1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Schema1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Lime
        Me.Schema1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schema1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Schema1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Schema1.ForeColor = System.Drawing.Color.White
        Me.Schema1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Schema1.Location = New System.Drawing.Point(0, 0)
        Me.Schema1.Margin = New System.Windows.Forms.Padding(0)
        Me.Schema1.Name = "Schema1"
        Me.Schema1.Size = New System.Drawing.Size(24, 24)
        Me.Schema1.TabIndex = 33
        Me.Schema1.TabStop = True
        Me.Schema1.Tag = "1"
        Me.Schema1.Text = "1"
        Me.Schema1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Schema1.UseCompatibleTextRendering = True
        Me.Schema1.UseVisualStyleBackColor = False
        '
        'ColorSchemaSmall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.prpSchema)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ColorSchemaSmall"
        Me.Size = New System.Drawing.Size(210, 26)
        Me.prpSchema.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents prpSchema As System.Windows.Forms.Panel
    Protected WithEvents Schema4 As System.Windows.Forms.RadioButton
    Protected WithEvents Schema3 As System.Windows.Forms.RadioButton
    Protected WithEvents Schema2 As System.Windows.Forms.RadioButton
    Protected WithEvents Schema1 As System.Windows.Forms.RadioButton
    Protected WithEvents Schema8 As System.Windows.Forms.RadioButton
    Protected WithEvents Schema7 As System.Windows.Forms.RadioButton
    Protected WithEvents Schema6 As System.Windows.Forms.RadioButton
    Protected WithEvents Schema5 As System.Windows.Forms.RadioButton

End Class
