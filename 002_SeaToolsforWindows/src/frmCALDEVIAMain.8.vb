Option Compare Text

' Routines of the main form that its other parts call: discovery, row state and clean-up.
Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    Private Sub DeviceDiscovery()
    End Sub

    Private Sub SelectInterfaceAndLoadScript(ByRef device As deviceStruct)
    End Sub

    Private Sub InitializeRow(ByRef device As deviceStruct)
    End Sub

    Private Sub UpdateSubTestByDevice(ByVal text As String, ByRef device As deviceStruct)
    End Sub

    Private Sub Clean_Up_After_Declined_Test()
    End Sub

    Private Sub Reenable_Device(ByRef device As deviceStruct)
    End Sub

    Private Sub OverrideLocalization(ByVal arg As String)
    End Sub

    Private Sub FDEDriveDetected()
    End Sub

End Class
