Module Module1
    ' form1's place when a closing starts; frmScr puts form1 back there after Yes.
    Public p As Point
    ' The chosen move: 1 burst into quarters, 2 to 9 slide, 11 split into four panels.
    Public direcao As Integer
    Public screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
    Public screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
    Public end_X_location As Integer
    Public end_y_location As Integer
    Public X_progres As Double
    Public Y_progres As Double
    Public Larger_X As Integer
    Public Larger_Y As Integer
End Module
