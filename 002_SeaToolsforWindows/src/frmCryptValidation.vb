' Empty form class whose load handler does nothing; comparisons ignore case.
Option Compare Text

Public Class frmCryptValidation

    Private Sub frmCryptValidation_Load(sender As Object, e As System.EventArgs) Handles Me.Load

    End Sub
End Class
