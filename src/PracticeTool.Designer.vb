Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PracticeTool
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PracticeTool))
        Me.LabelNumber = New System.Windows.Forms.Label()
        Me.LabelRange = New System.Windows.Forms.Label()
        Me.Range = New System.Windows.Forms.MaskedTextBox()
        Me.Expression = New System.Windows.Forms.Label()
        Me.Solution = New System.Windows.Forms.MaskedTextBox()
        Me.ButtonGo = New System.Windows.Forms.Button()
        Me.LabelCorrect = New System.Windows.Forms.Label()
        Me.LabelIncorrect = New System.Windows.Forms.Label()
        Me.ButtonAnswer = New System.Windows.Forms.Button()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestProgress = New System.Windows.Forms.ProgressBar()
        Me.LabelScore = New System.Windows.Forms.Label()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.Numbers = New System.Windows.Forms.TextBox()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MediaPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.LabelCountDownTimer = New System.Windows.Forms.Label()
        Me.MainMenu.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MediaPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelNumber
        '
        Me.LabelNumber.AutoSize = True
        Me.LabelNumber.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber.Location = New System.Drawing.Point(38, 39)
        Me.LabelNumber.Name = "LabelNumber"
        Me.LabelNumber.Size = New System.Drawing.Size(94, 13)
        Me.LabelNumber.TabIndex = 0
        Me.LabelNumber.Text = "Practice &Numbers:"
        Me.LabelNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRange
        '
        Me.LabelRange.AutoSize = True
        Me.LabelRange.BackColor = System.Drawing.Color.Transparent
        Me.LabelRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRange.Location = New System.Drawing.Point(210, 39)
        Me.LabelRange.Name = "LabelRange"
        Me.LabelRange.Size = New System.Drawing.Size(84, 13)
        Me.LabelRange.TabIndex = 2
        Me.LabelRange.Text = "Practice &Range:"
        Me.LabelRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Range
        '
        Me.Range.BeepOnError = True
        Me.Range.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.Range.Location = New System.Drawing.Point(300, 36)
        Me.Range.Mask = "##"
        Me.Range.Name = "Range"
        Me.Range.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Range.Size = New System.Drawing.Size(30, 20)
        Me.Range.TabIndex = 3
        Me.Range.Text = "12"
        Me.Range.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTips.SetToolTip(Me.Range, "Enter your practice range here, e.g.:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      Type ""10"" to practice your " & _
                "tables up to 10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Typically t" & _
                "his is set to ""12"".")
        '
        'Expression
        '
        Me.Expression.BackColor = System.Drawing.Color.Transparent
        Me.Expression.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Expression.ForeColor = System.Drawing.Color.Black
        Me.Expression.Location = New System.Drawing.Point(35, 75)
        Me.Expression.Name = "Expression"
        Me.Expression.Size = New System.Drawing.Size(201, 54)
        Me.Expression.TabIndex = 5
        Me.Expression.Text = "9 x 12 ="
        Me.Expression.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Solution
        '
        Me.Solution.BeepOnError = True
        Me.Solution.Enabled = False
        Me.Solution.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Solution.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.Solution.Location = New System.Drawing.Point(235, 78)
        Me.Solution.Mask = "####"
        Me.Solution.Name = "Solution"
        Me.Solution.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Solution.Size = New System.Drawing.Size(95, 49)
        Me.Solution.TabIndex = 6
        Me.Solution.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTips.SetToolTip(Me.Solution, "Enter the solution to the displayed expression here.")
        '
        'ButtonGo
        '
        Me.ButtonGo.Location = New System.Drawing.Point(346, 34)
        Me.ButtonGo.Name = "ButtonGo"
        Me.ButtonGo.Size = New System.Drawing.Size(64, 23)
        Me.ButtonGo.TabIndex = 4
        Me.ButtonGo.Text = "&Go!"
        Me.ButtonGo.UseVisualStyleBackColor = True
        '
        'LabelCorrect
        '
        Me.LabelCorrect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCorrect.BackColor = System.Drawing.Color.Transparent
        Me.LabelCorrect.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCorrect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelCorrect.Location = New System.Drawing.Point(0, 135)
        Me.LabelCorrect.Name = "LabelCorrect"
        Me.LabelCorrect.Size = New System.Drawing.Size(450, 75)
        Me.LabelCorrect.TabIndex = 11
        Me.LabelCorrect.Text = "Correct!"
        Me.LabelCorrect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelCorrect.Visible = False
        '
        'LabelIncorrect
        '
        Me.LabelIncorrect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIncorrect.BackColor = System.Drawing.Color.Transparent
        Me.LabelIncorrect.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIncorrect.ForeColor = System.Drawing.Color.Red
        Me.LabelIncorrect.Location = New System.Drawing.Point(0, 135)
        Me.LabelIncorrect.Name = "LabelIncorrect"
        Me.LabelIncorrect.Size = New System.Drawing.Size(450, 75)
        Me.LabelIncorrect.TabIndex = 9
        Me.LabelIncorrect.Text = "Incorrect, = 9999"
        Me.LabelIncorrect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelIncorrect.Visible = False
        '
        'ButtonAnswer
        '
        Me.ButtonAnswer.Enabled = False
        Me.ButtonAnswer.Location = New System.Drawing.Point(346, 90)
        Me.ButtonAnswer.Name = "ButtonAnswer"
        Me.ButtonAnswer.Size = New System.Drawing.Size(64, 23)
        Me.ButtonAnswer.TabIndex = 7
        Me.ButtonAnswer.Text = "&Answer"
        Me.ButtonAnswer.UseVisualStyleBackColor = True
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(450, 24)
        Me.MainMenu.TabIndex = 9
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options..."
        '
        'TestProgress
        '
        Me.TestProgress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TestProgress.ForeColor = System.Drawing.Color.Blue
        Me.TestProgress.Location = New System.Drawing.Point(0, 216)
        Me.TestProgress.Maximum = 12
        Me.TestProgress.Name = "TestProgress"
        Me.TestProgress.Size = New System.Drawing.Size(450, 23)
        Me.TestProgress.Step = 1
        Me.TestProgress.TabIndex = 10
        '
        'LabelScore
        '
        Me.LabelScore.Location = New System.Drawing.Point(345, 116)
        Me.LabelScore.Name = "LabelScore"
        Me.LabelScore.Size = New System.Drawing.Size(67, 14)
        Me.LabelScore.TabIndex = 8
        Me.LabelScore.Text = "0 / 0"
        Me.LabelScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTips
        '
        Me.ToolTips.AutoPopDelay = 30000
        Me.ToolTips.InitialDelay = 10
        Me.ToolTips.ReshowDelay = 10
        Me.ToolTips.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTips.ToolTipTitle = "Note"
        '
        'Numbers
        '
        Me.Numbers.Location = New System.Drawing.Point(138, 36)
        Me.Numbers.Name = "Numbers"
        Me.Numbers.Size = New System.Drawing.Size(48, 20)
        Me.Numbers.TabIndex = 1
        Me.Numbers.Text = "7,8,9,12"
        Me.Numbers.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTips.SetToolTip(Me.Numbers, resources.GetString("Numbers.ToolTip"))
        Me.Numbers.UseWaitCursor = True
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'MediaPlayer
        '
        Me.MediaPlayer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MediaPlayer.Enabled = True
        Me.MediaPlayer.Location = New System.Drawing.Point(416, -6)
        Me.MediaPlayer.Name = "MediaPlayer"
        Me.MediaPlayer.OcxState = CType(resources.GetObject("MediaPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MediaPlayer.Size = New System.Drawing.Size(97, 35)
        Me.MediaPlayer.TabIndex = 12
        Me.MediaPlayer.TabStop = False
        Me.MediaPlayer.Visible = False
        '
        'LabelCountDownTimer
        '
        Me.LabelCountDownTimer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCountDownTimer.BackColor = System.Drawing.Color.Transparent
        Me.LabelCountDownTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCountDownTimer.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelCountDownTimer.Image = CType(resources.GetObject("LabelCountDownTimer.Image"), System.Drawing.Image)
        Me.LabelCountDownTimer.Location = New System.Drawing.Point(177, 126)
        Me.LabelCountDownTimer.Name = "LabelCountDownTimer"
        Me.LabelCountDownTimer.Size = New System.Drawing.Size(100, 97)
        Me.LabelCountDownTimer.TabIndex = 13
        Me.LabelCountDownTimer.Text = "5"
        Me.LabelCountDownTimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelCountDownTimer.Visible = False
        '
        'PracticeTool
        '
        Me.AcceptButton = Me.ButtonGo
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(450, 239)
        Me.Controls.Add(Me.Solution)
        Me.Controls.Add(Me.Expression)
        Me.Controls.Add(Me.TestProgress)
        Me.Controls.Add(Me.LabelCountDownTimer)
        Me.Controls.Add(Me.Numbers)
        Me.Controls.Add(Me.LabelScore)
        Me.Controls.Add(Me.LabelCorrect)
        Me.Controls.Add(Me.ButtonAnswer)
        Me.Controls.Add(Me.ButtonGo)
        Me.Controls.Add(Me.LabelRange)
        Me.Controls.Add(Me.Range)
        Me.Controls.Add(Me.LabelNumber)
        Me.Controls.Add(Me.LabelIncorrect)
        Me.Controls.Add(Me.MediaPlayer)
        Me.Controls.Add(Me.MainMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.MaximizeBox = False
        Me.Name = "PracticeTool"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " {0} Multiplication Table Practice Tool"
        Me.TopMost = True
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MediaPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelNumber As System.Windows.Forms.Label
    Friend WithEvents LabelRange As System.Windows.Forms.Label
    Friend WithEvents Range As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Expression As System.Windows.Forms.Label
    Friend WithEvents Solution As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ButtonGo As System.Windows.Forms.Button
    Friend WithEvents LabelCorrect As System.Windows.Forms.Label
    Friend WithEvents LabelIncorrect As System.Windows.Forms.Label
    Friend WithEvents ButtonAnswer As System.Windows.Forms.Button
    Friend WithEvents MediaPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelScore As System.Windows.Forms.Label
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents Numbers As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents LabelCountDownTimer As System.Windows.Forms.Label

End Class
