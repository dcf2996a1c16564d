Imports System.Configuration
Imports System.Media
Imports System.Reflection

''' <summary>
''' Drives the PracticeTool form as the program creates it, one test a job of shared/JOBS.md, then
''' the rules that the jobs rest on. Each test stores the settings it starts from; short delays
''' keep the drills fast.
''' </summary>
Public Class PracticeToolTests
    Implements IDisposable

    ''' <summary>
    ''' Tests reopen the configuration file from this path, so they check what actually reached disk
    ''' rather than the copy held in memory by SettingsStore.
    ''' </summary>
    Private Shared ReadOnly ProgramPath As String = GetType(PracticeTool).Assembly.Location

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts from these baseline settings,
    ''' whatever earlier tests stored or saved.
    ''' </summary>
    Public Sub New()
        For Each pair As String In {"RandomTestOrder=False", "IncludeZeroInRange=False", "AudioFeedbackEnabled=True",
                                    "BackgroundMusicEnabled=True", "BackgroundMusicAlwaysOn=False", "CorrectAnswerDelay=10",
                                    "IncorrectAnswerDelay=10", "CountDownTime=5", "WrongAnswerOnTimeout=True",
                                    "PracticeNumbers=7,8,9,12", "PracticeRange=12", "ChildsName=Kid's"}
            ' Each pair holds exactly one "=", so element 0 is the name and element 1 the value; a
            ' value containing "=" would be cut short.
            Store(pair.Split("="c)(0), pair.Split("="c)(1))
        Next
    End Sub

    ''' <summary>
    ''' Closing every open form after each test keeps the next test's Open and the Options lookup in
    ''' UseOptions from finding leftovers. ToList copies the collection first, because closing a
    ''' form changes OpenForms while it is being walked.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
    End Sub

#Region "  Helpers  "

    ''' <summary>
    ''' AddSetting only adds a missing name, so the assignment is still needed to overwrite a stored
    ''' value. AddSetting must come first, because Setting's setter reads an entry that would
    ''' otherwise be Nothing. Nothing is saved to the file here.
    ''' </summary>
    Private Shared Sub Store(ByVal name As String, ByVal value As String)
        AddSetting(name, value)
        Setting(name) = value
    End Sub

    ''' <summary>
    ''' DoEvents lets Load and the messages queued by Show run before the caller starts asserting.
    ''' </summary>
    Private Shared Function Open() As PracticeTool
        Dim form As New PracticeTool()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' This polls every 5 ms while pumping messages, so that form timers fire on this thread. It
    ''' gives up after 10 seconds. The final call checks the condition again, so a condition that
    ''' turns true at the deadline still passes.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(10)

        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop

        Assert.True(condition())
    End Sub

    ''' <summary>
    ''' Submits the answer and waits for the next question or the end of the set.
    ''' </summary>
    Private Shared Sub Answer(ByVal form As PracticeTool, ByVal text As String)
        form.Solution.Text = text
        form.ButtonAnswer.PerformClick()
        ' Waiting ends once the answer box is re-enabled for the next question, or once
        ' AcceptButton is back on Go at the end of the set. The 10 ms delays stored by the
        ' constructor keep this wait short.
        WaitFor(Function() form.Solution.Enabled OrElse form.AcceptButton Is form.ButtonGo)
    End Sub

    ''' <summary>
    ''' For "7 x 12 =" the split gives "7", "x", "12", "=", so parts 0 and 2 are the factors and the
    ''' result is "84".
    ''' </summary>
    Private Shared Function Product(ByVal form As PracticeTool) As String
        Dim parts() As String = form.Expression.Text.Split(" "c)
        Return (Integer.Parse(parts(0)) * Integer.Parse(parts(2))).ToString()
    End Function

    ''' <summary>
    ''' Runs a whole drill with right answers and returns the questions in the order asked.
    ''' </summary>
    Private Shared Function Drill(ByVal numbers As String, ByVal range As String) As List(Of String)
        Store("PracticeNumbers", numbers)
        Store("PracticeRange", range)
        Dim form As PracticeTool = Open()
        Dim asked As New List(Of String)
        form.ButtonGo.PerformClick()

        ' AcceptButton stays on ButtonAnswer for the whole drill. The question is recorded before
        ' Answer, because answering moves the form on to the next one.
        Do While form.AcceptButton Is form.ButtonAnswer
            asked.Add(form.Expression.Text)
            Answer(form, Product(form))
        Loop

        Return asked
    End Function

    ''' <summary>
    ''' Opens Tools > Options..., hands the dialog to change once it shows, and returns when it
    ''' closes. change ends by clicking OK or Cancel.
    ''' </summary>
    Private Shared Sub UseOptions(ByVal form As PracticeTool, ByVal change As Action(Of Options))
        ' The menu click returns only when the dialog closes. So the dialog has to be found from a
        ' timer tick that runs inside the dialog's own message loop. The timer stops before
        ' calling change so that change runs only once.
        Using timer As New System.Windows.Forms.Timer With {.Interval = 10}
            AddHandler timer.Tick, Sub()
                                       Dim dialog As Options = Application.OpenForms.OfType(Of Options)().FirstOrDefault()

                                       If dialog IsNot Nothing AndAlso dialog.Visible Then
                                           timer.Stop()
                                           change(dialog)
                                       End If
                                   End Sub
            timer.Start()
            form.OptionsToolStripMenuItem.PerformClick()
        End Using
    End Sub

#End Region

#Region "  Jobs  "

    <Fact>
    Public Sub StartOpensTitledWindowWithPreviewAndWritesSettings()
        Dim form As PracticeTool = Open()

        ' The title is built from ChildsName with a leading space.
        Assert.Equal(" Kid's Multiplication Table Practice Tool", form.Text)
        ' With PracticeNumbers "7,8,9,12" and range 12, the preview pairs the first number with
        ' the range.
        Assert.Equal("7 x 12 =", form.Expression.Text)
        Assert.Contains("5 - 9", form.ToolTips.GetToolTip(form.Numbers))

        Dim stored As KeyValueConfigurationCollection = ConfigurationManager.OpenExeConfiguration(ProgramPath).AppSettings.Settings
        ' Reading the file shows the form saved the in-memory settings; "10" here is the value
        ' stored by the constructor, not a default.
        Assert.Equal(14, stored.Count)
        Assert.Equal("75", stored("GoodScore").Value)
        Assert.Equal("10", stored("CorrectAnswerDelay").Value)
    End Sub

    <Fact>
    Public Sub TypingUpdatesPreview()
        Dim form As PracticeTool = Open()

        ' Setting Text raises the change events. The preview then takes the lowest number, 5 from
        ' "5 - 9", and the new range 10.
        form.Numbers.Text = "5 - 9"
        form.Range.Text = "10"

        Assert.Equal("5 x 10 =", form.Expression.Text)
    End Sub

    <Fact>
    Public Sub GoStartsDrill()
        Store("PracticeNumbers", "7")
        Dim form As PracticeTool = Open()

        form.ButtonGo.PerformClick()

        Assert.Equal("&Stop", form.ButtonGo.Text)
        Assert.False(form.Numbers.Enabled)
        Assert.False(form.Range.Enabled)
        Assert.Equal("7 x 1 =", form.Expression.Text)
        Assert.True(form.LabelCountDownTimer.Visible)
        ' The countdown starts from CountDownTime, stored as 5.
        Assert.Equal("5", form.LabelCountDownTimer.Text)
    End Sub

    <Fact>
    Public Sub AnswersAreScored()
        Store("PracticeNumbers", "7")
        Dim form As PracticeTool = Open()
        form.ButtonGo.PerformClick()

        ' An empty answer is not scored: the box stays enabled and progress stays at 0.
        form.ButtonAnswer.PerformClick()
        Assert.True(form.Solution.Enabled)
        Assert.Equal(0, form.TestProgress.Value)

        Answer(form, "7")
        Assert.Equal("1 / 1", form.LabelScore.Text)
        Assert.Equal("7 x 2 =", form.Expression.Text)

        ' 7 x 2 is 14, so 15 is wrong. The label shows the right product, the score becomes 1 of
        ' 2, and progress counts both answered questions. The last wait lets IncorrectAnswerDelay
        ' pass before Dispose closes the form.
        form.Solution.Text = "15"
        form.ButtonAnswer.PerformClick()
        Assert.True(form.LabelIncorrect.Visible)
        Assert.Equal("Incorrect, = 14", form.LabelIncorrect.Text)
        Assert.Equal("1 / 2", form.LabelScore.Text)
        Assert.Equal(2, form.TestProgress.Value)
        WaitFor(Function() form.Solution.Enabled)
    End Sub

    <Fact>
    Public Sub TimeoutMarksQuestionWrong()
        Store("PracticeNumbers", "7")
        ' With a one-second countdown and WrongAnswerOnTimeout True, the question is scored wrong
        ' with no input at all.
        Store("CountDownTime", "1")
        Dim form As PracticeTool = Open()
        form.ButtonGo.PerformClick()

        WaitFor(Function() form.LabelScore.Text = "0 / 1")

        Assert.Equal("Incorrect, = 7", form.LabelIncorrect.Text)
    End Sub

    <Fact>
    Public Sub EndOfSetShowsScore()
        Store("PracticeNumbers", "7")
        Store("PracticeRange", "2")
        Dim form As PracticeTool = Open()
        form.ButtonGo.PerformClick()

        Answer(form, "7")
        Answer(form, "15")

        ' One right out of two gives 50%.
        Assert.Equal("Score: 50% (-1)", form.LabelIncorrect.Text)
        Assert.True(form.LabelIncorrect.Visible)
        Assert.Equal("&Go!", form.ButtonGo.Text)
        Assert.True(form.Numbers.Enabled)
        Assert.Same(form.ButtonGo, form.AcceptButton)
    End Sub

    <Fact>
    Public Sub InvalidInputIsCaught()
        Dim form As PracticeTool = Open()
        ' Moving focus triggers validation. The invalid "7;x" keeps focus on Numbers and sets the
        ' error; the valid "5 - 9" clears the error and lets focus move on.
        form.Numbers.Focus()

        form.Numbers.Text = "7;x"
        form.Range.Focus()
        Assert.True(form.Numbers.Focused)
        Assert.Equal("Invalid format for practice numbers", form.ErrorProvider.GetError(form.Numbers))

        form.Numbers.Text = "5 - 9"
        form.Range.Focus()
        Assert.True(form.Range.Focused)
        Assert.Equal("", form.ErrorProvider.GetError(form.Numbers))

        ' The range box turns an empty entry into 1 and a negative one into its magnitude, so -5
        ' becomes 5.
        form.Range.Text = ""
        form.Numbers.Focus()
        Assert.Equal("1", form.Range.Text)

        form.Range.Focus()
        form.Range.Text = "-5"
        form.Numbers.Focus()
        Assert.Equal("5", form.Range.Text)
    End Sub

    <Fact>
    Public Sub OptionsApplyOnOkOnly()
        Dim form As PracticeTool = Open()
        ' These locals are filled in inside the lambda, which runs from the timer tick before
        ' UseOptions returns.
        Dim shownName As String = Nothing
        Dim choicesEnabled As Boolean = True
        Dim choiceKept As Boolean = False

        UseOptions(form, Sub(dialog)
                             shownName = dialog.TextBoxChildsName.Text
                             dialog.CheckBoxBackgroundMusic.Checked = False
                             ' Unchecking background music disables both choices but leaves
                             ' OnTestStart checked, matching BackgroundMusicAlwaysOn False.
                             choicesEnabled = dialog.RadioButtonMusicAlwaysOn.Enabled OrElse dialog.RadioButtonMusicOnTestStart.Enabled
                             choiceKept = dialog.RadioButtonMusicOnTestStart.Checked
                             dialog.TextBoxChildsName.Text = "Ann's"
                             dialog.ButtonCancel.PerformClick()
                         End Sub)
        Assert.Equal("Kid's", shownName)
        Assert.False(choicesEnabled)
        Assert.True(choiceKept)
        ' Cancel discards the edited name, so the title is unchanged.
        Assert.Equal(" Kid's Multiplication Table Practice Tool", form.Text)

        UseOptions(form, Sub(dialog)
                             dialog.TextBoxChildsName.Text = "Ann's"
                             dialog.RadioButtonMusicAlwaysOn.Checked = True
                             dialog.ButtonOK.PerformClick()
                         End Sub)
        Assert.Equal(" Ann's Multiplication Table Practice Tool", form.Text)
        ' After OK, the new name is used and AlwaysOn starts the music at once, without a drill.
        Assert.True(form.MediaPlayer.Ctlcontrols.Playing)
    End Sub

    <Fact>
    Public Sub MusicPlaysFromStartDuringDrill()
        Store("PracticeNumbers", "7")
        Dim form As PracticeTool = Open()
        Assert.False(form.MediaPlayer.Ctlcontrols.Playing)
        ' Moving the position away from 0 shows that Go rewinds the music.
        form.MediaPlayer.Ctlcontrols.currentPosition = 5.0

        form.ButtonGo.PerformClick()
        Assert.True(form.MediaPlayer.Ctlcontrols.Playing)
        Assert.Equal(0.0, form.MediaPlayer.Ctlcontrols.currentPosition)

        ' The second click acts as Stop: it ends the drill and stops the music.
        form.ButtonGo.PerformClick()
        Assert.False(form.MediaPlayer.Ctlcontrols.Playing)
    End Sub

    <Fact>
    Public Sub AudioFeedbackPlaysOnlyWhenEnabled()
        ' The constructor runs once for both passes, so each pass stores its own settings again.
        For Each enabled As Boolean In {True, False}
            Store("AudioFeedbackEnabled", enabled.ToString())
            Store("PracticeNumbers", "7")
            Store("PracticeRange", "2")
            Dim form As PracticeTool = Open()
            ' Fresh players on the clips beside the tests, so that IsLoadCompleted tells which ones played.
            Dim sounds() As SoundPlayer = GetType(PracticeTool).GetField("m_sounds", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
            Dim clipFolder As String = IO.Path.Combine(IO.Path.GetDirectoryName(ProgramPath), "Audio")

            For index As Integer = 0 To sounds.Length - 1
                ' Each player keeps its clip's file name, taken after the last backslash, but
                ' loads it from the Audio folder beside the program.
                sounds(index) = New SoundPlayer(IO.Path.Combine(clipFolder, sounds(index).SoundLocation.Split("\"c).Last()))
            Next

            Try
                form.ButtonGo.PerformClick()
                Answer(form, "7")
                Answer(form, "15")
                ' A player loads its clip on a thread of its own once Play is called.
                WaitFor(Function() sounds.Take(3).All(Function(s) s.IsLoadCompleted = enabled))

                ' With feedback on, exactly the first three clips load over one right answer, one
                ' wrong answer and the end of the set. With it off, none load. The last two never
                ' load in this drill.
                Assert.Equal({enabled, enabled, enabled, False, False}, sounds.Select(Function(s) s.IsLoadCompleted).ToArray())
            Finally
                ' Without a sound card, Mono's player keeps a thread busy on its clip until it is stopped.
                Array.ForEach(sounds, Sub(sound) sound.Stop())
            End Try

            ' The form is closed so the second pass opens a fresh one.
            form.Close()
        Next
    End Sub

    <Fact>
    Public Sub SettingsAreKeptBetweenRuns()
        Dim form As PracticeTool = Open()
        form.Numbers.Text = "5 - 9"
        form.Range.Text = "10"

        ' Closing the form saves the edited settings, which the file read and a new form's preview
        ' then show.
        form.Close()

        Dim stored As KeyValueConfigurationCollection = ConfigurationManager.OpenExeConfiguration(ProgramPath).AppSettings.Settings
        Assert.Equal("5 - 9", stored("PracticeNumbers").Value)
        Assert.Equal("10", stored("PracticeRange").Value)
        Assert.Equal("5 x 10 =", Open().Expression.Text)
    End Sub

#End Region

#Region "  Rules  "

    <Fact>
    Public Sub DrillBuildsQuestionsFromListsAndRanges()
        ' Each number is paired with multipliers from 1 up to the range, in order.
        Assert.Equal({"7 x 1 =", "7 x 2 =", "8 x 1 =", "8 x 2 ="}, Drill("7,8", "2"))
        ' A reversed span such as "9-5" is still asked from 5 up to 9.
        Assert.Equal({"5 x 1 =", "6 x 1 =", "7 x 1 =", "8 x 1 =", "9 x 1 ="}, Drill("9-5", "1"))
        ' Spaces and commas both separate numbers, and the empty item after the trailing comma is
        ' ignored.
        Assert.Equal({"7 x 1 =", "8 x 1 ="}, Drill("7 8,", "1"))

        Store("IncludeZeroInRange", "True")
        ' IncludeZeroInRange makes the multipliers start at 0.
        Assert.Equal({"7 x 0 =", "7 x 1 ="}, Drill("7", "1"))
    End Sub

    <Fact>
    Public Sub RandomOrderAsksEveryQuestionOnce()
        Store("RandomTestOrder", "True")
        ' Five numbers times 12 multipliers give 60 questions. NotEqual fails only if the shuffle
        ' happens to keep the original order.
        Dim inOrder As New List(Of String)

        For number As Integer = 5 To 9
            For multiplier As Integer = 1 To 12
                inOrder.Add(number & " x " & multiplier & " =")
            Next
        Next

        Dim asked As List(Of String) = Drill("5 - 9", "12")

        Assert.NotEqual(inOrder, asked)
        ' Sorted equality shows that every question is asked exactly once.
        Assert.Equal(inOrder.OrderBy(Function(q) q), asked.OrderBy(Function(q) q))
    End Sub

    <Fact>
    Public Sub StopDropsTheUnansweredQuestion()
        Store("PracticeNumbers", "7")
        Store("PracticeRange", "2")
        Dim form As PracticeTool = Open()
        form.ButtonGo.PerformClick()
        Answer(form, "7")

        ' Stopping after one right answer drops the question still open, so the score is 1 of 1,
        ' which is 100%.
        form.ButtonGo.PerformClick()

        Assert.Equal("Score: 100%", form.LabelIncorrect.Text)
        Assert.Equal("&Go!", form.ButtonGo.Text)
    End Sub

    <Fact>
    Public Sub MusicFollowsItsSettings()
        ' With AlwaysOn, music plays from opening, and a Go then Stop leaves it playing.
        Store("BackgroundMusicAlwaysOn", "True")
        Dim form As PracticeTool = Open()
        Assert.True(form.MediaPlayer.Ctlcontrols.Playing)
        form.ButtonGo.PerformClick()
        form.ButtonGo.PerformClick()
        Assert.True(form.MediaPlayer.Ctlcontrols.Playing)

        ' With music disabled, Go starts nothing even though AlwaysOn is still True.
        Store("BackgroundMusicEnabled", "False")
        form = Open()
        form.ButtonGo.PerformClick()
        Assert.False(form.MediaPlayer.Ctlcontrols.Playing)
    End Sub

#End Region

End Class
