' One quarter of a burst: frmTopLeft, frmTopRright, frmBottomLeft and frmBottomRight each show
' their quarter of the captured picture through this borderless window.
Public Class frmQuarter

End Class
