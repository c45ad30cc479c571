''' <summary>
''' Sends text commands to a spawned console process through an object that exposes Write, adding a
''' newline to each one. Pipe_Write_With_Execute sends an optional command and then the
''' "&lt;EOF&gt;" marker through Pipe_Execute. Pipe_Write logs that marker before writing it.
''' </summary>
Module PipeManager

    Public Function Pipe_Write(ByRef pipe As Object, ByRef command As String)
        If command = "<EOF>" & vbNewLine Then
            Dim text As String = ""
            Dim procedureName As String
            Call DebugPrint(text, command)
            procedureName = "EXECUTE_SCRIPT"
            text = "*************************************************************************************************************************"
            Call DebugPrint(procedureName, text)
        End If
        Pipe_Write = pipe.Write(command & vbNewLine)
    End Function

    Public Function Pipe_Execute(ByRef pipe As Object)
        Pipe_Execute = Pipe_Write(pipe, "<EOF>" & vbNewLine)
    End Function

    Public Function Pipe_Write_With_Execute(ByRef pipe As Object, ByRef command As String)
        ' An empty command skips the write, so only the marker is sent.
        If command <> "" Then
            Pipe_Write(pipe, command)
        End If
        Pipe_Write_With_Execute = Pipe_Execute(pipe)
    End Function

End Module
