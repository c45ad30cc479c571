' Form class with no members here; comparisons ignore case.
Option Compare Text

Public Class frmDebugWindow
End Class
