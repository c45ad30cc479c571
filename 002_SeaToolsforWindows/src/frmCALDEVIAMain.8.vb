Option Compare Text

' Routines of the main form for the start: discovery, drive selection and localization.
Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    Private Sub DeviceDiscovery()
    End Sub

    Private Sub SelectInterfaceAndLoadScript(ByRef device As deviceStruct)
    End Sub

    Private Sub OverrideLocalization(ByVal arg As String)
    End Sub

    Private Sub FDEDriveDetected()
    End Sub

End Class
