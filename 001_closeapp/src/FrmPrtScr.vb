''' <summary>
''' Window for the split move, holding the four pictures that slide apart.
''' </summary>
Public Class FrmPrtScr

End Class
