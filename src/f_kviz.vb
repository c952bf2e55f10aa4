Imports System.Data.SqlClient
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Imports System.IO

Public Class f_kviz

    ''' <summary>
    ''' dsKviz is replaced in f_kviz_Load by the deserialized quiz data. Every handler indexes
    ''' Tables(0).Rows by bsKviz.Position, so the binding order must stay the same as the row order.
    ''' </summary>
    Dim dsKviz As New DataSet
    Dim bsKviz As New BindingSource

    ''' <summary>
    ''' Odpoved enables this timer after an answer and tmr_Tick disables it on its first tick. This
    ''' keeps the verdict panel on screen for nInterval milliseconds before the next question
    ''' appears.
    ''' </summary>
    Private WithEvents tmr As New Timer
    ''' <summary>
    ''' 3000 ms, so each verdict shows for three seconds.
    ''' </summary>
    Dim nInterval As Integer = 3000 'čas na vyhodnocení

    ''' <summary>
    ''' tmr_Tick sets this once the last question has been answered. It makes the tick show the
    ''' evaluation instead of hiding Panel, and cmdOpakovat_Click clears it.
    ''' </summary>
    Dim llKonec As Boolean = False

    Private Sub f_kviz_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            ' vbDefaultButton2 makes No the default, so pressing Enter on the prompt keeps the
            ' quiz running.
            If MsgBox("Skutečně ukončit test?", vbQuestion + vbYesNo + vbDefaultButton2, "Ukončení testu") = vbYes Then
                Me.Close()
            End If

        End If
    End Sub

    Private Sub f_kviz_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MsgBox("V následujícím kvízu z valašštiny Vám bude položeno celkem 20 otázek." + ControlChars.NewLine + _
               "Vašim úkolem je, pokud možno, na všechny otázky správně odpovědět." + ControlChars.NewLine + _
               "Program Vás v případě chybné odpovědi na tuto skutečnost upozorní. " + ControlChars.NewLine + _
               "Na konci testu na Vás čeká vyhodnocení (počet správných a chybných odpovědí)." + ControlChars.NewLine + _
               "Kvíz můžete kdykoliv ukončit stiknutím tlačítka ESC." + ControlChars.NewLine + _
               "Přejeme hodně štěstí!", MsgBoxStyle.Information, "Kvíz z valašštiny")


        ' A relative path is resolved against the current working directory. If the file is
        ' absent, the FileStream constructor throws and the form never finishes loading.
        Dim Filename As String = "kviz.muz"
        Dim f As IFormatter = New BinaryFormatter()
        Dim s As Stream = New FileStream(Filename, FileMode.Open)
        dsKviz.RemotingFormat = SerializationFormat.Binary
        dsKviz = DirectCast( _
            f.Deserialize(s), System.Data.DataSet)
        s.Close()

        ' The binding source walks the first table of the loaded DataSet. Its Position is the
        ' current question.
        bsKviz.DataSource = dsKviz
        bsKviz.DataMember = dsKviz.Tables(0).TableName

        ' These bindings refresh the question and answer texts on every move of bsKviz. Each named
        ' column must exist in the table.
        lblOtazka.DataBindings.Add("Text", bsKviz, "OTAZKA")
        cmd1.DataBindings.Add("Text", bsKviz, "ODP1")
        cmd2.DataBindings.Add("Text", bsKviz, "ODP2")
        cmd3.DataBindings.Add("Text", bsKviz, "ODP3")
        lblSpravnaOdpoved.DataBindings.Add("Text", bsKviz, "OBRODP")

        ' The three buttons share one handler, which works out the chosen answer from the button
        ' name.
        AddHandler cmd1.Click, AddressOf Odpoved
        AddHandler cmd2.Click, AddressOf Odpoved
        AddHandler cmd3.Click, AddressOf Odpoved

        tmr.Interval = nInterval

        ' For example, at Position 0 with 20 rows this shows "Otázka číslo 1/20".
        lblCisloOtazky.Text = "Otázka číslo " + (bsKviz.Position + 1).ToString.Trim + "/" + bsKviz.Count.ToString.Trim

        ' OBR marks rows whose OBRAZEK column holds image bytes. The bytes are decoded through a
        ' MemoryStream.
        If CBool(dsKviz.Tables(0).Rows(bsKviz.Position)("OBR")) = True Then
            'obrazek
            Dim ms As New MemoryStream(CType(dsKviz.Tables(0).Rows(bsKviz.Position)("OBRAZEK"), Byte()))
            pb.Image = Image.FromStream(ms)
            pb.Visible = True
        End If

    End Sub

    Private Sub Odpoved(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button = CType(sender, Button)
        ' The last character of the name is converted implicitly. Clicking cmd2 gives "2", so nOdp
        ' is 2.
        Dim nOdp As Integer = btn.Name.Substring(btn.Name.Length - 1, 1)

        ' A SPRAODP of 0 equals Nothing here. Such questions take the open branch below, where any
        ' answer counts as correct.
        If Not CInt(dsKviz.Tables(0).Rows(bsKviz.Position)("SPRAODP")) = Nothing Then
            ' For example, with SPRAODP 3 a click on cmd1 gives 1 ≠ 3, so the panel turns red and
            ' the row's OK becomes False.
            If nOdp <> CInt(dsKviz.Tables(0).Rows(bsKviz.Position)("SPRAODP")) Then
                Panel.BackColor = Color.Red
                lblVysledek.Text = "ŠPATNĚ"
                lblSpravnaOdpoved.Visible = False
                dsKviz.Tables(0).Rows(bsKviz.Position)("OK") = False

            Else
                Panel.BackColor = Color.GreenYellow
                lblVysledek.Text = "SPRÁVNĚ"
                lblSpravnaOdpoved.Visible = True
                dsKviz.Tables(0).Rows(bsKviz.Position)("OK") = True

            End If
        Else
            'otevrena
            Panel.BackColor = Color.GreenYellow
            lblVysledek.Text = "SPRÁVNĚ"
            lblSpravnaOdpoved.Visible = True
            dsKviz.Tables(0).Rows(bsKviz.Position)("OK") = True
        End If

        ' Shows the note for the chosen answer. Any value other than 1 or 2 falls to Pozn3.
        If nOdp = 1 Then
            lblPoznamka.Text = dsKviz.Tables(0).Rows(bsKviz.Position)("Pozn1").ToString
        ElseIf nOdp = 2 Then
            lblPoznamka.Text = dsKviz.Tables(0).Rows(bsKviz.Position)("Pozn2").ToString
        Else
            lblPoznamka.Text = dsKviz.Tables(0).Rows(bsKviz.Position)("Pozn3").ToString
        End If

        tmr.Enabled = True
        Panel.Visible = True

    End Sub

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr.Tick
        ' Advances one row. On the last row MoveLast keeps the position and marks the quiz as
        ' finished.
        If (bsKviz.Position < (bsKviz.Count - 1)) Then
            bsKviz.MoveNext()
        Else
            bsKviz.MoveLast()
            llKonec = True
        End If

        If CBool(dsKviz.Tables(0).Rows(bsKviz.Position)("OBR")) = True Then
            'obrazek
            Dim ms As New MemoryStream(CType(dsKviz.Tables(0).Rows(bsKviz.Position)("OBRAZEK"), Byte()))
            pb.Image = Image.FromStream(ms)
            pb.Visible = True
        Else
            ' Hiding it when there is no image stops the previous question's picture from
            ' lingering.
            pb.Visible = False
        End If

        ' Disabling the timer here makes it fire once per answer.
        tmr.Enabled = False

        If llKonec = False Then
            Panel.Visible = False
        Else
            Vyhodnoceni()
        End If

        lblCisloOtazky.Text = "Otázka číslo " + (bsKviz.Position + 1).ToString.Trim + "/" + bsKviz.Count.ToString.Trim
    End Sub

    Private Sub Vyhodnoceni()
        Dim row As DataRow
        Dim spravne As Integer = 0

        For Each row In dsKviz.Tables(0).Rows
            If row("OK") = True Then
                spravne = spravne + 1
            End If
        Next

        lblSpravne.Text = spravne.ToString
        ' Any row whose OK is not True counts as wrong.
        lblChybne.Text = (dsKviz.Tables(0).Rows.Count - spravne).ToString
        pnlVyhodnoceni.Visible = True

    End Sub

    Private Sub cmdKonec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKonec.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Restarts from the first row. OK values are not cleared; each is overwritten when its
    ''' question is answered again.
    ''' </summary>
    Private Sub cmdOpakovat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpakovat.Click
        llKonec = False
        bsKviz.MoveFirst()
        lblCisloOtazky.Text = "Otázka číslo " + (bsKviz.Position + 1).ToString.Trim + "/" + bsKviz.Count.ToString.Trim
        Panel.Visible = False
        pnlVyhodnoceni.Visible = False

        If CBool(dsKviz.Tables(0).Rows(bsKviz.Position)("OBR")) = True Then
            'obrazek
            Dim ms As New MemoryStream(CType(dsKviz.Tables(0).Rows(bsKviz.Position)("OBRAZEK"), Byte()))
            pb.Image = Image.FromStream(ms)
            pb.Visible = True
        Else
            pb.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the quiz file from the KVIZ table through the MUZEUM connection string, writing both
    ''' a binary copy and an XML copy. The binary file is written to C:\ and must be placed where
    ''' f_kviz_Load looks for kviz.muz.
    ''' </summary>
    Private Sub SaveDBToBinFile()

        Dim ds As New DataSet

        Dim cs As String = System.Configuration.ConfigurationManager.ConnectionStrings("MUZEUM").ConnectionString
        Dim Sql As String = "SELECT * FROM KVIZ"

        Dim conn As New SqlConnection(cs)
        Dim cmd As New SqlCommand(Sql, conn)
        Dim da As New SqlDataAdapter(cmd)

        ' Fill opens and closes the connection itself.
        da.Fill(ds)

        WriteBinary("C:\kviz.muz", ds)
        ds.WriteXml("C:\kviz.xml")

    End Sub

    Private Sub WriteBinary(ByVal FileName As String, ByVal ds As DataSet)

        ' Binary RemotingFormat makes the DataSet store its content in binary form inside the
        ' formatter stream. FileMode.Create overwrites any existing file.
        ds.RemotingFormat = SerializationFormat.Binary
        Dim f As IFormatter = New BinaryFormatter()
        Dim s As Stream = _
        New FileStream(FileName, FileMode.Create)
        f.Serialize(s, ds)
        s.Close()

    End Sub

    ''' <summary>
    ''' Does the same reading steps that f_kviz_Load performs inline. The DataSet created first is
    ''' replaced by the deserialized one.
    ''' </summary>
    Public Function ReadBinary(ByVal FileName As String) As DataSet

        Dim ds As New DataSet
        ds.RemotingFormat = SerializationFormat.Binary
        Dim f As IFormatter = New BinaryFormatter()
        Dim s As Stream = _
            New FileStream(FileName, FileMode.Open)
        ds = DirectCast( _
            f.Deserialize(s), System.Data.DataSet)
        s.Close()
        Return ds

    End Function

End Class
