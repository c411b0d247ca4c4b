<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewGame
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
        Me.components = New System.ComponentModel.Container
        Me.grbPlayer2 = New System.Windows.Forms.GroupBox
        Me.txtPlayer2Name = New System.Windows.Forms.TextBox
        Me.rabPlayer2SimpleAI = New System.Windows.Forms.RadioButton
        Me.rabPlayer2Manual = New System.Windows.Forms.RadioButton
        Me.lblPlayer2NameTitle = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPlayer1Name = New System.Windows.Forms.TextBox
        Me.rabPlayer1SimpleAI = New System.Windows.Forms.RadioButton
        Me.rabPlayer1Manual = New System.Windows.Forms.RadioButton
        Me.lblPlayer1NameTitle = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.erpErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rabCurrentBoard = New System.Windows.Forms.RadioButton
        Me.rabStandardBoard = New System.Windows.Forms.RadioButton
        Me.grbPlayer2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.erpErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbPlayer2
        '
        Me.grbPlayer2.Controls.Add(Me.txtPlayer2Name)
        Me.grbPlayer2.Controls.Add(Me.rabPlayer2SimpleAI)
        Me.grbPlayer2.Controls.Add(Me.rabPlayer2Manual)
        Me.grbPlayer2.Controls.Add(Me.lblPlayer2NameTitle)
        Me.grbPlayer2.Location = New System.Drawing.Point(199, 66)
        Me.grbPlayer2.Name = "grbPlayer2"
        Me.grbPlayer2.Size = New System.Drawing.Size(181, 114)
        Me.grbPlayer2.TabIndex = 2
        Me.grbPlayer2.TabStop = False
        Me.grbPlayer2.Text = "Player &2"
        '
        'txtPlayer2Name
        '
        Me.erpErrorProvider.SetIconPadding(Me.txtPlayer2Name, 8)
        Me.txtPlayer2Name.Location = New System.Drawing.Point(61, 26)
        Me.txtPlayer2Name.Name = "txtPlayer2Name"
        Me.txtPlayer2Name.Size = New System.Drawing.Size(89, 20)
        Me.txtPlayer2Name.TabIndex = 1
        Me.txtPlayer2Name.Text = "Player 2"
        '
        'rabPlayer2SimpleAI
        '
        Me.rabPlayer2SimpleAI.AutoSize = True
        Me.rabPlayer2SimpleAI.Location = New System.Drawing.Point(20, 77)
        Me.rabPlayer2SimpleAI.Name = "rabPlayer2SimpleAI"
        Me.rabPlayer2SimpleAI.Size = New System.Drawing.Size(107, 17)
        Me.rabPlayer2SimpleAI.TabIndex = 3
        Me.rabPlayer2SimpleAI.Text = "&Simple AI Moving"
        Me.rabPlayer2SimpleAI.UseVisualStyleBackColor = True
        '
        'rabPlayer2Manual
        '
        Me.rabPlayer2Manual.AutoSize = True
        Me.rabPlayer2Manual.Checked = True
        Me.rabPlayer2Manual.Location = New System.Drawing.Point(20, 54)
        Me.rabPlayer2Manual.Name = "rabPlayer2Manual"
        Me.rabPlayer2Manual.Size = New System.Drawing.Size(97, 17)
        Me.rabPlayer2Manual.TabIndex = 2
        Me.rabPlayer2Manual.TabStop = True
        Me.rabPlayer2Manual.Text = "Move &Manually"
        Me.rabPlayer2Manual.UseVisualStyleBackColor = True
        '
        'lblPlayer2NameTitle
        '
        Me.lblPlayer2NameTitle.AutoSize = True
        Me.lblPlayer2NameTitle.Location = New System.Drawing.Point(17, 29)
        Me.lblPlayer2NameTitle.Name = "lblPlayer2NameTitle"
        Me.lblPlayer2NameTitle.Size = New System.Drawing.Size(38, 13)
        Me.lblPlayer2NameTitle.TabIndex = 0
        Me.lblPlayer2NameTitle.Text = "&Name:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPlayer1Name)
        Me.GroupBox1.Controls.Add(Me.rabPlayer1SimpleAI)
        Me.GroupBox1.Controls.Add(Me.rabPlayer1Manual)
        Me.GroupBox1.Controls.Add(Me.lblPlayer1NameTitle)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(181, 114)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Player &1"
        '
        'txtPlayer1Name
        '
        Me.erpErrorProvider.SetIconPadding(Me.txtPlayer1Name, 8)
        Me.txtPlayer1Name.Location = New System.Drawing.Point(61, 26)
        Me.txtPlayer1Name.Name = "txtPlayer1Name"
        Me.txtPlayer1Name.Size = New System.Drawing.Size(89, 20)
        Me.txtPlayer1Name.TabIndex = 1
        Me.txtPlayer1Name.Text = "Player 1"
        '
        'rabPlayer1SimpleAI
        '
        Me.rabPlayer1SimpleAI.AutoSize = True
        Me.rabPlayer1SimpleAI.Location = New System.Drawing.Point(20, 77)
        Me.rabPlayer1SimpleAI.Name = "rabPlayer1SimpleAI"
        Me.rabPlayer1SimpleAI.Size = New System.Drawing.Size(107, 17)
        Me.rabPlayer1SimpleAI.TabIndex = 3
        Me.rabPlayer1SimpleAI.Text = "&Simple AI Moving"
        Me.rabPlayer1SimpleAI.UseVisualStyleBackColor = True
        '
        'rabPlayer1Manual
        '
        Me.rabPlayer1Manual.AutoSize = True
        Me.rabPlayer1Manual.Checked = True
        Me.rabPlayer1Manual.Location = New System.Drawing.Point(20, 54)
        Me.rabPlayer1Manual.Name = "rabPlayer1Manual"
        Me.rabPlayer1Manual.Size = New System.Drawing.Size(97, 17)
        Me.rabPlayer1Manual.TabIndex = 2
        Me.rabPlayer1Manual.TabStop = True
        Me.rabPlayer1Manual.Text = "Move &Manually"
        Me.rabPlayer1Manual.UseVisualStyleBackColor = True
        '
        'lblPlayer1NameTitle
        '
        Me.lblPlayer1NameTitle.AutoSize = True
        Me.lblPlayer1NameTitle.Location = New System.Drawing.Point(17, 29)
        Me.lblPlayer1NameTitle.Name = "lblPlayer1NameTitle"
        Me.lblPlayer1NameTitle.Size = New System.Drawing.Size(38, 13)
        Me.lblPlayer1NameTitle.TabIndex = 0
        Me.lblPlayer1NameTitle.Text = "&Name:"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(237, 186)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 3
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(313, 186)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 4
        Me.Cancel_Button.Text = "Cancel"
        '
        'erpErrorProvider
        '
        Me.erpErrorProvider.ContainerControl = Me
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rabCurrentBoard)
        Me.GroupBox2.Controls.Add(Me.rabStandardBoard)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(368, 48)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Start with"
        '
        'rabCurrentBoard
        '
        Me.rabCurrentBoard.AutoSize = True
        Me.rabCurrentBoard.Checked = True
        Me.rabCurrentBoard.Location = New System.Drawing.Point(20, 19)
        Me.rabCurrentBoard.Name = "rabCurrentBoard"
        Me.rabCurrentBoard.Size = New System.Drawing.Size(90, 17)
        Me.rabCurrentBoard.TabIndex = 0
        Me.rabCurrentBoard.TabStop = True
        Me.rabCurrentBoard.Text = "&Current Board"
        Me.rabCurrentBoard.UseVisualStyleBackColor = True
        '
        'rabStandardBoard
        '
        Me.rabStandardBoard.AutoSize = True
        Me.rabStandardBoard.Location = New System.Drawing.Point(207, 19)
        Me.rabStandardBoard.Name = "rabStandardBoard"
        Me.rabStandardBoard.Size = New System.Drawing.Size(138, 17)
        Me.rabStandardBoard.TabIndex = 1
        Me.rabStandardBoard.Text = "Standard &Reversi Board"
        Me.rabStandardBoard.UseVisualStyleBackColor = True
        '
        'frmNewGame
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(389, 218)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grbPlayer2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewGame"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Game"
        Me.grbPlayer2.ResumeLayout(False)
        Me.grbPlayer2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.erpErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbPlayer2 As System.Windows.Forms.GroupBox
    Friend WithEvents rabPlayer2SimpleAI As System.Windows.Forms.RadioButton
    Friend WithEvents rabPlayer2Manual As System.Windows.Forms.RadioButton
    Friend WithEvents lblPlayer2NameTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rabPlayer1SimpleAI As System.Windows.Forms.RadioButton
    Friend WithEvents rabPlayer1Manual As System.Windows.Forms.RadioButton
    Friend WithEvents lblPlayer1NameTitle As System.Windows.Forms.Label
    Friend WithEvents txtPlayer2Name As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayer1Name As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents erpErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rabCurrentBoard As System.Windows.Forms.RadioButton
    Friend WithEvents rabStandardBoard As System.Windows.Forms.RadioButton
End Class
