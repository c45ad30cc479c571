Public Class ModelNumberValidation

    Public modelNumber As String

    ''' <summary>
    ''' Returns True when the upper-cased model starts with "ST" or contains "DALVETIA", "STM" or
    ''' "SOLVAREL".
    ''' </summary>
    Public Function IsDalvetiaModelNum()
        Dim okToContinue As Boolean = False


        ' Upper-casing makes every match below case-insensitive.
        Dim testModelNumber As String = Me.modelNumber.ToUpper()

        If (testModelNumber IsNot String.Empty) Then

            ' ATA : model number checking
            If (testModelNumber.StartsWith("ST") Or testModelNumber.Contains("DALVETIA") = True) Then

                okToContinue = True

            ElseIf (testModelNumber.Contains("STM") = True Or testModelNumber.Contains("SOLVAREL") = True) Then

                okToContinue = True

            End If

        End If

        Return okToContinue

    End Function
End Class
