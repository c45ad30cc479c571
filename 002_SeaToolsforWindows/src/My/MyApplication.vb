' At application startup, stores the culture name from PubDeclarations.ci in
' PubDeclarations.myCulture and applies it as both UI and formatting culture.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Apply the configured culture to the application
            PubDeclarations.myCulture = PubDeclarations.ci.Name
            ' The UI culture selects localized resources, while the following call sets number and
            ' date formatting.
            Me.ChangeUICulture(PubDeclarations.myCulture)
            Me.ChangeCulture(PubDeclarations.myCulture)
        End Sub

    End Class

End Namespace
