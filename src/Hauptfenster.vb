' Shows the latest shots on a chosen shooting lane over a target image and scores each shot by the
' colour under it. connect prepares the MySQL connections at load. Einlesen_Click runs from the
' button or the auto-refresh timer: it finds the chosen target, checks whether a newer hit exists,
' and if one does, clears the picture and fetches the latest hits. Each hit is drawn by draw_shoot
' and scored by get_center, get_best or get_all, depending on which radio button is checked.
' Scoring looks up the colour of a background pixel as a number in the image's ini file, caches it
' in colorHash, and adds it to txt_Center and the running total in txt_Center_sum.
Imports MySql.Data.MySqlClient

Public Class Hauptfenster
    Dim bgGraphics As Graphics
    Dim RootFolder$ = "C:\Daten\"
    Dim iniFile As String
    Dim Last_Shoot As Date
    ''' <summary>
    ''' Score of the last shot scored, set by the three scoring methods. It is 0 when the shot falls
    ''' outside the image.
    ''' </summary>
    Public Shootpoint As Int32
    ''' <summary>
    ''' Cache from a cut colour name to the value read from iniFile. Each colour is read from the
    ''' file only once, until another image row clears the cache.
    ''' </summary>
    Dim colorHash As New Hashtable
    ''' <summary>
    ''' Opened and closed around each read in Einlesen_Click.
    ''' </summary>
    Public ssmdb2 As New MySqlConnection
    Public ssmdb2_2 As New MySqlConnection


    ''' <summary>
    ''' Builds the same connection string for both connections and opens them once, so a wrong host
    ''' or login shows up as a message box at start-up instead of at the first read.
    ''' </summary>
    Public Sub connect()
        Dim MySQL_Database As String = "SSMDB2"
        Dim MySQL_Host As String = "192.168.10.200"
        ' The settings file may name another server; the address above stays the default.
        If INI.ReadIni("MySQL", "Host") <> "" Then MySQL_Host = INI.ReadIni("MySQL", "Host")
        Dim MySQL_Username As String = "meyton"
        Dim MySQL_Passwort As String = "<PASSWORD>"
        ' Closed first because its connection string is replaced on the next line.
        If Not ssmdb2 Is Nothing Then ssmdb2.Close()
        ' With pooling off, every Open in Einlesen_Click makes a new server connection instead of
        ' reusing a pooled one.
        ssmdb2.ConnectionString = String.Format("server={0}; user id={1}; password={2}; database={3}; pooling=false", MySQL_Host, MySQL_Username, MySQL_Passwort, MySQL_Database)
        ssmdb2_2.ConnectionString = String.Format("server={0}; user id={1}; password={2}; database={3}; pooling=false", MySQL_Host, MySQL_Username, MySQL_Passwort, MySQL_Database)

        Try
            ssmdb2.Open()
            ssmdb2_2.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ssmdb2.Close()
    End Sub

    ''' <summary>
    ''' Fills the selection lists, restores the saved choices and connects. Setting
    ''' Filebox.SelectedIndex raises SelectedValueChanged, which loads the images before any shot is
    ''' scored.
    ''' </summary>
    Private Sub Hauptfenster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i% = 1 To 150
            Standauswahl.Items.Add("Stand" & Str(i%))
        Next
        If INI.ReadIni("MainWin", "StandIndex") <> "" Then
            ' The saved value is a zero-based index, so a stored 4 in AnzSchuss selects the item
            ' "5". Val turns text that starts with no digits into 0.
            Standauswahl.SelectedIndex = Val(INI.ReadIni("MainWin", "StandIndex"))
        Else
            Standauswahl.SelectedIndex = 0
        End If

        For i% = 1 To 40
            AnzSchuss.Items.Add(Format(i%, "0"))
        Next
        If INI.ReadIni("MainWin", "AnzSchuss") <> "" Then
            AnzSchuss.SelectedIndex = Val(INI.ReadIni("MainWin", "AnzSchuss"))
        Else
            AnzSchuss.SelectedIndex = 0
        End If
        For i% = 1 To 6
            Filebox.Items.Add(Format(i%, "0"))
        Next
        If INI.ReadIni("MainWin", "Filebox") <> "" Then
            Filebox.SelectedIndex = Val(INI.ReadIni("MainWin", "Filebox"))
        Else
            Filebox.SelectedIndex = 0
        End If

        Sauswahl.Items.Add("1")
        Sauswahl.Items.Add("2")
        Sauswahl.Items.Add("3")
        Sauswahl.Items.Add("4")
        Sauswahl.Items.Add("5")
        Sauswahl.Items.Add("6")
        Sauswahl.Items.Add("7")
        Sauswahl.Items.Add("8")
        Sauswahl.Items.Add("9")
        Sauswahl.Items.Add("10")
        Sauswahl.Items.Add("11")
        Sauswahl.Items.Add("12")
        Sauswahl.Items.Add("13")
        Sauswahl.Items.Add("14")
        Sauswahl.Items.Add("15")
        ' Index 0 is "1", which makes Einlesen_Click use the newest target on the lane.
        Sauswahl.SelectedIndex = 0
        ' Shot coordinates are computed from Bild's size but read from bgBild's image, so the two
        ' images must line up and have the same size.
        bgBild.Top = Bild.Top
        bgBild.Left = Bild.Left
        ' Called before any read, because get_best and get_all iterate over circle_x and circle_y.
        create_search_pixel()
        connect()

    End Sub

    ''' <summary>
    ''' Switches to image pair number Filebox.Text. For "2", the paths come from the keys ABild2 and
    ''' WBild2 in the Files section.
    ''' </summary>
    Private Sub Filebox_SelectedValueChanged(sender As Object, e As EventArgs) Handles Filebox.SelectedValueChanged
        Dim old_Bild As Image = Bild.Image
        Dim old_bgBild As Image = bgBild.Image
        Bild.Image = Image.FromFile(INI.ReadIni("Files", "ABild" + Filebox.Text))
        bgBild.Image = Image.FromFile(INI.ReadIni("Files", "WBild" + Filebox.Text))
        ' The previous row's images are released once both new ones are loaded, so their files
        ' are no longer held.
        If old_Bild IsNot Nothing Then old_Bild.Dispose()
        If old_bgBild IsNot Nothing Then old_bgBild.Dispose()
        ' The colour table sits next to the background image, so "ring.bmp" uses "ring.bmp.ini".
        ' The cache is cleared because its values came from the previous table.
        iniFile = INI.ReadIni("Files", "WBild" + Filebox.Text) + ".ini"
        colorHash.Clear()

        ' A path without a drive colon is treated as relative to the program folder. For example,
        ' "ring.bmp.ini" becomes StartupPath\ring.bmp.ini.
        If InStr(iniFile, ":") = 0 Then
            iniFile = Application.StartupPath & "\" & iniFile
        End If

    End Sub
    ''' <summary>
    ''' Samples the background colour at each offset pair from circle_x and circle_y around the shot
    ''' and keeps the highest value found. If the samples give 8, 9 and 9, the shot counts 9.
    ''' </summary>
    Sub get_best(x As Integer, y As Integer) 'Verwendet Punkte rund um das zentrum (soll getroffenes Kreis als Vordergund erhalten)
        Dim c_x As Integer
        Dim c_y As Integer
        Dim tmp_color As String

        Dim tmp_val_max As Integer = 0

        Dim tmp_dic As New Hashtable

        ' Converts the shot from centre-based coordinates with y pointing up into pixel
        ' coordinates. On a 400 x 400 picture, x = 30 and y = 20 give pixel (230, 180). Assigning
        ' Width / 2 to an Integer rounds half to even.
        c_x = Bild.Width / 2 + x
        c_y = Bild.Height / 2 - y
        Status_Label.Text = ""

        ' A shot off the image scores nothing and leaves txt_Center and the total unchanged.
        If (c_x < 1) Or (c_x > Bild.Width) Or (c_y < 1) Or (c_y > Bild.Height) Then
            Status_Label.Text = "Schuss ausserhalb Bereich"
            Shootpoint = 0
            Exit Sub
        End If
        ' A Bitmap copy gives GetPixel access to the image. Using disposes the copy for each shot.
        Using bgb As New Bitmap(bgBild.Image)

            For i = 0 To Messpunkte
                ' Offsets that would land outside the picture are skipped, so a shot near the edge
                ' is scored from fewer samples.
                If (c_x + circle_x(i) > 0) And (c_x + circle_x(i) < Bild.Width) And (c_y + circle_y(i) > 0) And (c_y + circle_y(i) < Bild.Height) Then
                    ' Color_cut shapes the colour name into the form used as a key in the Colors
                    ' section of iniFile.
                    tmp_color = Color_cut(bgb.GetPixel(c_x + circle_x(i), c_y + circle_y(i)).Name)

                    If Not tmp_dic.ContainsKey(tmp_color) Then

                        If Not colorHash.ContainsKey(tmp_color) Then
                            colorHash(tmp_color) = BINI.ReadIni(iniFile, "Colors", tmp_color)
                        End If
                        If colorHash.ContainsKey(tmp_color) Then
                            ' Val turns a missing or non-numeric entry into 0, so unknown colours
                            ' never raise the maximum.
                            If Val(colorHash(tmp_color).ToString) > tmp_val_max Then tmp_val_max = colorHash(tmp_color).ToString
                        End If

                    End If
                End If
            Next

            Shootpoint = tmp_val_max

            If txt_Center.Text = "" Then
                ' Str puts a space before positive numbers. After a 10, a shot of 9 makes the text
                ' "10+ 9".
                txt_Center.Text = Str(tmp_val_max)
            Else
                txt_Center.Text = txt_Center.Text & "+" & Str(tmp_val_max)
            End If
            txt_Center_sum.Text = Str(Val(txt_Center_sum.Text) + tmp_val_max)
        End Using
    End Sub

    ''' <summary>
    ''' Like get_best, but adds up each distinct value found around the shot. Samples giving 1, 1,
    ''' 2, 1 and 3 produce the text "( 1+ 2+ 3)" and a score of 6.
    ''' </summary>
    Sub get_all(x As Integer, y As Integer)
        Dim c_x As Integer
        Dim c_y As Integer
        Dim tmp_color As String
        Dim tmp_val As Integer

        Dim tmp_val_set As Integer = 0

        Dim tmp_dic As New Hashtable
        Dim tmp_dic_res As New Hashtable
        ' (1+1+2+1+3)

        Dim tmp_set As String
        Dim tmp_de As DictionaryEntry

        c_x = Bild.Width / 2 + x
        c_y = Bild.Height / 2 - y
        Status_Label.Text = ""

        If (c_x < 1) Or (c_x > Bild.Width) Or (c_y < 1) Or (c_y > Bild.Height) Then
            Status_Label.Text = "Schuss ausserhalb Bereich"
            Shootpoint = 0
            Exit Sub
        End If
        Using bgb As New Bitmap(bgBild.Image)

            For i = 0 To Messpunkte
                If (c_x + circle_x(i) > 0) And (c_x + circle_x(i) < Bild.Width) And (c_y + circle_y(i) > 0) And (c_y + circle_y(i) < Bild.Height) Then
                    tmp_color = Color_cut(bgb.GetPixel(c_x + circle_x(i), c_y + circle_y(i)).Name)

                    If Not tmp_dic.ContainsKey(tmp_color) Then

                        If Not colorHash.ContainsKey(tmp_color) Then
                            colorHash(tmp_color) = BINI.ReadIni(iniFile, "Colors", tmp_color)
                        End If
                        If colorHash.ContainsKey(tmp_color) Then
                            tmp_val = Val(colorHash(tmp_color).ToString)

                            ' Keying by value means a value that appears in several colours is
                            ' counted only once.
                            If Not tmp_dic_res.ContainsKey(tmp_val) Then
                                tmp_dic_res(tmp_val) = tmp_val
                            End If
                        End If

                    End If
                End If
            Next


            tmp_set = "("
            ' Hashtable enumeration order is not defined, so the terms inside the brackets may
            ' appear in any order. The sum is the same either way.
            For Each tmp_de In tmp_dic_res

                If tmp_set = "(" Then
                    tmp_set &= Str(tmp_de.Value)
                Else
                    tmp_set &= "+" & Str(tmp_de.Value)
                End If
                tmp_val_set += tmp_de.Value

            Next

            Shootpoint = tmp_val_set
            tmp_set &= ")"

            If txt_Center.Text = "" Then
                txt_Center.Text = tmp_set
            Else
                txt_Center.Text = txt_Center.Text & "+" & tmp_set
            End If

            txt_Center_sum.Text = Str(Val(txt_Center_sum.Text) + tmp_val_set)
        End Using
    End Sub


    ''' <summary>
    ''' Scores only the single pixel under the shot centre, with no sampling around it.
    ''' </summary>
    Public Sub get_center(x As Integer, y As Integer)  '((x, y) Koordinaten des Schusspunktes von Mittelpunkt aus)

        Dim c_x As Integer
        Dim c_y As Integer
        Dim color_val As String

        Dim tmp_val As Integer

        c_x = Bild.Width / 2 + x
        c_y = Bild.Height / 2 - y
        Status_Label.Text = ""

        ' GetPixel takes x up to Width - 1 and y up to Height - 1, so a centre on Width or Height
        ' is outside.
        If (c_x < 1) Or (c_x >= Bild.Width) Or (c_y < 1) Or (c_y >= Bild.Height) Then
            Status_Label.Text = "Schuss ausserhalb Bereich"
            Shootpoint = 0
            Exit Sub
        End If

        Using bgb As New Bitmap(bgBild.Image)
            Dim test_color As Color
            ' The check above keeps c_x and c_y inside the bitmap, so GetPixel gets a valid
            ' position.
            test_color = bgb.GetPixel(c_x, c_y)

            color_val = Color_cut(test_color.Name)
            If Not colorHash.ContainsKey(color_val) Then
                colorHash(color_val) = BINI.ReadIni(iniFile, "Colors", color_val)
            End If
            If colorHash.ContainsKey(color_val) Then
                tmp_val = Val(colorHash(color_val).ToString)

                If txt_Center.Text = "" Then
                    txt_Center.Text = colorHash(color_val).ToString
                Else
                    txt_Center.Text = txt_Center.Text & "+" & colorHash(color_val).ToString
                End If
                txt_Center_sum.Text = Str(Val(txt_Center_sum.Text) + tmp_val)
            End If

        End Using
        ' tmp_val starts at 0, so a colour whose entry is not numeric scores 0.
        Shootpoint = tmp_val

    End Sub

    ''' <summary>
    ''' Paints a red dot with a blue outline at the shot position directly on Bild. With a
    ''' Durchmesser of 10 and c_x at 230, the circle starts at 225, so it is centred on the shot.
    ''' </summary>
    Public Sub draw_shoot(x As Integer, y As Integer)
        Dim brush = New System.Drawing.SolidBrush(Color.Red)

        Dim aPen = New System.Drawing.Pen(New System.Drawing.SolidBrush(Color.Blue))
        Dim bpen = New System.Drawing.Pen(New System.Drawing.SolidBrush(Color.Green))

        Dim grPix As Graphics

        Dim c_x As Integer
        Dim c_y As Integer
        Dim x_korr As Integer
        Dim y_korr As Integer

        c_x = Bild.Width / 2 + x
        c_y = Bild.Height / 2 - y
        'c_x = Verknüpfung des Bildmittelpunktes von links + 
        'der x-Wert des Schusses von der Bildmitte aus link --> Startwert
        'c_y = Verknüpfung des Bildmittelpunktes von oben + 
        'der y-Wert des Schusses von der Bildmitte aus unten hoch --> Startwert

        x_korr = c_x - Durchmesser / 2
        y_korr = c_y - Durchmesser / 2
        'x_korr = Start von c_x - Durchmesser/2 --> Innkreis wird versetzt links oben
        'y_korr = Start von c_y - Durchmesser/2

        Status_Label.Text = ""
        ' Nothing is painted for shots off the picture. Unlike the scoring methods, Shootpoint is
        ' left unchanged here.
        If (c_x < 1) Or (c_x > Bild.Width) Or (c_y < 1) Or (c_y > Bild.Height) Then
            Status_Label.Text = "Schuss ausserhalb Bereich"

            Exit Sub
        End If

        ' Drawing through CreateGraphics is not kept by the control, so the Bild.Refresh call in
        ' Einlesen_Click erases the previous circles before the new ones are painted.
        grPix = Bild.CreateGraphics()
        grPix.FillEllipse(brush, x_korr, y_korr, Durchmesser, Durchmesser)
        grPix.DrawEllipse(aPen, x_korr, y_korr, Durchmesser, Durchmesser)
        grPix.Dispose()
        brush.Dispose()
        aPen.Dispose()
        bpen.Dispose()

    End Sub

    ''' <summary>
    ''' Runs up to three queries on one command object: the chosen target on the lane, the time of
    ''' its newest hit, and, only when that time changed, the latest hit coordinates, which are then
    ''' drawn and scored.
    ''' </summary>
    Private Sub Einlesen_Click(sender As Object, e As EventArgs) Handles Einlesen.Click

        Dim tmp_last_int As Integer
        Dim refresh_Bild As Boolean
        ' Opened outside the Try, so if opening fails the Finally block does not run.
        ssmdb2.Open()


        ' Whatever fails below, the connection is closed again, so the next read can open it.
        Try
            Dim selectQuery As String = "SELECT Nachname, Vorname, Disziplin, ScheibenID FROM Scheiben WHERE StandNr = @StandNr ORDER BY Zeitstempel DESC LIMIT @Limit;"

            Dim myDataReader As MySqlDataReader

            Dim msAdapter As New MySqlDataAdapter()
            Dim myCmd As New MySqlCommand()
            myCmd.CommandText = selectQuery
            myCmd.Connection = ssmdb2
            ' Lanes are numbered from 1 and the list is zero-based, so the first entry, "Stand 1",
            ' queries lane 1.
            myCmd.Parameters.AddWithValue("@StandNr", Standauswahl.SelectedIndex + 1)
            ' Sauswahl sets how many of the newest targets are fetched. Only the last row read is
            ' used.
            myCmd.Parameters.AddWithValue("@Limit", CInt(Val(Sauswahl.Text)))
            msAdapter.SelectCommand = myCmd


            myDataReader = myCmd.ExecuteReader
            ' The rows come newest first and every pass overwrites the result, so the last row read
            ' wins. With Sauswahl at 3 this picks the third newest target on the lane. With no rows,
            ' tmp_last_int stays 0 and the name is cleared.
            While myDataReader.Read
                L_Name.Text = myDataReader(0).ToString & "," & myDataReader(1).ToString & "," & myDataReader(2).ToString
                ' The ScheibenID value is converted to Integer on assignment.
                tmp_last_int = myDataReader(3).ToString
            End While
            If Not myDataReader.HasRows Then L_Name.Text = ""

            myDataReader.Close()

            selectQuery = "SELECT Zeitstempel FROM Treffer WHERE ScheibenID = @ScheibenID ORDER BY Zeitstempel DESC LIMIT 1;"
            myCmd.CommandText = selectQuery
            myCmd.Parameters.Clear()
            myCmd.Parameters.AddWithValue("@ScheibenID", tmp_last_int)
            msAdapter.SelectCommand = myCmd


            myDataReader = myCmd.ExecuteReader
            ' Last_Shoot holds the newest hit time already shown. An unchanged time skips the redraw,
            ' so a timer tick with no new shot keeps the display as it is. The radio handlers set it
            ' to Nothing (Date.MinValue) so that the next read always redraws under the new scoring
            ' mode. A target without hits gives no row and is always redrawn, empty.
            If myDataReader.Read() AndAlso myDataReader(0) = Last_Shoot Then
                LastRead_label.Text = "Zeit letzer Schuss: " & Last_Shoot.ToString & " (no refresh)"
                refresh_Bild = False
            Else
                Last_Shoot = If(myDataReader.HasRows, myDataReader(0), Nothing)
                LastRead_label.Text = "Zeit letzer Schuss: " & Last_Shoot.ToString
                refresh_Bild = True
            End If

            myDataReader.Close()

            If refresh_Bild Then

                ' The text and the total are rebuilt from nothing, because every fetched shot is
                ' added to them again below.
                txt_Center_sum.Text = ""
                txt_Center.Text = ""

                Bild.Refresh()

                selectQuery = "SELECT x,y FROM Treffer WHERE ScheibenID = @ScheibenID ORDER BY Zeitstempel DESC LIMIT @Limit ;"

                myCmd.CommandText = selectQuery
                ' @ScheibenID from the second query stays on the command and is reused here.
                ' AnzSchuss sets how many of the newest hits are drawn.
                myCmd.Parameters.AddWithValue("@Limit", CInt(Val(AnzSchuss.Text)))
                msAdapter.SelectCommand = myCmd

                myDataReader = myCmd.ExecuteReader
                While myDataReader.Read

                    ' drawfactor scales the stored coordinates to picture pixels. The same scaled
                    ' values go to drawing and scoring, so the circle and the sampled pixel match.
                    draw_shoot(myDataReader(0).ToString * drawfactor, myDataReader(1).ToString * drawfactor)

                    ' If no radio button is checked, the shots are drawn but not scored.
                    If Radio_Center.Checked Then
                        get_center(myDataReader(0).ToString * drawfactor, myDataReader(1).ToString * drawfactor)


                    ElseIf Radio_Best.Checked Then
                        get_best(myDataReader(0).ToString * drawfactor, myDataReader(1).ToString * drawfactor)

                    ElseIf Radio_all.Checked Then
                        get_all(myDataReader(0).ToString * drawfactor, myDataReader(1).ToString * drawfactor)

                    End If
                End While

            End If
        Finally
            ssmdb2.Close()
        End Try

    End Sub

    Private Sub EinstellungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinstellungToolStripMenuItem.Click
        Einstellungen.Show()
    End Sub

    ''' <summary>
    ''' The hit-time check in Einlesen_Click makes a tick with no new shot skip the redraw.
    ''' </summary>
    Private Sub Autorefresh_Timer_Tick(sender As Object, e As EventArgs) Handles Autorefresh_Timer.Tick
        Einlesen_Click(Nothing, Nothing)
    End Sub

    Private Sub Autorefresh_check_CheckedChanged(sender As Object, e As EventArgs) Handles Autorefresh_check.CheckedChanged
        ' The timer runs only while the box is checked.
        If Autorefresh_check.Checked Then
            Autorefresh_Timer.Enabled = True
        Else
            Autorefresh_Timer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Also fires when the button is unchecked, so switching mode resets the value twice, which has
    ''' the same effect as once.
    ''' </summary>
    Private Sub Radio_Best_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Best.CheckedChanged
        Last_Shoot = Nothing
    End Sub

    Private Sub Radio_all_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_all.CheckedChanged
        Last_Shoot = Nothing
    End Sub

    Private Sub Radio_Center_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Center.CheckedChanged
        Last_Shoot = Nothing
    End Sub

    Private Sub ExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToolStripMenuItem.Click
        Export.Show()
    End Sub

    Private Sub InformationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformationToolStripMenuItem.Click
        ' Chr(13) splits the message box text into separate lines.
        MsgBox("Alle Rechte des Programms liegen bei" & Chr(13) & "Max Mustermann, Musterweg 1, 12345 Musterstadt" & Chr(13) & "Mail: max@mustermann.example")
    End Sub
End Class
