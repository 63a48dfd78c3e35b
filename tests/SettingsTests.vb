Imports System.IO
Imports Fun_Shoot

Public Class SettingsTests
    Inherits ProgramTest

    ''' <summary>
    ''' Clicks the settings item of the main window's menu and returns the Einstellungen form it
    ''' opened.
    ''' </summary>
    Private Shared Function SettingsWindow() As Einstellungen
        Return OpenFromMenu(Of Einstellungen)(Function(h) h.EinstellungToolStripMenuItem)
    End Function

    <Fact>
    Public Sub OpenShowsTheSavedChoices()
        ' Lane index 4 shows as Stand 5; WBild3 names a file that does not exist, yet its name is
        ' still shown as saved.
        INI.WriteIni("MainWin", "StandIndex", "4")
        INI.WriteIni("Files", "WBild3", "missing.png")
        ' A table for blank.png, row 1's scoring picture, turns KEB1 into Aktualisieren; rows 2
        ' and 3 have no table and keep Erzeugen.
        File.WriteAllText("blank.png.ini", "[Colors]" & vbLf)
        Dim s = SettingsWindow()
        Assert.Equal({150, 40, 6}, {s.Standauswahl.Items.Count, s.AnzSchuss.Items.Count, s.Filebox.Items.Count})
        Assert.Equal("Stand 5", s.Standauswahl.Text)
        Assert.Equal({"blank.png", "blank.png", "missing.png", ""}, {s.ABild1.Text, s.WBild1.Text, s.WBild3.Text, s.WBild2.Text})
        Assert.Equal({"Aktualisieren", "Erzeugen", "Erzeugen"}, {s.KEB1.Text, s.KEB2.Text, s.KEB3.Text})
    End Sub

    <Fact>
    Public Sub BrowseStoresAPictureOfTheProgramFolderByItsBareName()
        ' Outside the program folder, so Dispose would not delete it; the finally block does.
        Dim elsewhere = Path.Combine(Path.GetTempPath(), "funshoot-browse.png")
        Using b As New Bitmap(300, 300)
            b.Save(Path.Combine(ProgramFolder, "anzeige.png"))
            b.Save(elsewhere)
        End Using
        Try
            Dim s = SettingsWindow()
            ' Each answer is queued before its click because the file dialog is modal; the picture
            ' in the program folder is stored by bare name, the temporary one by full path.
            Answer(Path.Combine(ProgramFolder, "anzeige.png"))
            s.FBA2.PerformClick()
            Answer(elsewhere)
            s.FBW2.PerformClick()
            Assert.Equal({"anzeige.png", elsewhere}, {s.ABild2.Text, s.WBild2.Text})
            Assert.Equal({"anzeige.png", elsewhere}, {INI.ReadIni("Files", "ABild2"), INI.ReadIni("Files", "WBild2")})
            Dim h = Fun_Shoot.My.MyProject.Forms.Hauptfenster
            h.Filebox.SelectedIndex = 1
            Assert.Equal({300, 300}, {h.Bild.Image.Width, h.bgBild.Image.Width})
            ' One in a subfolder of the program folder keeps its path too.
            Directory.CreateDirectory("bilder")
            File.Copy("anzeige.png", Path.Combine("bilder", "anzeige.png"))
            ' A picture in a subfolder of the program folder is stored with its full path.
            Answer(Path.Combine(ProgramFolder, "bilder", "anzeige.png"))
            s.FBA3.PerformClick()
            Assert.Equal(Path.Combine(ProgramFolder, "bilder", "anzeige.png"), INI.ReadIni("Files", "ABild3"))
        Finally
            File.Delete(elsewhere)
            ' Dispose deletes only files directly in the program folder, so the subfolder is
            ' removed here.
            If Directory.Exists("bilder") Then Directory.Delete("bilder", True)
        End Try
    End Sub

    <Fact>
    Public Sub DefaultsAreSelectedAtTheNextStart()
        INI.WriteIni("Files", "ABild2", "blank.png")
        INI.WriteIni("Files", "WBild2", "blank.png")
        Dim s = SettingsWindow()
        s.Standauswahl.SelectedIndex = 4
        s.AnzSchuss.SelectedIndex = 9
        s.Filebox.SelectedIndex = 1
        ' Closing disposes the default instance, so MainWindow starts a new one that reads the
        ' saved defaults.
        Fun_Shoot.My.MyProject.Forms.Hauptfenster.Close()
        Dim h = MainWindow()
        Assert.Equal({"Stand 5", "10", "2"}, {h.Standauswahl.Text, h.AnzSchuss.Text, h.Filebox.Text})
    End Sub

    <Fact>
    Public Sub ErzeugenOpensTheAnalysisOfANamedScoringPicture()
        Dim s = SettingsWindow()
        ' Row 2 names no scoring picture, so no analysis opens.
        s.KEB2.PerformClick()
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Analyse)
        s.KEB1.PerformClick()
        ' KEB1 shows the default Analyse instance with row 1's blank.png and writes that name into
        ' the picture's table.
        Dim a = Fun_Shoot.My.MyProject.Forms.Analyse
        Assert.True(a.Visible)
        Assert.Equal("blank.png", a.L_Filename.Text)
        Assert.Equal(New Size(500, 500), a.W_Bild.Image.Size)
        Assert.Equal("blank.png", BINI.ReadIni("blank.png.ini", "Global", "Filename"))
    End Sub

    <Fact>
    Public Sub AnalysisBuildsTheTableThatTheMainWindowScoresWith()
        ' Three stripes: red, lime and blue.
        Using b As New Bitmap(500, 500), g = Graphics.FromImage(b)
            ' Red covers x 0 to 199, lime 200 to 299, blue the rest.
            g.Clear(Color.Blue)
            g.FillRectangle(Brushes.Red, 0, 0, 200, 500)
            g.FillRectangle(Brushes.Lime, 200, 0, 100, 500)
            b.Save("streifen.png")
        End Using
        INI.WriteIni("Files", "WBild1", "streifen.png")
        ' At 20 units per pixel the hits lie at -200, 0 and +200 px from the centre of 250, on
        ' red, lime and blue, the blue one newest.
        AddTarget(90010, 1, Date.Now, -4000, 0, 0, 0, 4000, 0)
        Dim s = SettingsWindow()
        s.KEB1.PerformClick()
        Dim a = Fun_Shoot.My.MyProject.Forms.Analyse
        a.TXT_Step.Text = "4"
        ' Colours are asked for in the order found, left to right; the last Nothing just closes
        ' the completion message.
        Dim said = Answer("0", "5", "10", Nothing)
        a.B_Start.PerformClick()
        Assert.Equal({"neue Farbe ff0000 gefunden", "neue Farbe 00ff00 gefunden", "neue Farbe 0000ff gefunden", "Analyse abgeschlossen"}, said)
        ' A step of 4 scans positions 0, 4, ..., 496, the last multiple of 4 below 500.
        Assert.Equal(496, a.ProgressBar1.Value)
        Assert.Equal({"0", "5", "10"}, {"ff0000", "00ff00", "0000ff"}.Select(Function(c) BINI.ReadIni("streifen.png.ini", "Colors", c)))
        Dim h = Fun_Shoot.My.MyProject.Forms.Hauptfenster
        h.AnzSchuss.SelectedIndex = 2
        h.Einlesen.PerformClick()
        ' Three shots, newest first: blue 10, lime 5, red 0.
        Assert.Equal("10+5+0", h.txt_Center.Text)
    End Sub

    <Fact>
    Public Sub AnalysisOfAPictureSmallerThanTheBox()
        ' The picture is 100 px square, smaller than the 500 px box, and the analysis still finds
        ' both colours and completes.
        MakePicture("klein.png", Color.Lime, Color.Yellow, size:=100)
        INI.WriteIni("Files", "WBild1", "klein.png")
        SettingsWindow().KEB1.PerformClick()
        Dim a = Fun_Shoot.My.MyProject.Forms.Analyse
        a.TXT_Step.Text = "10"
        Dim said = Answer("1", "2", Nothing)
        a.B_Start.PerformClick()
        Assert.Equal({"neue Farbe 00ff00 gefunden", "neue Farbe ffff00 gefunden", "Analyse abgeschlossen"}, said)
    End Sub

    <Fact>
    Public Sub ASecondScoringPictureInTheOpenAnalysisGetsItsOwnTable()
        MakePicture("erste.png", Color.Lime, Color.Yellow)
        MakePicture("zweite.png", Color.Lime, Color.Yellow)
        INI.WriteIni("Files", "WBild1", "erste.png")
        INI.WriteIni("Files", "WBild2", "zweite.png")
        Dim s = SettingsWindow()
        Dim a = Fun_Shoot.My.MyProject.Forms.Analyse
        s.KEB1.PerformClick()
        a.TXT_Step.Text = "10"
        Answer("1", "2", Nothing)
        a.B_Start.PerformClick()
        ' KEB2 loads zweite.png into the analysis still open, and both colours are asked for again
        ' although erste.png's table already holds them.
        s.KEB2.PerformClick()
        Dim said = Answer("3", "4", Nothing)
        a.B_Start.PerformClick()
        Assert.Equal({"neue Farbe 00ff00 gefunden", "neue Farbe ffff00 gefunden", "Analyse abgeschlossen"}, said)
        Assert.Equal({"3", "4"}, {"00ff00", "ffff00"}.Select(Function(c) BINI.ReadIni("zweite.png.ini", "Colors", c)))
    End Sub
End Class
