''' <summary>
''' Bottom-right burst quarter; the tests expect it off screen at the question.
''' </summary>
Public Class frmBottomRight
    Inherits frmQuarter
End Class
