' Exports targets from the Scheiben table to a CSV file in the program folder, one row per target
' with its stored fields and three point sums computed from its hits. The form's controls set the
' filters: a stand range, a time window, a maximum number of targets and a number of hits per
' target. Their change handlers keep these within fixed ranges and keep the window ordered. The
' export reads targets over Hauptfenster.ssmdb2 and, for each target, its hits over
' Hauptfenster.ssmdb2_2, passing every hit through Hauptfenster's drawing and scoring methods and
' summing the Shootpoint read after each call.
Imports MySql.Data.MySqlClient
Imports System.Globalization

Public Class Export

    Private Sub Export_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DateTimeStart.Value = DateTime.Now.Date
        ' Set to 23:59, whose whole minute the export takes in, so it covers the whole day.
        DateTimeEnd.Value = DateAdd("n", 59, DateAdd("h", 23, DateTime.Now.Date))
    End Sub

    ''' <summary>
    ''' Clamps the stand inputs, queries the matching targets newest first, and writes one CSV line
    ''' per target after scoring up to Anz_Schuss_txt of its newest hits. The message box appears
    ''' only if the Try block completes, because an exception leaves through the Finally.
    ''' </summary>
    Private Sub ButtExport_Click(sender As Object, e As EventArgs) Handles ButtExport.Click

        Hauptfenster.ssmdb2.Open()

        Dim da_Scheiben As New MySqlDataAdapter
        Dim cmd_Scheiben As New MySqlCommand
        Dim ScheibenID As Integer
        Dim sChar As String
        Dim Center As Integer
        Dim Best As Integer
        Dim All As Integer
        Dim dr_Treffer As MySqlDataReader = Nothing
        Dim da_Treffer As New MySqlDataAdapter
        Dim cmd_Treffer As New MySqlCommand

        ' Whatever fails below, the export file and the connection are closed again, so the next
        ' export can open them.
        Try
            ' The text handlers run only when the text changes, so the same clamps are applied
            ' again here; Val gives 0 for non-numeric text, which becomes 1.
            If (Val(Stand_von_txt.Text) < 1) Then
                Stand_von_txt.Text = 1
            End If

            If (Val(Stand_bis_txt.Text) < Val(Stand_von_txt.Text)) Then
                Stand_bis_txt.Text = Stand_von_txt.Text
            End If

            ' Both time bounds are strict, so a target stamped exactly at the start second is left
            ' out; rows come newest first, at most @MaxScheiben of them.
            Dim get_sql = "SELECT Nachname, Vorname, Disziplin, ScheibenID, Zeitstempel, StandNr FROM Scheiben WHERE StandNr >= @StandVon AND StandNr <= @StandBis AND Zeitstempel > @Start AND Zeitstempel < @Ende order by Zeitstempel DESC LIMIT @MaxScheiben;"

            cmd_Scheiben.CommandText = get_sql
            cmd_Scheiben.Parameters.AddWithValue("@StandVon", Val(Stand_von_txt.Text))
            cmd_Scheiben.Parameters.AddWithValue("@StandBis", Val(Stand_bis_txt.Text))
            cmd_Scheiben.Parameters.AddWithValue("@Start", Format(DateTimeStart.Value, "yyyy-MM-dd HH:mm:ss"))
            ' The query compares with a strict "<", so it gets the start of the minute after the picked
            ' end. A picked end of 23:59 becomes the next day's 00:00:00, which takes in 23:59:59.
            cmd_Scheiben.Parameters.AddWithValue("@Ende", Format(DateAdd("n", 1, DateTimeEnd.Value), "yyyy-MM-dd HH:mm:00"))
            cmd_Scheiben.Parameters.AddWithValue("@MaxScheiben", CInt(Val(Max_Scheiben_txt.Text)))
            cmd_Scheiben.Connection = Hauptfenster.ssmdb2

            da_Scheiben.SelectCommand = cmd_Scheiben
            Dim dr_Scheiben = cmd_Scheiben.ExecuteReader

            Hauptfenster.txt_Center_sum.Text = ""
            Hauptfenster.txt_Center.Text = ""

            ' The culture's list separator, such as ";" under German settings or "," under US
            ' English, lets a spreadsheet in the same locale split the columns.
            sChar = CultureInfo.CurrentCulture.TextInfo.ListSeparator

            ' Open file to write 
            Using objWriter = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath + "\Export.csv", True)
                ' The file is opened for appending, so each export adds this header and its rows
                ' after whatever earlier exports left in the file.
                objWriter.WriteLine("Name" + sChar + "Vorname" + sChar + "Disziplin" + sChar + "ScheibenID" + sChar + "Zeit" + sChar + "Stand" + sChar + "Center" + sChar + "Best" + sChar + "All")

                ' Open scheiben to read
                While dr_Scheiben.Read
                    Console.Write(dr_Scheiben(0).ToString() & "," & dr_Scheiben(1).ToString & "," & dr_Scheiben(2).ToString)

                    ' The ID field is read as text and converted to Integer on assignment; Str
                    ' then gives a positive number a leading space, e.g. " 42", which the SQL
                    ' accepts.
                    ScheibenID = dr_Scheiben(3).ToString

                    Dim get_sql_tr = "SELECT x,y FROM Treffer WHERE ScheibenID =" & Str(ScheibenID) & " ORDER BY Zeitstempel DESC LIMIT @AnzSchuss;"

                    cmd_Treffer.CommandText = get_sql_tr
                    cmd_Treffer.Parameters.Clear()
                    cmd_Treffer.Parameters.AddWithValue("@AnzSchuss", CInt(Val(Anz_Schuss_txt.Text)))
                    ' The hits query needs a second connection because dr_Scheiben keeps ssmdb2
                    ' busy with an open reader; this method neither opens nor closes ssmdb2_2.
                    cmd_Treffer.Connection = Hauptfenster.ssmdb2_2

                    da_Treffer.SelectCommand = cmd_Treffer
                    dr_Treffer = cmd_Treffer.ExecuteReader

                    ' The sums are reset for each target, so a target with no hits is written with
                    ' 0 in all three columns.
                    Center = 0
                    Best = 0
                    All = 0

                    While dr_Treffer.Read
                        Hauptfenster.draw_shoot(dr_Treffer(0).ToString * drawfactor, dr_Treffer(1).ToString * drawfactor)
                        ' Each coordinate is converted from text to a number before it is scaled
                        ' by drawfactor; Shootpoint is read right after each get_ call, before the
                        ' next call runs.
                        Hauptfenster.get_center(dr_Treffer(0).ToString * drawfactor, dr_Treffer(1).ToString * drawfactor)
                        Center = Center + Hauptfenster.Shootpoint

                        Hauptfenster.get_best(dr_Treffer(0).ToString * drawfactor, dr_Treffer(1).ToString * drawfactor)
                        Best = Best + Hauptfenster.Shootpoint

                        Hauptfenster.get_all(dr_Treffer(0).ToString * drawfactor, dr_Treffer(1).ToString * drawfactor)
                        All = All + Hauptfenster.Shootpoint
                    End While

                    ' The numbers use format "0" and the time uses yyyy-MM-dd HH:mm:ss, so these
                    ' columns carry no locale-dependent separators.
                    objWriter.WriteLine(dr_Scheiben(0) + sChar + dr_Scheiben(1) + sChar + dr_Scheiben(2) + sChar + Format(dr_Scheiben(3), "0") + sChar + Format(dr_Scheiben(4), "yyyy-MM-dd HH:mm:ss") + sChar + Format(dr_Scheiben(5), "0") + sChar + Format(Center, "0") + sChar + Format(Best, "0") + sChar + Format(All, "0"))

                    ' The hits reader must be closed before the next target's hits query can run
                    ' on ssmdb2_2.
                    dr_Treffer.Close()
                End While
                dr_Scheiben.Close()
            End Using

            ' Repaints the picture with the hits drawn during the export.
            Hauptfenster.Bild.Refresh()
            Hauptfenster.txt_Center.Text = ""
            Hauptfenster.txt_Center_sum.Text = ""
        Finally
            If dr_Treffer IsNot Nothing Then dr_Treffer.Close()
            Hauptfenster.ssmdb2.Close()
        End Try
        MessageBox.Show("Export abgeschlossen. Datei Export.csv liegt im Programmverzeichnis")
    End Sub

    Private Sub Max_Scheiben_txt_TextChanged(sender As Object, e As EventArgs) Handles Max_Scheiben_txt.TextChanged
        ' Out-of-range or non-numeric input, e.g. 0, 6000 or "abc", is replaced by 500, not by the
        ' nearest bound.
        If (Val(Max_Scheiben_txt.Text) < 1 Or Val(Max_Scheiben_txt.Text) > 5000) Then
            Max_Scheiben_txt.Text = 500
        End If
    End Sub

    Private Sub DateTimeStart_ValueChanged(sender As Object, e As EventArgs) Handles DateTimeStart.ValueChanged
        ' Moving the start past the end sets the end to 4 hours after the start, e.g. a start of
        ' 10:00 tomorrow gives an end of 14:00 tomorrow; the end handler then finds the order
        ' valid and leaves it.
        If (DateTimeStart.Value > DateTimeEnd.Value) Then
            DateTimeEnd.Value = DateAdd("h", 4, DateTimeStart.Value)
        End If
    End Sub

    Private Sub DateTimeEnd_ValueChanged(sender As Object, e As EventArgs) Handles DateTimeEnd.ValueChanged
        ' The mirror case: the start is pulled back to 4 hours before the new end.
        If DateTimeStart.Value > DateTimeEnd.Value Then
            DateTimeStart.Value = DateAdd("h", -4, DateTimeEnd.Value)
        End If
    End Sub

    Private Sub Heute_Radio_CheckedChanged(sender As Object, e As EventArgs) Handles Heute_Radio.CheckedChanged
        ' CheckedChanged fires both when the button is checked and when it is cleared, so this
        ' resets the window to today in either case.
        DateTimeStart.Value = DateTime.Now.Date
        DateTimeEnd.Value = DateAdd("n", 59, DateAdd("h", 23, DateTime.Now.Date))

    End Sub


    Private Sub All_Radio_CheckedChanged(sender As Object, e As EventArgs) Handles All_Radio.CheckedChanged
        ' The pickers' own bounds make the window as wide as the controls allow.
        DateTimeStart.Value = DateTimeStart.MinDate
        DateTimeEnd.Value = DateTimeEnd.MaxDate
    End Sub

    Private Sub Last_day_Radio_CheckedChanged(sender As Object, e As EventArgs) Handles Last_day_Radio.CheckedChanged
        ' Sets the window to the whole day of the newest target's timestamp.
        Hauptfenster.ssmdb2.Open()

        Dim da_Schuss As New MySqlDataAdapter
        Dim cmd_Schuss As New MySqlCommand

        Dim get_sql = "SELECT Zeitstempel FROM Scheiben order by Zeitstempel DESC LIMIT 1;"
        Dim dr_Schuss As MySqlDataReader

        cmd_Schuss.CommandText = get_sql
        cmd_Schuss.Connection = Hauptfenster.ssmdb2

        da_Schuss.SelectCommand = cmd_Schuss
        dr_Schuss = cmd_Schuss.ExecuteReader


        ' With no target in the database there is no row, and the period stays as it is.
        If dr_Schuss.Read() Then
            ' Formatting as a short date drops the time, so a newest target at 17:42 gives 00:00
            ' of that day as the start and 23:59 as the end.
            DateTimeStart.Value = FormatDateTime(CDate(dr_Schuss(0)), DateFormat.ShortDate)
            DateTimeEnd.Value = DateAdd("n", 59, DateAdd("h", 23, FormatDateTime(CDate(dr_Schuss(0)), DateFormat.ShortDate)))
        End If
        Hauptfenster.ssmdb2.Close()

    End Sub

    Private Sub Stand_von_txt_TextChanged(sender As Object, e As EventArgs) Handles Stand_von_txt.TextChanged
        If (Val(Stand_von_txt.Text) < 1) Then
            Stand_von_txt.Text = 1
        End If
        ' Values above 240 go back to 1, not to 240.
        If (Val(Stand_von_txt.Text) > 240) Then
            Stand_von_txt.Text = 1
        End If

        ' Raising the lower bound also raises the upper one; that change fires
        ' Stand_bis_txt_TextChanged, whose check then passes.
        If (Val(Stand_bis_txt.Text) < Val(Stand_von_txt.Text)) Then
            Stand_bis_txt.Text = Stand_von_txt.Text
        End If
    End Sub

    Private Sub Stand_bis_txt_TextChanged(sender As Object, e As EventArgs) Handles Stand_bis_txt.TextChanged
        ' Keeps the upper stand at least equal to the lower one, e.g. a lower stand of 5 and a
        ' typed 3 give 5.
        If (Val(Stand_bis_txt.Text) < Val(Stand_von_txt.Text)) Then
            Stand_bis_txt.Text = Stand_von_txt.Text
        End If
    End Sub

    Private Sub Anz_Schuss_txt_TextChanged(sender As Object, e As EventArgs) Handles Anz_Schuss_txt.TextChanged
        ' Clamps the hits per target to 1 through 80, the value the export uses as LIMIT for each
        ' target's hits query.
        If (Val(Anz_Schuss_txt.Text) < 1) Then
            Anz_Schuss_txt.Text = 1
        End If
        If (Val(Anz_Schuss_txt.Text) > 80) Then
            Anz_Schuss_txt.Text = 80
        End If
    End Sub
End Class
