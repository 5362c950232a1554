Public Class frmTopLeft

End Class
