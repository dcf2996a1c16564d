<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.CheckBoxBackgroundMusic = New System.Windows.Forms.CheckBox
        Me.CheckBoxRandomTestOrder = New System.Windows.Forms.CheckBox
        Me.RadioButtonMusicOnTestStart = New System.Windows.Forms.RadioButton
        Me.RadioButtonMusicAlwaysOn = New System.Windows.Forms.RadioButton
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.CheckBoxEnableAudioFeedback = New System.Windows.Forms.CheckBox
        Me.CheckBoxIncludeZeroInRange = New System.Windows.Forms.CheckBox
        Me.LabelCountDownTime = New System.Windows.Forms.Label
        Me.TextBoxCountDownTime = New System.Windows.Forms.MaskedTextBox
        Me.CheckBoxWrongAnswerOnTimeout = New System.Windows.Forms.CheckBox
        Me.LabelCorrectAnswerDelay = New System.Windows.Forms.Label
        Me.TextBoxCorrectAnswerDelay = New System.Windows.Forms.MaskedTextBox
        Me.LabelIncorrectAnswerDelay = New System.Windows.Forms.Label
        Me.TextBoxIncorrectAnswerDelay = New System.Windows.Forms.MaskedTextBox
        Me.LabelCountDownUnits = New System.Windows.Forms.Label
        Me.LabelCorrectAnswerDelayUnits = New System.Windows.Forms.Label
        Me.LabelIncorrectAnswerDelayUnits = New System.Windows.Forms.Label
        Me.TextBoxChildsName = New System.Windows.Forms.TextBox
        Me.LabelChildsName = New System.Windows.Forms.Label
        Me.LabelNameInfo = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CheckBoxBackgroundMusic
        '
        Me.CheckBoxBackgroundMusic.AutoSize = True
        Me.CheckBoxBackgroundMusic.Checked = True
        Me.CheckBoxBackgroundMusic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxBackgroundMusic.Location = New System.Drawing.Point(12, 82)
        Me.CheckBoxBackgroundMusic.Name = "CheckBoxBackgroundMusic"
        Me.CheckBoxBackgroundMusic.Size = New System.Drawing.Size(149, 17)
        Me.CheckBoxBackgroundMusic.TabIndex = 3
        Me.CheckBoxBackgroundMusic.Text = "Enable background &music"
        Me.CheckBoxBackgroundMusic.UseVisualStyleBackColor = True
        '
        'CheckBoxRandomTestOrder
        '
        Me.CheckBoxRandomTestOrder.AutoSize = True
        Me.CheckBoxRandomTestOrder.Checked = True
        Me.CheckBoxRandomTestOrder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxRandomTestOrder.Location = New System.Drawing.Point(12, 13)
        Me.CheckBoxRandomTestOrder.Name = "CheckBoxRandomTestOrder"
        Me.CheckBoxRandomTestOrder.Size = New System.Drawing.Size(113, 17)
        Me.CheckBoxRandomTestOrder.TabIndex = 0
        Me.CheckBoxRandomTestOrder.Text = "&Random test order"
        Me.CheckBoxRandomTestOrder.UseVisualStyleBackColor = True
        '
        'RadioButtonMusicOnTestStart
        '
        Me.RadioButtonMusicOnTestStart.AutoSize = True
        Me.RadioButtonMusicOnTestStart.Checked = True
        Me.RadioButtonMusicOnTestStart.Location = New System.Drawing.Point(36, 105)
        Me.RadioButtonMusicOnTestStart.Name = "RadioButtonMusicOnTestStart"
        Me.RadioButtonMusicOnTestStart.Size = New System.Drawing.Size(135, 17)
        Me.RadioButtonMusicOnTestStart.TabIndex = 4
        Me.RadioButtonMusicOnTestStart.TabStop = True
        Me.RadioButtonMusicOnTestStart.Text = "&Start music on test start"
        Me.RadioButtonMusicOnTestStart.UseVisualStyleBackColor = True
        '
        'RadioButtonMusicAlwaysOn
        '
        Me.RadioButtonMusicAlwaysOn.AutoSize = True
        Me.RadioButtonMusicAlwaysOn.Location = New System.Drawing.Point(36, 128)
        Me.RadioButtonMusicAlwaysOn.Name = "RadioButtonMusicAlwaysOn"
        Me.RadioButtonMusicAlwaysOn.Size = New System.Drawing.Size(103, 17)
        Me.RadioButtonMusicAlwaysOn.TabIndex = 5
        Me.RadioButtonMusicAlwaysOn.Text = "M&usic always on"
        Me.RadioButtonMusicAlwaysOn.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(242, 184)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(62, 23)
        Me.ButtonOK.TabIndex = 18
        Me.ButtonOK.Text = "&OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(310, 184)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(62, 23)
        Me.ButtonCancel.TabIndex = 19
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'CheckBoxEnableAudioFeedback
        '
        Me.CheckBoxEnableAudioFeedback.AutoSize = True
        Me.CheckBoxEnableAudioFeedback.Checked = True
        Me.CheckBoxEnableAudioFeedback.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxEnableAudioFeedback.Location = New System.Drawing.Point(12, 59)
        Me.CheckBoxEnableAudioFeedback.Name = "CheckBoxEnableAudioFeedback"
        Me.CheckBoxEnableAudioFeedback.Size = New System.Drawing.Size(136, 17)
        Me.CheckBoxEnableAudioFeedback.TabIndex = 2
        Me.CheckBoxEnableAudioFeedback.Text = "Enable &audio feedback"
        Me.CheckBoxEnableAudioFeedback.UseVisualStyleBackColor = True
        '
        'CheckBoxIncludeZeroInRange
        '
        Me.CheckBoxIncludeZeroInRange.AutoSize = True
        Me.CheckBoxIncludeZeroInRange.Location = New System.Drawing.Point(12, 36)
        Me.CheckBoxIncludeZeroInRange.Name = "CheckBoxIncludeZeroInRange"
        Me.CheckBoxIncludeZeroInRange.Size = New System.Drawing.Size(125, 17)
        Me.CheckBoxIncludeZeroInRange.TabIndex = 1
        Me.CheckBoxIncludeZeroInRange.Text = "Include &zero in range"
        Me.CheckBoxIncludeZeroInRange.UseVisualStyleBackColor = True
        '
        'LabelCountDownTime
        '
        Me.LabelCountDownTime.AutoSize = True
        Me.LabelCountDownTime.BackColor = System.Drawing.Color.Transparent
        Me.LabelCountDownTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCountDownTime.Location = New System.Drawing.Point(185, 66)
        Me.LabelCountDownTime.Name = "LabelCountDownTime"
        Me.LabelCountDownTime.Size = New System.Drawing.Size(89, 13)
        Me.LabelCountDownTime.TabIndex = 14
        Me.LabelCountDownTime.Text = "Count-&down time:"
        Me.LabelCountDownTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxCountDownTime
        '
        Me.TextBoxCountDownTime.BeepOnError = True
        Me.TextBoxCountDownTime.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.TextBoxCountDownTime.Location = New System.Drawing.Point(280, 63)
        Me.TextBoxCountDownTime.Mask = "##"
        Me.TextBoxCountDownTime.Name = "TextBoxCountDownTime"
        Me.TextBoxCountDownTime.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.TextBoxCountDownTime.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxCountDownTime.TabIndex = 15
        Me.TextBoxCountDownTime.Text = "5"
        Me.TextBoxCountDownTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxWrongAnswerOnTimeout
        '
        Me.CheckBoxWrongAnswerOnTimeout.AutoSize = True
        Me.CheckBoxWrongAnswerOnTimeout.Checked = True
        Me.CheckBoxWrongAnswerOnTimeout.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxWrongAnswerOnTimeout.Location = New System.Drawing.Point(187, 92)
        Me.CheckBoxWrongAnswerOnTimeout.Name = "CheckBoxWrongAnswerOnTimeout"
        Me.CheckBoxWrongAnswerOnTimeout.Size = New System.Drawing.Size(185, 17)
        Me.CheckBoxWrongAnswerOnTimeout.TabIndex = 17
        Me.CheckBoxWrongAnswerOnTimeout.Text = "Mark answer as &wrong on timeout"
        Me.CheckBoxWrongAnswerOnTimeout.UseVisualStyleBackColor = True
        '
        'LabelCorrectAnswerDelay
        '
        Me.LabelCorrectAnswerDelay.AutoSize = True
        Me.LabelCorrectAnswerDelay.BackColor = System.Drawing.Color.Transparent
        Me.LabelCorrectAnswerDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCorrectAnswerDelay.Location = New System.Drawing.Point(165, 14)
        Me.LabelCorrectAnswerDelay.Name = "LabelCorrectAnswerDelay"
        Me.LabelCorrectAnswerDelay.Size = New System.Drawing.Size(109, 13)
        Me.LabelCorrectAnswerDelay.TabIndex = 8
        Me.LabelCorrectAnswerDelay.Text = "&Correct answer delay:"
        Me.LabelCorrectAnswerDelay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxCorrectAnswerDelay
        '
        Me.TextBoxCorrectAnswerDelay.BeepOnError = True
        Me.TextBoxCorrectAnswerDelay.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.TextBoxCorrectAnswerDelay.Location = New System.Drawing.Point(280, 11)
        Me.TextBoxCorrectAnswerDelay.Mask = "####"
        Me.TextBoxCorrectAnswerDelay.Name = "TextBoxCorrectAnswerDelay"
        Me.TextBoxCorrectAnswerDelay.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.TextBoxCorrectAnswerDelay.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxCorrectAnswerDelay.TabIndex = 9
        Me.TextBoxCorrectAnswerDelay.Text = "600"
        Me.TextBoxCorrectAnswerDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelIncorrectAnswerDelay
        '
        Me.LabelIncorrectAnswerDelay.AutoSize = True
        Me.LabelIncorrectAnswerDelay.BackColor = System.Drawing.Color.Transparent
        Me.LabelIncorrectAnswerDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIncorrectAnswerDelay.Location = New System.Drawing.Point(157, 40)
        Me.LabelIncorrectAnswerDelay.Name = "LabelIncorrectAnswerDelay"
        Me.LabelIncorrectAnswerDelay.Size = New System.Drawing.Size(117, 13)
        Me.LabelIncorrectAnswerDelay.TabIndex = 11
        Me.LabelIncorrectAnswerDelay.Text = "&Incorrect answer delay:"
        Me.LabelIncorrectAnswerDelay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxIncorrectAnswerDelay
        '
        Me.TextBoxIncorrectAnswerDelay.BeepOnError = True
        Me.TextBoxIncorrectAnswerDelay.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.TextBoxIncorrectAnswerDelay.Location = New System.Drawing.Point(280, 37)
        Me.TextBoxIncorrectAnswerDelay.Mask = "####"
        Me.TextBoxIncorrectAnswerDelay.Name = "TextBoxIncorrectAnswerDelay"
        Me.TextBoxIncorrectAnswerDelay.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.TextBoxIncorrectAnswerDelay.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxIncorrectAnswerDelay.TabIndex = 12
        Me.TextBoxIncorrectAnswerDelay.Text = "1800"
        Me.TextBoxIncorrectAnswerDelay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelCountDownUnits
        '
        Me.LabelCountDownUnits.AutoSize = True
        Me.LabelCountDownUnits.Location = New System.Drawing.Point(313, 66)
        Me.LabelCountDownUnits.Name = "LabelCountDownUnits"
        Me.LabelCountDownUnits.Size = New System.Drawing.Size(47, 13)
        Me.LabelCountDownUnits.TabIndex = 16
        Me.LabelCountDownUnits.Text = "seconds"
        '
        'LabelCorrectAnswerDelayUnits
        '
        Me.LabelCorrectAnswerDelayUnits.AutoSize = True
        Me.LabelCorrectAnswerDelayUnits.Location = New System.Drawing.Point(313, 14)
        Me.LabelCorrectAnswerDelayUnits.Name = "LabelCorrectAnswerDelayUnits"
        Me.LabelCorrectAnswerDelayUnits.Size = New System.Drawing.Size(63, 13)
        Me.LabelCorrectAnswerDelayUnits.TabIndex = 10
        Me.LabelCorrectAnswerDelayUnits.Text = "milliseconds"
        '
        'LabelIncorrectAnswerDelayUnits
        '
        Me.LabelIncorrectAnswerDelayUnits.AutoSize = True
        Me.LabelIncorrectAnswerDelayUnits.Location = New System.Drawing.Point(313, 40)
        Me.LabelIncorrectAnswerDelayUnits.Name = "LabelIncorrectAnswerDelayUnits"
        Me.LabelIncorrectAnswerDelayUnits.Size = New System.Drawing.Size(63, 13)
        Me.LabelIncorrectAnswerDelayUnits.TabIndex = 13
        Me.LabelIncorrectAnswerDelayUnits.Text = "milliseconds"
        '
        'TextBoxChildsName
        '
        Me.TextBoxChildsName.Location = New System.Drawing.Point(92, 151)
        Me.TextBoxChildsName.Name = "TextBoxChildsName"
        Me.TextBoxChildsName.Size = New System.Drawing.Size(277, 20)
        Me.TextBoxChildsName.TabIndex = 7
        Me.TextBoxChildsName.Text = "Kid's"
        '
        'LabelChildsName
        '
        Me.LabelChildsName.Location = New System.Drawing.Point(9, 149)
        Me.LabelChildsName.Name = "LabelChildsName"
        Me.LabelChildsName.Size = New System.Drawing.Size(77, 23)
        Me.LabelChildsName.TabIndex = 6
        Me.LabelChildsName.Text = "Child's name:"
        Me.LabelChildsName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNameInfo
        '
        Me.LabelNameInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameInfo.Location = New System.Drawing.Point(164, 137)
        Me.LabelNameInfo.Name = "LabelNameInfo"
        Me.LabelNameInfo.Size = New System.Drawing.Size(171, 23)
        Me.LabelNameInfo.TabIndex = 20
        Me.LabelNameInfo.Text = "Child's name appears in form title..."
        '
        'Options
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(384, 219)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelChildsName)
        Me.Controls.Add(Me.TextBoxChildsName)
        Me.Controls.Add(Me.LabelIncorrectAnswerDelayUnits)
        Me.Controls.Add(Me.LabelCorrectAnswerDelayUnits)
        Me.Controls.Add(Me.TextBoxCountDownTime)
        Me.Controls.Add(Me.LabelCountDownUnits)
        Me.Controls.Add(Me.LabelIncorrectAnswerDelay)
        Me.Controls.Add(Me.TextBoxIncorrectAnswerDelay)
        Me.Controls.Add(Me.LabelCorrectAnswerDelay)
        Me.Controls.Add(Me.TextBoxCorrectAnswerDelay)
        Me.Controls.Add(Me.CheckBoxWrongAnswerOnTimeout)
        Me.Controls.Add(Me.LabelCountDownTime)
        Me.Controls.Add(Me.CheckBoxIncludeZeroInRange)
        Me.Controls.Add(Me.CheckBoxEnableAudioFeedback)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.RadioButtonMusicAlwaysOn)
        Me.Controls.Add(Me.RadioButtonMusicOnTestStart)
        Me.Controls.Add(Me.CheckBoxRandomTestOrder)
        Me.Controls.Add(Me.CheckBoxBackgroundMusic)
        Me.Controls.Add(Me.LabelNameInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBoxBackgroundMusic As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRandomTestOrder As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonMusicOnTestStart As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMusicAlwaysOn As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents CheckBoxEnableAudioFeedback As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIncludeZeroInRange As System.Windows.Forms.CheckBox
    Friend WithEvents LabelCountDownTime As System.Windows.Forms.Label
    Friend WithEvents TextBoxCountDownTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CheckBoxWrongAnswerOnTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents LabelCorrectAnswerDelay As System.Windows.Forms.Label
    Friend WithEvents TextBoxCorrectAnswerDelay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelIncorrectAnswerDelay As System.Windows.Forms.Label
    Friend WithEvents TextBoxIncorrectAnswerDelay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelCountDownUnits As System.Windows.Forms.Label
    Friend WithEvents LabelCorrectAnswerDelayUnits As System.Windows.Forms.Label
    Friend WithEvents LabelIncorrectAnswerDelayUnits As System.Windows.Forms.Label
    Friend WithEvents TextBoxChildsName As System.Windows.Forms.TextBox
    Friend WithEvents LabelChildsName As System.Windows.Forms.Label
    Friend WithEvents LabelNameInfo As System.Windows.Forms.Label
End Class
