Option Compare Text

Imports System.Security.Cryptography
Imports System.IO

Public Class frmPasswordBackup

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnButton.Click

        'checks the text of the button to decide to back up or restore
        If btnButton.Text = "Backup" Then

            'save password to file, create key/iv, encrypt
            Dim fieldsValid As Boolean = True

            'setup variables to get SN, 
            Dim selectedDrive As String = vbNullString

            'check to see if values have been entered for everything

            lblPasswordMatch.Text = "Please wait... checking."
            lblPasswordMatch.ForeColor = Color.Black
            lblPasswordMatch.Visible = True

            'check to make sure the fields are filled in
            If tbYear.Text = vbNullString Then
                lblWarning.Visible = True
                lblYear.ForeColor = Color.Red
                fieldsValid = False
            Else
                lblYear.ForeColor = Color.Black
            End If

            If tbFirstName.Text = vbNullString Then
                lblWarning.Visible = True
                lblFirstName.ForeColor = Color.Red
                fieldsValid = False
            Else
                lblFirstName.ForeColor = Color.Black
            End If

            If tbZip.Text = vbNullString Then
                lblWarning.Visible = True
                lblZip.ForeColor = Color.Red
                fieldsValid = False
            Else
                lblZip.ForeColor = Color.Black
            End If

            If tbPassword.Text = vbNullString Then
                lblWarning.Visible = True
                lblPassword.ForeColor = Color.Red
                fieldsValid = False
            Else
                lblPassword.ForeColor = Color.Black
            End If

            If tbrtpassword.Text = vbNullString Then
                lblWarning.Visible = True
                lblretypepassword.ForeColor = Color.Red
                fieldsValid = False
            Else
                lblretypepassword.ForeColor = Color.Black
            End If

            If fieldsValid = True Then
                'check to make sure that the password and retyped password match
                If tbPassword.Text <> tbrtpassword.Text Then
                    lblPasswordMatch.Text = "Passwords do not match try again"
                    lblPasswordMatch.Visible = True
                    fieldsValid = False
                    lblPassword.ForeColor = Color.Red
                    lblretypepassword.ForeColor = Color.Red
                Else
                    lblPassword.ForeColor = Color.Black
                    lblretypepassword.ForeColor = Color.Black
                End If
            End If

            'if true write password to ram & verify via Bios
            If fieldsValid = True Then

                btnButton.Visible = False
                Dim AuthKey As String
                Dim bKey() As Byte
                Dim bIV() As Byte

                'combine year firstname and zip
                lblYear.ForeColor = Color.Black
                lblFirstName.ForeColor = Color.Black
                lblZip.ForeColor = Color.Black
                lblPassword.ForeColor = Color.Black

                AuthKey = tbYear.Text & tbFirstName.Text & tbZip.Text

                'set key and iv
                bKey = UtilityFunctions.CreateKey(AuthKey)
                bIV = UtilityFunctions.CreateIV(AuthKey)

                'store drive with selected SN
                For i As Integer = 0 To gbDrives.Controls.Count - 1
                    If CType(gbDrives.Controls.Item(i), RadioButton).Checked Then
                        selectedDrive = gbDrives.Controls.Item(i).Text
                        Exit For
                    End If
                Next

                'no drives available, assign default password file name
                If selectedDrive = vbNullString Then
                    selectedDrive = "temp"
                End If

                saveDialogPassword.FileName = selectedDrive
                saveDialogPassword.AddExtension = True

                'get drives with the selected SN
                Dim selectedSerial As String = vbNullString
                Dim j As Integer
                For j = 0 To gbDrives.Controls.Count - 1
                    Dim currentRadioButton As RadioButton = gbDrives.Controls.Item(j)
                    If currentRadioButton.Checked Then
                        selectedSerial = currentRadioButton.Text
                        Exit For
                    End If
                Next

                'assign the userId based on the selected radiobtn
                Dim userID As Integer
                If rbUser.Checked Then
                    userID = 0
                Else
                    userID = 1
                End If

                'convert the password into a string of "keypresses"
                Dim passwordBuffer As String = vbNullString
                Dim passwordKeyStroke As Char = Nothing
                Dim passwordString As String = tbPassword.Text
                'translate the password and convert it to keypresses
                For i As Integer = 0 To passwordString.Length - 1
                    passwordKeyStroke = passwordString(i)
                    passwordBuffer = passwordBuffer & UtilityFunctions.TranslateKey(passwordKeyStroke)
                Next

                'verifies password then increments the verify counter, if you try to backup program three 
                'times reformat using the fde utility this back up feature is disabled
                'the backup funtion exits after one attempt if unsuccessful, fdeutility must successfully write... 
                'the password in order for the backup funtion to work and exit properly.
                Dim success As Boolean = UtilityFunctions.VerifyPassword(selectedSerial, passwordBuffer, userID, True)
                If success = False Then
                    'increment the counter only in a failed attempt
                    pwAttemptCounter = pwAttemptCounter + 1
                    'do a test if the bios just does not exit properly
                    success = UtilityFunctions.VerifyPassword(selectedSerial, passwordString, userID, False)
                    If success = False Then
                        btnSave.Visible = True
                        'increment the attempt counter since it failed
                        pwAttemptCounter = pwAttemptCounter + 1
                    End If

                    btnButton.Visible = True

                    If success = False And pwAttemptCounter >= 4 Then
                        frmCALDEVIAMain.tsmfdeutilities.Visible = False
                        btnButton.Visible = False
                        lblPasswordMatch.Text = "Attempt counter has been exceeded, you must reboot your computer to try again."
                        lblPasswordMatch.Visible = True
                        lblPasswordMatch.ForeColor = Color.Red
                        btnButton.Visible = False
                    ElseIf success = False Then
                        'set the buttons for testing
                        btnSave.Visible = True
                        'set the message on password failed and allow to save
                        lblPasswordMatch.Text = "The password entered is either incorrect or the Bios on this system does not implement a" & vbCrLf & _
                                "password as typed by the user. If you are not certain the password entered was correct" & vbCrLf & _
                                "please try again. If you are certain the password typed is correct but unverified click ""Save""" & vbCrLf & _
                                "button." & vbCrLf & "Attempt " & pwAttemptCounter.ToString & "/4"
                        lblPasswordMatch.Visible = True
                        lblPasswordMatch.ForeColor = Color.Red
                    End If
                End If
                If success = True Then
                    'remove the previous buffered strings from password fields
                    If saveDialogPassword.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                        ' Write the text to a file. 
                        Dim filePath As String = saveDialogPassword.FileName

                        ' The file goes into the chosen folder by its full path: only Windows' dialog makes that folder current.
                        UtilityFunctions.EncryptData(tbPassword.Text, filePath, bKey, bIV)

                        tbPassword.Text = vbNullString
                        tbrtpassword.Text = vbNullString

                    End If
                    'after the password has been successfully written and the user says ok to save set default values for the top fields above the
                    'password warning and close the form otherwise this step prohibts being able to test the current password
                    tbYear.Text = vbNullString
                    tbFirstName.Text = vbNullString
                    tbZip.Text = vbNullString
                    Me.Close()
                End If
            End If

        ElseIf btnButton.Text = "Restore" Then
            btnButton.Visible = True
            btnSave.Visible = False
            Dim fieldsValid As Boolean = True
            Dim filePath As String
            lblPasswordMatch.Visible = False

            'check to make sure about fields
            If tbYear.Text = vbNullString Then
                lblWarning.Visible = True
                lblYear.ForeColor = Color.Red
                fieldsValid = False
            Else
                lblYear.ForeColor = Color.Black
            End If

            If tbFirstName.Text = vbNullString Then
                lblWarning.Visible = True
                lblFirstName.ForeColor = Color.Red
                fieldsValid = False
            Else
                lblFirstName.ForeColor = Color.Black
            End If

            If tbZip.Text = vbNullString Then
                lblWarning.Visible = True
                lblZip.ForeColor = Color.Red
                fieldsValid = False
            Else
                lblZip.ForeColor = Color.Black
            End If

            'if true find file and read it
            If fieldsValid = True Then
                'make sure error is not displayed anymore
                lblWarning.Visible = False
                lblYear.ForeColor = Color.Black
                lblFirstName.ForeColor = Color.Black
                lblZip.ForeColor = Color.Black
                lblPassword.ForeColor = Color.Black

                Dim bKey() As Byte
                Dim bIV() As Byte

                'combine year firstname and zip
                Dim sAuthKey As String = tbYear.Text & tbFirstName.Text & tbZip.Text

                'set key and iv
                bKey = UtilityFunctions.CreateKey(sAuthKey)
                bIV = UtilityFunctions.CreateIV(sAuthKey)

                'locate file
                If openDialogPassword.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    lblPasswordMatch.Visible = False
                    filePath = openDialogPassword.FileName
                    Dim directoryName As String = filePath.Substring(0, filePath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)   'location where file is stored
                    filePath = filePath.Substring(filePath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)    'file name

                    If directoryName <> vbNullString And filePath <> vbNullString Then
                        tbPassword.Text = vbNullString
                        'set filestream process to open and read the file
                        Dim oFileStream As New FileStream(directoryName & filePath, FileMode.Open, FileAccess.Read)
                        Dim oDES As New DESCryptoServiceProvider

                        ' Set up stream decode
                        Dim oCryptoStream As New CryptoStream(oFileStream, oDES.CreateDecryptor(bKey, bIV), CryptoStreamMode.Read)

                        ' Set up reader to grab decoded stream
                        Dim oStreamReader As New StreamReader(oCryptoStream)

                        ' Read stream and put password in text box; a key from other details fails to decrypt
                        Try
                            If Not oStreamReader.EndOfStream Then
                                tbPassword.Text = oStreamReader.ReadLine
                            End If
                        Catch ex As CryptographicException
                            tbPassword.Text = "Error: Unable to get password"
                        Finally
                            oFileStream.Close()
                        End Try
                    Else
                        tbPassword.Text = "Error: Unable to get password"
                    End If
                End If
            End If
        End If
    End Sub

    'this module captures every serial number that is loaded for Bios with the password features and they are printed on the form
    Private Sub frmPasswordBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim count As Integer = 0

        'check capable drives in fde bios
        Dim drives As ArrayList = UtilityFunctions.GetFDEBiosDrivesSN
        If drives.Count > 0 Then
            gbDrives.AutoSize = True

            'puts the list of drives into the drive radio button list
            Dim loc As New Point(10, 20)
            For count = 0 To drives.Count - 1
                Dim rbtn As New RadioButton
                If count = 0 Then
                    rbtn.Checked = True
                End If
                rbtn.Text = drives.Item(count).ToString
                rbtn.Location = loc
                gbDrives.Controls.Add(rbtn)
                loc.Y = loc.Y + 20
            Next
        End If

        lblWarning.Visible = False

        'positioning of the dialog box taking the config menu as the top level
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'creates the key and the iv vector, then lets the user determine where to save the file and names the files using the key
        Dim sAuthKey As String = tbYear.Text & tbFirstName.Text & tbZip.Text
        Dim bKey() As Byte
        Dim bIV() As Byte
        bKey = UtilityFunctions.CreateKey(sAuthKey)
        bIV = UtilityFunctions.CreateIV(sAuthKey)

        tbYear.Text = vbNullString
        tbFirstName.Text = vbNullString
        tbZip.Text = vbNullString

        If saveDialogPassword.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ' Write the text to a file. 
            Dim filePath As String = saveDialogPassword.FileName
            UtilityFunctions.EncryptData(tbPassword.Text, filePath, bKey, bIV)

            tbPassword.Text = vbNullString
            tbrtpassword.Text = vbNullString

        End If

        lblPasswordMatch.ForeColor = Color.Black
        lblPasswordMatch.Visible = False
        Me.Close()


    End Sub
End Class
