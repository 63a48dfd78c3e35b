Imports System.Globalization
Imports System.IO
Imports Fun_Shoot

Public Class ExportTests
    Inherits ProgramTest

    ''' <summary>
    ''' Clicks the main window's export menu item and returns the one Export form then open.
    ''' </summary>
    Private Shared Function ExportWindow() As Export
        Return OpenFromMenu(Of Export)(Function(h) h.ExportToolStripMenuItem)
    End Function

    <Fact>
    Public Sub PeriodFollowsTheChosenRangeAndStaysInOrder()
        ' Dated in 2099 so that it is newer than any other target; the last-day choice below takes
        ' its day.
        AddTarget(90030, 4, New Date(2099, 6, 1, 14, 0, 0))
        Dim x = ExportWindow()
        Dim period = Function() {x.DateTimeStart.Value, x.DateTimeEnd.Value}
        ' By default the period is today, 00:00 to 23:59 (23 * 60 + 59 minutes after midnight).
        Assert.Equal({Date.Today, Date.Today.AddMinutes(23 * 60 + 59)}, period())
        x.All_Radio.Checked = True
        Assert.Equal({x.DateTimeStart.MinDate, x.DateTimeEnd.MaxDate}, period())
        x.Last_day_Radio.Checked = True
        Assert.Equal({New Date(2099, 6, 1), New Date(2099, 6, 1, 23, 59, 0)}, period())
        x.Heute_Radio.Checked = True
        Assert.Equal({Date.Today, Date.Today.AddMinutes(23 * 60 + 59)}, period())
        x.Range_Radio.Checked = True
        ' When one picker passes the other, the other moves to keep four hours between them: an
        ' end of today - 6 h pulls the start to today - 10 h, and a start of today then pushes the
        ' end to today + 4 h.
        x.DateTimeEnd.Value = Date.Today.AddHours(-6)
        Assert.Equal({Date.Today.AddHours(-10), Date.Today.AddHours(-6)}, period())
        x.DateTimeStart.Value = Date.Today
        Assert.Equal({Date.Today, Date.Today.AddHours(4)}, period())
    End Sub

    <Fact>
    Public Sub LastDayOfAnEmptyDatabaseKeepsThePeriod()
        ' Empties both tables, not only the rows from 90000 up, so there is no target to take a
        ' day from.
        Sql("DELETE FROM Treffer")
        Sql("DELETE FROM Scheiben")
        Dim x = ExportWindow()
        x.Last_day_Radio.Checked = True
        Assert.Equal({Date.Today, Date.Today.AddMinutes(23 * 60 + 59)}, {x.DateTimeStart.Value, x.DateTimeEnd.Value})
        ' The empty lookup must still leave the main window's connection closed.
        Assert.Equal(Data.ConnectionState.Closed, Fun_Shoot.My.MyProject.Forms.Hauptfenster.ssmdb2.State)
    End Sub

    <Fact>
    Public Sub AFailedExportLeavesTheDatabaseFreeForTheNext()
        ' Export.csv cannot be written while a folder of that name stands in its place.
        Directory.CreateDirectory("Export.csv")
        Dim x = ExportWindow()
        Assert.ThrowsAny(Of Exception)(Sub() x.ButtExport.PerformClick())
        Directory.Delete("Export.csv")
        ' Set up before the click, since the completion message is modal and blocks until OK is
        ' pressed.
        Dim said = Answer(CType(Nothing, String))
        x.ButtExport.PerformClick()
        Assert.StartsWith("Export abgeschlossen", said.Single())
    End Sub

    <Fact>
    Public Sub FieldsStayWithinTheirBounds()
        Dim x = ExportWindow()
        Dim fields = Function() {x.Max_Scheiben_txt.Text, x.Stand_von_txt.Text, x.Stand_bis_txt.Text, x.Anz_Schuss_txt.Text}
        ' Entries out of range are corrected as they are typed: 5001 becomes 500, 241 and 0 become
        ' 1, 81 becomes 80.
        x.Max_Scheiben_txt.Text = "5001"
        x.Stand_von_txt.Text = "241"
        x.Stand_bis_txt.Text = "0"
        x.Anz_Schuss_txt.Text = "81"
        Assert.Equal({"500", "1", "1", "80"}, fields())
        x.Max_Scheiben_txt.Text = "0"
        ' A first lane of 7 raises the last lane from 1 to 7; a maximum of 0 gives 500, while 0
        ' shots gives 1.
        x.Stand_von_txt.Text = "7"
        x.Anz_Schuss_txt.Text = "0"
        Assert.Equal({"500", "7", "7", "1"}, fields())
    End Sub

    <Fact>
    Public Sub ExportWritesTheScoresOfThePeriodsTargetsOnTheLanes()
        UseScoringPicture()
        Dim day As New Date(2026, 3, 2)
        ' Hits at +100 px (blue, 5) and, newest, -5 px (red under the centre, blue under the rim)
        ' give Center 3+5 = 8, Best 5+5 = 10 and All (5+3)+(5) = 13.
        AddTarget(90020, 1, day.AddHours(10), 2000, 0, -100, 0)
        AddTarget(90021, 2, day.AddHours(11), -2000, 0)
        ' Lane 3 lies past the last lane of 2, and the next target lies before the period, so
        ' neither is exported.
        AddTarget(90022, 3, day.AddHours(12), -2000, 0)
        AddTarget(90023, 1, day.AddHours(-1), -2000, 0)
        AddTarget(90024, 2, day.AddHours(9))
        Dim x = ExportWindow()
        x.Range_Radio.Checked = True
        x.DateTimeEnd.Value = day.AddMinutes(23 * 60 + 59)
        x.DateTimeStart.Value = day
        x.Stand_bis_txt.Text = "2"
        x.Anz_Schuss_txt.Text = "2"
        Dim said = Answer(CType(Nothing, String))
        x.ButtExport.PerformClick()
        Assert.StartsWith("Export abgeschlossen", said.Single())
        Dim s = CultureInfo.CurrentCulture.TextInfo.ListSeparator
        ' Rows run newest first, and the target without hits scores 0 in every mode.
        Assert.Equal({
            "Name;Vorname;Disziplin;ScheibenID;Zeit;Stand;Center;Best;All",
            "Name90021;Vorname;LG;90021;2026-03-02 11:00:00;2;3;3;3",
            "Name90020;Vorname;LG;90020;2026-03-02 10:00:00;1;8;10;13",
            "Name90024;Vorname;LG;90024;2026-03-02 09:00:00;2;0;0;0"}.Select(Function(l) l.Replace(";", s)),
            File.ReadAllLines("Export.csv"))
    End Sub
End Class
