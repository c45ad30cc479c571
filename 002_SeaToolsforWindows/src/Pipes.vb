' Keeps a pool of console processes, each a SpawnApp running stxcon.exe in caldeviaEngDirectory,
' indexed by slot with a parallel in-use flag. GetAvailablePipe returns the first free slot's
' index and handle, launching a process in an empty slot as needed. FreePipe clears the flag and
' disposes the process, so that slot is relaunched on a later request. The constructor disposes
' any existing handles first.
Imports SpawnCLR

Public Class Pipes

    Private Const NumberOfPipes As Integer = 20
    ''' <summary>
    ''' Arrays declared with upper bound NumberOfPipes hold 21 slots. Delete walks all 21, while the
    ''' search loops use only indices 0 to 19.
    ''' </summary>
    Private PipeHandle(NumberOfPipes) As Object
    Private inUse(NumberOfPipes) As Boolean

    Private i As Integer
    Private disposedValue As Boolean = False

    'Supporting function
    Public Sub StartPipe(ByVal i As Integer)


        PipeHandle(i) = Nothing
        PipeHandle(i) = New SpawnApp

        Dim cmd As String = caldeviaEngDirectory & "\stxcon.exe -i -b 4096 -tb 1 -legacyconsole" & " /v 2 /s 512"

        PipeHandle(i).Launch(cmd, caldeviaEngDirectory)

        ' A freshly launched process starts free, and the caller marks it taken.
        inUse(i) = False

    End Sub

    Public Sub New()
        MyBase.New()
        Delete()
    End Sub

    'User call to get an available pipe
    Public Function GetAvailablePipe(ByRef pipe As Object) As Object

        For i = 0 To NumberOfPipes - 1
            If PipeHandle(i) Is Nothing Then
                StartPipe(i)
            End If
            If inUse(i) = False Then
                pipe = PipeHandle(i)
                inUse(i) = True
                Return (i)
            End If
        Next
        ' After a 2 ms pause the same scan runs once more. If every slot from 0 to 19 is still
        ' taken, -1 is returned and pipe is left unchanged.
        System.Threading.Thread.Sleep(2)
        For i = 0 To NumberOfPipes - 1
            If PipeHandle(i) Is Nothing Then
                StartPipe(i)
            End If
            If inUse(i) = False Then
                pipe = PipeHandle(i)
                inUse(i) = True
                Return (i)
            End If
        Next
        Return (-1)
    End Function

    Public Sub FreePipe(ByRef pipenumber As Integer)

        inUse(pipenumber) = False

        Try
            If Not PipeHandle(pipenumber) Is Nothing Then
                PipeHandle(pipenumber).Dispose()
            End If
            PipeHandle(pipenumber) = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Critical Error")
        End Try
    End Sub

    Public Sub Delete()
        For i = 0 To NumberOfPipes
            If Not PipeHandle(i) Is Nothing Then
                PipeHandle(i).Dispose()
            End If
            PipeHandle(i) = Nothing
        Next
    End Sub

#Region "IDisposable Support"

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#End Region

End Class
