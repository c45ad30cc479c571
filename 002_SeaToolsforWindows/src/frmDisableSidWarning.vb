Public Class frmDisableSidWarning
    Inherits System.Windows.Forms.Form
End Class
