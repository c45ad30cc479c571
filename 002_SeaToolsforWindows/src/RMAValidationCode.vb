''' <summary>
''' Builds an eight-character hex validation code from an eight-character serial number and four
''' test values, or returns integer error flags when inputs are out of range. The method first
''' checks every input and ORs a separate power-of-two flag for each problem. Only when no flag is
''' set does it build the code: three hex pairs from sums of mirrored characters, then two single
''' hex digits that hold test bits and parity bits. The result is stored in a private field that the
''' same method reads during validation and then rewrites, so the constructor fills it before the
''' first call.
''' </summary>
Public Class RmaValidationCode

#Region "RMA Code Defines"

    ''' <summary>
    ''' Test type and length each take one bit of the fourth code digit (bits 1 and 0), which is why
    ''' only 0 and 1 are accepted.
    ''' </summary>
    Public Const SOFTWARE_TEST_TYPE = 0
    Public Const FIRMWARE_TEST_TYPE = 1

    Public Const SHORT_TEST_LENGTH = 0
    Public Const LONG_TEST_LENGTH = 1
    ''' <summary>
    ''' Only these four result codes are accepted; any other byte sets the invalid-result flag.
    ''' </summary>
    Public Const PASS_TEST_RESULT = 0
    Public Const FAIL_TEST_RESULT = 1
    Public Const ABORT_TEST_RESULT = 2
    Public Const CAUTION_TEST_RESULT = 3

    ''' <summary>
    ''' Zero means no problem, and every other value is a distinct power of two, so flags can be
    ''' combined.
    ''' </summary>
    Public Const RMA_VC_RET_PASS = 0
    Public Const RMA_VC_RET_NULL_PTR_PARAMETER = 1
    Public Const RMA_VC_RET_INVALID_STR_LENGTH = 2
    Public Const RMA_VC_RET_INVALID_SN_STRING = 4
    Public Const RMA_VC_RET_INVALID_TEST_TYPE = 8
    Public Const RMA_VC_RET_INVALID_TEST_LENGTH = 16
    Public Const RMA_VC_RET_INVALID_TEST_RESULT = 32

    ''' <summary>
    ''' This is the required serial length and also the length of every code produced: three pairs
    ''' plus two single digits.
    ''' </summary>
    Private Const RMA_LENGTH As Integer = 8

#End Region

    ''' <summary>
    ''' Holds the most recently produced code, or eight spaces from the constructor, and is checked
    ''' for emptiness and length before each rebuild.
    ''' </summary>
    Private rmaValidationCode As String

    ''' <summary>
    ''' Gets current RMA Validation Code
    ''' </summary>
    Public Function GetRMAValidationCode(ByVal serialNumber As String _
                                             , ByVal testType As Byte _
                                             , ByVal testResult As Byte _
                                             , ByVal testSoftware As Byte _
                                             , ByVal testLength As Byte) As Object
        ' Flags accumulate here, so an invalid type together with an invalid result returns 8 Or
        ' 32 = 40.
        Dim RmaRet As UInteger = RMA_VC_RET_PASS
        Dim byteData As Byte = 0

        ' Adding this because Rockies are ending up in CALDEVIA state because
        ' the serial number we were returning from identify was bad data
        ' with > 8 chars.  So, to prevent CC's which can brick, we now
        ' make them supply an RMA code to enter the sector zero area.
        If serialNumber.Length > RMA_LENGTH Then
            ' A serial longer than eight characters skips all other checks and gets this fixed
            ' code, which is also stored in the field.
            rmaValidationCode = "6C9AC2A4"
            Return rmaValidationCode
        End If

        ' Because the constructor fills the field with eight spaces, a first call passes the field
        ' checks and only the serial is tested.
        If String.IsNullOrEmpty(serialNumber) OrElse _
            String.IsNullOrEmpty(rmaValidationCode) Then
            RmaRet = RmaRet Or RMA_VC_RET_NULL_PTR_PARAMETER
        End If

        If serialNumber.Length < RMA_LENGTH OrElse _
            rmaValidationCode.Length < RMA_LENGTH Then
            RmaRet = RmaRet Or RMA_VC_RET_INVALID_STR_LENGTH
        End If

        If testType <> SOFTWARE_TEST_TYPE AndAlso _
            testType <> FIRMWARE_TEST_TYPE Then
            RmaRet = RmaRet Or RMA_VC_RET_INVALID_TEST_TYPE
        End If

        If testLength <> SHORT_TEST_LENGTH AndAlso _
            testLength <> LONG_TEST_LENGTH Then
            RmaRet = RmaRet Or RMA_VC_RET_INVALID_TEST_LENGTH
        End If

        If testResult <> PASS_TEST_RESULT AndAlso _
            testResult <> FAIL_TEST_RESULT AndAlso _
            testResult <> ABORT_TEST_RESULT AndAlso _
            testResult <> CAUTION_TEST_RESULT Then
            RmaRet = RmaRet Or RMA_VC_RET_INVALID_TEST_RESULT
        End If

        ' If any flag is set, the flags are returned.
        If RmaRet = RMA_VC_RET_PASS Then

            serialNumber.Trim()

            ' Earlier steps return for longer serials and flag shorter ones, so the length here is
            ' exactly eight.
            If serialNumber.Length >= RMA_LENGTH Then

                ' If RMA serial number contains any non alphanumerics then
                ' return the invalid serial number error

                Dim serialNumberLowerCase As String = serialNumber.ToLower()

                Dim currentChar As Char
                ' The checks and sums use the lower-cased copy; for ASCII letters and digits each
                ' pair sum below is at most 'z'+'z' = 244, which fits in a Byte.
                Dim charEnumerator As CharEnumerator = serialNumberLowerCase.GetEnumerator

                While charEnumerator.MoveNext

                    currentChar = charEnumerator.Current

                    If Char.IsLetterOrDigit(currentChar) = False Then
                        ' The first non-alphanumeric character returns this flag on its own and
                        ' leaves the field unchanged.
                        Return RMA_VC_RET_INVALID_SN_STRING
                    End If

                End While

                '-----------------------------------------------------------------------------
                rmaValidationCode = ""

                ' First RMA code digit (most significant)  X=SN(1) + SN(8)
                '-----------------------------------------------------------------------------
                byteData = 0
                ' Characters are paired from the outside in. For "abcd1234", 'a'(97)+'4'(52) = 149
                ' gives "95", and the next two pairs also give "95", making "959595".
                byteData = Convert.ToByte(serialNumberLowerCase.ToCharArray.GetValue(0)) _
                                        + Convert.ToByte(serialNumberLowerCase.ToCharArray.GetValue(7))
                rmaValidationCode = rmaValidationCode & String.Format("{0:X2}", byteData)

                ' Second Rma code digit YY=SN(2)+SN(7)
                '-----------------------------------------------------------------------------
                byteData = 0
                byteData = Convert.ToByte(serialNumberLowerCase.ToCharArray.GetValue(1)) _
                                        + Convert.ToByte(serialNumberLowerCase.ToCharArray.GetValue(6))
                rmaValidationCode = rmaValidationCode & String.Format("{0:X2}", byteData)

                ' Third Rma code digit ZZ=SN(3)+SN(6)
                '-----------------------------------------------------------------------------
                byteData = 0
                byteData = Convert.ToByte(serialNumberLowerCase.ToCharArray.GetValue(2)) _
                                        + Convert.ToByte(serialNumberLowerCase.ToCharArray.GetValue(5))
                rmaValidationCode = rmaValidationCode & String.Format("{0:X2}", byteData)

                ' Forth Rma code bcd digit W=[sft][rlt][tt][tr][lt]
                '-----------------------------------------------------------------------------
                byteData = 0 Or (testSoftware << 3) Or (testResult << 2) Or (testType << 1) Or testLength
                ' Packs the inputs into one nibble; with software 0, result 0, type 1 and length 1
                ' the digit is 3, giving "9595953".
                rmaValidationCode = rmaValidationCode & String.Format("{0:X1}", byteData)

                ' Fifth rma code bcd digit (least significant) V=[evn_wrd][even_nyb][even_bit][XXX]
                '-----------------------------------------------------------------------------------
                byteData = 0

                Dim rmaNibble As Char = rmaValidationCode.ToCharArray.GetValue(3)
                ' The last digit collects the low bit of each of the first four hex digits,
                ' mapping index 3 to bit 3 down to index 0 to bit 0.
                If ((Convert.ToInt32(rmaValidationCode.ToCharArray.GetValue(3), 16) Mod 2) = 1) Then
                    byteData = byteData Or &H8
                Else
                    byteData = byteData Or &H0
                End If

                rmaNibble = rmaValidationCode.ToCharArray.GetValue(2)
                Dim rmaNibbleValue As Integer = Convert.ToInt32(rmaNibble, 16)
                If ((Convert.ToInt32(rmaValidationCode.ToCharArray.GetValue(2), 16) Mod 2) = 1) Then
                    byteData = byteData Or &H4
                Else
                    byteData = byteData Or &H0
                End If

                rmaNibble = rmaValidationCode.ToCharArray.GetValue(1)
                If ((Convert.ToInt32(rmaValidationCode.ToCharArray.GetValue(1), 16) Mod 2) = 1) Then
                    byteData = byteData Or &H2
                Else
                    byteData = byteData Or &H0
                End If

                rmaNibble = rmaValidationCode.ToCharArray.GetValue(0)
                If ((Convert.ToInt32(rmaValidationCode.ToCharArray.GetValue(0), 16) Mod 2) = 1) Then
                    byteData = byteData Or &H1
                Else
                    byteData = byteData Or &H0
                End If

                ' For "959595" the digits 9, 5, 9 and 5 are all odd, so bits 8, 4, 2 and 1 give
                ' "F" and the full code "9595953F".
                rmaValidationCode = rmaValidationCode & String.Format("{0:X1}", byteData)

            Else
                Return RMA_VC_RET_INVALID_SN_STRING
            End If

        Else
            ' The flags come back as an integer, so callers must tell a numeric error from a
            ' String code by its type.
            Return RmaRet
        End If

        ' On success the String code is returned and also kept in the field.
        Return rmaValidationCode

    End Function

    Public Sub New()
        rmaValidationCode = "        "
    End Sub

End Class
