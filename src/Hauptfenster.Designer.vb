<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hauptfenster
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Standauswahl = New System.Windows.Forms.ComboBox()
        Me.AnzSchuss = New System.Windows.Forms.ComboBox()
        Me.txt_Center = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bild = New System.Windows.Forms.PictureBox()
        Me.Filebox = New System.Windows.Forms.ComboBox()
        Me.Einlesen = New System.Windows.Forms.Button()
        Me.L_Name = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Sauswahl = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bgBild = New System.Windows.Forms.PictureBox()
        Me.txt_Center_sum = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Radio_Center = New System.Windows.Forms.RadioButton()
        Me.Radio_Best = New System.Windows.Forms.RadioButton()
        Me.Radio_all = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Menue = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Autorefresh_check = New System.Windows.Forms.CheckBox()
        Me.LastRead_label = New System.Windows.Forms.Label()
        Me.Autorefresh_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Status_Label = New System.Windows.Forms.Label()
        Me.InformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.Bild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bgBild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Standauswahl
        '
        Me.Standauswahl.FormattingEnabled = True
        Me.Standauswahl.Location = New System.Drawing.Point(13, 32)
        Me.Standauswahl.Name = "Standauswahl"
        Me.Standauswahl.Size = New System.Drawing.Size(139, 21)
        Me.Standauswahl.TabIndex = 0
        '
        'AnzSchuss
        '
        Me.AnzSchuss.FormattingEnabled = True
        Me.AnzSchuss.Location = New System.Drawing.Point(13, 121)
        Me.AnzSchuss.Name = "AnzSchuss"
        Me.AnzSchuss.Size = New System.Drawing.Size(137, 21)
        Me.AnzSchuss.TabIndex = 1
        '
        'txt_Center
        '
        Me.txt_Center.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Center.Location = New System.Drawing.Point(11, 535)
        Me.txt_Center.Name = "txt_Center"
        Me.txt_Center.Size = New System.Drawing.Size(761, 23)
        Me.txt_Center.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 519)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Einzelwerte"
        '
        'Bild
        '
        Me.Bild.InitialImage = Nothing
        Me.Bild.Location = New System.Drawing.Point(212, 30)
        Me.Bild.Name = "Bild"
        Me.Bild.Size = New System.Drawing.Size(500, 500)
        Me.Bild.TabIndex = 4
        Me.Bild.TabStop = False
        '
        'Filebox
        '
        Me.Filebox.FormattingEnabled = True
        Me.Filebox.Location = New System.Drawing.Point(14, 163)
        Me.Filebox.Name = "Filebox"
        Me.Filebox.Size = New System.Drawing.Size(135, 21)
        Me.Filebox.TabIndex = 5
        '
        'Einlesen
        '
        Me.Einlesen.Location = New System.Drawing.Point(11, 399)
        Me.Einlesen.Name = "Einlesen"
        Me.Einlesen.Size = New System.Drawing.Size(82, 25)
        Me.Einlesen.TabIndex = 6
        Me.Einlesen.Text = "Einlesen"
        Me.Einlesen.UseVisualStyleBackColor = True
        '
        'L_Name
        '
        Me.L_Name.AutoSize = True
        Me.L_Name.Location = New System.Drawing.Point(10, 472)
        Me.L_Name.Name = "L_Name"
        Me.L_Name.Size = New System.Drawing.Size(35, 13)
        Me.L_Name.TabIndex = 7
        Me.L_Name.Text = "Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Anzahl Schuss"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Datei"
        '
        'Sauswahl
        '
        Me.Sauswahl.FormattingEnabled = True
        Me.Sauswahl.Location = New System.Drawing.Point(13, 72)
        Me.Sauswahl.Name = "Sauswahl"
        Me.Sauswahl.Size = New System.Drawing.Size(137, 21)
        Me.Sauswahl.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Scheiben zurück"
        '
        'bgBild
        '
        Me.bgBild.Location = New System.Drawing.Point(248, 8)
        Me.bgBild.Name = "bgBild"
        Me.bgBild.Size = New System.Drawing.Size(500, 500)
        Me.bgBild.TabIndex = 13
        Me.bgBild.TabStop = False
        Me.bgBild.Visible = False
        '
        'txt_Center_sum
        '
        Me.txt_Center_sum.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Center_sum.Location = New System.Drawing.Point(11, 354)
        Me.txt_Center_sum.Name = "txt_Center_sum"
        Me.txt_Center_sum.Size = New System.Drawing.Size(82, 30)
        Me.txt_Center_sum.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 338)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Summe"
        '
        'Radio_Center
        '
        Me.Radio_Center.AutoSize = True
        Me.Radio_Center.Checked = True
        Me.Radio_Center.Location = New System.Drawing.Point(14, 217)
        Me.Radio_Center.Name = "Radio_Center"
        Me.Radio_Center.Size = New System.Drawing.Size(88, 17)
        Me.Radio_Center.TabIndex = 16
        Me.Radio_Center.TabStop = True
        Me.Radio_Center.Text = "Center Werte"
        Me.Radio_Center.UseVisualStyleBackColor = True
        '
        'Radio_Best
        '
        Me.Radio_Best.AutoSize = True
        Me.Radio_Best.Location = New System.Drawing.Point(14, 239)
        Me.Radio_Best.Name = "Radio_Best"
        Me.Radio_Best.Size = New System.Drawing.Size(84, 17)
        Me.Radio_Best.TabIndex = 17
        Me.Radio_Best.Text = "Beste Werte"
        Me.Radio_Best.UseVisualStyleBackColor = True
        '
        'Radio_all
        '
        Me.Radio_all.AutoSize = True
        Me.Radio_all.Location = New System.Drawing.Point(13, 262)
        Me.Radio_all.Name = "Radio_all"
        Me.Radio_all.Size = New System.Drawing.Size(74, 17)
        Me.Radio_all.TabIndex = 18
        Me.Radio_all.TabStop = True
        Me.Radio_all.Text = "Alle Werte"
        Me.Radio_all.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menue})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Menue
        '
        Me.Menue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungToolStripMenuItem, Me.ExportToolStripMenuItem, Me.InformationToolStripMenuItem})
        Me.Menue.Name = "Menue"
        Me.Menue.Size = New System.Drawing.Size(50, 20)
        Me.Menue.Text = "Menü"
        '
        'EinstellungToolStripMenuItem
        '
        Me.EinstellungToolStripMenuItem.Name = "EinstellungToolStripMenuItem"
        Me.EinstellungToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EinstellungToolStripMenuItem.Text = "Einstellung"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'Autorefresh_check
        '
        Me.Autorefresh_check.AutoSize = True
        Me.Autorefresh_check.Location = New System.Drawing.Point(13, 430)
        Me.Autorefresh_check.Name = "Autorefresh_check"
        Me.Autorefresh_check.Size = New System.Drawing.Size(80, 17)
        Me.Autorefresh_check.TabIndex = 20
        Me.Autorefresh_check.Text = "Autorefresh"
        Me.Autorefresh_check.UseVisualStyleBackColor = True
        '
        'LastRead_label
        '
        Me.LastRead_label.AutoSize = True
        Me.LastRead_label.Location = New System.Drawing.Point(10, 495)
        Me.LastRead_label.Name = "LastRead_label"
        Me.LastRead_label.Size = New System.Drawing.Size(106, 13)
        Me.LastRead_label.TabIndex = 21
        Me.LastRead_label.Text = "Kein Schuss gelesen"
        '
        'Autorefresh_Timer
        '
        Me.Autorefresh_Timer.Interval = 1000
        '
        'Status_Label
        '
        Me.Status_Label.AutoSize = True
        Me.Status_Label.Location = New System.Drawing.Point(10, 459)
        Me.Status_Label.Name = "Status_Label"
        Me.Status_Label.Size = New System.Drawing.Size(0, 13)
        Me.Status_Label.TabIndex = 22
        '
        'InformationToolStripMenuItem
        '
        Me.InformationToolStripMenuItem.Name = "InformationToolStripMenuItem"
        Me.InformationToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.InformationToolStripMenuItem.Text = "Information"
        '
        'Hauptfenster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.Status_Label)
        Me.Controls.Add(Me.LastRead_label)
        Me.Controls.Add(Me.Autorefresh_check)
        Me.Controls.Add(Me.Radio_all)
        Me.Controls.Add(Me.Radio_Best)
        Me.Controls.Add(Me.Radio_Center)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_Center_sum)
        Me.Controls.Add(Me.bgBild)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Sauswahl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.L_Name)
        Me.Controls.Add(Me.Einlesen)
        Me.Controls.Add(Me.Filebox)
        Me.Controls.Add(Me.Bild)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_Center)
        Me.Controls.Add(Me.AnzSchuss)
        Me.Controls.Add(Me.Standauswahl)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Hauptfenster"
        Me.Text = "Fun-Shoot"
        CType(Me.Bild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bgBild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Standauswahl As ComboBox
    Friend WithEvents AnzSchuss As ComboBox
    Friend WithEvents txt_Center As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Bild As PictureBox
    Friend WithEvents Filebox As ComboBox
    Friend WithEvents Einlesen As Button
    Friend WithEvents L_Name As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Sauswahl As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents bgBild As PictureBox
    Friend WithEvents txt_Center_sum As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Radio_Center As RadioButton
    Friend WithEvents Radio_Best As RadioButton
    Friend WithEvents Radio_all As RadioButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents Menue As ToolStripMenuItem
    Friend WithEvents EinstellungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Autorefresh_check As CheckBox
    Friend WithEvents LastRead_label As Label
    Friend WithEvents Autorefresh_Timer As Timer
    Friend WithEvents Status_Label As Label
    Friend WithEvents InformationToolStripMenuItem As ToolStripMenuItem
End Class
