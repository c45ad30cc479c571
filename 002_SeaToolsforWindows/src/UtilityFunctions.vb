Option Compare Text

Imports System.IO
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Management
Imports System.Math
Imports System.Reflection
Imports SpawnCLR
Imports System.Net

''' <summary>
''' Shared helpers for a device test UI: status-label updates, per-drive log files, encrypted script
''' and password files, password checks sent over a numbered link, a keyboard scan-code table and a
''' web version check. Script text decrypted from a .xss file by EncryptOrDecryptFile lands in
''' runTimeFile, and LoadScriptFileToCaldeviaCon sends it to a link after the general and
''' interface-specific loader lists. VerifyPassword depends on that loader: it finds the device with
''' GetDeviceIndexBySN and then reads reply lines from the link. CreateKey and CreateIV derive an
''' 8-byte key and IV from one password, which matches the DES calls in DecryptData and EncryptData.
''' InitializeScanCodes must fill KeyScanCodes before TranslateKey is used, and several routines
''' save and restore My.Computer.FileSystem.CurrentDirectory because relative file names resolve
''' against it.
''' </summary>
Module UtilityFunctions
    ''' <summary>
    ''' Chooses the branch taken by EncryptOrDecryptFile: 1 encrypts the input file into the output
    ''' file, and 2 decrypts it into memory.
    ''' </summary>
    Public Enum CryptoAction
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum

    Private previousPipeCloseMsg As Boolean
    Public Sub InitUtilityVars()
        previousPipeCloseMsg = False
    End Sub

    Sub DebugPrint(ByRef procedureName As String, ByRef message As String)
    End Sub

    Sub DisplayDriveNotSelectedWarning()
        MsgBox(My.Resources.RunTimeStrings.SELECT_DRIVE) 'You must select a drive.
    End Sub

    ''' <summary>
    ''' Replaces the device's status text outright and forces white text aligned middle-left, unlike
    ''' AppendToStatus, which keeps the current test name as a prefix and takes a colour.
    ''' </summary>
    Sub UpdateStatus(ByVal device As deviceStruct, ByVal message As String, ByVal tlpDevices As TableLayoutPanel)
        device.deviceStatus.Text = message
        device.deviceStatus.ForeColor = Color.White
        device.deviceStatus.TextAlign = ContentAlignment.MiddleLeft
    End Sub

    Sub AppendToStatus(ByVal device As deviceStruct, ByVal message As String, ByVal newcolor As Color, ByVal tlpDevices As TableLayoutPanel)
        ' No separator is inserted, so a CurrentTest of 'Short' with the message ' passed' shows
        ' 'Short passed'.
        device.deviceStatus.Text = device.CurrentTest + message
        device.deviceStatus.TextAlign = ContentAlignment.MiddleLeft
        device.deviceStatus.ForeColor = newcolor
    End Sub

    Sub UpDateCheckMark(ByVal device As deviceStruct, ByVal tlpDevices As TableLayoutPanel)
        Dim sbox As CheckBox
        ' The control in column 0 of the device's DisplayRow is taken as a CheckBox, so any other
        ' control there makes the implicit cast fail; it is then cleared, enabled and placed in
        ' the same row again.
        sbox = tlpDevices.GetControlFromPosition(0, device.DisplayRow)
        sbox.Checked = False
        sbox.Enabled = True
        tlpDevices.SetRow(sbox, device.DisplayRow)
    End Sub

    ' The name of a drive's log: a USB drive's log takes the unit's serial.
    Function LogFileName(ByVal device As deviceStruct) As String
        ' The name is relative, so it resolves against the current directory at the time of the
        ' write; for example, Serial ABC123 on a drive that is not upti gives ABC123.log.
        If device.CALDEVIAInterface = "upti" Then
            Return device.USBdeviceInfo.UnitSerial & ".log"
        End If
        Return device.Serial & ".log"
    End Function

    Sub LogToFile(ByVal filename As String, ByVal message As String, ByVal device As deviceStruct)
        Dim sWorkingDirectory As String
        ' While the Logging flag is off nothing is written, not even the header.
        If Logging = False Then Exit Sub
        sWorkingDirectory = My.Computer.FileSystem.CurrentDirectory
        ' The filename argument is overwritten here, so the log always goes to the per-drive name
        ' from LogFileName, whatever the caller passed.
        filename = LogFileName(device)
        Dim fileExists As Boolean
        fileExists = My.Computer.FileSystem.FileExists(filename)
        ' The header is written only when the file does not exist yet. The first WriteAllText
        ' overwrites (append False) and later ones append, giving a title line with the
        ' application version, a timestamp line, then model, serial and firmware lines.
        If fileExists = False Then
            Dim strHeader As String
            Try
                My.Computer.FileSystem.WriteAllText(filename, "--------------- SeaTools for Windows v", False)
                My.Computer.FileSystem.WriteAllText(filename, My.Application.Info.Version.ToString, True)

                My.Computer.FileSystem.WriteAllText(filename, " ---------------" & vbCrLf, True)
                My.Computer.FileSystem.WriteAllText(filename, System.DateTime.Now.ToString & vbCrLf, True)
                'User selected log to file and the file does not exists - Create and write unit info text.
                If device.CALDEVIAInterface = "upti" Then
                    ' USB-attached drives take their identity from USBdeviceInfo; other drives use
                    ' the Model, Serial and FWRev fields under different resource labels.
                    strHeader = My.Resources.RunTimeStrings.MODEL & ": " + device.USBdeviceInfo.UnitModel
                    strHeader = strHeader & vbCrLf
                    My.Computer.FileSystem.WriteAllText(filename, strHeader, True)
                    strHeader = My.Resources.RunTimeStrings.SERIAL & ": " + device.USBdeviceInfo.UnitSerial
                    strHeader = strHeader & vbCrLf
                    My.Computer.FileSystem.WriteAllText(filename, strHeader, True)
                    strHeader = My.Resources.RunTimeStrings.FIRMWARE & ": " + device.USBdeviceInfo.UnitRev
                    strHeader = strHeader & vbCrLf
                    My.Computer.FileSystem.WriteAllText(filename, strHeader, True)
                Else
                    strHeader = My.Resources.RunTimeStrings.MODEL_NUMBER & ": " + device.Model
                    strHeader = strHeader & vbCrLf
                    My.Computer.FileSystem.WriteAllText(filename, strHeader, True)
                    strHeader = My.Resources.RunTimeStrings.SERIAL_NUMBER & ": " + device.Serial
                    strHeader = strHeader & vbCrLf
                    My.Computer.FileSystem.WriteAllText(filename, strHeader, True)
                    strHeader = My.Resources.RunTimeStrings.FIRMWARE_REVISION & ": " + device.FWRev
                    strHeader = strHeader & vbCrLf
                    My.Computer.FileSystem.WriteAllText(filename, strHeader, True)
                End If
            Catch ex As Exception
                ' A header failure only shows a message; execution continues and still tries to
                ' append the message below.
                MsgBox("Problem logging to file, log not saved", MsgBoxStyle.Information)
            End Try
        End If
        ' In VB, comparing a String with Nothing treats Nothing as empty, so a null message and an
        ' empty message are both skipped.
        If message <> Nothing Then
            Try
                My.Computer.FileSystem.WriteAllText(filename, message & vbCrLf, True)
            Catch ex As Exception
                MsgBox("Problem logging to file, log not saved", MsgBoxStyle.Information, My.Computer.FileSystem.CurrentDirectory)
            End Try
        End If
        My.Computer.FileSystem.CurrentDirectory = sWorkingDirectory
    End Sub
    Function IsRMATest(mydevice As deviceStruct)
        ' Select Case compares under Option Compare Text, so CurrentTest matches one of the seven
        ' resource test names case-insensitively, and any other test returns False.
        Select Case mydevice.CurrentTest
            Case My.Resources.RunTimeStrings.SMART : Return True
            Case My.Resources.RunTimeStrings.SHORT_GENERIC : Return True
            Case My.Resources.RunTimeStrings.LONG_GENERIC : Return True
            Case My.Resources.RunTimeStrings.SHORT_DST : Return True
            Case My.Resources.RunTimeStrings.LONG_DST : Return True
            Case My.Resources.RunTimeStrings.FIX_ALL_FAST : Return True
            Case My.Resources.RunTimeStrings.FIX_ALL_LONG : Return True
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' Runs with CurrentDirectory switched to directory, so relative input and output names resolve
    ''' there, and restores the caller's directory before returning. strOutputFile is opened and
    ''' emptied in both directions, even though only encryption writes to it.
    ''' </summary>
    Sub EncryptOrDecryptFile(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal bytKey() As Byte, ByVal bytIV() As Byte, ByVal Direction As CryptoAction, ByVal directory As String)

        Dim fsInput As FileStream = Nothing
        Dim fsOutput As FileStream = Nothing
        Dim sWorkingDirectory As String = My.Computer.FileSystem.CurrentDirectory

        My.Computer.FileSystem.CurrentDirectory = directory

        Try
            fsInput = New FileStream(strInputFile, FileMode.Open, FileAccess.Read)
            fsOutput = New FileStream(strOutputFile, FileMode.OpenOrCreate,
                                    FileAccess.Write)
            ' OpenOrCreate keeps the old bytes, so without truncation a shorter new output would
            ' leave the tail of the previous file after it.
            fsOutput.SetLength(0)

            Dim bytBuffer(4096) As Byte
            Dim lngBytesProcessed As Long = 0
            Dim lngFileLength As Long = fsInput.Length
            Dim intBytesInCurrentBlock As Integer
            Dim csCryptoStream As CryptoStream = Nothing
            ' Rijndael takes bytKey and bytIV as given. Their lengths must be ones RijndaelManaged
            ' accepts, or creating the transform throws into the generic catch.
            Dim rmCrypto As RijndaelManaged = New RijndaelManaged()

            Select Case Direction
                Case CryptoAction.ActionEncrypt
                    csCryptoStream = New CryptoStream(fsOutput, rmCrypto.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
                    'Perform encryption of database read from file 
                    While lngBytesProcessed < lngFileLength
                        ' Copies the input in chunks of at most 4096 bytes until the count read
                        ' reaches the length captured before the loop.
                        intBytesInCurrentBlock = fsInput.Read(bytBuffer, 0, 4096)
                        csCryptoStream.Write(bytBuffer, 0, intBytesInCurrentBlock)
                        lngBytesProcessed = lngBytesProcessed + intBytesInCurrentBlock
                    End While
                Case CryptoAction.ActionDecrypt
                    ' Decryption reads through a CryptoStream that wraps the input, so plaintext
                    ' arrives line by line from the StreamReader and is never written to disk.
                    csCryptoStream = New CryptoStream(fsInput, rmCrypto.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Read)
                    Dim srOutput As StreamReader
                    srOutput = New StreamReader(csCryptoStream)
                    ' String.Contains ignores Option Compare Text, so the .xss test is
                    ' case-sensitive.
                    If strInputFile.Contains(".xss") Then
                        ' The runtime script is rebuilt from scratch on each .xss decrypt.
                        runTimeFile.Clear()
                        ' Peek is compared with a Boolean converted to Integer; True becomes -1,
                        ' so the loop stops once Peek returns -1 at the end of the stream.
                        While srOutput.Peek <> srOutput.EndOfStream
                            Dim endOfLine As String
                            endOfLine = srOutput.ReadLine
                            ' A line containing // anywhere is dropped whole, unlike in
                            ' DecryptData, which keeps the text before //; empty lines are dropped
                            ' too. Lines with # keep their own CRLF, so the space-joined text from
                            ' LoadScriptFileToCaldeviaCon still breaks there: 'a', '#x', 'b'
                            ' become 'a #x' + CRLF + ' b'.
                            If endOfLine.Contains("//") = False And endOfLine.Length > 0 Then
                                If endOfLine.Contains("#") Then
                                    runTimeFile.Add(endOfLine & vbCrLf)
                                Else
                                    runTimeFile.Add(endOfLine)
                                End If
                            End If

                        End While
                        ' A trailing CRLF ends the last line of the joined text.
                        runTimeFile.Add(vbCrLf)

                    Else
                        ' Each line overwrites fdepassword, so only the file's last line is kept,
                        ' and an empty file leaves it unchanged.
                        While srOutput.Peek <> srOutput.EndOfStream
                            fdepassword = srOutput.ReadLine
                        End While
                    End If

            End Select
            ' Closing the CryptoStream writes the final padded block when encrypting and also
            ' closes the stream it wraps, so the closes that follow repeat on closed streams.
            csCryptoStream.Close()
            If fsInput IsNot Nothing Then
                fsInput.Close()
            End If
            If fsOutput IsNot Nothing Then
                fsOutput.Close()
            End If

        Catch ex As Exception When Err.Number = 53
            ' VB error 53 is 'file not found', raised when the input path does not exist;
            ' execution then continues to the directory restore below.
            MsgBox("Please check to make sure the path and filename are correct and if the file exists.", MsgBoxStyle.Exclamation, "Invalid Path or Filename")

        Catch ex As Exception
            ' Any other failure, such as a wrong key or bad padding, is swallowed after the file
            ' streams close, leaving runTimeFile or fdepassword as far as they had got.
            If fsInput IsNot Nothing Then
                fsInput.Close()
            End If
            If fsOutput IsNot Nothing Then
                fsOutput.Close()
            End If
        End Try
        My.Computer.FileSystem.CurrentDirectory = sWorkingDirectory

    End Sub

    ''' <summary>
    ''' Clears the caller's list, then fills it with the DES-decrypted lines of inName. Text from //
    ''' to the end of a line is cut off and lines left empty are skipped; for example, 'abc // note'
    ''' keeps 'abc ', and a line that is only '// note' is dropped. Each kept line gets a CRLF, and
    ''' one extra CRLF ends the list.
    ''' </summary>
    Sub DecryptData(ByVal inName As String, ByVal desKey() As Byte, ByVal desIV() As Byte, ByRef decryptedFile As System.Collections.ArrayList)
        decryptedFile.Clear()

        ' There is no error handling here, so a missing file or a wrong key throws to the caller.
        Dim fin As FileStream = New FileStream(inName, FileMode.Open, FileAccess.Read)

        ' Read in the encrypted file 
        Dim des As DESCryptoServiceProvider = New DESCryptoServiceProvider()
        Dim cs As CryptoStream = New CryptoStream(fin, des.CreateDecryptor(desKey, desIV), CryptoStreamMode.Read)

        Dim srOutput As StreamReader
        srOutput = New StreamReader(cs)
        Dim endofline As String
        While srOutput.Peek <> srOutput.EndOfStream
            endofline = srOutput.ReadLine
            If endofline.Contains("//") Then
                Dim nIndex As Integer = endofline.IndexOf("//")
                endofline = Left(endofline, nIndex)
            End If
            If endofline.Length > 0 Then
                decryptedFile.Add(endofline & vbCrLf)
            End If

        End While
        decryptedFile.Add(vbCrLf)
        ' Closing the CryptoStream also closes fin.
        cs.Close()
    End Sub

    'This method gets the serial number of each FDE drive in the system
    Function GetSerialNumberOfFDEDrives() As System.Collections.ArrayList
        Dim myList As New System.Collections.ArrayList

        For I = 1 To deviceCount
            ' Devices are indexed 1 to deviceCount. A drive is listed only when it supports FDE
            ' and its ATA security is enabled, so the result is a subset of GetFDEBiosDrivesSN.
            If myDevices(I).fdeSupported = True And myDevices(I).ATAdeviceInfo.SecurityEnabled = True Then
                myList.Add(myDevices(I).Serial)
            End If
        Next
        Return myList
    End Function

    ''' <summary>
    ''' Each character's Asc code becomes one byte, and a code above 255 overflows CByte. The bytes
    ''' are hashed with SHA-512 and the first 8 of the 64 hash bytes are returned; CreateIV returns
    ''' bytes 8 to 15 of the same hash, so key and IV never share bytes. Eight bytes match the DES
    ''' key and block size used by DecryptData and EncryptData.
    ''' </summary>
    Function CreateKey(ByVal strPassword As String) As Byte()
        Dim chrData As Char() = strPassword.ToCharArray()
        Dim upperBound As Integer = chrData.GetUpperBound(0)
        Dim bytData() As Byte = New Byte(upperBound) {}

        For i = 0 To chrData.GetUpperBound(0)
            bytData(i) = CByte(Asc(chrData(i)))
        Next
        Dim SHA512 As SHA512Managed = New SHA512Managed()
        Dim bytHash As Byte() = SHA512.ComputeHash(bytData)
        Dim bytResult() As Byte = New Byte(7) {}

        For i As Integer = 0 To 7
            bytResult(i) = bytHash(i)
        Next

        'Return the result as the key
        Return bytResult
    End Function

    ''' <summary>
    ''' Same derivation as CreateKey, but the loop copies hash index i into result index i - 8, so
    ''' hash byte 8 becomes result byte 0 and hash byte 15 becomes result byte 7.
    ''' </summary>
    Function CreateIV(ByVal strPassword As String) As Byte()
        Dim chrData As Char() = strPassword.ToCharArray()
        Dim upperBound As Integer = chrData.GetUpperBound(0)
        Dim bytData() As Byte = New Byte(upperBound) {}

        For i = 0 To chrData.GetUpperBound(0)
            bytData(i) = CByte(Asc(chrData(i)))
        Next
        Dim SHA512 As SHA512Managed = New SHA512Managed()
        Dim bytHash As Byte() = SHA512.ComputeHash(bytData)
        Dim bytResult() As Byte = New Byte(7) {}

        For i As Integer = 8 To 15
            bytResult(i - 8) = bytHash(i)
        Next

        'Return the result as the IV
        Return bytResult
    End Function

    'This method gets the serial number of each FDE drive in the system
    Function GetFDEBiosDrivesSN() As System.Collections.ArrayList
        Dim myList As New System.Collections.ArrayList

        For I = 1 To deviceCount
            ' Lists every FDE-capable drive in 1-based myDevices order, whether or not its
            ' security is enabled.
            If myDevices(I).fdeSupported = True Then
                myList.Add(myDevices(I).Serial)
            End If
        Next
        Return myList
    End Function

    ''' <summary>
    ''' Returns the 1-based index of the first device whose Serial equals sn, compared
    ''' case-insensitively under Option Compare Text, or -1 if none matches; with duplicate serials
    ''' the lowest index wins.
    ''' </summary>
    Function GetDeviceIndexBySN(ByVal sn As String) As Integer
        For I = 1 To deviceCount
            If myDevices(I).Serial = sn Then
                Return I
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Checks a password against the drive with serial sn by running a test command on a newly
    ''' assigned link. The password is sent either as hex bytes (scanCode) or as an escaped text
    ''' literal, and up to 15 reply lines are read 250 ms apart. A line containing 100 means
    ''' success, one containing Fail means failure, and running out of lines returns False.
    ''' </summary>
    Function VerifyPassword(ByVal sn As String, ByVal pw As String, ByVal userMaster As Integer, ByVal scanCode As Boolean) As Boolean
        Dim index As Integer = GetDeviceIndexBySN(sn)
        Dim errorCount As Integer
        Dim message As String
        Dim testCommand As String = Nothing
        ' The device's LinkNumber is replaced with a new link, and the apti script set is loaded
        ' whatever the drive's own interface is.
        myDevices(index).LinkNumber = myLinks.GetAvailableLink()
        LoadScriptFileToCaldeviaCon(myDevices(index).LinkNumber, "apti")
        If scanCode Then
            errorCount = 0
            Dim input As String
            Dim i As Integer
            ' Declares a 32-byte script array and zeroes it, so bytes past the end of the password
            ' stay 0.
            Dim command As String = "uchar upw[32];" & vbCrLf
            Link_Write(myDevices(index).LinkNumber, command)
            command = "memset(upw, 0, 32);" & vbCrLf
            Link_Write(myDevices(index).LinkNumber, command)

            ' pw is read as pairs of hex digits and must have an even length, and errorCount
            ' serves as the byte index; for example, pw '1E2F' writes 'upw[0] = 0x1E;' and then
            ' 'upw[1] = 0x2F;'.
            For i = 0 To pw.Length - 1 Step 2
                input = String.Format("upw[{0}] = 0x{1}{2};" & vbCrLf, errorCount, pw(i), pw(i + 1))
                Link_Write(myDevices(index).LinkNumber, input)
                errorCount = errorCount + 1
            Next
            testCommand = "TestPassword(" + userMaster.ToString + ",upw);" & vbCrLf

        Else
            ' Backslashes are doubled before quotes are escaped, so the backslashes added for
            ' quotes are not doubled again; a\"b becomes a\\\"b inside the quoted literal.
            testCommand = "TestPasswordText(" + userMaster.ToString + ",""" + pw.Replace("\", "\\").Replace("""", "\""") + """);" & vbCrLf
        End If

        Link_Write_With_Execute(myDevices(index).LinkNumber, testCommand)
        ' errorCount is reused as a counter for 15 polls. 100 is tested before Fail, so a line
        ' containing both counts as success.
        For errorCount = 0 To 14
            message = Get_Next_Line(myDevices(index).LinkNumber, vbCrLf, "Fail")
            DebugPrint("VerifyPassword", message)
            If message.Contains("100") Then
                Return True
            End If
            If message.Contains("Fail") Then
                Return False
            End If
            ' An expired security count hides the FDE menu and updates the password form, but
            ' polling continues, and the result still comes from later lines or the final False.
            If message.Contains("Security Count Expired") Then
                frmCALDEVIAMain.tsmfdeutilities.Visible = False
                frmPasswordBackup.lblPasswordMatch.Text = "Security Count has expired, system shutdown required"
                frmPasswordBackup.btnButton.Visible = False

            End If
            ' Fifteen waits of 250 ms add up to 3.75 s at most, on top of the time each
            ' Get_Next_Line call takes.
            Thread.Sleep(250)
        Next
        Return False
    End Function

    ''' <summary>
    ''' Prepares a link for commands. It clears the link, selects the interface, sends the loader
    ''' lists in a fixed order, runs them with an empty execute write, then pushes that interface's
    ''' error handlers. An interface other than apti, spti or upti gets only the general loader and
    ''' runTimeFile, and no handlers.
    ''' </summary>
    Sub LoadScriptFileToCaldeviaCon(ByVal linkNumber As Integer, ByVal STXinterface As String)
        Dim input As String
        ' Lets pending UI messages run before the link writes start.
        Application.DoEvents()
        Link_Write_With_Execute(linkNumber, "#clearall;")
        If STXinterface = "apti" Then
            input = "use apti;"
            Link_Write(linkNumber, input)
        ElseIf STXinterface = "spti" Then
            input = "use spti;"
            Link_Write(linkNumber, input)
        ElseIf STXinterface = "upti" Then
            input = "use upti;"
            Link_Write(linkNumber, input)
        End If
        Dim combinedLoaderString As String

        ' Each loader list is sent as a single string, with its entries separated by spaces.
        combinedLoaderString = String.Join(" ", loaderFileGeneral.ToArray())
        Link_Write(linkNumber, combinedLoaderString)

        Select Case STXinterface
            ' upti shares the ATA loaders with apti.
            Case "apti", "upti"
                combinedLoaderString = String.Join(" ", loaderFileATA.ToArray())
                Link_Write(linkNumber, combinedLoaderString)
                combinedLoaderString = String.Join(" ", loaderFileIScanATA.ToArray())
                Link_Write(linkNumber, combinedLoaderString)
            Case "spti"
                combinedLoaderString = String.Join(" ", loaderFileSCSI.ToArray())
                Link_Write(linkNumber, combinedLoaderString)
            Case Else
        End Select

        ' runTimeFile holds the script filled by decrypting a .xss file in EncryptOrDecryptFile,
        ' and it is sent last, after the interface loaders.
        combinedLoaderString = String.Join(" ", runTimeFile.ToArray())
        Link_Write(linkNumber, combinedLoaderString)
        input = ""
        ' Up to here the text has only been written; this empty write with execute runs it before
        ' the handlers are pushed.
        Link_Write_With_Execute(linkNumber, input)
        If STXinterface = "apti" Then
            input = "PushEH(""EHata"", SeaToolsAptiErrorHandler );"
            Link_Write(linkNumber, input)
            input = "PushEH(""DiagAtaTransportErrorHandler"" , SeaToolsAtaTransportErrorHandler );"
            Link_Write(linkNumber, input)
        ElseIf STXinterface = "spti" Then
            input = "PushEH(""DiagScsiSenseErrorHandler"" , SeaToolsScsiSenseErrorHandler );"
            Link_Write(linkNumber, input)
            input = "PushEH(""EHscsi"", SeaToolsSptiErrorHandler );"
            Link_Write(linkNumber, input)

            input = "PushEH(""DiagScsiTransportErrorHandler"" , SeaToolsScsiTransportErrorHandler );"
            Link_Write(linkNumber, input)
        ElseIf STXinterface = "upti" Then
            ' upti pushes the same two handlers as apti.
            input = "PushEH(""EHata"", SeaToolsAptiErrorHandler );"
            Link_Write(linkNumber, input)
            input = "PushEH(""DiagAtaTransportErrorHandler"" , SeaToolsAtaTransportErrorHandler );"
            Link_Write(linkNumber, input)
        End If

    End Sub



    ''' <summary>
    ''' Rotates letters by 13 within their case and swaps the halves of the digits (0-4 gain 5, 5-9
    ''' lose 5), so 'Ab3' becomes 'No8' and a second pass restores the input. The ByRef argument
    ''' stays unchanged because ToCharArray works on a copy.
    ''' </summary>
    Function ConvertToROT18(ByRef originalString As String) As String
        Dim lowera As Integer = 97
        Dim lowerm As Integer
        Dim lowerz As Integer = 122
        Dim uppera As Integer = 65
        Dim upperz As Integer = 90
        Dim upperm As Integer
        Dim char0 As Integer = 48
        Dim chard As Integer
        Dim charc As Integer
        Dim char9 As Integer = 57
        Dim index As Integer
        Dim CharAt As Integer
        Dim Chars() As Char
        lowerm = 109
        upperm = 77
        chard = 52
        ' chard and charc are both 52, but the first digit branch catches 52, so '4' maps to '9'
        ' and the second branch only sees 53 to 57.
        charc = 52

        Chars = originalString.ToCharArray()

        For index = 0 To Chars.Length - 1
            CharAt = Asc(Chars(index))
            If CharAt >= lowera And CharAt <= lowerz Then
                If CharAt > lowerm Then
                    CharAt = CharAt - 13
                Else
                    CharAt = CharAt + 13
                End If
            ElseIf CharAt >= uppera And CharAt <= upperz Then
                If CharAt > upperm Then
                    CharAt = CharAt - 13
                Else
                    CharAt = CharAt + 13
                End If
            ElseIf CharAt >= char0 And CharAt <= chard Then
                CharAt = CharAt + 5
            ElseIf CharAt >= charc And CharAt <= char9 Then
                CharAt = CharAt - 5
            End If
            Chars(index) = Chr(CharAt)
        Next

        Return New String(Chars)
    End Function

    'Initializes the scancode structure 
    Public Sub InitializeScanCodes()
        ' Fills entries 0 to 44, the 45 entries that TranslateKey scans. Each entry holds one
        ' key's scan code with its unshifted and shifted characters, in rising code order from 02
        ' to 35 with gaps.
        KeyScanCodes(0).ScanCode = &H2
        KeyScanCodes(0).KeysByte0 = "1"
        KeyScanCodes(0).KeysByte1 = "!"

        KeyScanCodes(1).ScanCode = &H3
        KeyScanCodes(1).KeysByte0 = "2"
        KeyScanCodes(1).KeysByte1 = "@"

        KeyScanCodes(2).ScanCode = &H4
        KeyScanCodes(2).KeysByte0 = "3"
        KeyScanCodes(2).KeysByte1 = "#"

        KeyScanCodes(3).ScanCode = &H5
        KeyScanCodes(3).KeysByte0 = "4"
        KeyScanCodes(3).KeysByte1 = "$"

        KeyScanCodes(4).ScanCode = &H6
        KeyScanCodes(4).KeysByte0 = "5"
        KeyScanCodes(4).KeysByte1 = "%"

        KeyScanCodes(5).ScanCode = &H7
        KeyScanCodes(5).KeysByte0 = "6"
        KeyScanCodes(5).KeysByte1 = "^"

        KeyScanCodes(6).ScanCode = &H8
        KeyScanCodes(6).KeysByte0 = "7"
        KeyScanCodes(6).KeysByte1 = "&"

        KeyScanCodes(7).ScanCode = &H9
        KeyScanCodes(7).KeysByte0 = "8"
        KeyScanCodes(7).KeysByte1 = "*"

        KeyScanCodes(8).ScanCode = &HA
        KeyScanCodes(8).KeysByte0 = "9"
        KeyScanCodes(8).KeysByte1 = "("

        KeyScanCodes(9).ScanCode = &HB
        KeyScanCodes(9).KeysByte0 = "0"
        KeyScanCodes(9).KeysByte1 = ")"

        KeyScanCodes(10).ScanCode = &HC
        KeyScanCodes(10).KeysByte0 = "-"
        KeyScanCodes(10).KeysByte1 = "_"

        KeyScanCodes(11).ScanCode = &HD
        KeyScanCodes(11).KeysByte0 = "="
        KeyScanCodes(11).KeysByte1 = "+"

        KeyScanCodes(12).ScanCode = &H10
        KeyScanCodes(12).KeysByte0 = "q"
        KeyScanCodes(12).KeysByte1 = "Q"

        KeyScanCodes(13).ScanCode = &H11
        KeyScanCodes(13).KeysByte0 = "w"
        KeyScanCodes(13).KeysByte1 = "W"

        KeyScanCodes(14).ScanCode = &H12
        KeyScanCodes(14).KeysByte0 = "e"
        KeyScanCodes(14).KeysByte1 = "E"

        KeyScanCodes(15).ScanCode = &H13
        KeyScanCodes(15).KeysByte0 = "r"
        KeyScanCodes(15).KeysByte1 = "R"

        KeyScanCodes(16).ScanCode = &H14
        KeyScanCodes(16).KeysByte0 = "t"
        KeyScanCodes(16).KeysByte1 = "T"

        KeyScanCodes(17).ScanCode = &H15
        KeyScanCodes(17).KeysByte0 = "y"
        KeyScanCodes(17).KeysByte1 = "Y"

        KeyScanCodes(18).ScanCode = &H16
        KeyScanCodes(18).KeysByte0 = "u"
        KeyScanCodes(18).KeysByte1 = "U"

        KeyScanCodes(19).ScanCode = &H17
        KeyScanCodes(19).KeysByte0 = "i"
        KeyScanCodes(19).KeysByte1 = "I"

        KeyScanCodes(20).ScanCode = &H18
        KeyScanCodes(20).KeysByte0 = "o"
        KeyScanCodes(20).KeysByte1 = "O"

        KeyScanCodes(21).ScanCode = &H19
        KeyScanCodes(21).KeysByte0 = "p"
        KeyScanCodes(21).KeysByte1 = "P"

        KeyScanCodes(22).ScanCode = &H1A
        KeyScanCodes(22).KeysByte0 = "["
        KeyScanCodes(22).KeysByte1 = "{"

        KeyScanCodes(23).ScanCode = &H1B
        KeyScanCodes(23).KeysByte0 = "]"
        KeyScanCodes(23).KeysByte1 = "}"

        KeyScanCodes(24).ScanCode = &H1E
        KeyScanCodes(24).KeysByte0 = "a"
        KeyScanCodes(24).KeysByte1 = "A"

        KeyScanCodes(25).ScanCode = &H1F
        KeyScanCodes(25).KeysByte0 = "s"
        KeyScanCodes(25).KeysByte1 = "S"

        KeyScanCodes(26).ScanCode = &H20
        KeyScanCodes(26).KeysByte0 = "d"
        KeyScanCodes(26).KeysByte1 = "D"

        KeyScanCodes(27).ScanCode = &H21
        KeyScanCodes(27).KeysByte0 = "f"
        KeyScanCodes(27).KeysByte1 = "F"

        KeyScanCodes(28).ScanCode = &H22
        KeyScanCodes(28).KeysByte0 = "g"
        KeyScanCodes(28).KeysByte1 = "G"

        KeyScanCodes(29).ScanCode = &H23
        KeyScanCodes(29).KeysByte0 = "h"
        KeyScanCodes(29).KeysByte1 = "H"

        KeyScanCodes(30).ScanCode = &H24
        KeyScanCodes(30).KeysByte0 = "j"
        KeyScanCodes(30).KeysByte1 = "J"

        KeyScanCodes(31).ScanCode = &H25
        KeyScanCodes(31).KeysByte0 = "k"
        KeyScanCodes(31).KeysByte1 = "K"

        KeyScanCodes(32).ScanCode = &H26
        KeyScanCodes(32).KeysByte0 = "l"
        KeyScanCodes(32).KeysByte1 = "L"

        KeyScanCodes(33).ScanCode = &H27
        KeyScanCodes(33).KeysByte0 = ";"
        KeyScanCodes(33).KeysByte1 = ":"

        KeyScanCodes(34).ScanCode = &H2B
        ' Holds | and \; TranslateKey returns 2B for a backslash before it searches the table, so
        ' this entry is only reached for |.
        KeyScanCodes(34).KeysByte0 = "|"
        KeyScanCodes(34).KeysByte1 = "\"

        KeyScanCodes(35).ScanCode = &H2C
        KeyScanCodes(35).KeysByte0 = "z"
        KeyScanCodes(35).KeysByte1 = "Z"

        KeyScanCodes(36).ScanCode = &H2D
        KeyScanCodes(36).KeysByte0 = "x"
        KeyScanCodes(36).KeysByte1 = "X"

        KeyScanCodes(37).ScanCode = &H2E
        KeyScanCodes(37).KeysByte0 = "c"
        KeyScanCodes(37).KeysByte1 = "C"

        KeyScanCodes(38).ScanCode = &H2F
        KeyScanCodes(38).KeysByte0 = "v"
        KeyScanCodes(38).KeysByte1 = "V"

        KeyScanCodes(39).ScanCode = &H30
        KeyScanCodes(39).KeysByte0 = "b"
        KeyScanCodes(39).KeysByte1 = "B"

        KeyScanCodes(40).ScanCode = &H31
        KeyScanCodes(40).KeysByte0 = "n"
        KeyScanCodes(40).KeysByte1 = "N"

        KeyScanCodes(41).ScanCode = &H32
        KeyScanCodes(41).KeysByte0 = "m"
        KeyScanCodes(41).KeysByte1 = "M"

        KeyScanCodes(42).ScanCode = &H33
        KeyScanCodes(42).KeysByte0 = ","
        KeyScanCodes(42).KeysByte1 = "<"

        KeyScanCodes(43).ScanCode = &H34
        KeyScanCodes(43).KeysByte0 = "."
        KeyScanCodes(43).KeysByte1 = ">"

        KeyScanCodes(44).ScanCode = &H35
        KeyScanCodes(44).KeysByte0 = "/"
        KeyScanCodes(44).KeysByte1 = "?"
    End Sub

    'Translates a key to scan code 
    Public Function TranslateKey(ByVal key As Char) As String
        Dim index As Integer
        ' Three keys are handled before the table: a backslash gives 2B, a double quote or
        ' apostrophe gives 28, and a space gives 39. These hex strings already have two digits.
        If key = "\"c Then
            Return Hex(&H2B)
        ElseIf key = ControlChars.Quote Or key = "'" Then
            Return Hex(&H28)
        ElseIf key = " "c Then
            Return Hex(&H39)
        End If

        For index = 0 To 44
            ' Either character of an entry matches, so 'a' and 'A' both give 1E. Hex drops leading
            ' zeros, which the padding restores: entry 0 with code &H2 gives '2', padded to '02'.
            ' A key not found returns '00'.
            If key = KeyScanCodes(index).KeysByte1 Or key = KeyScanCodes(index).KeysByte0 Then
                Return Hex(KeyScanCodes(index).ScanCode).PadLeft(2, "0"c)
            End If
        Next index
        Return "00"
    End Function

    ''' <summary>
    ''' DES-encrypts data into outName, truncating any existing file first. Each character becomes
    ''' one byte, so every character must be below 256, and data must fit the 4097-byte buffer
    ''' declared as bin(4096).
    ''' </summary>
    Sub EncryptData(ByVal data As String, ByVal outName As String, ByVal desKey() As Byte, ByVal desIV() As Byte)

        Dim fout As FileStream = New FileStream(outName, FileMode.OpenOrCreate, FileAccess.Write)
        fout.SetLength(0)

        ' Buffer for reading data 
        Dim bin(4096) As Byte
        Dim totlen As Long = 0

        Dim des As DESCryptoServiceProvider = New DESCryptoServiceProvider()
        Dim encStream As CryptoStream = New CryptoStream(fout, des.CreateEncryptor(desKey, desIV), CryptoStreamMode.Write)

        Console.WriteLine("Encrypting...")
        Dim i As Integer
        For i = 0 To data.Length - 1
            bin(i) = CByte(Convert.ChangeType(data.Chars(i), TypeCode.Byte))
        Next i

        encStream.Write(bin, 0, data.Length)
        ' The floating-point division and multiplication cancel, so totlen ends equal to
        ' data.Length; 10 characters with a BlockSize of 64 give 10 / 64 * 64 = 10.
        totlen = Convert.ToInt32(totlen + data.Length / des.BlockSize * des.BlockSize)
        Console.WriteLine("Processed {0} bytes, {1} bytes total",
        data.Length, totlen)

        ' Closing writes the final padded DES block and closes fout.
        encStream.Close()
    End Sub

    Sub EraseSSFileIfExists(ByVal filename As String)
        Try
            Dim currDirectory As String = My.Computer.FileSystem.CurrentDirectory

            ' The name resolves against the current directory. Any failure is ignored, and the
            ' directory read on entry is set again.
            If My.Computer.FileSystem.FileExists(filename) Then
                My.Computer.FileSystem.DeleteFile(filename)
            End If
            My.Computer.FileSystem.CurrentDirectory = currDirectory
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Determines if the current version of ST4W is less than the latest version on the vendor's external website.
    ''' This function requires you to be able to connect to that website.
    '''
    ''' NOTE - If an error occurs this function will silently fail and return False, as it is unlikely the user will have
    ''' any reaction to the error other than reasonably ignoring.
    ''' </summary>
    ''' <remarks>See http://www.codeproject.com/KB/vb/WebPgData.aspx for more information</remarks>
    Function IsUpdateOfST4WAvailableFromWeb()
        Const WEBSITE_URL As String = "http://www.vendor.example/ww/v/index.jsp?locale=en-US&name=seatools-win&vgnextoid=552bd20cacdec010VgnVCM100000dd04090aRCRD"
        Dim retval As Boolean = False
        Dim sr As StreamReader = Nothing
        Dim pageText As String
        Dim pos1 As Integer = 0
        Dim pos2 As Integer = 0
        Dim myString As String
        Dim versionParts() As String
        Dim major As Integer = 0
        Dim minor As Integer = 0
        Dim buildNumber As Integer = 0
        Dim revision As Integer = 0
        Dim s As System.IO.Stream = Nothing

        Try
            Dim req As WebRequest
            Dim res As WebResponse

            req = WebRequest.Create(WEBSITE_URL)
            res = req.GetResponse()
            s = res.GetResponseStream()
            sr = New StreamReader(s)

            pageText = sr.ReadToEnd      ' read the contents of the web page
            myString = "<strong>File Version:</strong>"
            pos1 = InStr(1, pageText, myString, CompareMethod.Text)      ' locate the version label
            Dim versionStart As Integer = pos1 + myString.Length
            pos2 = InStr(versionStart, pageText, "<br />", CompareMethod.Text)    ' locate the line break after it
            myString = Mid(pageText, versionStart, pos2 - versionStart)
            myString = LTrim(RTrim(myString))

            major = 0 : minor = 0 : buildNumber = 0 : revision = 0

            'Check the version on the web
            versionParts = Split(myString, ".", , CompareMethod.Text)
            ' Four dot-separated parts are read. With fewer parts the indexing throws, the empty
            ' Catch absorbs it and the result stays False; Val keeps the leading digits of each
            ' part.
            major = Val(versionParts(0))
            minor = Val(versionParts(1))
            buildNumber = Val(versionParts(2))
            revision = Val(versionParts(3))


            'Check to see if the version we have is as good or better than what is on the web 
            Dim ver As Version = Reflection.Assembly.GetExecutingAssembly().GetName().Version

            'Ensure that we have the major and minor version values that we want
            If (major >= ver.Major) Then
                If (major > ver.Major) Then
                    retval = True
                ElseIf (minor >= ver.Minor) Then
                    If (minor > ver.Minor) Then
                        retval = True
                    ElseIf buildNumber >= ver.Build Then
                        If buildNumber > ver.Build Then
                            retval = True
                        ElseIf (revision >= ver.Revision) Then
                            If (revision > ver.Revision) Then
                                retval = True
                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
        Finally
            ' The reader and the stream are closed whether or not the request succeeded, and since
            ' retval is only set at the end of the Try, any failure returns False.
            If (sr IsNot Nothing) Then
                sr.Close()
            End If
            If (s IsNot Nothing) Then
                s.Close()
            End If
        End Try

        Return retval
    End Function
End Module
