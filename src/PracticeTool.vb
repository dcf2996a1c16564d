' Runs a multiplication drill on a form: the child enters practice numbers and a range, and each
' number is paired with every multiplier in that range to build a question set, optionally
' shuffled. Each question starts a one-second countdown; an answer, or a forced wrong answer at
' timeout, arms a one-shot delay timer that shows the next question. Both timers fire off the UI
' thread and marshal back with Invoke, so the question index and score counters are only touched
' on the UI thread. Settings are read on load and written back on close, and sound clips and
' looping background music give feedback.
Imports System.Text.RegularExpressions
Imports System.Timers
Imports System.Media

Public Class PracticeTool

#Region "  Class members  "

    ''' <summary>
    ''' Each entry is a pair: element 0 is the practice number and element 1 the multiplier, so the
    ''' expected answer is their product.
    ''' </summary>
    Private m_practiceSet As List(Of Integer())
    ''' <summary>
    ''' Starts a set at -1 so the first call to ShowNextExpression moves it to 0; it always points
    ''' at the question on screen.
    ''' </summary>
    Private m_practiceSetIndex As Integer
    ''' <summary>
    ''' Accepts one number, a range such as "5 - 9", or numbers separated by optional commas and
    ''' spaces. The list alternative allows zero repetitions, so empty or blank text also matches.
    ''' </summary>
    Private m_validPracticeSet As Regex

    Private m_totalCorrect As Integer
    Private m_totalQuestions As Integer
    ''' <summary>
    ''' Seconds left on the current question, counted down once per countdown tick.
    ''' </summary>
    Private m_countDownIndex As Integer

    Private WithEvents m_nextExpressionDelay As System.Timers.Timer
    Private WithEvents m_countDownTimer As System.Timers.Timer

    ' The following members are persisted between application sessions...
    Private m_randomTestOrder As Boolean
    Private m_includeZeroInRange As Boolean
    Private m_perfectScore As Integer
    Private m_goodScore As Integer
    Private m_audioFeedbackEnabled As Boolean
    Private m_backgroundMusicEnabled As Boolean
    Private m_backgroundMusicAlwaysOn As Boolean
    Private m_correctAnswerDelay As Integer
    Private m_incorrectAnswerDelay As Integer
    Private m_countDownTime As Integer
    Private m_wrongAnswerOnTimeout As Boolean
    Private m_childsName As String

#End Region

#Region "  Private constants and enumerations  "

    Private Enum Sound
        Correct
        Incorrect
        LowScore
        GoodScore
        PerfectScore
    End Enum

    ''' <summary>
    ''' Indexed by Sound value, so the array order must follow the enum order.
    ''' </summary>
    Private m_sounds() As SoundPlayer

#End Region

#Region "  Form event handlers  "

    ''' <summary>
    ''' Each key gets a default through AddSetting and the settings are saved before any value is
    ''' read back into the fields below.
    ''' </summary>
    Private Sub PracticeTool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize class members from configuration application settings...
        AddSetting("RandomTestOrder", "True")
        AddSetting("IncludeZeroInRange", "False")
        AddSetting("PerfectScore", "100")
        AddSetting("GoodScore", "75")
        AddSetting("AudioFeedbackEnabled", "True")
        AddSetting("BackgroundMusicEnabled", "True")
        AddSetting("BackgroundMusicAlwaysOn", "False")
        AddSetting("CorrectAnswerDelay", "600")
        AddSetting("IncorrectAnswerDelay", "1800")
        AddSetting("CountDownTime", "5")
        AddSetting("WrongAnswerOnTimeout", "True")
        ' The practice numbers and range take their defaults from the text the form starts with.
        AddSetting("PracticeNumbers", Numbers.Text)
        AddSetting("PracticeRange", Range.Text)
        AddSetting("ChildsName", "Kid's")
        SaveSettings()               ' Persist new setting defaults...

        ' Load previous settings...
        m_practiceSet = New List(Of Integer())()
        m_validPracticeSet = New Regex("^\s*(\d+|(\d+\s*\-\s*\d+)|(\d+\s*\,?\s*)*)\s*$", RegexOptions.Compiled)

        m_randomTestOrder = BooleanSetting("RandomTestOrder")
        m_includeZeroInRange = BooleanSetting("IncludeZeroInRange")
        m_perfectScore = IntegerSetting("PerfectScore")
        m_goodScore = IntegerSetting("GoodScore")
        m_audioFeedbackEnabled = BooleanSetting("AudioFeedbackEnabled")
        m_backgroundMusicEnabled = BooleanSetting("BackgroundMusicEnabled")
        m_backgroundMusicAlwaysOn = BooleanSetting("BackgroundMusicAlwaysOn")
        m_correctAnswerDelay = IntegerSetting("CorrectAnswerDelay")
        m_incorrectAnswerDelay = IntegerSetting("IncorrectAnswerDelay")
        m_countDownTime = IntegerSetting("CountDownTime")
        m_wrongAnswerOnTimeout = BooleanSetting("WrongAnswerOnTimeout")

        Numbers.Text = Setting("PracticeNumbers")
        ' Going through IntegerSetting normalizes the stored range text to a plain integer.
        Range.Text = IntegerSetting("PracticeRange").ToString()
        m_childsName = Setting("ChildsName")

        ' Preload all audio clips to minimize playback latency...
        m_sounds = CreateArray(Of SoundPlayer)([Enum].GetValues(GetType(Sound)).Length)

        For soundClipIndex As Integer = 0 To m_sounds.Length - 1
            m_sounds(soundClipIndex) = New SoundPlayer(Application.StartupPath & "\Audio\" & [Enum].GetName(GetType(Sound), soundClipIndex) & ".wav")
            m_sounds(soundClipIndex).LoadAsync()
        Next

        ' Initialize background music...
        With MediaPlayer
            With .settings
                ' Configure to play continuously...
                .autoStart = False     ' Don't auto play at application startup
                ' Integer.MaxValue repeats keep the track looping for the whole session.
                .playCount = Integer.MaxValue
                .volume = 10
            End With

            .URL = Application.StartupPath & "\Audio\BackgroundJam.wma"
        End With

        If m_backgroundMusicAlwaysOn Then
            StartBackgroundMusic()
        End If

        ' Initialize timers that control flow of expressions...
        m_nextExpressionDelay = New System.Timers.Timer()

        With m_nextExpressionDelay
            ' One-shot: it fires once after each answer, and ButtonAnswer_Click arms it again with
            ' the delay for a right or wrong answer.
            .AutoReset = False
            .Enabled = False
        End With

        m_countDownTimer = New System.Timers.Timer()

        With m_countDownTimer
            ' Repeats every second while enabled; DecrementCountDown runs on each tick.
            .Interval = 1000.0
            .AutoReset = True
            .Enabled = False
        End With

        ' Record original form text for future use
        Tag = Text
        ' The original title acts as a format string, so Tag must be set before UpdateTitle puts
        ' the name into its first placeholder.
        UpdateTitle()
    End Sub

    Private Sub PracticeTool_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stops the countdown before settings are written so no further ticks run while the form
        ' closes.
        m_countDownTimer.Enabled = False

        ' Persist live settings to configuration file...
        BooleanSetting("RandomTestOrder") = m_randomTestOrder
        BooleanSetting("IncludeZeroInRange") = m_includeZeroInRange
        BooleanSetting("AudioFeedbackEnabled") = m_audioFeedbackEnabled
        BooleanSetting("BackgroundMusicEnabled") = m_backgroundMusicEnabled
        BooleanSetting("BackgroundMusicAlwaysOn") = m_backgroundMusicAlwaysOn
        IntegerSetting("CorrectAnswerDelay") = m_correctAnswerDelay
        IntegerSetting("IncorrectAnswerDelay") = m_incorrectAnswerDelay
        IntegerSetting("CountDownTime") = m_countDownTime
        BooleanSetting("WrongAnswerOnTimeout") = m_wrongAnswerOnTimeout
        Setting("PracticeNumbers") = Numbers.Text
        Setting("PracticeRange") = Range.Text
        Setting("ChildsName") = m_childsName
        SaveSettings()
    End Sub

#End Region

#Region "  Control event handlers  "

    Private Sub ButtonGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGo.Click
        ' AcceptButton doubles as the run state: ButtonGo while idle, ButtonAnswer while a set is
        ' running.
        If AcceptButton Is ButtonGo Then
            StartPracticeSet()
        Else
            StopPracticeSet()
        End If
    End Sub

    ''' <summary>
    ''' A "-" selects an inclusive range; otherwise the text is split on commas and spaces.
    ''' Duplicates are kept, so "7,7" drills the 7 table twice. Example: "5 - 9" gives 5, 6, 7, 8, 9.
    ''' </summary>
    Private Function GetPracticeNumbers(ByVal inputNumbers As String) As Integer()
        Dim practiceNumbers As New List(Of Integer)

        If inputNumbers.Contains("-") Then
            ' A range of numbers, e.g. "5 - 9"
            Dim rangeParts() As String = inputNumbers.Split("-"c)
            Dim rangeLimits As New List(Of Integer)

            rangeLimits.Add(Integer.Parse(rangeParts(0).Trim()))
            rangeLimits.Add(Integer.Parse(rangeParts(1).Trim()))
            ' Sorting lets reversed limits work, so "9 - 5" gives the same 5 to 9 as "5 - 9"; only
            ' the first two parts of the split are used.
            rangeLimits.Sort()

            For number As Integer = rangeLimits(0) To rangeLimits(1)
                practiceNumbers.Add(number)
            Next
        Else
            ' A list of numbers, e.g. "7,8,9" or "7 8,"; empty parts are skipped
            Dim numberParts() As String = inputNumbers.Split(New Char() {","c, " "c}, StringSplitOptions.RemoveEmptyEntries)

            For numberIndex As Integer = 0 To numberParts.Length - 1
                practiceNumbers.Add(Integer.Parse(numberParts(numberIndex).Trim()))
            Next
        End If

        Return practiceNumbers.ToArray()
    End Function

    Private Sub StartPracticeSet()
        Dim practiceNumbers() As Integer = GetPracticeNumbers(Numbers.Text)
        Dim practiceRange As Integer = Integer.Parse(Range.Text)

        ' With music always on, it is already playing from startup or the options dialog.
        If Not m_backgroundMusicAlwaysOn Then StartBackgroundMusic()

        ' Prepare controls
        ButtonGo.Text = "&Stop"
        Numbers.Enabled = False
        Range.Enabled = False
        LabelNumber.Enabled = False
        LabelRange.Enabled = False
        LabelScore.Text = "0 / 0"
        Solution.Enabled = True
        ButtonAnswer.Enabled = True
        AcceptButton = ButtonAnswer

        ' Create a new practice set
        m_practiceSet.Clear()

        ' The set size is count of numbers × count of multipliers. For example, "7,8" with range
        ' 10 and zero excluded gives 2 × 10 = 20 questions; with zero included it gives 22. Empty
        ' input gives an empty set, and the first ShowNextExpression then ends the set straight
        ' away.
        For practiceNumberIndex As Integer = 0 To practiceNumbers.Length - 1
            For multiplier As Integer = IIf(m_includeZeroInRange, 0, 1) To practiceRange
                m_practiceSet.Add(New Integer() {practiceNumbers(practiceNumberIndex), multiplier})
            Next
        Next

        ' Start the math class
        m_practiceSetIndex = -1
        m_totalCorrect = 0
        m_totalQuestions = 0
        TestProgress.Minimum = 0
        TestProgress.Maximum = m_practiceSet.Count
        TestProgress.Value = 0

        ' Shuffled after the progress bar maximum is set; the count is the same either way.
        If m_randomTestOrder Then RandomizeList(m_practiceSet)

        ShowNextExpression()
    End Sub

    Private Sub StopPracticeSet()
        If Not m_backgroundMusicAlwaysOn Then StopBackgroundMusic()

        LabelCountDownTimer.Visible = False
        m_countDownTimer.Enabled = False

        ' Reset controls
        ButtonGo.Text = "&Go!"
        Numbers.Enabled = True
        Range.Enabled = True
        LabelNumber.Enabled = True
        LabelRange.Enabled = True
        ' Restores the idle preview of the first number and the range in place of the last
        ' question.
        ResetInputNumbers(Nothing, Nothing)
        Solution.Text = ""

        ' Show results
        If m_totalQuestions > TestProgress.Value Then m_totalQuestions -= 1

        ' The question on screen when Stop is pressed was counted but not answered, so the line
        ' above drops it. After a full set, every question was answered and the count is left
        ' unchanged.
        If m_totalQuestions > 0 Then
            ' The division is done in floating point and rounded on assignment. For example, 2 of
            ' 3 gives 66.67, stored as 67.
            Dim score As Integer = (m_totalCorrect / m_totalQuestions) * 100
            LabelIncorrect.Text = "Score: " & score & "%"

            ' Appends the number missed as a negative count. For example, 7 of 10 gives "Score:
            ' 70% (-3)".
            If m_totalCorrect < m_totalQuestions Then LabelIncorrect.Text &= " (" & (m_totalCorrect - m_totalQuestions) & ")"

            LabelIncorrect.Visible = True

            ' A perfect score must equal the setting exactly, while the good band is any score at
            ' or above its threshold. For example, 9 of 10 gives 90, which is good under the
            ' default 75.
            If score = m_perfectScore Then
                PlaySound(Sound.PerfectScore)
            ElseIf score >= m_goodScore Then
                PlaySound(Sound.GoodScore)
            Else
                PlaySound(Sound.LowScore)
            End If
        End If

        Solution.Enabled = False
        ButtonAnswer.Enabled = False
        AcceptButton = ButtonGo
        Numbers.Focus()
    End Sub

    Private Sub ButtonAnswer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnswer.Click
        ' A blank or non-numeric entry is ignored and the countdown keeps running.
        If Not String.IsNullOrEmpty(Solution.Text) AndAlso IsNumeric(Solution.Text) Then
            ' Verify the answer
            Solution.Enabled = False
            ButtonAnswer.Enabled = False
            ButtonGo.Enabled = False

            LabelCountDownTimer.Visible = False
            m_countDownTimer.Enabled = False

            TestProgress.PerformStep()

            Dim answer As Integer = m_practiceSet(m_practiceSetIndex)(0) * m_practiceSet(m_practiceSetIndex)(1)

            If Integer.Parse(Solution.Text) = answer Then
                m_totalCorrect += 1
                LabelCorrect.Visible = True
                ' The wait before the next question depends on the result: by default 600 ms after
                ' a correct answer and 1800 ms after a wrong one.
                m_nextExpressionDelay.Interval = m_correctAnswerDelay
                PlaySound(Sound.Correct)
            Else
                LabelIncorrect.Text = "Incorrect, = " & answer
                LabelIncorrect.Visible = True
                m_nextExpressionDelay.Interval = m_incorrectAnswerDelay
                PlaySound(Sound.Incorrect)
            End If

            LabelScore.Text = m_totalCorrect & " / " & m_totalQuestions

            ' Show next problem
            m_nextExpressionDelay.Enabled = True
        End If
    End Sub

    Private Sub ShowNextExpression()
        ' Prepare controls for next expression
        Solution.Enabled = True
        ButtonAnswer.Enabled = True
        ButtonGo.Enabled = True
        LabelCorrect.Visible = False
        LabelIncorrect.Visible = False

        ' Ends the set once the last question has been answered; otherwise it moves to the next
        ' question and counts it as asked.
        If m_practiceSetIndex >= m_practiceSet.Count - 1 Then
            ' At end of practice set
            StopPracticeSet()
        Else
            m_practiceSetIndex += 1
            m_totalQuestions += 1
            Expression.Text = m_practiceSet(m_practiceSetIndex)(0).ToString() & " x " & m_practiceSet(m_practiceSetIndex)(1).ToString() & " ="
            Solution.Text = ""
            Solution.Focus()

            ' Display and start countdown
            LabelCountDownTimer.Text = m_countDownTime.ToString()
            LabelCountDownTimer.Visible = True
            m_countDownIndex = m_countDownTime
            ' Restarts the countdown from the full setting for each question.
            m_countDownTimer.Enabled = True
        End If
    End Sub

    Private Sub DecrementCountDown()
        ' Decrement time remaining
        m_countDownIndex -= 1
        LabelCountDownTimer.Text = m_countDownIndex.ToString()

        ' With the default of 5 seconds, ticks show 4, 3, 2, 1, 0, and the answer is forced at 0.
        ' When forcing is off, the counter keeps running below zero until the child answers.
        If m_countDownIndex <= 0 AndAlso m_wrongAnswerOnTimeout Then
            ' Multipliers and practice numbers are never negative, so a blank answer replaced by
            ' -1 is always marked incorrect.
            If String.IsNullOrEmpty(Solution.Text) Then Solution.Text = "-1"

            ButtonAnswer_Click(Nothing, Nothing)
        End If
    End Sub

#End Region

#Region "  Input control handlers  "

    Private Sub ResetInputNumbers(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Numbers.TextChanged, Range.TextChanged
        ' Val reads only the leading number, so "7,8,9" previews as "7 x".
        Expression.Text = Val(Numbers.Text).ToString() & " x " & Range.Text & " ="
        ToolTips.Hide(Numbers)
        ToolTips.Hide(Range)
    End Sub

    Private Sub SelectAllTextOnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Solution.GotFocus, Range.GotFocus
        ' Solution and Range are both MaskedTextBox controls, so the cast holds for every event
        ' wired here.
        DirectCast(sender, MaskedTextBox).SelectAll()
    End Sub

    Private Sub Numbers_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Numbers.GotFocus
        Numbers.SelectAll()
    End Sub

    Private Sub Numbers_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Numbers.Validating
        ' Cancelling keeps focus in Numbers until the text matches the pattern, and the tooltip
        ' shows the expected format under the box.
        If Not m_validPracticeSet.IsMatch(Numbers.Text) Then
            ErrorProvider.SetError(Numbers, "Invalid format for practice numbers")
            ToolTips.Show(ToolTips.GetToolTip(Numbers), Numbers, 15, Numbers.Height + 1, ToolTips.AutoPopDelay)
            Numbers.SelectAll()
            e.Cancel = True
        End If
    End Sub

    Private Sub Numbers_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Numbers.Validated
        ErrorProvider.SetError(Numbers, "")
    End Sub

    Private Sub Range_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Range.LostFocus
        With Range
            Try
                ' A negative range is made positive, so "-4" becomes "4"; any text that does not
                ' parse becomes "1".
                If Integer.Parse(.Text) < 0 Then .Text = System.Math.Abs(Integer.Parse(.Text)).ToString()
            Catch
                .Text = "1"
            End Try
        End With
    End Sub

#End Region

#Region "  Menu handlers  "

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Exit program
        Me.Close()
        End
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        With New Options()
            ' Set options form to current values
            .CheckBoxRandomTestOrder.Checked = m_randomTestOrder
            .CheckBoxIncludeZeroInRange.Checked = m_includeZeroInRange
            .CheckBoxEnableAudioFeedback.Checked = m_audioFeedbackEnabled
            .CheckBoxBackgroundMusic.Checked = m_backgroundMusicEnabled
            .RadioButtonMusicAlwaysOn.Checked = m_backgroundMusicAlwaysOn
            .TextBoxCorrectAnswerDelay.Text = m_correctAnswerDelay.ToString()
            .TextBoxIncorrectAnswerDelay.Text = m_incorrectAnswerDelay.ToString()
            .TextBoxCountDownTime.Text = m_countDownTime.ToString()
            .CheckBoxWrongAnswerOnTimeout.Checked = m_wrongAnswerOnTimeout
            .TextBoxChildsName.Text = m_childsName

            ' Show options form
            If .ShowDialog() = DialogResult.OK Then
                ' Save last setting for music always on
                Dim lastSetting As Boolean = m_backgroundMusicAlwaysOn

                ' Update live settings from options form
                m_randomTestOrder = .CheckBoxRandomTestOrder.Checked
                m_includeZeroInRange = .CheckBoxIncludeZeroInRange.Checked
                m_audioFeedbackEnabled = .CheckBoxEnableAudioFeedback.Checked
                m_backgroundMusicEnabled = .CheckBoxBackgroundMusic.Checked
                m_backgroundMusicAlwaysOn = .RadioButtonMusicAlwaysOn.Checked
                ' The delay and countdown boxes are converted from text to integers implicitly on
                ' assignment.
                m_correctAnswerDelay = .TextBoxCorrectAnswerDelay.Text
                m_incorrectAnswerDelay = .TextBoxIncorrectAnswerDelay.Text
                m_countDownTime = .TextBoxCountDownTime.Text
                m_wrongAnswerOnTimeout = .CheckBoxWrongAnswerOnTimeout.Checked
                m_childsName = .TextBoxChildsName.Text

                UpdateTitle()

                If m_backgroundMusicEnabled Then
                    If m_backgroundMusicAlwaysOn Then
                        If Not lastSetting Then StartBackgroundMusic()
                    Else
                        ' Turning always-on off stops the music right away, even in the middle of
                        ' a set; the next Go starts it again.
                        StopBackgroundMusic()
                    End If
                Else
                    StopBackgroundMusic()
                End If
            End If
        End With
    End Sub

#End Region

#Region "  Audio control handlers  "

    Private Sub PlaySound(ByVal soundToPlay As Sound)
        ' Clips play asynchronously, so a new clip replaces one that is still playing on the same
        ' player.
        If m_audioFeedbackEnabled Then m_sounds(soundToPlay).Play()
    End Sub

    Private Sub StartBackgroundMusic()
        If m_backgroundMusicEnabled Then
            With MediaPlayer.Ctlcontrols
                ' Start playing from beginning
                .currentPosition = 0.0
                .play()
            End With
        End If
    End Sub

    Private Sub StopBackgroundMusic()
        MediaPlayer.Ctlcontrols.stop()
    End Sub

    Private Sub UpdateTitle()
        ' Called on load and after the options dialog, so a new name appears in the title at once.
        Text = String.Format(Tag.ToString(), m_childsName)
    End Sub

    Private Sub m_nextExpressionDelay_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles m_nextExpressionDelay.Elapsed
        ' Invoke blocks the timer thread until the UI call returns.
        Invoke(New MethodInvoker(AddressOf ShowNextExpression))
    End Sub

    Private Sub m_countDownTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles m_countDownTimer.Elapsed
        ' The countdown timer fires on a worker thread, so the tick is marshalled to the UI thread
        ' that owns the controls and counters.
        Invoke(New MethodInvoker(AddressOf DecrementCountDown))
    End Sub

#End Region

End Class
