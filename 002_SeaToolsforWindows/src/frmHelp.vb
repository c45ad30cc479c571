Public Class frmHelp
    Inherits System.Windows.Forms.Form
End Class
