Imports Fun_Shoot

Public Class MainWindowTests
    Inherits ProgramTest

    Private Shared ReadOnly Time As New Date(2026, 3, 1, 10, 0, 0)

    ''' <summary>
    ''' Row 1 scores with score.png. Lane 7 holds an older target and a newer one whose hits lie at x = +100 px and, newest, at x = -5 px, where the rim of the mark reaches blue.
    ''' </summary>
    Private Shared Function ReadLane7(mode As String, Optional back As Integer = 1) As Hauptfenster
        UseScoringPicture()
        AddTarget(90001, 7, Time, -2000, 0)
        AddTarget(90002, 7, Time.AddHours(1), 2000, 0, -100, 0)
        Return Einlesen(7, mode, back)
    End Function

    ''' <summary>Reads the last two hits of a lane's target in a scoring mode.</summary>
    Private Shared Function Einlesen(lane As Integer, mode As String, Optional back As Integer = 1) As Hauptfenster
        Dim h = MainWindow()
        h.Standauswahl.SelectedIndex = lane - 1
        h.Sauswahl.SelectedIndex = back - 1
        h.AnzSchuss.SelectedIndex = 1
        CType(h.Controls("Radio_" & mode), RadioButton).Checked = True
        h.Einlesen.PerformClick()
        Return h
    End Function

    <Theory>
    <InlineData("Center", "3+5", " 8")>
    <InlineData("Best", " 5+ 5", " 10")>
    <InlineData("all", "( 5+ 3)+( 5)", " 13")>
    Public Sub EinlesenScoresTheNewestTargetInEachMode(mode As String, values As String, sum As String)
        Dim h = ReadLane7(mode)
        Assert.Equal("Name90002,Vorname,LG", h.L_Name.Text)
        Assert.Equal("Zeit letzer Schuss: " & Time.AddHours(1).AddSeconds(2).ToString, h.LastRead_label.Text)
        Assert.Equal(values, h.txt_Center.Text)
        Assert.Equal(sum, h.txt_Center_sum.Text)
    End Sub

    <Fact>
    Public Sub TargetsBackPicksTheOlderTarget()
        Dim h = ReadLane7("Center", 2)
        Assert.Equal("Name90001,Vorname,LG", h.L_Name.Text)
        Assert.Equal("3", h.txt_Center.Text)
    End Sub

    <Fact>
    Public Sub SecondReadWithoutNewHitKeepsTheDisplay()
        Dim h = ReadLane7("Center")
        h.txt_Center.Text = "kept"
        h.Einlesen.PerformClick()
        Assert.EndsWith(" (no refresh)", h.LastRead_label.Text)
        Assert.Equal("kept", h.txt_Center.Text)
        ' Another mode scores again.
        h.Radio_Best.Checked = True
        h.Einlesen.PerformClick()
        Assert.Equal(" 5+ 5", h.txt_Center.Text)
    End Sub

    <Fact>
    Public Sub HitsAtAndOffTheEdge()
        ' The newer hit lies 5 px inside the right edge, so part of its rim is off the picture; the older one is off.
        UseScoringPicture()
        AddTarget(90003, 8, Time, 6000, 0, 4900, 0)
        Dim h = Einlesen(8, "Best")
        Assert.Equal("Schuss ausserhalb Bereich", h.Status_Label.Text)
        Assert.Equal(0, h.Shootpoint)
        Assert.Equal({" 5", " 5"}, {h.txt_Center.Text, h.txt_Center_sum.Text})
        ' A hit on the first pixel past the right edge has no colour under its centre.
        AddTarget(90004, 9, Time, 5000, 0)
        Einlesen(9, "Center")
        Assert.Equal("Schuss ausserhalb Bereich", h.Status_Label.Text)
        Assert.Equal("", h.txt_Center.Text)
    End Sub

    <Fact>
    Public Sub ATargetWithoutHitsAndALaneWithoutTargetsShowNothing()
        Dim h = ReadLane7("Center")
        AddTarget(90005, 9, Time)
        Einlesen(9, "Center")
        Assert.Equal({"Name90005,Vorname,LG", "", ""}, {h.L_Name.Text, h.txt_Center.Text, h.txt_Center_sum.Text})
        Einlesen(10, "Center")
        Assert.Equal("", h.L_Name.Text)
    End Sub

    <Fact>
    Public Sub AFailedReadLeavesTheDatabaseFreeForTheNext()
        ' Row 1's scoring picture is smaller than the box, so the hit right of it cannot be scored; row 2's fits.
        UseScoringPicture()
        MakePicture("klein.png", Color.Red, Color.Blue, size:=100)
        INI.WriteIni("Files", "WBild1", "klein.png")
        INI.WriteIni("Files", "ABild2", "blank.png")
        INI.WriteIni("Files", "WBild2", "score.png")
        AddTarget(90006, 7, Time, 2000, 0)
        Try
            Einlesen(7, "Center")
        Catch
        End Try
        Dim h = MainWindow()
        h.Filebox.SelectedIndex = 1
        h.Radio_Best.Checked = True
        h.Einlesen.PerformClick()
        Assert.Equal(" 5", h.txt_Center.Text)
    End Sub

    <Fact>
    Public Sub RowSwitchScoresWithThatRowsTable()
        Dim h = ReadLane7("Center")
        MakePicture("score2.png", Color.Red, Color.Blue, "ff0000=7" & vbLf & "0000ff=9")
        INI.WriteIni("Files", "ABild2", "blank.png")
        INI.WriteIni("Files", "WBild2", "score2.png")
        h.Filebox.SelectedIndex = 1
        h.Radio_Best.Checked = True
        h.Radio_Center.Checked = True
        h.Einlesen.PerformClick()
        Assert.Equal("7+9", h.txt_Center.Text)
    End Sub

    <Fact>
    Public Sub AutorefreshPicksUpANewHit()
        Dim h = ReadLane7("Center")
        h.Autorefresh_check.Checked = True
        Sql("INSERT INTO Treffer VALUES (90002, 2000, 0, @p0)", Time.AddHours(2))
        Dim until = Date.Now.AddSeconds(3)
        While Date.Now < until AndAlso h.txt_Center.Text <> "5+3"
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.Equal("5+3", h.txt_Center.Text)
        Assert.Equal("Zeit letzer Schuss: " & Time.AddHours(2).ToString, h.LastRead_label.Text)
    End Sub

    <Fact>
    Public Sub InformationShowsTheRightsMessage()
        Dim h = MainWindow()
        Dim said = Answer(CType(Nothing, String))
        h.InformationToolStripMenuItem.PerformClick()
        Assert.StartsWith("Alle Rechte des Programms liegen bei", said.Single())
    End Sub
End Class
