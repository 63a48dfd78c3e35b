Public Class Analyse

    Public iniFile As String
    Public wFile As String

    Dim colorHash As New Hashtable

    Private Sub Analyse_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    Private Sub B_Start_Click(sender As Object, e As EventArgs) Handles B_Start.Click
        ' No second run starts while this one waits for points.
        B_Start.Enabled = False
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 500
        Dim run As Integer
        Dim lauf As Integer
        Dim Canvas As Graphics
        Dim Panel_X, Panel_Y, width As Integer

        Canvas = W_Bild.CreateGraphics
        width = 10
        Dim brush As SolidBrush = New SolidBrush(Color.Red)
        Dim brush2 As SolidBrush = New SolidBrush(Color.Blue)

        Dim pen2 As Pen = New Pen(brush2)
        Dim pen As New Pen(brush)


        ' A path without a drive colon is taken as relative to the program folder, so the colour
        ' table lands beside the executable.
        If InStr(iniFile, ":") = 0 Then
            iniFile = Application.StartupPath & "\" & iniFile
        End If

        ' Pixels are read from this bitmap copy of the shown image, which is released at End
        ' Using.
        Using Bmp As New Bitmap(W_Bild.Image)
            Dim colour As Color = Bmp.GetPixel(1, 1)

            ' The combo text sets the grid spacing: "2" samples every second pixel in both
            ' directions. Less than 1 would never move on, so it becomes 1.
            If Val(TXT_Step.Text) < 1 Then TXT_Step.Text = "1"
            ' Only the part of the box that the image covers is sampled.
            For run = 0 To Math.Min(W_Bild.Width, Bmp.Width) - 1 Step Val(TXT_Step.Text)

                For lauf = 0 To Math.Min(W_Bild.Height, Bmp.Height) - 1 Step Val(TXT_Step.Text)
                    'Punktefarbe sammeln
                    colour = Bmp.GetPixel(run, lauf)
                    TXT_Color.Text = Color_cut(colour.Name)


                    ' Only colours not yet in the table get a marker and a prompt; a known colour
                    ' just shows its points.
                    If colorHash.ContainsKey(TXT_Color.Text) Then
                        'Farbe in Punktefarbe umwandeln
                        TXT_Wert.Text = Str(colorHash(TXT_Color.Text).ToString)
                    Else
                        TXT_X_Pos.Text = Str(run)
                        TXT_Y_Pos.Text = Str(lauf)
                        'Punkt setzen

                        Panel_X = run - width / 2
                        ' With width 10 a sample at (20,30) draws from (15,25), centring the ring
                        ' on the pixel.
                        Panel_Y = lauf - width / 2

                        Canvas.DrawEllipse(pen2, Panel_X, Panel_Y, width, width)
                        Canvas.DrawEllipse(pen, Panel_X + 1, Panel_Y + 1, width - 2, width - 2)

                        ' Val yields 0 for cancelled or non-numeric input, so such a colour is
                        ' stored with 0 points.
                        colorHash(TXT_Color.Text) = Val(InputBox("neue Farbe " & TXT_Color.Text & " gefunden", "Punkte Wert angeben", "0"))

                        BINI.WriteIni(iniFile, "Colors", TXT_Color.Text, colorHash(TXT_Color.Text).ToString)
                        W_Bild.Refresh()
                    End If
                Next
                ' Progress follows the column; Maximum 500 matches the 500-pixel box width.
                ProgressBar1.Value = run
                System.Windows.Forms.Application.DoEvents()
                ' A window closed meanwhile ends the run.
                If IsDisposed Then Exit Sub
            Next
        End Using
        Canvas.Dispose()
        pen.Dispose()
        pen2.Dispose()
        brush.Dispose()
        brush2.Dispose()
        B_Start.Enabled = True
        MsgBox("Analyse abgeschlossen")
    End Sub

    Public Sub p_load()
        colorHash.Clear()
        W_Bild.Image = Image.FromFile(wFile)
        W_Bild.Refresh()
    End Sub
End Class
