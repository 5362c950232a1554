''' <summary>
''' Top-left burst quarter; the tests expect it off screen at the question.
''' </summary>
Public Class frmTopLeft
    Inherits frmQuarter
End Class
