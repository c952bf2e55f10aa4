Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

'The tests' own quiz file and the steps that a user takes on f_kviz.
Module Quiz

    Public ReadOnly Picture As Byte() = PngBytes()

    'Caption of the last message box that AnswerNextMessage answered.
    Public LastMessage As String

    Private Function PngBytes() As Byte()
        Using bmp As New Bitmap(4, 4), ms As New MemoryStream
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    'Three questions: a plain one (right answer 2), one with a picture (right answer 3) and an open one.
    Function QuizData() As DataSet
        Dim t As New DataTable("KVIZ")
        For Each c In {"OTAZKA", "ODP1", "ODP2", "ODP3", "OBRODP", "Pozn1", "Pozn2", "Pozn3"}
            t.Columns.Add(c, GetType(String))
        Next
        t.Columns.Add("SPRAODP", GetType(Integer))
        t.Columns.Add("OBR", GetType(Boolean))
        t.Columns.Add("OBRAZEK", GetType(Byte()))
        t.Columns.Add("OK", GetType(Boolean))
        t.Rows.Add("Q1", "A1", "B1", "C1", "R1", "N1a", "N1b", "N1c", 2, False, DBNull.Value, False)
        t.Rows.Add("Q2", "A2", "B2", "C2", "R2", "N2a", "N2b", "N2c", 3, True, Picture, False)
        t.Rows.Add("Q3", "A3", "B3", "C3", "R3", "N3a", "N3b", "N3c", 0, False, DBNull.Value, False)
        Dim ds As New DataSet
        ds.Tables.Add(t)
        ds.RemotingFormat = SerializationFormat.Binary
        Return ds
    End Function

    'Writes the quiz as kviz.muz into a new folder, which becomes the current one; returns the file's path.
    Function WriteQuiz() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Environment.CurrentDirectory = dir
        Using s As New FileStream("kviz.muz", FileMode.Create)
            Call New BinaryFormatter().Serialize(s, QuizData())
        End Using
        Return Path.Combine(dir, "kviz.muz")
    End Function

    'Presses the button captioned caption on the next message box that opens, as a user would.
    Sub AnswerNextMessage(caption As String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) TypeOf f IsNot f_kviz)
                If box Is Nothing Then Return
                t.Stop()
                LastMessage = box.Text
                box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
            End Sub
        t.Start()
    End Sub

    'The quiz as a user starts it: kviz.muz in the current folder, the form shown and its intro message confirmed.
    Function StartQuiz() As f_kviz
        WriteQuiz()
        Dim form As New f_kviz
        AnswerNextMessage("OK")
        form.Show()
        Return form
    End Function

    Function Ctl(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Sub Press(form As Form, name As String)
        Ctl(Of Button)(form, name).PerformClick()
    End Sub

    'Pumps messages, the form's timer among them, until done holds or ten seconds have passed.
    Sub WaitUntil(done As Func(Of Boolean))
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do Until done() OrElse sw.ElapsedMilliseconds > 10000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Assert.True(done())
    End Sub

    'Answers the current question with button name and waits for the timer to move on.
    Sub AnswerAndGoOn(form As Form, name As String)
        Press(form, name)
        WaitUntil(Function() Not Ctl(Of Panel)(form, "Panel").Visible OrElse Ctl(Of Panel)(form, "pnlVyhodnoceni").Visible)
    End Sub

End Module
