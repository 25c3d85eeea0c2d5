<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PfadWechselnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.gb_Verbindungsart = New System.Windows.Forms.GroupBox()
        Me.rdb_ctp2 = New System.Windows.Forms.RadioButton()
        Me.rdb_ctp1 = New System.Windows.Forms.RadioButton()
        Me.chb_Rihmb = New System.Windows.Forms.CheckBox()
        Me.chb_Azvw = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb_Telefonanlage = New System.Windows.Forms.ComboBox()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btn_Script = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.gb_Verbindungsart.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.OptionenToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(228, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpeichernToolStripMenuItem, Me.LadenToolStripMenuItem, Me.ToolStripMenuItem1, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SpeichernToolStripMenuItem.Text = "Speichern"
        '
        'LadenToolStripMenuItem
        '
        Me.LadenToolStripMenuItem.Name = "LadenToolStripMenuItem"
        Me.LadenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LadenToolStripMenuItem.Text = "Laden"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PfadWechselnToolStripMenuItem})
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.OptionenToolStripMenuItem.Text = "Optionen"
        '
        'PfadWechselnToolStripMenuItem
        '
        Me.PfadWechselnToolStripMenuItem.Name = "PfadWechselnToolStripMenuItem"
        Me.PfadWechselnToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.PfadWechselnToolStripMenuItem.Text = "Pfad wechseln"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem2.Text = "?"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'gb_Verbindungsart
        '
        Me.gb_Verbindungsart.Controls.Add(Me.rdb_ctp2)
        Me.gb_Verbindungsart.Controls.Add(Me.rdb_ctp1)
        Me.gb_Verbindungsart.Location = New System.Drawing.Point(11, 244)
        Me.gb_Verbindungsart.Name = "gb_Verbindungsart"
        Me.gb_Verbindungsart.Size = New System.Drawing.Size(205, 66)
        Me.gb_Verbindungsart.TabIndex = 14
        Me.gb_Verbindungsart.TabStop = False
        Me.gb_Verbindungsart.Text = "Verbindungsart"
        '
        'rdb_ctp2
        '
        Me.rdb_ctp2.AutoSize = True
        Me.rdb_ctp2.Location = New System.Drawing.Point(6, 42)
        Me.rdb_ctp2.Name = "rdb_ctp2"
        Me.rdb_ctp2.Size = New System.Drawing.Size(124, 17)
        Me.rdb_ctp2.TabIndex = 1
        Me.rdb_ctp2.TabStop = True
        Me.rdb_ctp2.Text = "Implicit ECT Connect"
        Me.rdb_ctp2.UseVisualStyleBackColor = True
        '
        'rdb_ctp1
        '
        Me.rdb_ctp1.AutoSize = True
        Me.rdb_ctp1.Location = New System.Drawing.Point(6, 19)
        Me.rdb_ctp1.Name = "rdb_ctp1"
        Me.rdb_ctp1.Size = New System.Drawing.Size(125, 17)
        Me.rdb_ctp1.TabIndex = 0
        Me.rdb_ctp1.TabStop = True
        Me.rdb_ctp1.Text = "Explicit ECT Connect"
        Me.rdb_ctp1.UseVisualStyleBackColor = True
        '
        'chb_Rihmb
        '
        Me.chb_Rihmb.AutoSize = True
        Me.chb_Rihmb.Location = New System.Drawing.Point(11, 221)
        Me.chb_Rihmb.Name = "chb_Rihmb"
        Me.chb_Rihmb.Size = New System.Drawing.Size(161, 17)
        Me.chb_Rihmb.TabIndex = 13
        Me.chb_Rihmb.Text = "Ruf im Hold Modus belassen"
        Me.chb_Rihmb.UseVisualStyleBackColor = True
        '
        'chb_Azvw
        '
        Me.chb_Azvw.AutoSize = True
        Me.chb_Azvw.Location = New System.Drawing.Point(11, 198)
        Me.chb_Azvw.Name = "chb_Azvw"
        Me.chb_Azvw.Size = New System.Drawing.Size(167, 17)
        Me.chb_Azvw.TabIndex = 12
        Me.chb_Azvw.Text = "Auf zweite Verbindung warten"
        Me.chb_Azvw.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 174)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Telefonanlage:"
        '
        'cmb_Telefonanlage
        '
        Me.cmb_Telefonanlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Telefonanlage.FormattingEnabled = True
        Me.cmb_Telefonanlage.Items.AddRange(New Object() {"Standard", "Agfeo AS32", "Agfeo AS40", "Agfeo AS40P", "Elmeg", "variabel"})
        Me.cmb_Telefonanlage.Location = New System.Drawing.Point(95, 171)
        Me.cmb_Telefonanlage.Name = "cmb_Telefonanlage"
        Me.cmb_Telefonanlage.Size = New System.Drawing.Size(121, 21)
        Me.cmb_Telefonanlage.TabIndex = 10
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(60, 345)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(75, 23)
        Me.btn_Save.TabIndex = 15
        Me.btn_Save.Text = "Speichern"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(141, 345)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(75, 23)
        Me.btn_Close.TabIndex = 16
        Me.btn_Close.Text = "Beenden"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Bitte wählen Sie ihr David-TLD\Common Ordner aus."
        '
        'btn_Script
        '
        Me.btn_Script.Location = New System.Drawing.Point(11, 316)
        Me.btn_Script.Name = "btn_Script"
        Me.btn_Script.Size = New System.Drawing.Size(205, 23)
        Me.btn_Script.TabIndex = 17
        Me.btn_Script.Text = "Script installieren"
        Me.btn_Script.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(228, 138)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(228, 371)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btn_Script)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.gb_Verbindungsart)
        Me.Controls.Add(Me.chb_Rihmb)
        Me.Controls.Add(Me.chb_Azvw)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb_Telefonanlage)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuanoVan Connect"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.gb_Verbindungsart.ResumeLayout(False)
        Me.gb_Verbindungsart.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PfadWechselnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gb_Verbindungsart As System.Windows.Forms.GroupBox
    Friend WithEvents rdb_ctp2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdb_ctp1 As System.Windows.Forms.RadioButton
    Friend WithEvents chb_Rihmb As System.Windows.Forms.CheckBox
    Friend WithEvents chb_Azvw As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_Telefonanlage As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_Script As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
