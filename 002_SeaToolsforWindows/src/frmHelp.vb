''' <summary>
''' Help window: how to choose drives and run the tests.
''' </summary>
Public Class frmHelp

End Class
