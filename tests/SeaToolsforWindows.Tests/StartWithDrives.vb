Imports System.Windows.Forms

' The start as a user makes it, on drives of the engine stand-in: the drive file holds the given
' lines, and the licence is accepted when it shows.
Module StartWithDrives

    Function ShowMainWindow(ByVal drives As String, ByVal ParamArray lines() As String) As frmCALDEVIAMain
        File.WriteAllLines(drives, lines)
        Environment.SetEnvironmentVariable("STXCON_DRIVES", drives)
        Environment.SetEnvironmentVariable("STXCON_STEP_MS", "5")
        Using accept As Timer = Answer(Of frmEULA)(Sub(eula) eula.Accept_Button.PerformClick())
            Dim main As New frmCALDEVIAMain
            main.Show()
            Return main
        End Using
    End Function

    ' A timer that hands each open form of type T to the action: the test's answer to a dialog.
    Function Answer(Of T As Form)(ByVal action As Action(Of T)) As Timer
        Dim tick As New Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub() Array.ForEach(Application.OpenForms.OfType(Of T).ToArray(), action)
        tick.Start()
        Return tick
    End Function

    ' Presses Save or Open on the file dialog (Mono's CommonDialog form), keeping the name it shows.
    Sub AcceptFileDialog(ByVal dialog As Form)
        If dialog.GetType().Name <> "DialogForm" Then Exit Sub
        Dim button As Button = AllControls(dialog).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save" Or b.Text = "Open")
        If button IsNot Nothing Then button.PerformClick()
    End Sub

    ' Every control inside the parent, at any depth.
    Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ' Puts the Windows tool stand-ins on PATH, logging to a new temporary file; gives that file.
    Function UseToolStandIns() As String
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("WINDOWS_TOOLS_LOG", log)
        Environment.SetEnvironmentVariable("PATH", Path.GetFullPath("../../../../stubs/tools") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return log
    End Function

    ' The tool log's text once it holds what is looked for, or after 5 s.
    Function ToolsLogOnce(ByVal log As String, ByVal holds As Func(Of String, Boolean)) As String
        WaitFor(Function() holds(File.ReadAllText(log)))
        Return File.ReadAllText(log)
    End Function

    ' Waits, without pumping messages, until what another process does shows, 5 s at most.
    Sub WaitFor(ByVal done As Func(Of Boolean))
        For i As Integer = 1 To 50
            If done() Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Sub

    ' The check box of drive x in the main window's list.
    Function DriveBox(ByVal main As frmCALDEVIAMain, ByVal x As Integer) As CheckBox
        Return CType(main.tlpDevices.GetControlFromPosition(0, myDevices(x).DisplayRow), CheckBox)
    End Function

    ' Lets the main window's Timer (and any dialog's) fire until the condition holds, 20 s at most
    ' unless other seconds are given.
    Sub PumpUntil(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim deadline As DateTime = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop Until done() Or Now > deadline
    End Sub

End Module
