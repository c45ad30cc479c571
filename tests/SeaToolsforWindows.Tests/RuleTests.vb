' Rules the jobs rest on: model check, warranty validation code, firmware-page code and the
' encrypted password file of the FDE backup.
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
        Dim rma As New RmaValidationCode
        Assert.Equal("A0DDAC5C", rma.GetRMAValidationCode("5LY2H3QK", RmaValidationCode.SOFTWARE_TEST_TYPE,
                     RmaValidationCode.FAIL_TEST_RESULT, 0, RmaValidationCode.LONG_TEST_LENGTH))
        Assert.Equal(RmaValidationCode.RMA_VC_RET_INVALID_SN_STRING,
                     New RmaValidationCode().GetRMAValidationCode("5LY2-3QK", 0, 0, 0, 0))
        Assert.Equal("6C9AC2A4", New RmaValidationCode().GetRMAValidationCode("123456789", 0, 0, 0, 0))
        ' a bad test type leaves the code as it was
        Assert.Equal("        ", New RmaValidationCode().GetRMAValidationCode("5LY2H3QK", 7, 0, 0, 0))
    End Sub

    <Fact>
    Public Sub Rot18TurnsLettersAndDigitsAndBack()
        Assert.Equal("FG5678-nop", UtilityFunctions.ConvertToROT18("ST0123-abc"))
        Assert.Equal("ST0123-abc", UtilityFunctions.ConvertToROT18("FG5678-nop"))
    End Sub

    <Fact>
    Public Sub PasswordFileRoundTrip()
        Dim authKey As String = "2024JohnZ12345"
        Dim file As String = Path.GetTempFileName()
        UtilityFunctions.EncryptData("Secret#1", file, UtilityFunctions.CreateKey(authKey), UtilityFunctions.CreateIV(authKey))
        Assert.DoesNotContain("Secret", IO.File.ReadAllText(file))
        Dim lines As New ArrayList
        UtilityFunctions.DecryptData(file, UtilityFunctions.CreateKey(authKey), UtilityFunctions.CreateIV(authKey), lines)
        Assert.Equal("Secret#1" & vbCrLf, lines(0))
        Assert.NotEqual(UtilityFunctions.CreateKey(authKey), UtilityFunctions.CreateKey("2024JohnZ12346"))
        IO.File.Delete(file)
    End Sub

End Class
