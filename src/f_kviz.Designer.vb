<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f_kviz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_kviz))
        Me.pb = New System.Windows.Forms.PictureBox
        Me.cmd1 = New System.Windows.Forms.Button
        Me.cmd2 = New System.Windows.Forms.Button
        Me.cmd3 = New System.Windows.Forms.Button
        Me.Panel = New System.Windows.Forms.Panel
        Me.pnlVyhodnoceni = New System.Windows.Forms.Panel
        Me.cmdKonec = New System.Windows.Forms.Button
        Me.cmdOpakovat = New System.Windows.Forms.Button
        Me.lblChybne = New System.Windows.Forms.Label
        Me.lblSpravne = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblVysledek = New System.Windows.Forms.Label
        Me.lblPoznamka = New System.Windows.Forms.Label
        Me.lblSpravnaOdpoved = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblOtazka = New System.Windows.Forms.Label
        Me.lblCisloOtazky = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel.SuspendLayout()
        Me.pnlVyhodnoceni.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(12, 108)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(568, 263)
        Me.pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb.TabIndex = 4
        Me.pb.TabStop = False
        '
        'cmd1
        '
        Me.cmd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmd1.Location = New System.Drawing.Point(12, 439)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(568, 37)
        Me.cmd1.TabIndex = 8
        Me.cmd1.UseVisualStyleBackColor = True
        '
        'cmd2
        '
        Me.cmd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmd2.Location = New System.Drawing.Point(12, 482)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(568, 37)
        Me.cmd2.TabIndex = 9
        Me.cmd2.UseVisualStyleBackColor = True
        '
        'cmd3
        '
        Me.cmd3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmd3.Location = New System.Drawing.Point(12, 525)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(568, 34)
        Me.cmd3.TabIndex = 10
        Me.cmd3.UseVisualStyleBackColor = True
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.pnlVyhodnoceni)
        Me.Panel.Controls.Add(Me.lblVysledek)
        Me.Panel.Controls.Add(Me.lblPoznamka)
        Me.Panel.Controls.Add(Me.lblSpravnaOdpoved)
        Me.Panel.Location = New System.Drawing.Point(0, 48)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(592, 518)
        Me.Panel.TabIndex = 12
        Me.Panel.Visible = False
        '
        'pnlVyhodnoceni
        '
        Me.pnlVyhodnoceni.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlVyhodnoceni.Controls.Add(Me.TextBox1)
        Me.pnlVyhodnoceni.Controls.Add(Me.cmdKonec)
        Me.pnlVyhodnoceni.Controls.Add(Me.cmdOpakovat)
        Me.pnlVyhodnoceni.Controls.Add(Me.lblChybne)
        Me.pnlVyhodnoceni.Controls.Add(Me.lblSpravne)
        Me.pnlVyhodnoceni.Controls.Add(Me.Label3)
        Me.pnlVyhodnoceni.Controls.Add(Me.Label2)
        Me.pnlVyhodnoceni.Controls.Add(Me.Label1)
        Me.pnlVyhodnoceni.Location = New System.Drawing.Point(0, 2)
        Me.pnlVyhodnoceni.Name = "pnlVyhodnoceni"
        Me.pnlVyhodnoceni.Size = New System.Drawing.Size(592, 517)
        Me.pnlVyhodnoceni.TabIndex = 17
        Me.pnlVyhodnoceni.Visible = False
        '
        'cmdKonec
        '
        Me.cmdKonec.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdKonec.Location = New System.Drawing.Point(367, 466)
        Me.cmdKonec.Name = "cmdKonec"
        Me.cmdKonec.Size = New System.Drawing.Size(213, 37)
        Me.cmdKonec.TabIndex = 6
        Me.cmdKonec.Text = "Ukončit"
        Me.cmdKonec.UseVisualStyleBackColor = True
        '
        'cmdOpakovat
        '
        Me.cmdOpakovat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdOpakovat.Location = New System.Drawing.Point(12, 466)
        Me.cmdOpakovat.Name = "cmdOpakovat"
        Me.cmdOpakovat.Size = New System.Drawing.Size(213, 37)
        Me.cmdOpakovat.TabIndex = 5
        Me.cmdOpakovat.Text = "Opakovat kvíz"
        Me.cmdOpakovat.UseVisualStyleBackColor = True
        '
        'lblChybne
        '
        Me.lblChybne.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblChybne.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblChybne.Location = New System.Drawing.Point(343, 156)
        Me.lblChybne.Name = "lblChybne"
        Me.lblChybne.Size = New System.Drawing.Size(100, 20)
        Me.lblChybne.TabIndex = 4
        Me.lblChybne.Text = "0"
        Me.lblChybne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpravne
        '
        Me.lblSpravne.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSpravne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpravne.Location = New System.Drawing.Point(343, 132)
        Me.lblSpravne.Name = "lblSpravne"
        Me.lblSpravne.Size = New System.Drawing.Size(100, 19)
        Me.lblSpravne.TabIndex = 3
        Me.lblSpravne.Text = "0"
        Me.lblSpravne.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(150, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Chybně odpovězeno :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(150, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(187, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Správně odpovězeno :"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(513, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vyhodnocení testu"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVysledek
        '
        Me.lblVysledek.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVysledek.Location = New System.Drawing.Point(23, 103)
        Me.lblVysledek.Name = "lblVysledek"
        Me.lblVysledek.Size = New System.Drawing.Size(557, 107)
        Me.lblVysledek.TabIndex = 0
        Me.lblVysledek.Text = "Label1"
        Me.lblVysledek.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPoznamka
        '
        Me.lblPoznamka.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPoznamka.Location = New System.Drawing.Point(16, 284)
        Me.lblPoznamka.Name = "lblPoznamka"
        Me.lblPoznamka.Size = New System.Drawing.Size(560, 60)
        Me.lblPoznamka.TabIndex = 2
        Me.lblPoznamka.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSpravnaOdpoved
        '
        Me.lblSpravnaOdpoved.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSpravnaOdpoved.Location = New System.Drawing.Point(16, 212)
        Me.lblSpravnaOdpoved.Name = "lblSpravnaOdpoved"
        Me.lblSpravnaOdpoved.Size = New System.Drawing.Size(560, 50)
        Me.lblSpravnaOdpoved.TabIndex = 1
        Me.lblSpravnaOdpoved.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = My.Resources.Resources.header
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(592, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'lblOtazka
        '
        Me.lblOtazka.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOtazka.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblOtazka.Location = New System.Drawing.Point(13, 383)
        Me.lblOtazka.Name = "lblOtazka"
        Me.lblOtazka.Size = New System.Drawing.Size(567, 47)
        Me.lblOtazka.TabIndex = 16
        Me.lblOtazka.Text = "Label1"
        Me.lblOtazka.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCisloOtazky
        '
        Me.lblCisloOtazky.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCisloOtazky.Location = New System.Drawing.Point(14, 67)
        Me.lblCisloOtazky.Name = "lblCisloOtazky"
        Me.lblCisloOtazky.Size = New System.Drawing.Size(566, 23)
        Me.lblCisloOtazky.TabIndex = 17
        Me.lblCisloOtazky.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(34, 302)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(519, 53)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "Řešením našeho testu stouplo Vaše IQ o nezanedbatelnou hodnotu!"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'f_kviz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(592, 566)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.cmd2)
        Me.Controls.Add(Me.cmd1)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.lblOtazka)
        Me.Controls.Add(Me.lblCisloOtazky)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "f_kviz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zkouška z valašštiny"
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel.ResumeLayout(False)
        Me.pnlVyhodnoceni.ResumeLayout(False)
        Me.pnlVyhodnoceni.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pb As System.Windows.Forms.PictureBox
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents lblVysledek As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOtazka As System.Windows.Forms.Label
    Friend WithEvents pnlVyhodnoceni As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblChybne As System.Windows.Forms.Label
    Friend WithEvents lblSpravne As System.Windows.Forms.Label
    Friend WithEvents cmdKonec As System.Windows.Forms.Button
    Friend WithEvents cmdOpakovat As System.Windows.Forms.Button
    Friend WithEvents lblPoznamka As System.Windows.Forms.Label
    Friend WithEvents lblSpravnaOdpoved As System.Windows.Forms.Label
    Friend WithEvents lblCisloOtazky As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
