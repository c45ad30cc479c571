' Partial form class holding per-form state fields, building its controls in the constructor and
' releasing designer components on disposal; Option Compare Text makes string comparisons and Like
' in this file case-insensitive.
Option Compare Text

Imports SeaToolsforWindows.PubDeclarations
Imports System.Threading.Thread
Imports System.Threading
Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCALDEVIAMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 513 elements, indices 0 through 512.
    ''' </summary>
    Private selectedDevices(512) As deviceStruct
    Private selectedCount As Integer
    Private scriptPath As String
    Private returnString As String
    Private scrapProgress As Byte
    Private timerCount As Integer
    Private USBFullDiscCount As Integer
    Private myEvent As Boolean
    Dim driveHeader As String = ""
    Private startTime As DateTime
    Dim LocalMaxLba As Long
    Dim fsInput As IO.FileStream
    Dim fsOutput As IO.FileStream

    Private _ImpersonateUser As String
    Private _ImpersonatePass As String

    Dim EULA_Accepted As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, and only when the designer created a
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, after the components.
        MyBase.Dispose(disposing)
    End Sub

End Class
