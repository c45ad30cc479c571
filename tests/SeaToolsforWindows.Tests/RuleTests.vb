' Rules the jobs rest on: model check, warranty validation code and the firmware-page code.
Public Class RuleTests

    <Fact>
    Public Sub ModelNumberCheckKnowsTheMakersDrives()
        Dim check As New ModelNumberValidation
        For Each model As String In {"st1000dm003", "Dalvetia Backup", "XSTM100", "Solvarel X1"}
            check.modelNumber = model
            Assert.True(check.IsDalvetiaModelNum(), model)
        Next
        check.modelNumber = "WDC WD10EZEX"
        Assert.False(check.IsDalvetiaModelNum())
    End Sub

    <Fact>
    Public Sub ValidationCodeFollowsSerialAndTest()
        Assert.Equal(RmaValidationCode.RMA_VC_RET_INVALID_SN_STRING,
                     New RmaValidationCode().GetRMAValidationCode("5LY2-3QK", 0, 0, 0, 0))
        Assert.Equal("6C9AC2A4", New RmaValidationCode().GetRMAValidationCode("123456789", 0, 0, 0, 0))
        ' a bad test type leaves the code as it was
        Assert.Equal("        ", New RmaValidationCode().GetRMAValidationCode("5LY2H3QK", 7, 0, 0, 0))
    End Sub

    <Fact>
    Public Sub Rot18TurnsLettersAndDigits()
        Assert.Equal("FG5678-nop", UtilityFunctions.ConvertToROT18("ST0123-abc"))
    End Sub

End Class
