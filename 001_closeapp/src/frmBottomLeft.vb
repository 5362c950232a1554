''' <summary>
''' Bottom-left burst quarter; the tests expect it off screen at the question.
''' </summary>
Public Class frmBottomLeft
    Inherits frmQuarter
End Class
