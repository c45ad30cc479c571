Imports System.Windows.Forms

' The start as a user makes it, on drives of the engine stand-in: the drive file holds the given
' lines, and the licence is accepted when it shows.
Module StartWithDrives

    Function ShowMainWindow(ByVal drives As String, ByVal ParamArray lines() As String) As frmCALDEVIAMain
        File.WriteAllLines(drives, lines)
        Environment.SetEnvironmentVariable("STXCON_DRIVES", drives)
        Environment.SetEnvironmentVariable("STXCON_STEP_MS", "5")
        Using accept As New Timer With {.Interval = 100}
            AddHandler accept.Tick, Sub() Array.ForEach(Application.OpenForms.OfType(Of frmEULA).ToArray(), Sub(eula) eula.Accept_Button.PerformClick())
            accept.Start()
            Dim main As New frmCALDEVIAMain
            main.Show()
            Return main
        End Using
    End Function

    ' Lets the main window's Timer (and any dialog's) fire until the condition holds, 20 s at most.
    Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim deadline As DateTime = Now.AddSeconds(20)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop Until done() Or Now > deadline
    End Sub

End Module
