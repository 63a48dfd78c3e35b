Public Class Probe
    Inherits ProgramTest
    <Fact>
    Public Sub P()
        Dim h = MainWindow()
        Dim s = h.Bild.Bounds.ToString & " vis=" & h.Bild.Visible & " img=" & (h.Bild.Image IsNot Nothing) & " bg=" & h.bgBild.Bounds.ToString & " " & h.ClientSize.ToString & " idx=" & h.Controls.GetChildIndex(h.Bild) & "/" & h.Controls.GetChildIndex(h.bgBild) & " sizemode=" & h.Bild.SizeMode.ToString
        Assert.True(False, s)
    End Sub
End Class
