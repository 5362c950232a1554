Public Class frmBottomLeft

End Class
