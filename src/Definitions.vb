''' <summary>
''' in this modul must stand all Dim or Define from background
''' </summary>
Public Class Definitions

End Class
