Public Class frmNoUpdateAvailable
    Inherits System.Windows.Forms.Form
End Class
