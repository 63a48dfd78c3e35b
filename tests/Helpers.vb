Imports System.IO
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program folder of the test process, the database stand-in, test pictures and
''' answers to modal dialogs. Rows get ScheibenID 90000 and up; Dispose removes them and every file that a test
''' left in the program folder.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    ' The program folder is Application.StartupPath: in a test run, the folder of the test host.
    Protected Shared ReadOnly ProgramFolder As String = Application.StartupPath
    Private ReadOnly before As String()

    Protected Sub New()
        before = Directory.GetFiles(ProgramFolder)
        Directory.SetCurrentDirectory(ProgramFolder)
        ' The settings file and the placeholder picture as they ship.
        For Each name In {"FunShoot.ini", "blank.png"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(ProgramFolder, name), True)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Sql("DELETE FROM Treffer WHERE ScheibenID >= 90000")
        Sql("DELETE FROM Scheiben WHERE ScheibenID >= 90000")
        For Each name In Directory.GetFiles(ProgramFolder).Except(before)
            File.Delete(name)
        Next
    End Sub

    ''' <summary>The main window as the program starts it: its default instance, shown and loaded.</summary>
    Protected Shared Function MainWindow() As Fun_Shoot.Hauptfenster
        Dim h = Fun_Shoot.My.MyProject.Forms.Hauptfenster
        h.Show()
        Application.DoEvents()
        Return h
    End Function

    ''' <summary>Clicks an item of the main window's menu and returns the window that it opened.</summary>
    Protected Shared Function OpenFromMenu(Of T As Form)(item As Func(Of Fun_Shoot.Hauptfenster, ToolStripMenuItem)) As T
        item(MainWindow()).PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    Protected Shared Sub Sql(text As String, ParamArray values() As Object)
        Using c As New MySqlConnection("server=127.0.0.1; user id=meyton; password=<PASSWORD>; database=SSMDB2")
            c.Open()
            Using cmd As New MySqlCommand(text, c)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A target on a lane with its hits (x, y pairs in 1/100 mm), one second apart, the last newest.</summary>
    Protected Shared Sub AddTarget(id As Integer, lane As Integer, time As Date, ParamArray xy() As Integer)
        Sql("INSERT INTO Scheiben VALUES (@p0, @p1, @p2, 'Vorname', 'LG', @p3)", id, lane, "Name" & id, time)
        For i = 0 To xy.Length - 1 Step 2
            Sql("INSERT INTO Treffer VALUES (@p0, @p1, @p2, @p3)", id, xy(i), xy(i + 1), time.AddSeconds(i \ 2 + 1))
        Next
    End Sub

    ''' <summary>
    ''' A scoring picture in the program folder, 500 x 500 unless another size is given, its left half in the first
    ''' colour and its right half in the second, with the table of points if any are given.
    ''' </summary>
    Protected Shared Sub MakePicture(name As String, left As Color, right As Color, Optional table As String = Nothing, Optional size As Integer = 500)
        Using b As New Bitmap(size, size), g = Graphics.FromImage(b)
            g.FillRectangle(New SolidBrush(left), 0, 0, size \ 2, size)
            g.FillRectangle(New SolidBrush(right), size \ 2, 0, size - size \ 2, size)
            b.Save(Path.Combine(ProgramFolder, name))
        End Using
        If table IsNot Nothing Then File.WriteAllText(Path.Combine(ProgramFolder, name & ".ini"), "[Colors]" & vbLf & table & vbLf)
    End Sub

    ''' <summary>Row 1 scores with score.png: red (3 points) left of the middle, blue (5) right of it.</summary>
    Protected Shared Sub UseScoringPicture()
        MakePicture("score.png", Color.Red, Color.Blue, "ff0000=3" & vbLf & "0000ff=5")
        Fun_Shoot.INI.WriteIni("Files", "WBild1", "score.png")
    End Sub

    ''' <summary>
    ''' Answers the next modal dialogs in turn: puts each answer into the dialog's text or file-name box (none for
    ''' Nothing) and presses OK or Open. Returns what each dialog said: a message box its message, another
    ''' dialog its first label.
    ''' </summary>
    Protected Shared Function Answer(ParamArray answers() As String) As List(Of String)
        Dim said As New List(Of String)
        Dim done As New HashSet(Of Form)
        ' A file dialog closed sooner after it opens can hang in Mono's thumbnail thread.
        Dim t As New Timer With {.Interval = 1000}
        AddHandler t.Tick,
            Sub()
                Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso Not done.Contains(x))
                If f Is Nothing Then Return
                done.Add(f)
                Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                said.Add(If(message IsNot Nothing, message.GetValue(f), f.Controls.OfType(Of Label).First().Text))
                Dim box = f.Controls.Cast(Of Control).FirstOrDefault(
                    Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
                If answers(said.Count - 1) IsNot Nothing Then box.Text = answers(said.Count - 1)
                f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK" OrElse b.Text = "Open").PerformClick()
                If said.Count = answers.Length Then t.Dispose()
            End Sub
        t.Start()
        Return said
    End Function
End Class
