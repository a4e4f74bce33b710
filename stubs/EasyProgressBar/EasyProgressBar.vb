' Stand-in for the outside EasyProgressBar control library (no registry serves it): the control
' with Maximum and Value, as x_FTP.DownloadFile uses it; a ProgressBar does that work.
Namespace EasyProgressBar
    Public Class EasyProgressBar
        Inherits System.Windows.Forms.ProgressBar
    End Class
End Namespace
