' Rules the jobs rest on: model check, warranty validation code and the firmware-page code.
Public Class RuleTests

    <Fact>
    Public Sub ModelNumberCheckKnowsTheMakersDrives()
        Dim check As New ModelNumberValidation
        For Each model As String In {"st1000dm003", "Dalvetia Backup", "XSTM100", "Solvarel X1"}
            check.modelNumber = model
            Assert.True(check.IsDalvetiaModelNum(), model)
        Next
        For Each model As String In {"WDC WD10EZEX", "S"}
            check.modelNumber = model
            Assert.False(check.IsDalvetiaModelNum(), model)
        Next
    End Sub

    <Fact>
    Public Sub ValidationCodeFollowsSerialAndTest()
        Assert.Equal(RmaValidationCode.RMA_VC_RET_INVALID_SN_STRING,
                     New RmaValidationCode().GetRMAValidationCode("5LY2-3QK", 0, 0, 0, 0))
        Assert.Equal("6C9AC2A4", New RmaValidationCode().GetRMAValidationCode("123456789", 0, 0, 0, 0))
        ' a bad test type or a short serial gives its flag
        Assert.Equal(RmaValidationCode.RMA_VC_RET_INVALID_TEST_TYPE, New RmaValidationCode().GetRMAValidationCode("5LY2H3QK", 7, 0, 0, 0))
        Assert.Equal(RmaValidationCode.RMA_VC_RET_INVALID_STR_LENGTH, New RmaValidationCode().GetRMAValidationCode("5LY2H3Q", 0, 0, 0, 0))
    End Sub

    ' A write on a link that is not there (none was free) sends nothing.
    <Fact>
    Public Sub WriteWithoutALinkSendsNothing()
        Assert.Null(Link_Write(-1, "quit(0);"))
    End Sub

    <Fact>
    Public Sub Rot18TurnsLettersAndDigits()
        Assert.Equal("FG5678-nop", UtilityFunctions.ConvertToROT18("ST0123-abc"))
    End Sub

End Class
