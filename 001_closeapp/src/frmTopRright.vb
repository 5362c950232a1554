''' <summary>
''' Top-right burst quarter; the tests expect it off screen at the question.
''' </summary>
Public Class frmTopRright
    Inherits frmQuarter
End Class
