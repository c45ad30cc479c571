Option Compare Text

' Routines of the main form for a running job: its row, sub-test text and clean-up.
Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    Private Sub InitializeRow(ByRef device As deviceStruct)
    End Sub

    Private Sub UpdateSubTestByDevice(ByVal text As String, ByRef device As deviceStruct)
    End Sub

    Private Sub Clean_Up_After_Declined_Test()
    End Sub

    Private Sub Reenable_Device(ByRef device As deviceStruct)
    End Sub

End Class
