''' <summary>
''' Loads the main window with the shipped settings and checks its list sizes, its 500 by 500
''' picture, its background picture and that its database connection opens.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub MainWindowLoadsWithShippedSettings()
        Dim h = MainWindow()
        Assert.Equal(150, h.Standauswahl.Items.Count)
        Assert.Equal(40, h.AnzSchuss.Items.Count)
        Assert.Equal(6, h.Filebox.Items.Count)
        Assert.Equal(15, h.Sauswahl.Items.Count)
        Assert.Equal(New Size(500, 500), h.Bild.Image.Size)
        Assert.NotNull(h.bgBild.Image)
        h.ssmdb2.Open()
        Assert.Equal(ConnectionState.Open, h.ssmdb2.State)
        h.ssmdb2.Close()
    End Sub
End Class
