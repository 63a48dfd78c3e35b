' Reads and writes key/value entries in INI files through the Windows profile-string API. INIint
' declares the two kernel32 entry points, and the other two classes call them. INI always uses the
' module-level iniFile path, while BINI takes the file path from each caller. A read of a missing
' key returns an empty string, and a write always returns Nothing.
Imports System.Text
Imports System.Runtime.InteropServices

Public Class INIint

    'Trick für die Datei: kernel32

    ' Um das Schreiben 
    '                                                              Sektion    Schlüssel  Wert     IniPath
    '                                                                V          V          V         V
    <DllImport("kernel32", EntryPoint:="WritePrivateProfileString")> Public Shared Function Schreiben(ByVal Sektion As String, ByVal Key As String, ByVal Value As String, ByVal Dateiname As String) As Integer
    End Function


    ' Um das Lesen
    '                                                                     Sektion    Schlüssel    DefaultValue      Result          DefaultValue.Lenght   IniPath'
    '                                                                        V         V             V                 V                        V             V
    <DllImport("kernel32", EntryPoint:="GetPrivateProfileString")> Public Shared Function Lesen(ByVal Sektion As String, ByVal Key As String, ByVal StandartVal As String, ByVal Result As StringBuilder, ByVal Size As Integer, ByVal Dateiname As String) As Integer
    End Function
End Class


Public Class INI

    Public Shared Function WriteIni(ByVal Section As String, ByVal Key As String, ByVal Value As String)

        ' iniFile resolves to the Definitions module's settings path, so every INI call goes to
        ' that one file.
        INIint.Schreiben(Section, Key, Value, iniFile)
        ' The API's return code is not passed on.
        WriteIni = Nothing

    End Function

    Public Shared Function ReadIni(ByVal Section As String, ByVal Key As String)
        ' Values longer than the 4096-character buffer come back cut short. Passing Capacity as
        ' the size keeps the API within the buffer.
        Dim Name As New StringBuilder(4096)
        INIint.Lesen(Section, Key, "", Name, Name.Capacity, iniFile)
        ReadIni = Name.ToString
    End Function
End Class

Public Class BINI
    ''' <summary>
    ''' The same as INI.WriteIni, except that the caller chooses the file.
    ''' </summary>
    Public Shared Function WriteIni(ByVal Filename As String, ByVal Section As String, ByVal Key As String, ByVal Value As String)
        INIint.Schreiben(Section, Key, Value, Filename)
        WriteIni = Nothing
    End Function

    Public Shared Function ReadIni(ByVal Filename As String, ByVal Section As String, ByVal Key As String)
        Dim Name As New StringBuilder(4096)
        INIint.Lesen(Section, Key, "", Name, Name.Capacity, Filename)
        ReadIni = Name.ToString
    End Function

End Class
