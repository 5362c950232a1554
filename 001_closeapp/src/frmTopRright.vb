Public Class frmTopRright

End Class
