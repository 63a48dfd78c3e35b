<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Analyse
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
        Me.L_Filename = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TXT_Wert = New System.Windows.Forms.TextBox()
        Me.TXT_X_Pos = New System.Windows.Forms.Label()
        Me.TXT_Y_Pos = New System.Windows.Forms.Label()
        Me.TXT_Color = New System.Windows.Forms.Label()
        Me.W_Bild = New System.Windows.Forms.PictureBox()
        Me.B_Start = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txt_Status = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TXT_Step = New System.Windows.Forms.ComboBox()
        CType(Me.W_Bild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'L_Filename
        '
        Me.L_Filename.AutoSize = True
        Me.L_Filename.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Filename.Location = New System.Drawing.Point(8, 9)
        Me.L_Filename.Name = "L_Filename"
        Me.L_Filename.Size = New System.Drawing.Size(65, 17)
        Me.L_Filename.TabIndex = 0
        Me.L_Filename.Text = "Filename"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "X-Pos:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Y-Pos:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Color:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Wert:"
        '
        'TXT_Wert
        '
        Me.TXT_Wert.Location = New System.Drawing.Point(50, 137)
        Me.TXT_Wert.Name = "TXT_Wert"
        Me.TXT_Wert.Size = New System.Drawing.Size(76, 20)
        Me.TXT_Wert.TabIndex = 5
        '
        'TXT_X_Pos
        '
        Me.TXT_X_Pos.AutoSize = True
        Me.TXT_X_Pos.Location = New System.Drawing.Point(47, 41)
        Me.TXT_X_Pos.Name = "TXT_X_Pos"
        Me.TXT_X_Pos.Size = New System.Drawing.Size(13, 13)
        Me.TXT_X_Pos.TabIndex = 6
        Me.TXT_X_Pos.Text = "0"
        '
        'TXT_Y_Pos
        '
        Me.TXT_Y_Pos.AutoSize = True
        Me.TXT_Y_Pos.Location = New System.Drawing.Point(47, 68)
        Me.TXT_Y_Pos.Name = "TXT_Y_Pos"
        Me.TXT_Y_Pos.Size = New System.Drawing.Size(13, 13)
        Me.TXT_Y_Pos.TabIndex = 7
        Me.TXT_Y_Pos.Text = "0"
        '
        'TXT_Color
        '
        Me.TXT_Color.AutoSize = True
        Me.TXT_Color.Location = New System.Drawing.Point(47, 92)
        Me.TXT_Color.Name = "TXT_Color"
        Me.TXT_Color.Size = New System.Drawing.Size(43, 13)
        Me.TXT_Color.TabIndex = 8
        Me.TXT_Color.Text = "000000"
        '
        'W_Bild
        '
        Me.W_Bild.Location = New System.Drawing.Point(148, 39)
        Me.W_Bild.Name = "W_Bild"
        Me.W_Bild.Size = New System.Drawing.Size(500, 500)
        Me.W_Bild.TabIndex = 9
        Me.W_Bild.TabStop = False
        '
        'B_Start
        '
        Me.B_Start.Location = New System.Drawing.Point(16, 213)
        Me.B_Start.Name = "B_Start"
        Me.B_Start.Size = New System.Drawing.Size(109, 24)
        Me.B_Start.TabIndex = 10
        Me.B_Start.Text = "Start"
        Me.B_Start.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(1, 492)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(141, 23)
        Me.ProgressBar1.TabIndex = 12
        '
        'txt_Status
        '
        Me.txt_Status.AutoSize = True
        Me.txt_Status.Location = New System.Drawing.Point(8, 518)
        Me.txt_Status.Name = "txt_Status"
        Me.txt_Status.Size = New System.Drawing.Size(37, 13)
        Me.txt_Status.TabIndex = 11
        Me.txt_Status.Text = "Status"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Step"
        '
        'TXT_Step
        '
        Me.TXT_Step.FormattingEnabled = True
        Me.TXT_Step.Items.AddRange(New Object() {"1", "2", "4", "8", "16"})
        Me.TXT_Step.Location = New System.Drawing.Point(48, 108)
        Me.TXT_Step.Name = "TXT_Step"
        Me.TXT_Step.Size = New System.Drawing.Size(77, 21)
        Me.TXT_Step.TabIndex = 14
        Me.TXT_Step.Text = "2"
        '
        'Analyse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 565)
        Me.Controls.Add(Me.TXT_Step)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.txt_Status)
        Me.Controls.Add(Me.B_Start)
        Me.Controls.Add(Me.W_Bild)
        Me.Controls.Add(Me.TXT_Color)
        Me.Controls.Add(Me.TXT_Y_Pos)
        Me.Controls.Add(Me.TXT_X_Pos)
        Me.Controls.Add(Me.TXT_Wert)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.L_Filename)
        Me.Name = "Analyse"
        Me.Text = "Analyse"
        CType(Me.W_Bild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_Filename As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TXT_Wert As TextBox
    Friend WithEvents TXT_X_Pos As Label
    Friend WithEvents TXT_Y_Pos As Label
    Friend WithEvents TXT_Color As Label
    Friend WithEvents W_Bild As PictureBox
    Friend WithEvents B_Start As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents txt_Status As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TXT_Step As ComboBox
End Class
