' Presents license text in a rich text box, loaded from an RTF file chosen by the current culture.
' It returns OK when the user accepts or acknowledges, and Cancel when the user declines. Callers
' use the Show or ShowDialog overloads, which record the button mode in gShowOKOnly before the
' base call. The Load handler then switches the thread to the program's culture, rebuilds every
' control and applies that mode again, because rebuilding discards the visibility set earlier.
Imports System.Threading
Public Class frmEULA
    'If gShowOKOnly is false, then both Accept and Decline options presented.
    'If gShowOKOnly is true, then the OK option presented.
    Dim gShowOKOnly As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel is the only result that signals refusal, since both OK and Accept close with OK and
    ''' callers cannot tell them apart.
    ''' </summary>
    Private Sub Decline_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Decline_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub DisplayVariousButtons(ByVal ShowOKOnly As Boolean)
        If ShowOKOnly Then
            ' Display OK button, not Accept and Decline
            Me.OK_Button.Visible = True
            Me.Accept_Button.Visible = False
            Me.Decline_Button.Visible = False
        Else
            ' Display Accept and Decline, not OK
            Me.OK_Button.Visible = False
            Me.Accept_Button.Visible = True
            Me.Decline_Button.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The flag must be stored before MyBase.Show, because Load runs while the form is first shown
    ''' and reads gShowOKOnly after the controls are rebuilt.
    ''' </summary>
    Public Overloads Sub Show(ByVal ShowOKOnly As Boolean)
        gShowOKOnly = ShowOKOnly

        DisplayVariousButtons(ShowOKOnly)

        MyBase.Show()

    End Sub

    ''' <summary>
    ''' Shadows hides the base method rather than overloading it, so a call through a Form-typed
    ''' reference reaches the base ShowDialog and leaves gShowOKOnly at its previous value, which is
    ''' False on a new instance and shows Accept and Decline.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal ShowOKOnly As Boolean) As System.Windows.Forms.DialogResult
        Dim dr As System.Windows.Forms.DialogResult

        gShowOKOnly = ShowOKOnly

        DisplayVariousButtons(ShowOKOnly)

        ' Blocks until a button handler sets DialogResult and closes the form, then returns that
        ' value unchanged.
        dr = MyBase.ShowDialog()

        Return dr
    End Function

    Private Sub frmEULA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim newCulture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(PubDeclarations.myCulture)
        ' Apply the selected culture to the current thread
        Thread.CurrentThread.CurrentUICulture = PubDeclarations.ci
        ' CurrentUICulture drives resource lookup and CurrentCulture drives formatting, and both
        ' are set before InitializeComponent runs below.
        Thread.CurrentThread.CurrentCulture = PubDeclarations.ci
        ' Disposes the designer's component container before InitializeComponent creates the
        ' controls again.
        If Not (components Is Nothing) Then
            components.Dispose()
        End If
        ' Rebuild the UI so that it is always created for the
        ' current culture rather than reused.
        Me.Controls.Clear()
        InitializeComponent()
        ' InitializeComponent restored the designer's button visibility, so the mode recorded by
        ' Show or ShowDialog is applied again here.
        DisplayVariousButtons(gShowOKOnly)

        ' Matching uses Contains on the culture name, so only these exact tags select a
        ' translation: de-DE loads the German file, while de-AT or a neutral de fall through to
        ' English. File names are relative, so they resolve against the process's current
        ' directory.
        If PubDeclarations.ci.Name.Contains("en-US") Then
            EulaDisplay.LoadFile("SeaTools_EULA_ENGLISH_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("es-ES") Then
            EulaDisplay.LoadFile("SeaTools_EULA_SPANISH_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("de-DE") Then
            EulaDisplay.LoadFile("SeaTools_EULA_GERMAN_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("it-IT") Then
            EulaDisplay.LoadFile("SeaTools_EULA_ITALIAN_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("fr-FR") Then
            EulaDisplay.LoadFile("SeaTools_EULA_FRENCH(FR)_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("pt-BR") Then
            EulaDisplay.LoadFile("SeaTools_EULA_PORTUGUESE_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("zh-CN") Then
            EulaDisplay.LoadFile("SeaTools_EULA_CHINESE(SIMP)_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("zh-TW") Then
            EulaDisplay.LoadFile("SeaTools_EULA_CHINESE(TRAD)_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("ja-JP") Then
            EulaDisplay.LoadFile("SeaTools_EULA_JAPANESE_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("ko-KR") Then
            EulaDisplay.LoadFile("SeaTools_EULA_KOREAN_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("vi-VN") Then
            EulaDisplay.LoadFile("SeaTools_EULA_VIETNAMESE_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("ru-RU") Then
            EulaDisplay.LoadFile("SeaTools_EULA_RUSSIAN_FINAL.rtf")
        ElseIf PubDeclarations.ci.Name.Contains("th-TH") Then
            EulaDisplay.LoadFile("SeaTools_EULA_THAI_FINAL.rtf")
        Else
            ' Default to US English if we've not localised
            ' to this locale.
            EulaDisplay.LoadFile("SeaTools_EULA_ENGLISH_FINAL.rtf")
        End If

    End Sub

    Private Sub Accept_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accept_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub TableLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub
End Class
