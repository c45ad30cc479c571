Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms

' The dialogs build themselves from their own .resx: building one fails when its .resx is
' missing, and every control on it must find its entries there.
Public Class FormResourceTestsB

    <Fact>
    Public Sub DialogsOpenFromTheirResources()
        For Each form As Form In {New frmEULA, New frmErase, New frmFirmwarePatch, New frmFixAll, New frmMyDisplay,
                                  New frmPasswordBackup, New frmPowerCycleWarning, New frmRaidDriver, New frmRescan,
                                  New frmSanitizeOverwrite, New frmSanitizeWarning, New frmUpdateAvailable,
                                  New frmUserWarning, New frmWarrantyInfo}
            Dim keys As New List(Of String)
            For Each entry As DictionaryEntry In New ComponentResourceManager(form.GetType()).GetResourceSet(CultureInfo.InvariantCulture, True, True)
                keys.Add(CStr(entry.Key))
            Next
            Assert.True(keys.Contains("$this.Text"), form.Name)
            Dim pending As New Stack(Of Control)(form.Controls.Cast(Of Control))
            While pending.Count > 0
                Dim ctl As Control = pending.Pop()
                Assert.True(keys.Any(Function(k) k.StartsWith(ctl.Name & ".")), form.Name & "." & ctl.Name)
                For Each child As Control In ctl.Controls
                    pending.Push(child)
                Next
            End While
            form.Dispose()
        Next
    End Sub

End Class
