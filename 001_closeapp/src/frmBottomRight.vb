Public Class frmBottomRight

End Class
