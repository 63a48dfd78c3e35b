<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Export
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
        Me.DateTimeStart = New System.Windows.Forms.DateTimePicker()
        Me.ButtExport = New System.Windows.Forms.Button()
        Me.Heute_Radio = New System.Windows.Forms.RadioButton()
        Me.Last_day_Radio = New System.Windows.Forms.RadioButton()
        Me.Range_Radio = New System.Windows.Forms.RadioButton()
        Me.All_Radio = New System.Windows.Forms.RadioButton()
        Me.DateTimeEnd = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Max_Scheiben_txt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Stand_von_txt = New System.Windows.Forms.TextBox()
        Me.Stand_bis_txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Anz_Schuss_txt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'DateTimeStart
        '
        Me.DateTimeStart.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.DateTimeStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeStart.Location = New System.Drawing.Point(41, 126)
        Me.DateTimeStart.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.DateTimeStart.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateTimeStart.Name = "DateTimeStart"
        Me.DateTimeStart.Size = New System.Drawing.Size(151, 20)
        Me.DateTimeStart.TabIndex = 0
        '
        'ButtExport
        '
        Me.ButtExport.Location = New System.Drawing.Point(12, 282)
        Me.ButtExport.Name = "ButtExport"
        Me.ButtExport.Size = New System.Drawing.Size(195, 37)
        Me.ButtExport.TabIndex = 2
        Me.ButtExport.Text = "Export"
        Me.ButtExport.UseVisualStyleBackColor = True
        '
        'Heute_Radio
        '
        Me.Heute_Radio.AutoSize = True
        Me.Heute_Radio.Checked = True
        Me.Heute_Radio.Location = New System.Drawing.Point(26, 46)
        Me.Heute_Radio.Name = "Heute_Radio"
        Me.Heute_Radio.Size = New System.Drawing.Size(54, 17)
        Me.Heute_Radio.TabIndex = 3
        Me.Heute_Radio.TabStop = True
        Me.Heute_Radio.Text = "Heute"
        Me.Heute_Radio.UseVisualStyleBackColor = True
        '
        'Last_day_Radio
        '
        Me.Last_day_Radio.AutoSize = True
        Me.Last_day_Radio.Location = New System.Drawing.Point(26, 69)
        Me.Last_day_Radio.Name = "Last_day_Radio"
        Me.Last_day_Radio.Size = New System.Drawing.Size(146, 17)
        Me.Last_day_Radio.TabIndex = 4
        Me.Last_day_Radio.Text = "Letzter Tag in Datenbank"
        Me.Last_day_Radio.UseVisualStyleBackColor = True
        '
        'Range_Radio
        '
        Me.Range_Radio.AutoSize = True
        Me.Range_Radio.Location = New System.Drawing.Point(25, 96)
        Me.Range_Radio.Name = "Range_Radio"
        Me.Range_Radio.Size = New System.Drawing.Size(117, 17)
        Me.Range_Radio.TabIndex = 5
        Me.Range_Radio.Text = "Definierter Zeitraum"
        Me.Range_Radio.UseVisualStyleBackColor = True
        '
        'All_Radio
        '
        Me.All_Radio.AutoSize = True
        Me.All_Radio.Location = New System.Drawing.Point(26, 23)
        Me.All_Radio.Name = "All_Radio"
        Me.All_Radio.Size = New System.Drawing.Size(42, 17)
        Me.All_Radio.TabIndex = 6
        Me.All_Radio.Text = "Alle"
        Me.All_Radio.UseVisualStyleBackColor = True
        '
        'DateTimeEnd
        '
        Me.DateTimeEnd.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.DateTimeEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeEnd.Location = New System.Drawing.Point(40, 156)
        Me.DateTimeEnd.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.DateTimeEnd.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.DateTimeEnd.Name = "DateTimeEnd"
        Me.DateTimeEnd.Size = New System.Drawing.Size(151, 20)
        Me.DateTimeEnd.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 187)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Maximale Scheiben:"
        '
        'Max_Scheiben_txt
        '
        Me.Max_Scheiben_txt.Location = New System.Drawing.Point(134, 183)
        Me.Max_Scheiben_txt.Name = "Max_Scheiben_txt"
        Me.Max_Scheiben_txt.Size = New System.Drawing.Size(58, 20)
        Me.Max_Scheiben_txt.TabIndex = 9
        Me.Max_Scheiben_txt.Text = "500"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Stand von:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Stand bis:"
        '
        'Stand_von_txt
        '
        Me.Stand_von_txt.Location = New System.Drawing.Point(134, 206)
        Me.Stand_von_txt.Name = "Stand_von_txt"
        Me.Stand_von_txt.Size = New System.Drawing.Size(58, 20)
        Me.Stand_von_txt.TabIndex = 12
        Me.Stand_von_txt.Text = "1"
        '
        'Stand_bis_txt
        '
        Me.Stand_bis_txt.Location = New System.Drawing.Point(134, 229)
        Me.Stand_bis_txt.Name = "Stand_bis_txt"
        Me.Stand_bis_txt.Size = New System.Drawing.Size(58, 20)
        Me.Stand_bis_txt.TabIndex = 13
        Me.Stand_bis_txt.Text = "240"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 255)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Anzahl Schuss:"
        '
        'Anz_Schuss_txt
        '
        Me.Anz_Schuss_txt.Location = New System.Drawing.Point(134, 252)
        Me.Anz_Schuss_txt.Name = "Anz_Schuss_txt"
        Me.Anz_Schuss_txt.Size = New System.Drawing.Size(57, 20)
        Me.Anz_Schuss_txt.TabIndex = 15
        Me.Anz_Schuss_txt.Text = "5"
        '
        'Export
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(249, 375)
        Me.Controls.Add(Me.Anz_Schuss_txt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Stand_bis_txt)
        Me.Controls.Add(Me.Stand_von_txt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Max_Scheiben_txt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimeEnd)
        Me.Controls.Add(Me.All_Radio)
        Me.Controls.Add(Me.Range_Radio)
        Me.Controls.Add(Me.Last_day_Radio)
        Me.Controls.Add(Me.Heute_Radio)
        Me.Controls.Add(Me.ButtExport)
        Me.Controls.Add(Me.DateTimeStart)
        Me.Name = "Export"
        Me.Text = "Export"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DateTimeStart As DateTimePicker
    Friend WithEvents ButtExport As Button
    Friend WithEvents Heute_Radio As RadioButton
    Friend WithEvents Last_day_Radio As RadioButton
    Friend WithEvents Range_Radio As RadioButton
    Friend WithEvents All_Radio As RadioButton
    Friend WithEvents DateTimeEnd As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents Max_Scheiben_txt As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Stand_von_txt As TextBox
    Friend WithEvents Stand_bis_txt As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Anz_Schuss_txt As TextBox
End Class
