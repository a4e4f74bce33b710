Public Class frmRegForm

End Class
