Imports System.IO

''' <summary>
''' Drives f_kviz as a user would, through the Quiz module: StartQuiz writes the three-question quiz
''' into a fresh current folder and confirms the intro box, then buttons are pressed, Esc is sent,
''' and the form's timer is pumped with WaitUntil. Each test keeps its form in the form field so
''' that Dispose releases it after the test.
''' </summary>
Public Class QuizTests
    Implements IDisposable

    ''' <summary>
    ''' Set by each test; the End test overwrites it with a second form once the first has closed
    ''' itself.
    ''' </summary>
    Private form As f_kviz

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
    End Sub

    Private Function Text(name As String) As String
        Return Ctl(Of Control)(form, name).Text
    End Function

    'Esc released on the form, as the keyboard sends it.
    Private Sub PressEsc()
        ' OnKeyUp is not public, so it is found with NonPublic binding and invoked directly
        ' instead of through a real key message.
        form.GetType().GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(form, {New KeyEventArgs(Keys.Escape)})
    End Sub

    <Fact>
    Public Sub Start_ShowsIntroThenFirstQuestion()
        form = StartQuiz()
        ' LastMessage shows that the intro box opened during Show and was answered by the handler
        ' that StartQuiz armed.
        Assert.Equal("Kvíz z valašštiny", LastMessage)
        Assert.Equal("Otázka číslo 1/3", Text("lblCisloOtazky"))
        Assert.Equal({"Q1", "A1", "B1", "C1"}, {Text("lblOtazka"), Text("cmd1"), Text("cmd2"), Text("cmd3")})
        'The form has let go of the quiz file.
        File.Open("kviz.muz", FileMode.Open, FileAccess.Write).Close()
    End Sub

    <Fact>
    Public Sub Answer_WrongThenRight()
        form = StartQuiz()
        ' Question 1's right answer is 2, so cmd1 is wrong; the result panel appears at once,
        ' before the timer moves on.
        Press(form, "cmd1")
        Assert.True(Ctl(Of Panel)(form, "Panel").Visible)
        Assert.Equal("ŠPATNĚ", Text("lblVysledek"))
        Assert.Equal(Color.Red, Ctl(Of Panel)(form, "Panel").BackColor)
        Assert.False(Ctl(Of Label)(form, "lblSpravnaOdpoved").Visible)
        Assert.Equal("N1a", Text("lblPoznamka"))

        ' No wait happened, so this is still question 1, answered again correctly.
        Press(form, "cmd2")
        Assert.Equal("SPRÁVNĚ", Text("lblVysledek"))
        Assert.Equal(Color.GreenYellow, Ctl(Of Panel)(form, "Panel").BackColor)
        Assert.True(Ctl(Of Label)(form, "lblSpravnaOdpoved").Visible)
        Assert.Equal("R1", Text("lblSpravnaOdpoved"))
        Assert.Equal("N1b", Text("lblPoznamka"))
    End Sub

    <Fact>
    Public Sub GoOn_NextQuestionsPictureOpenQuestionAndEvaluation()
        form = StartQuiz()
        Dim pb = Ctl(Of PictureBox)(form, "pb")
        AnswerAndGoOn(form, "cmd2")
        Assert.Equal("Otázka číslo 2/3", Text("lblCisloOtazky"))
        Assert.Equal({"Q2", "A2", "B2", "C2"}, {Text("lblOtazka"), Text("cmd1"), Text("cmd2"), Text("cmd3")})
        Assert.True(pb.Visible)
        Assert.NotNull(pb.Image)

        AnswerAndGoOn(form, "cmd1")
        Assert.Equal("Otázka číslo 3/3", Text("lblCisloOtazky"))
        Assert.False(pb.Visible)

        'Any answer to the open question is right, with its OBRODP shown even after a wrong answer.
        Press(form, "cmd1")
        Assert.Equal("SPRÁVNĚ", Text("lblVysledek"))
        Assert.True(Ctl(Of Label)(form, "lblSpravnaOdpoved").Visible)
        Assert.Equal("N3a", Text("lblPoznamka"))
        WaitUntil(Function() Ctl(Of Panel)(form, "pnlVyhodnoceni").Visible)
        ' cmd2 is right on Q1, cmd1 is wrong on Q2 (right is 3), and the open Q3 counts as right:
        ' 2 right, 1 wrong.
        Assert.Equal("2", Text("lblSpravne"))
        Assert.Equal("1", Text("lblChybne"))
    End Sub

    <Fact>
    Public Sub Repeat_StartsAgainAndCountsAfresh()
        form = StartQuiz()
        For Each b In {"cmd2", "cmd3", "cmd1"}
            AnswerAndGoOn(form, b)
        Next
        ' cmd2 and cmd3 match answers 2 and 3, and Q3 accepts anything, giving 3.
        Assert.Equal("3", Text("lblSpravne"))

        Press(form, "cmdOpakovat")
        Assert.Equal("Otázka číslo 1/3", Text("lblCisloOtazky"))
        Assert.Equal("Q1", Text("lblOtazka"))
        Assert.False(Ctl(Of Panel)(form, "Panel").Visible)
        Assert.False(Ctl(Of Panel)(form, "pnlVyhodnoceni").Visible)
        For Each b In {"cmd1", "cmd3", "cmd2"}
            AnswerAndGoOn(form, b)
        Next
        ' The 2 and 1 equal the second round alone (cmd1 wrong, cmd3 right, open right), not added
        ' to the first round's 3.
        Assert.Equal("2", Text("lblSpravne"))
        Assert.Equal("1", Text("lblChybne"))
    End Sub

    <Fact>
    Public Sub End_EscAsksAndUkoncitCloses()
        form = StartQuiz()
        ' Armed before Esc because the box is modal; the timer ticks inside its message loop.
        AnswerNextMessage("No")
        PressEsc()
        Assert.Equal("Ukončení testu", LastMessage)
        Assert.True(form.Visible)
        AnswerNextMessage("Yes")
        PressEsc()
        Assert.True(form.IsDisposed)

        form = StartQuiz()
        ' Three answers reach the evaluation panel, where cmdKonec is pressed.
        For Each b In {"cmd1", "cmd1", "cmd1"}
            AnswerAndGoOn(form, b)
        Next
        Press(form, "cmdKonec")
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub WriteBinaryThenReadBinary_KeepTheRows()
        Dim file As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        form = New f_kviz
        ' WriteBinary is not public, so reflection calls it; ReadBinary is called directly.
        form.GetType().GetMethod("WriteBinary", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(form, {file, QuizData()})
        Dim t As DataTable = form.ReadBinary(file).Tables(0)
        Assert.Equal(3, t.Rows.Count)
        Assert.Equal("Q2", t.Rows(1)("OTAZKA"))
        Assert.Equal(3, t.Rows(1)("SPRAODP"))
        Assert.Equal(Picture, CType(t.Rows(1)("OBRAZEK"), Byte()))
    End Sub

End Class
