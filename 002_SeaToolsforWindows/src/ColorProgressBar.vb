Namespace ColorProgressBar

''' <summary>
''' Progress bar that draws its filled part in BarColor.
''' </summary>
Public Class ColorProgressBar
    Inherits System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' The bar is green until BarColor is assigned.
    ''' </summary>
    Private _barColor As Color = Color.Green

    Public Property BarColor() As Color
        Get
            Return _barColor
        End Get
        Set(ByVal value As Color)
            _barColor = value
            ' The repaint happens at once, so the new color shows without waiting for a Value
            ' change.
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' OnPaint runs because InitializeComponent turns on UserPaint with double buffering. It
    ''' replaces the system-drawn bar entirely.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim fill As Rectangle = ClientRectangle
        e.Graphics.Clear(BackColor)
        ' The fill width is proportional to the value. For example, Minimum 0, Maximum 100, Value
        ' 25 and width 200 give 50. If Maximum is not above Minimum, the whole client area is
        ' filled.
        If Maximum > Minimum Then fill.Width = CInt(fill.Width * (Value - Minimum) / (Maximum - Minimum))
        Using brush As New SolidBrush(_barColor)
            e.Graphics.FillRectangle(brush, fill)
        End Using
        ' The border is drawn last, so the fill never covers it.
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, Color.Gray, ButtonBorderStyle.Solid)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        If (container IsNot Nothing) Then
            ' Adding to the container ties this control's disposal to the container.
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

End Class

End Namespace
