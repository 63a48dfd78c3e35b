' Keeps this form's choices in the INI store. Those choices are three dropdown selections under
' section MainWin and up to twelve picture paths under section Files, keys ABild1 to ABild6 and
' WBild1 to WBild6. Load fills the dropdowns, restores their indexes and fills the path boxes.
' Each SelectedIndexChanged handler writes the new index straight back, so the restore in Load
' rewrites the same values. Every FBA/FBW button runs one identical file dialog and stores the
' chosen path in both its INI key and its text box. Every KEB button hands one WBild path and its
' companion "path.ini" to Analyse, then records the path in that companion file through BINI.
Imports System.IO

Public Class Einstellungen
    ''' <summary>
    ''' Picks the picture for key ABild1. Nothing is stored unless the dialog returns OK, so
    ''' cancelling keeps the old key and text. Einstellungen_Load reads the key back on the next
    ''' opening.
    ''' </summary>
    Private Sub FBA1_Click(sender As Object, e As EventArgs) Handles FBA1.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        ' The dialog opens in the startup folder, which is the one folder whose files are stored
        ' by bare name further down.
        openFileDialog1.InitialDirectory = Application.StartupPath


        ' A filter string is description, a bar, then patterns. This single entry offers .jpg,
        ' .gif and .png files together.
        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        ' FilterIndex counts from 1, so 1 selects the only entry.
        openFileDialog1.FilterIndex = 1


        ' RestoreDirectory puts the process's current directory back after the dialog. Browsing
        ' therefore does not move the base against which stored bare names, such as those Load
        ' checks with File.Exists, are resolved.
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' A file that lies in the startup folder itself is stored by its bare name, e.g.
            ' "C:\App\ziel.png" with startup folder "C:\App" becomes "ziel.png". A file anywhere
            ' else, a subfolder included, keeps its full path.
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "ABild1", Path.GetFileName(openFileDialog1.FileName))
                ABild1.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "ABild1", openFileDialog1.FileName)
                ABild1.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each list must be filled before its SelectedIndex is set, since an index is only valid
    ''' within existing items. Setting SelectedIndex raises the matching SelectedIndexChanged
    ''' handler, which writes the index back to MainWin. With empty keys on a first run, this stores
    ''' "0" for all three.
    ''' </summary>
    Private Sub Einstellungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim s As Integer
        s = 1                                                   ' Vorauswahl Dropdown des Standes
        While s <= 150
            ' Str puts a leading space before a non-negative number, so the items read "Stand 1"
            ' to "Stand 150", at indexes 0 to 149.
            Standauswahl.Items.Add("Stand" & Str(s))
            s = s + 1
        End While
        If INI.ReadIni("MainWin", "StandIndex") <> "" Then
            ' The stored value is an index, not the stand number: "4" selects "Stand 5". Val reads
            ' leading digits and gives 0 for text without any. A value outside 0 to 149 makes the
            ' SelectedIndex assignment throw.
            Standauswahl.SelectedIndex = Val(INI.ReadIni("MainWin", "StandIndex"))
        Else
            Standauswahl.SelectedIndex = 0
        End If
        s = 1                                                   ' Vorauswahl Dropdown für die Anzahl Schuss
        While s < 41
            ' Format with "0" yields plain digits, so the items are "1" to "40" at indexes 0 to
            ' 39; index 9 shows "10".
            AnzSchuss.Items.Add(Format(s, "0"))
            s = s + 1
        End While
        If INI.ReadIni("MainWin", "AnzSchuss") <> "" Then
            ' Stored and read as an index like StandIndex; only 0 to 39 is accepted here.
            AnzSchuss.SelectedIndex = Val(INI.ReadIni("MainWin", "AnzSchuss"))
        Else
            AnzSchuss.SelectedIndex = 0
        End If
        s = 1
        While s < 7
            ' Six items, "1" to "6", at indexes 0 to 5.
            Filebox.Items.Add(Format(s, "0"))
            s = s + 1
        End While
        If INI.ReadIni("MainWin", "Filebox") <> "" Then
            ' Only a stored index from 0 to 5 is accepted here.
            Filebox.SelectedIndex = Val(INI.ReadIni("MainWin", "Filebox"))
        Else
            Filebox.SelectedIndex = 0
        End If
        ' ABild1 alone decides whether any path is restored. With ABild1 empty, all twelve boxes
        ' keep their designer text, even if other keys hold paths.
        If INI.ReadIni("Files", "ABild1") <> "" Then
            ABild1.Text = INI.ReadIni("Files", "ABild1")
            ABild2.Text = INI.ReadIni("Files", "ABild2")
            ABild3.Text = INI.ReadIni("Files", "ABild3")
            ABild4.Text = INI.ReadIni("Files", "ABild4")
            ABild5.Text = INI.ReadIni("Files", "ABild5")
            ABild6.Text = INI.ReadIni("Files", "ABild6")
            WBild1.Text = INI.ReadIni("Files", "WBild1")
            WBild2.Text = INI.ReadIni("Files", "WBild2")
            WBild3.Text = INI.ReadIni("Files", "WBild3")
            WBild4.Text = INI.ReadIni("Files", "WBild4")
            WBild5.Text = INI.ReadIni("Files", "WBild5")
            WBild6.Text = INI.ReadIni("Files", "WBild6")
            ' The companion name is the whole picture name plus ".ini", so "ziel.png" becomes
            ' "ziel.png.ini". A bare name is checked against the current directory. A found file
            ' only changes the button caption to "Aktualisieren", and since captions are set
            ' nowhere else, a new companion shows on the next Load.
            If File.Exists(WBild1.Text & ".ini") = True Then
                KEB1.Text = "Aktualisieren"
            End If
            If File.Exists(WBild2.Text & ".ini") = True Then
                KEB2.Text = "Aktualisieren"
            End If
            If File.Exists(WBild3.Text & ".ini") = True Then
                KEB3.Text = "Aktualisieren"
            End If
            If File.Exists(WBild4.Text & ".ini") = True Then
                KEB4.Text = "Aktualisieren"
            End If
            If File.Exists(WBild5.Text & ".ini") = True Then
                KEB5.Text = "Aktualisieren"
            End If
            If File.Exists(WBild6.Text & ".ini") = True Then
                KEB6.Text = "Aktualisieren"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same dialog flow as FBA1_Click, writing key ABild2 and box ABild2.
    ''' </summary>
    Private Sub FBA2_Click(sender As Object, e As EventArgs) Handles FBA2.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "ABild2", Path.GetFileName(openFileDialog1.FileName))
                ABild2.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "ABild2", openFileDialog1.FileName)
                ABild2.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow, for key and box ABild3.
    ''' </summary>
    Private Sub FBA3_Click(sender As Object, e As EventArgs) Handles FBA3.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "ABild3", Path.GetFileName(openFileDialog1.FileName))
                ABild3.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "ABild3", openFileDialog1.FileName)
                ABild3.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow, for key and box ABild4.
    ''' </summary>
    Private Sub FBA4_Click(sender As Object, e As EventArgs) Handles FBA4.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "ABild4", Path.GetFileName(openFileDialog1.FileName))
                ABild4.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "ABild4", openFileDialog1.FileName)
                ABild4.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow, for key and box ABild5.
    ''' </summary>
    Private Sub FBA5_Click(sender As Object, e As EventArgs) Handles FBA5.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "ABild5", Path.GetFileName(openFileDialog1.FileName))
                ABild5.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "ABild5", openFileDialog1.FileName)
                ABild5.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow, for key and box ABild6.
    ''' </summary>
    Private Sub FBA6_Click(sender As Object, e As EventArgs) Handles FBA6.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "ABild6", Path.GetFileName(openFileDialog1.FileName))
                ABild6.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "ABild6", openFileDialog1.FileName)
                ABild6.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same dialog flow for the WBild group. The path stored here is what KEB1_Click later passes
    ''' to Analyse.
    ''' </summary>
    Private Sub FBW1_Click(sender As Object, e As EventArgs) Handles FBW1.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "WBild1", Path.GetFileName(openFileDialog1.FileName))
                WBild1.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "WBild1", openFileDialog1.FileName)
                WBild1.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for WBild2, used by KEB2_Click.
    ''' </summary>
    Private Sub FBW2_Click(sender As Object, e As EventArgs) Handles FBW2.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "WBild2", Path.GetFileName(openFileDialog1.FileName))
                WBild2.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "WBild2", openFileDialog1.FileName)
                WBild2.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for WBild3, used by KEB3_Click.
    ''' </summary>
    Private Sub FBW3_Click(sender As Object, e As EventArgs) Handles FBW3.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "WBild3", Path.GetFileName(openFileDialog1.FileName))
                WBild3.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "WBild3", openFileDialog1.FileName)
                WBild3.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for WBild4, used by KEB4_Click.
    ''' </summary>
    Private Sub FBW4_Click(sender As Object, e As EventArgs) Handles FBW4.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "WBild4", Path.GetFileName(openFileDialog1.FileName))
                WBild4.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "WBild4", openFileDialog1.FileName)
                WBild4.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for WBild5, used by KEB5_Click.
    ''' </summary>
    Private Sub FBW5_Click(sender As Object, e As EventArgs) Handles FBW5.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "WBild5", Path.GetFileName(openFileDialog1.FileName))
                WBild5.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "WBild5", openFileDialog1.FileName)
                WBild5.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow for WBild6, used by KEB6_Click.
    ''' </summary>
    Private Sub FBW6_Click(sender As Object, e As EventArgs) Handles FBW6.Click
        Dim openFileDialog1 As New OpenFileDialog()


        openFileDialog1.Title = "Open File Dialog"


        openFileDialog1.InitialDirectory = Application.StartupPath


        openFileDialog1.Filter = "Images (*.jpg;*.gif;*.png)|*.jpg;*.gif;*.png"
        openFileDialog1.FilterIndex = 1


        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Path.GetDirectoryName(openFileDialog1.FileName) = Application.StartupPath Then
                INI.WriteIni("Files", "WBild6", Path.GetFileName(openFileDialog1.FileName))
                WBild6.Text = Path.GetFileName(openFileDialog1.FileName)
            Else
                INI.WriteIni("Files", "WBild6", openFileDialog1.FileName)
                WBild6.Text = openFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Analyse for the WBild1 picture, and an empty box does nothing. The label, iniFile and
    ''' wFile are all set before p_load runs, and p_load runs before Show. The Filename entry is
    ''' written only after both, so p_load has already run when the entry is written.
    ''' </summary>
    Private Sub KEB1_Click(sender As Object, e As EventArgs) Handles KEB1.Click
        If WBild1.Text <> "" Then
            Dim NFN As String
            ' For example, "C:\Bilder\a.png" gives "C:\Bilder\a.png.ini", while a bare name stays
            ' relative to the current directory.
            NFN = WBild1.Text & ".ini"
            ' The label gets only the file name, while wFile keeps the path exactly as it stands
            ' in the box.
            Analyse.L_Filename.Text = Path.GetFileName(WBild1.Text)
            Analyse.iniFile = NFN
            Analyse.wFile = WBild1.Text
            Analyse.p_load()
            Analyse.Show()
            ' BINI takes the target file as its first argument, whereas INI is called without one.
            ' This writes into the picture's companion file, not the settings store.
            BINI.WriteIni(NFN, "Global", "Filename", WBild1.Text)
        End If

    End Sub

    ''' <summary>
    ''' Same steps as KEB1_Click, for WBild2 and its companion file.
    ''' </summary>
    Private Sub KEB2_Click(sender As Object, e As EventArgs) Handles KEB2.Click
        If WBild2.Text <> "" Then
            Dim NFN As String
            NFN = WBild2.Text & ".ini"
            Analyse.L_Filename.Text = Path.GetFileName(WBild2.Text)
            Analyse.iniFile = NFN
            Analyse.wFile = WBild2.Text
            Analyse.p_load()
            Analyse.Show()
            BINI.WriteIni(NFN, "Global", "Filename", WBild2.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as KEB1_Click, for WBild4 and its companion file.
    ''' </summary>
    Private Sub KEB4_Click(sender As Object, e As EventArgs) Handles KEB4.Click
        If WBild4.Text <> "" Then
            Dim NFN As String
            NFN = WBild4.Text & ".ini"
            Analyse.L_Filename.Text = Path.GetFileName(WBild4.Text)
            Analyse.iniFile = NFN
            Analyse.wFile = WBild4.Text
            Analyse.p_load()
            Analyse.Show()
            BINI.WriteIni(NFN, "Global", "Filename", WBild4.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as KEB1_Click, for WBild5 and its companion file.
    ''' </summary>
    Private Sub KEB5_Click(sender As Object, e As EventArgs) Handles KEB5.Click
        If WBild5.Text <> "" Then
            Dim NFN As String
            NFN = WBild5.Text & ".ini"
            Analyse.L_Filename.Text = Path.GetFileName(WBild5.Text)
            Analyse.iniFile = NFN
            Analyse.wFile = WBild5.Text
            Analyse.p_load()
            Analyse.Show()
            BINI.WriteIni(NFN, "Global", "Filename", WBild5.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as KEB1_Click, for WBild6 and its companion file.
    ''' </summary>
    Private Sub KEB6_Click(sender As Object, e As EventArgs) Handles KEB6.Click
        If WBild6.Text <> "" Then
            Dim NFN As String
            NFN = WBild6.Text & ".ini"
            Analyse.L_Filename.Text = Path.GetFileName(WBild6.Text)
            Analyse.iniFile = NFN
            Analyse.wFile = WBild6.Text
            Analyse.p_load()
            Analyse.Show()
            BINI.WriteIni(NFN, "Global", "Filename", WBild6.Text)
        End If
    End Sub

    ''' <summary>
    ''' Writes the index as digit text, which Load reads back with Val. This also runs during Load's
    ''' own restore.
    ''' </summary>
    Private Sub Standauswahl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Standauswahl.SelectedIndexChanged
        INI.WriteIni("MainWin", "StandIndex", Format(Standauswahl.SelectedIndex, "0"))
    End Sub

    ''' <summary>
    ''' Writes the index, not the shot count, so index 9 (showing "10") is stored as "9".
    ''' </summary>
    Private Sub AnzSchuss_SelectedIndexChanged(sender As Object, e As EventArgs) Handles AnzSchuss.SelectedIndexChanged
        INI.WriteIni("MainWin", "AnzSchuss", Format(AnzSchuss.SelectedIndex, "0"))
    End Sub

    ''' <summary>
    ''' Writes the index of the chosen entry, 0 to 5, as text.
    ''' </summary>
    Private Sub Filebox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Filebox.SelectedIndexChanged
        INI.WriteIni("MainWin", "Filebox", Format(Filebox.SelectedIndex, "0"))
    End Sub

    ''' <summary>
    ''' Same steps as KEB1_Click, for WBild3 and its companion file.
    ''' </summary>
    Private Sub KEB3_Click(sender As Object, e As EventArgs) Handles KEB3.Click
        If WBild3.Text <> "" Then
            Dim NFN As String
            NFN = WBild3.Text & ".ini"
            Analyse.L_Filename.Text = Path.GetFileName(WBild3.Text)
            Analyse.iniFile = NFN
            Analyse.wFile = WBild3.Text
            Analyse.p_load()
            Analyse.Show()
            BINI.WriteIni(NFN, "Global", "Filename", WBild3.Text)
        End If
    End Sub
End Class
