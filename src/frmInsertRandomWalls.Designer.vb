<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertRandomWalls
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
        Me.rabFillPercent = New System.Windows.Forms.RadioButton
        Me.rabFixedQty = New System.Windows.Forms.RadioButton
        Me.nudQuantity = New System.Windows.Forms.NumericUpDown
        Me.nudPercent = New System.Windows.Forms.NumericUpDown
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        CType(Me.nudQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rabFillPercent
        '
        Me.rabFillPercent.AutoSize = True
        Me.rabFillPercent.Checked = True
        Me.rabFillPercent.Location = New System.Drawing.Point(12, 12)
        Me.rabFillPercent.Name = "rabFillPercent"
        Me.rabFillPercent.Size = New System.Drawing.Size(154, 17)
        Me.rabFillPercent.TabIndex = 0
        Me.rabFillPercent.TabStop = True
        Me.rabFillPercent.Text = "Fill &percent of empty space:"
        Me.rabFillPercent.UseVisualStyleBackColor = True
        '
        'rabFixedQty
        '
        Me.rabFixedQty.AutoSize = True
        Me.rabFixedQty.Location = New System.Drawing.Point(12, 35)
        Me.rabFixedQty.Name = "rabFixedQty"
        Me.rabFixedQty.Size = New System.Drawing.Size(119, 17)
        Me.rabFixedQty.TabIndex = 2
        Me.rabFixedQty.Text = "Insert &fixed quantity:"
        Me.rabFixedQty.UseVisualStyleBackColor = True
        '
        'nudQuantity
        '
        Me.nudQuantity.Location = New System.Drawing.Point(172, 35)
        Me.nudQuantity.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.nudQuantity.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQuantity.Name = "nudQuantity"
        Me.nudQuantity.Size = New System.Drawing.Size(68, 20)
        Me.nudQuantity.TabIndex = 3
        Me.nudQuantity.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'nudPercent
        '
        Me.nudPercent.Location = New System.Drawing.Point(172, 12)
        Me.nudPercent.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPercent.Name = "nudPercent"
        Me.nudPercent.Size = New System.Drawing.Size(68, 20)
        Me.nudPercent.TabIndex = 1
        Me.nudPercent.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(97, 61)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(68, 23)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(171, 61)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(68, 23)
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.Text = "Cancel"
        '
        'frmInsertRandomWalls
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(251, 94)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.nudPercent)
        Me.Controls.Add(Me.nudQuantity)
        Me.Controls.Add(Me.rabFixedQty)
        Me.Controls.Add(Me.rabFillPercent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsertRandomWalls"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insert Randomized Walls"
        CType(Me.nudQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rabFillPercent As System.Windows.Forms.RadioButton
    Friend WithEvents rabFixedQty As System.Windows.Forms.RadioButton
    Friend WithEvents nudQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudPercent As System.Windows.Forms.NumericUpDown
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
