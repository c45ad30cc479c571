' Manages a pool of stxcon.exe processes, each wrapped in a SpawnApp and addressed by slot number,
' with a parallel in-use flag. GetAvailableLink claims the first free slot, launching or
' relaunching its process as needed. FreeLink disposes the process and empties the slot, and
' GetRealSpawnCLRRef maps a number to its handle or Nothing.
Option Compare Text

Imports System
Imports SpawnCLR
Imports System.Threading.Thread
Public Class CaldeviaLinkManager

    Private Const NumberOfLinks As Integer = 20
    ''' <summary>
    ''' The bound NumberOfLinks gives each array 21 entries (0 to 20), but the handout loops only
    ''' use 0 to 19.
    ''' </summary>
    Private LinkHandle(NumberOfLinks) As Object
    Private inUse(NumberOfLinks) As Boolean
    Private i As Int32

    Sub StartLink(ByVal i As Int32)
        If LinkHandle(i) IsNot Nothing Then LinkHandle(i).Dispose()
        LinkHandle(i) = Nothing
        LinkHandle(i) = New SpawnApp

        LinkHandle(i).Launch((caldeviaEngDirectory & "\stxcon.exe -i -b 4096 -tb 1 /v 2 /s 512"), caldeviaEngDirectory)
        ' Relaunching clears the flag, so a claimed slot whose process stopped being valid becomes
        ' free again.
        inUse(i) = False
    End Sub

    Sub New()
        Delete()
    End Sub

    Public Function GetAvailableLink()
        For i = 0 To NumberOfLinks - 1
            If LinkHandle(i) Is Nothing Then
                Call StartLink(i)
            ElseIf LinkHandle(i).IsValid = False Then
                Call StartLink(i)
            End If
            If inUse(i) = False Then
                inUse(i) = True
                Return i
            End If
        Next
        ' The second pass runs after a 2 ms pause and only launches empty slots. With all 20
        ' claimed, the function returns -1.
        Call Sleep(2)

        For i = 0 To NumberOfLinks - 1
            If LinkHandle(i) Is Nothing Then
                Call StartLink(i)
            End If
            If inUse(i) = False Then
                inUse(i) = True
                Return i
            End If
        Next

        Return -1
    End Function

    Public Sub FreeLink(ByRef linkNumber As Int32)
        Dim linkTemp As Object

        Try
            If linkNumber >= 0 Then
                linkTemp = LinkHandle(linkNumber)
                ' The slot is emptied and freed before Dispose, so a failing Dispose, reported in
                ' a message box, still leaves the slot reusable.
                LinkHandle(linkNumber) = Nothing
                inUse(linkNumber) = False
                If linkTemp IsNot Nothing Then
                    linkTemp.Dispose()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Critical Error")
        End Try
    End Sub

    Public Sub Delete()
        For i = 0 To NumberOfLinks
            LinkHandle(i) = Nothing
        Next
    End Sub

    Public Sub GetRealSpawnCLRRef(ByVal linkNumber As Int32, ByRef caldeviaConLink As Object)
        ' Negative numbers, such as the -1 from GetAvailableLink, return Nothing before any array
        ' indexing.
        If linkNumber < 0 Then
            caldeviaConLink = Nothing
        ElseIf LinkHandle(linkNumber) Is Nothing Then
            caldeviaConLink = Nothing
        Else
            caldeviaConLink = LinkHandle(linkNumber)
        End If
    End Sub
End Class
