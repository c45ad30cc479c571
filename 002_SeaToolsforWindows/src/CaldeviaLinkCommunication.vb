' Sends commands to numbered console links and reads their output line by line, fetching the live
' handle from myLinks on each call. Link_Write_With_Execute writes a command, then the "<EOF>"
' execute marker through Link_Write, which logs a separator on that marker. A number with no
' handle makes writes return Nothing.
Option Compare Text

Imports Microsoft.VisualBasic

Module CaldeviaLinkCommunication

    Function Link_Write(ByVal linkNumber As Int32, ByRef command As String)
        Dim varRet As Object = Nothing
        Dim caldeviaLinkLocal As Object = Nothing
        Dim ProcedureName As String
        Dim DisplayString As String

        ' Option Compare Text makes this match ignore case; only the marker that Link_Execute
        ' passes triggers the log line.
        If command = "<EOF>" & vbCrLf Then
            ProcedureName = "EXECUTE_SCRIPT"
            DisplayString = "*************************************************************************************************************************"
            UtilityFunctions.DebugPrint(ProcedureName, DisplayString)
        End If

        Call myLinks.GetRealSpawnCLRRef(linkNumber, caldeviaLinkLocal)
        ' A CrLf is always appended, so the execute marker arrives as "<EOF>" followed by two line
        ' breaks. With no live link nothing is written.
        If Not caldeviaLinkLocal Is Nothing Then
            varRet = caldeviaLinkLocal.Write(command + vbCrLf)
        End If
        Return varRet
    End Function

    Function Link_Execute(ByVal linkNumber As Int32)
        Return Link_Write(linkNumber, "<EOF>" & vbCrLf)
    End Function
    Function Link_Write_With_Execute(ByVal linkNumber As Int32, ByRef command As String)
        UtilityFunctions.DebugPrint("CALDEVIA Command", command)
        ' An empty command skips the write but still sends the execute marker.
        If command <> "" Then
            Link_Write(linkNumber, command)
        End If
        Return Link_Execute(linkNumber)
    End Function

    Function Get_Next_Line(ByVal linkNumber As Int32, ByRef NoData As String, ByRef Invalid As String)
        Dim varRet As String
        Dim caldeviaLinkLocal As Object = Nothing

        ' Starts as the caller's Invalid value, which comes back unchanged when the link number
        ' has no handle.
        varRet = Invalid
        Call myLinks.GetRealSpawnCLRRef(linkNumber, caldeviaLinkLocal)
        If Not caldeviaLinkLocal Is Nothing Then
            varRet = caldeviaLinkLocal.GetNextLine(NoData, Invalid)
        End If

        Return varRet
    End Function
End Module
