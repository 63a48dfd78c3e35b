<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen))
        Me.ABild1 = New System.Windows.Forms.TextBox()
        Me.ABild2 = New System.Windows.Forms.TextBox()
        Me.ABild3 = New System.Windows.Forms.TextBox()
        Me.ABild4 = New System.Windows.Forms.TextBox()
        Me.ABild5 = New System.Windows.Forms.TextBox()
        Me.ABild6 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WBild1 = New System.Windows.Forms.TextBox()
        Me.WBild2 = New System.Windows.Forms.TextBox()
        Me.WBild3 = New System.Windows.Forms.TextBox()
        Me.WBild4 = New System.Windows.Forms.TextBox()
        Me.WBild5 = New System.Windows.Forms.TextBox()
        Me.WBild6 = New System.Windows.Forms.TextBox()
        Me.FBA1 = New System.Windows.Forms.Button()
        Me.FBA2 = New System.Windows.Forms.Button()
        Me.FBA3 = New System.Windows.Forms.Button()
        Me.FBA4 = New System.Windows.Forms.Button()
        Me.FBA5 = New System.Windows.Forms.Button()
        Me.FBA6 = New System.Windows.Forms.Button()
        Me.FBW1 = New System.Windows.Forms.Button()
        Me.FBW2 = New System.Windows.Forms.Button()
        Me.FBW3 = New System.Windows.Forms.Button()
        Me.FBW4 = New System.Windows.Forms.Button()
        Me.FBW5 = New System.Windows.Forms.Button()
        Me.FBW6 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KEB1 = New System.Windows.Forms.Button()
        Me.KEB2 = New System.Windows.Forms.Button()
        Me.KEB4 = New System.Windows.Forms.Button()
        Me.KEB5 = New System.Windows.Forms.Button()
        Me.KEB6 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Standauswahl = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AnzSchuss = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Filebox = New System.Windows.Forms.ComboBox()
        Me.KEB3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ABild1
        '
        Me.ABild1.Location = New System.Drawing.Point(30, 39)
        Me.ABild1.Name = "ABild1"
        Me.ABild1.Size = New System.Drawing.Size(201, 20)
        Me.ABild1.TabIndex = 0
        '
        'ABild2
        '
        Me.ABild2.Location = New System.Drawing.Point(30, 65)
        Me.ABild2.Name = "ABild2"
        Me.ABild2.Size = New System.Drawing.Size(201, 20)
        Me.ABild2.TabIndex = 1
        '
        'ABild3
        '
        Me.ABild3.Location = New System.Drawing.Point(30, 91)
        Me.ABild3.Name = "ABild3"
        Me.ABild3.Size = New System.Drawing.Size(201, 20)
        Me.ABild3.TabIndex = 2
        '
        'ABild4
        '
        Me.ABild4.Location = New System.Drawing.Point(30, 117)
        Me.ABild4.Name = "ABild4"
        Me.ABild4.Size = New System.Drawing.Size(201, 20)
        Me.ABild4.TabIndex = 3
        '
        'ABild5
        '
        Me.ABild5.Location = New System.Drawing.Point(30, 143)
        Me.ABild5.Name = "ABild5"
        Me.ABild5.Size = New System.Drawing.Size(201, 20)
        Me.ABild5.TabIndex = 4
        '
        'ABild6
        '
        Me.ABild6.Location = New System.Drawing.Point(30, 169)
        Me.ABild6.Name = "ABild6"
        Me.ABild6.Size = New System.Drawing.Size(201, 20)
        Me.ABild6.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(75, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Angezeiges Bild"
        '
        'WBild1
        '
        Me.WBild1.Location = New System.Drawing.Point(269, 39)
        Me.WBild1.Name = "WBild1"
        Me.WBild1.Size = New System.Drawing.Size(201, 20)
        Me.WBild1.TabIndex = 7
        '
        'WBild2
        '
        Me.WBild2.Location = New System.Drawing.Point(269, 65)
        Me.WBild2.Name = "WBild2"
        Me.WBild2.Size = New System.Drawing.Size(201, 20)
        Me.WBild2.TabIndex = 8
        '
        'WBild3
        '
        Me.WBild3.Location = New System.Drawing.Point(269, 91)
        Me.WBild3.Name = "WBild3"
        Me.WBild3.Size = New System.Drawing.Size(201, 20)
        Me.WBild3.TabIndex = 9
        '
        'WBild4
        '
        Me.WBild4.Location = New System.Drawing.Point(269, 117)
        Me.WBild4.Name = "WBild4"
        Me.WBild4.Size = New System.Drawing.Size(201, 20)
        Me.WBild4.TabIndex = 10
        '
        'WBild5
        '
        Me.WBild5.Location = New System.Drawing.Point(269, 143)
        Me.WBild5.Name = "WBild5"
        Me.WBild5.Size = New System.Drawing.Size(201, 20)
        Me.WBild5.TabIndex = 11
        '
        'WBild6
        '
        Me.WBild6.Location = New System.Drawing.Point(269, 169)
        Me.WBild6.Name = "WBild6"
        Me.WBild6.Size = New System.Drawing.Size(201, 20)
        Me.WBild6.TabIndex = 12
        '
        'FBA1
        '
        Me.FBA1.Image = CType(resources.GetObject("FBA1.Image"), System.Drawing.Image)
        Me.FBA1.Location = New System.Drawing.Point(237, 40)
        Me.FBA1.Name = "FBA1"
        Me.FBA1.Size = New System.Drawing.Size(21, 18)
        Me.FBA1.TabIndex = 13
        Me.FBA1.UseVisualStyleBackColor = True
        '
        'FBA2
        '
        Me.FBA2.Image = CType(resources.GetObject("FBA2.Image"), System.Drawing.Image)
        Me.FBA2.Location = New System.Drawing.Point(237, 65)
        Me.FBA2.Name = "FBA2"
        Me.FBA2.Size = New System.Drawing.Size(21, 18)
        Me.FBA2.TabIndex = 14
        Me.FBA2.UseVisualStyleBackColor = True
        '
        'FBA3
        '
        Me.FBA3.Image = CType(resources.GetObject("FBA3.Image"), System.Drawing.Image)
        Me.FBA3.Location = New System.Drawing.Point(237, 89)
        Me.FBA3.Name = "FBA3"
        Me.FBA3.Size = New System.Drawing.Size(21, 18)
        Me.FBA3.TabIndex = 15
        Me.FBA3.UseVisualStyleBackColor = True
        '
        'FBA4
        '
        Me.FBA4.Image = CType(resources.GetObject("FBA4.Image"), System.Drawing.Image)
        Me.FBA4.Location = New System.Drawing.Point(237, 117)
        Me.FBA4.Name = "FBA4"
        Me.FBA4.Size = New System.Drawing.Size(21, 18)
        Me.FBA4.TabIndex = 16
        Me.FBA4.UseVisualStyleBackColor = True
        '
        'FBA5
        '
        Me.FBA5.Image = CType(resources.GetObject("FBA5.Image"), System.Drawing.Image)
        Me.FBA5.Location = New System.Drawing.Point(237, 143)
        Me.FBA5.Name = "FBA5"
        Me.FBA5.Size = New System.Drawing.Size(21, 18)
        Me.FBA5.TabIndex = 17
        Me.FBA5.UseVisualStyleBackColor = True
        '
        'FBA6
        '
        Me.FBA6.Image = CType(resources.GetObject("FBA6.Image"), System.Drawing.Image)
        Me.FBA6.Location = New System.Drawing.Point(237, 171)
        Me.FBA6.Name = "FBA6"
        Me.FBA6.Size = New System.Drawing.Size(21, 18)
        Me.FBA6.TabIndex = 18
        Me.FBA6.UseVisualStyleBackColor = True
        '
        'FBW1
        '
        Me.FBW1.Image = CType(resources.GetObject("FBW1.Image"), System.Drawing.Image)
        Me.FBW1.Location = New System.Drawing.Point(476, 39)
        Me.FBW1.Name = "FBW1"
        Me.FBW1.Size = New System.Drawing.Size(21, 18)
        Me.FBW1.TabIndex = 19
        Me.FBW1.UseVisualStyleBackColor = True
        '
        'FBW2
        '
        Me.FBW2.Image = CType(resources.GetObject("FBW2.Image"), System.Drawing.Image)
        Me.FBW2.Location = New System.Drawing.Point(476, 63)
        Me.FBW2.Name = "FBW2"
        Me.FBW2.Size = New System.Drawing.Size(21, 18)
        Me.FBW2.TabIndex = 20
        Me.FBW2.UseVisualStyleBackColor = True
        '
        'FBW3
        '
        Me.FBW3.Image = CType(resources.GetObject("FBW3.Image"), System.Drawing.Image)
        Me.FBW3.Location = New System.Drawing.Point(476, 93)
        Me.FBW3.Name = "FBW3"
        Me.FBW3.Size = New System.Drawing.Size(21, 18)
        Me.FBW3.TabIndex = 21
        Me.FBW3.UseVisualStyleBackColor = True
        '
        'FBW4
        '
        Me.FBW4.Image = CType(resources.GetObject("FBW4.Image"), System.Drawing.Image)
        Me.FBW4.Location = New System.Drawing.Point(476, 119)
        Me.FBW4.Name = "FBW4"
        Me.FBW4.Size = New System.Drawing.Size(21, 18)
        Me.FBW4.TabIndex = 22
        Me.FBW4.UseVisualStyleBackColor = True
        '
        'FBW5
        '
        Me.FBW5.Image = CType(resources.GetObject("FBW5.Image"), System.Drawing.Image)
        Me.FBW5.Location = New System.Drawing.Point(476, 143)
        Me.FBW5.Name = "FBW5"
        Me.FBW5.Size = New System.Drawing.Size(21, 18)
        Me.FBW5.TabIndex = 23
        Me.FBW5.UseVisualStyleBackColor = True
        '
        'FBW6
        '
        Me.FBW6.Image = CType(resources.GetObject("FBW6.Image"), System.Drawing.Image)
        Me.FBW6.Location = New System.Drawing.Point(476, 171)
        Me.FBW6.Name = "FBW6"
        Me.FBW6.Size = New System.Drawing.Size(21, 18)
        Me.FBW6.TabIndex = 24
        Me.FBW6.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(335, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Wertungsbild"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(491, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Wertungskonfiguration"
        '
        'KEB1
        '
        Me.KEB1.Location = New System.Drawing.Point(526, 39)
        Me.KEB1.Name = "KEB1"
        Me.KEB1.Size = New System.Drawing.Size(78, 22)
        Me.KEB1.TabIndex = 27
        Me.KEB1.Text = "Erzeugen"
        Me.KEB1.UseVisualStyleBackColor = True
        '
        'KEB2
        '
        Me.KEB2.Location = New System.Drawing.Point(526, 63)
        Me.KEB2.Name = "KEB2"
        Me.KEB2.Size = New System.Drawing.Size(78, 22)
        Me.KEB2.TabIndex = 28
        Me.KEB2.Text = "Erzeugen"
        Me.KEB2.UseVisualStyleBackColor = True
        '
        'KEB4
        '
        Me.KEB4.Location = New System.Drawing.Point(526, 117)
        Me.KEB4.Name = "KEB4"
        Me.KEB4.Size = New System.Drawing.Size(78, 22)
        Me.KEB4.TabIndex = 30
        Me.KEB4.Text = "Erzeugen"
        Me.KEB4.UseVisualStyleBackColor = True
        '
        'KEB5
        '
        Me.KEB5.Location = New System.Drawing.Point(526, 142)
        Me.KEB5.Name = "KEB5"
        Me.KEB5.Size = New System.Drawing.Size(78, 19)
        Me.KEB5.TabIndex = 31
        Me.KEB5.Text = "Erzeugen"
        Me.KEB5.UseVisualStyleBackColor = True
        '
        'KEB6
        '
        Me.KEB6.Location = New System.Drawing.Point(526, 169)
        Me.KEB6.Name = "KEB6"
        Me.KEB6.Size = New System.Drawing.Size(78, 19)
        Me.KEB6.TabIndex = 32
        Me.KEB6.Text = "Erzeugen"
        Me.KEB6.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Vorauswahl Stand:"
        '
        'Standauswahl
        '
        Me.Standauswahl.FormattingEnabled = True
        Me.Standauswahl.Location = New System.Drawing.Point(145, 222)
        Me.Standauswahl.Name = "Standauswahl"
        Me.Standauswahl.Size = New System.Drawing.Size(86, 21)
        Me.Standauswahl.TabIndex = 34
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 252)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Anzahl Schuss:"
        '
        'AnzSchuss
        '
        Me.AnzSchuss.FormattingEnabled = True
        Me.AnzSchuss.Location = New System.Drawing.Point(145, 249)
        Me.AnzSchuss.Name = "AnzSchuss"
        Me.AnzSchuss.Size = New System.Drawing.Size(86, 21)
        Me.AnzSchuss.TabIndex = 36
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 199)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Vorauswahl Bild:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "3"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "4"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "5"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 174)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "6"
        '
        'Filebox
        '
        Me.Filebox.FormattingEnabled = True
        Me.Filebox.Location = New System.Drawing.Point(145, 196)
        Me.Filebox.Name = "Filebox"
        Me.Filebox.Size = New System.Drawing.Size(86, 21)
        Me.Filebox.TabIndex = 44
        '
        'KEB3
        '
        Me.KEB3.Location = New System.Drawing.Point(526, 89)
        Me.KEB3.Name = "KEB3"
        Me.KEB3.Size = New System.Drawing.Size(78, 22)
        Me.KEB3.TabIndex = 45
        Me.KEB3.Text = "Erzeugen"
        Me.KEB3.UseVisualStyleBackColor = True
        '
        'Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 290)
        Me.Controls.Add(Me.KEB3)
        Me.Controls.Add(Me.Filebox)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.AnzSchuss)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Standauswahl)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.KEB6)
        Me.Controls.Add(Me.KEB5)
        Me.Controls.Add(Me.KEB4)
        Me.Controls.Add(Me.KEB2)
        Me.Controls.Add(Me.KEB1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FBW6)
        Me.Controls.Add(Me.FBW5)
        Me.Controls.Add(Me.FBW4)
        Me.Controls.Add(Me.FBW3)
        Me.Controls.Add(Me.FBW2)
        Me.Controls.Add(Me.FBW1)
        Me.Controls.Add(Me.FBA6)
        Me.Controls.Add(Me.FBA5)
        Me.Controls.Add(Me.FBA4)
        Me.Controls.Add(Me.FBA3)
        Me.Controls.Add(Me.FBA2)
        Me.Controls.Add(Me.FBA1)
        Me.Controls.Add(Me.WBild6)
        Me.Controls.Add(Me.WBild5)
        Me.Controls.Add(Me.WBild4)
        Me.Controls.Add(Me.WBild3)
        Me.Controls.Add(Me.WBild2)
        Me.Controls.Add(Me.WBild1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ABild6)
        Me.Controls.Add(Me.ABild5)
        Me.Controls.Add(Me.ABild4)
        Me.Controls.Add(Me.ABild3)
        Me.Controls.Add(Me.ABild2)
        Me.Controls.Add(Me.ABild1)
        Me.Name = "Einstellungen"
        Me.Text = "Einstellungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ABild1 As System.Windows.Forms.TextBox
    Friend WithEvents ABild2 As System.Windows.Forms.TextBox
    Friend WithEvents ABild3 As System.Windows.Forms.TextBox
    Friend WithEvents ABild4 As System.Windows.Forms.TextBox
    Friend WithEvents ABild5 As System.Windows.Forms.TextBox
    Friend WithEvents ABild6 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents WBild1 As System.Windows.Forms.TextBox
    Friend WithEvents WBild2 As System.Windows.Forms.TextBox
    Friend WithEvents WBild3 As System.Windows.Forms.TextBox
    Friend WithEvents WBild4 As System.Windows.Forms.TextBox
    Friend WithEvents WBild5 As System.Windows.Forms.TextBox
    Friend WithEvents WBild6 As System.Windows.Forms.TextBox
    Friend WithEvents FBA1 As System.Windows.Forms.Button
    Friend WithEvents FBA2 As System.Windows.Forms.Button
    Friend WithEvents FBA3 As System.Windows.Forms.Button
    Friend WithEvents FBA4 As System.Windows.Forms.Button
    Friend WithEvents FBA5 As System.Windows.Forms.Button
    Friend WithEvents FBA6 As System.Windows.Forms.Button
    Friend WithEvents FBW1 As System.Windows.Forms.Button
    Friend WithEvents FBW2 As System.Windows.Forms.Button
    Friend WithEvents FBW3 As System.Windows.Forms.Button
    Friend WithEvents FBW4 As System.Windows.Forms.Button
    Friend WithEvents FBW5 As System.Windows.Forms.Button
    Friend WithEvents FBW6 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents KEB1 As System.Windows.Forms.Button
    Friend WithEvents KEB2 As System.Windows.Forms.Button
    Friend WithEvents KEB4 As System.Windows.Forms.Button
    Friend WithEvents KEB5 As System.Windows.Forms.Button
    Friend WithEvents KEB6 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Standauswahl As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AnzSchuss As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Filebox As System.Windows.Forms.ComboBox
    Friend WithEvents KEB3 As System.Windows.Forms.Button
End Class
