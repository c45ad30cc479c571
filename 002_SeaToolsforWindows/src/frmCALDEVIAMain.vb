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
    ''' In VB the 512 is the highest index, so the array holds 513 entries, 0 through 512.
    ''' </summary>
    Private selectedDevices(512) As deviceStruct
    Private selectedCount As Integer
    Private scriptPath As String
    Private returnString As String
    ''' <summary>
    ''' Byte holds only 0 to 255. VB checks integer overflow by default, so storing a larger value
    ''' raises OverflowException instead of wrapping.
    ''' </summary>
    Private scrapProgress As Byte
    Private timerCount As Integer
    Private USBFullDiscCount As Integer
    Private myEvent As Boolean
    ''' <summary>
    ''' Dim at class level makes a Private field. It starts as "" so string calls on it do not throw
    ''' before a drive is read. scriptPath and returnString, by contrast, stay Nothing until
    ''' assigned. Option Compare Text makes = and &lt;&gt; on strings in this file ignore case.
    ''' </summary>
    Dim driveHeader As String = ""
    ''' <summary>
    ''' This holds DateTime.MinValue until assigned, so an elapsed time taken from it before then
    ''' would span centuries.
    ''' </summary>
    Private startTime As DateTime
    ''' <summary>
    ''' Long is 64-bit, so sector counts above 2^31 - 1 fit here. An Integer would overflow on them.
    ''' </summary>
    Dim LocalMaxLba As Long
    Dim fsInput As IO.FileStream
    Dim fsOutput As IO.FileStream

    Private _ImpersonateUser As String
    Private _ImpersonatePass As String

    ''' <summary>
    ''' This starts True, so any code reading it treats the agreement as accepted unless something
    ''' sets it to False.
    ''' </summary>
    Dim EULA_Accepted As Boolean = True

    ''' <summary>
    ''' The controls declared above are Nothing until InitializeComponent assigns them. Any
    ''' constructor code that uses them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False on the finalizer path, where other managed objects must not be
        ' touched. components may still be Nothing, so it is checked before use.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths so the base Form always releases its window handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
