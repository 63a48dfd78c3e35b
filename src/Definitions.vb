''' <summary>
''' in this modul must stand all Dim or Define from background
''' </summary>
Public Module Definitions

    ' Settings file of the program ([MainWin], [Files], [MySQL]), beside the executable.
    Public iniFile As String = Application.StartupPath & "\FunShoot.ini"

    ' The database gives x, y in 1/100 mm from the target centre; the 500 x 500 picture shows
    ' 100 mm x 100 mm, so one pixel is 20 units.
    Public Const drawfactor As Double = 0.05

    ' Diameter in pixels of a hit mark: a 4.5 mm pellet at 5 pixels per mm.
    Public Const Durchmesser As Integer = 22

    'Verwendet Punkte rund um das zentrum (soll getroffenes Kreis als Vordergund erhalten)
    Public Const Messpunkte As Integer = 15
    Public circle_x(Messpunkte) As Integer
    Public circle_y(Messpunkte) As Integer

    ''' <summary>
    ''' Puts the sample points evenly on the rim of the hit mark, as offsets from its centre.
    ''' </summary>
    Public Sub create_search_pixel()
        For i = 0 To Messpunkte
            circle_x(i) = CInt(Durchmesser / 2 * Math.Cos(2 * Math.PI * i / (Messpunkte + 1)))
            circle_y(i) = CInt(Durchmesser / 2 * Math.Sin(2 * Math.PI * i / (Messpunkte + 1)))
        Next
    End Sub

    ''' <summary>
    ''' Colour key of the colour tables: the RGB part (last six hex digits) of Color.Name.
    ''' </summary>
    Public Function Color_cut(ByVal name As String) As String
        Color_cut = Right(name.PadLeft(8, "0"c), 6)
    End Function
End Module
