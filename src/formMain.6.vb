' Runs the password prompt that finalizes an installation or installs or renews an annual license,
' as part of the main form. A session code is made once from the clock and shown with a platform
' and product tag in the formXYMessages dialog. The dialog repeats until the typed password equals
' two totals computed from that code and digits of cCipher. In annual mode the password carries
' nine trailing characters whose marker digits are checked and whose other six digits become the
' new expiration date, and a fixed temporary password can instead grant a short extension. Results
' are stored through SaveRegData followed by TestAnnualDates, while giving up, too many failures
' or any runtime error set iMainExit to 1 and close the main form.
Partial Public Class formMain
    Inherits System.Windows.Forms.Form

#Region " Form-level Events "
#Region " Form_Load "

    Private Sub EnterDLPassword()
        ' Any runtime error jumps to Errorhandler at the end, which closes the main form instead
        ' of continuing the prompt.
        On Error GoTo Errorhandler
        '======================================================
        'If serial number is "SN" the program was installed
        'with a Local installation, otherwise it was installed
        'from a serial number in downloaded version of program
        '======================================================
        Dim cTempBa As String
        Dim cTempBb As String
        Dim cTempBc As String
        Dim cTempCa As String
        Dim cTempCb As String
        Dim iTempCc As Integer
        Dim simpleDT As DateTime
        Dim dtNow As DateTime
        Dim i As Integer
        Dim j As Integer
        '======================================================
        'WIN CD IS XY
        'MAC CD IS XW (NOT USED)
        'WIN DOWNLOAD IS GEL
        'MAC DOWNLOAD IS GEN
        '======================================================
        '700 is XY Code for Win
        '710 is Gel Code for Win
        '620 is XY Code for Mac
        '630 is Gel Code for Mac
        '======================================================
        cTempCa = ""
        cTempCb = ""
        cTempBa = ""
        cTempBb = ""
        dtNow = Now
        ' iTempCc approximates the days left on the annual license, counting every year as 365
        ' days and comparing with the current year minus 2000. For example, a stored year equal to
        ' that difference, a stored day of 100 and a current day of year 90 give 10.
        iTempCc = (iAnnualExpirationDateYear * 365) + iAnnualExpirationDateDayOfYear - ((dtNow.Year - 2000) * 365 + dtNow.DayOfYear)
        '====================================================================================
        'IF ANNUAL LICENSE ARE REQUIRED, SET THE CODES TO "A" OR DEEP RENEWAL CODE "R"
        '====================================================================================
        If bAnnualFlag = True Then
            ' The suffix in cTempBb marks the annual case: "A" for a local installation, "R" while
            ' days remain on a renewal, and "X" once iTempCc is zero or less. It stays empty when
            ' annual licensing is off.
            If cSerialNumber = "SN" Then
                cTempBb = "A"
            End If
            If (cSerialNumber <> "SN") And (iTempCc > 0) Then
                cTempBb = "R"
            End If
            'If Annual license needs to be renewed set to "X"
            If (cSerialNumber <> "SN") And (iTempCc <= 0) Then
                cTempBb = "X"
            End If
        End If
        ' The session code is generated only while both values are zero, so once set they are
        ' reused and the expected password stays the same on later passes.
        If iDownloadVar1 = 0 And iDownloadVar2 = 0 Then
            ' The Timer value, seconds since midnight, is turned into text, and an empty result
            ' falls back to a fixed digit string.
            cTimeValue = Microsoft.VisualBasic.DateAndTime.Timer
            If cTimeValue = "" Then cTimeValue = "12345.678"
            ' Characters are split alternately: even positions go to cTempCa and odd positions to
            ' cTempCb, and both kinds of decimal separator are dropped. The loop stops at Len-1,
            ' so with an odd length the last character is never used. For example, "12345.678"
            ' gives cTempCa "2467" and cTempCb "135".
            For i = 1 To Len(cTimeValue) - 1 Step 2
                If Mid(cTimeValue, i + 1, 1) <> "." And Mid(cTimeValue, i + 1, 1) <> "," Then cTempCa = cTempCa & Mid(cTimeValue, i + 1, 1)
                If Mid(cTimeValue, i, 1) <> "." And Mid(cTimeValue, i, 1) <> "," Then cTempCb = cTempCb & Mid(cTimeValue, i, 1)
            Next i
            ' Only the last three digits of each string are kept, and a value under 100 is raised
            ' by 100. The example above gives 467 and 135 unchanged, while 42 would become 142.
            iDownloadVar1 = myCInt(Strings.Right(cTempCa, 3))
            iDownloadVar2 = myCInt(Strings.Right(cTempCb, 3))
            If iDownloadVar1 < 100 Then iDownloadVar1 = iDownloadVar1 + 100
            If iDownloadVar2 < 100 Then iDownloadVar2 = iDownloadVar2 + 100
        End If
        '======================================================
        'Set the download and diskless password codes
        '======================================================
        If cOSKey = "Win" And cProductKey = "XY" Then cTempBa = "700"
        If cOSKey = "Win" And cProductKey = "Gel" Then cTempBa = "710"
        If cOSKey = "Mac" And cProductKey = "XY" Then cTempBa = "620"
        If cOSKey = "Mac" And cProductKey = "Gel" Then cTempBa = "630"
        '======================================================
        'Loop until the proper password is entered or the user exits
        '======================================================
        While True
            If iDownload = 0 Then cMainMessageValue1 = "To finalize the installation of the " & cProductName & " software without the original CD in the computer's CD drive, or if your computer does not recognize the CD, please contact us with the CD Bypass Code below to obtain a valid Password."
            If iDownload = 1 Then cMainMessageValue1 = "To finalize the installation of the " & cProductName & " software download, please contact us with the Download Code below to obtain a valid Password."
            If iDownload = 2 Then cMainMessageValue1 = "To finalize the installation of the " & cProductName & " software, please contact us with the Installation Code below and the Serial Number (located on the inside cover of the User's Manual) to obtain a valid Password."
            If iDownload = 3 And cSerialNumber = "SN" Then cMainMessageValue1 = "To install the Annual License for the " & cProductName & " software, please contact us with the Annual Code below to obtain a valid Password."
            If iDownload = 3 And cSerialNumber <> "SN" Then cMainMessageValue1 = "The Annual License for the " & cProductName & " software can be renewed at https: //www.examplelabs.example/renew. Please provide the Renewal Code below when renewing your license, so that a new Password can be provided."
            cMainMessageValue2 = "Example Labs LLC" & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: password@examplelabs.example" & vbCrLf & vbCrLf & "Enter Password Below..." & vbCrLf & " "
            ' The displayed code joins both parts and the tag, so 467, 135 and Win/XY give
            ' "467-135-700". An annual local install appends "A", giving "467-135-700A". A renewal
            ' replaces the tag with the first serial character, the last four serial characters
            ' and the suffix.
            cMainMessageValue3 = Trim(CStr(iDownloadVar1)) & "-" & Trim(CStr(iDownloadVar2)) & "-" & cTempBa
            If iDownload = 3 And cSerialNumber = "SN" Then cMainMessageValue3 = Trim(CStr(iDownloadVar1)) & "-" & Trim(CStr(iDownloadVar2)) & "-" & cTempBa & cTempBb
            If iDownload = 3 And cSerialNumber <> "SN" Then cMainMessageValue3 = Trim(CStr(iDownloadVar1)) & "-" & Trim(CStr(iDownloadVar2)) & "-" & Strings.Left(cSerialNumber, 1) & Strings.Right(cSerialNumber, 4) & cTempBb
            formXYMessages.PanelMainBypass.Size = New Size(532, 226)
            'Size the form and panel to match the window text
            formXYMessages.Width = formXYMessages.PanelMainBypass.Width + iClientFixedSingleWidth + 4
            formXYMessages.Height = formXYMessages.PanelMainBypass.Height + iClientFixedSingleHeight + 4 '4 is the drop shadow of the panel
            formXYMessages.PanelMainBypass.Left = 3
            formXYMessages.PanelMainBypass.Top = 3
            'Open the password entry form
            cMessagePage = "MainBypass"
            ' The dialog is modal, so the fields it fills are read only after it has closed and
            ' been disposed.
            formXYMessages.ShowDialog()
            formXYMessages.Dispose()
            System.Windows.Forms.Application.DoEvents()
            ' A zero return flag counts as cancel. Otherwise the typed text is read back from
            ' cMainMessageValue3, the same field that carried the displayed code into the dialog.
            If iMessageReturnFlag1 = 0 Then
                cInput = ""
            Else
                cInput = cMainMessageValue3
            End If
            ' Blank input ends the prompt. A renewal (annual mode with a serial number) only
            ' returns and leaves the program running, while every other case saves state, sets
            ' iMainExit and closes the main form.
            If Trim(cInput) = "" Then
                If iDownload = 0 Then cMessage = "To finalize the installation of the " & cProductName & " software without the original CD in the computer's CD drive, or if your computer does not recognize the CD, you must contact us with the CD Bypass Code to obtain a valid Password that will allow you to finalize the installation."
                If iDownload = 1 Then cMessage = "To finalize the installation of the " & cProductName & " software download, you must contact us with the Download Code to obtain a valid Password that will allow you to finalize the installation."
                If iDownload = 2 Then cMessage = "To finalize the installation of the " & cProductName & " software, you must contact us with the Installation Code to obtain a valid Password that will allow you to finalize the installation."
                If iDownload = 3 Then
                    If cSerialNumber = "SN" Then cMessage = "To finalize the installation of the " & cProductName & " software, you must contact us with the Annual Code to obtain a valid Password that will allow you to finalize the installation."
                End If
                If iDownload = 3 Then
                    If cSerialNumber <> "SN" Then cMessage = "To renew the Annual License for the " & cProductName & " software, you must contact us with the Renewal Code to obtain a valid Password that will allow you to renew the license."
                End If
                cMessage = cMessage & vbCrLf & vbCrLf & "Example Labs LLC" & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: password@examplelabs.example"
                If bAnnualFlag = True And cSerialNumber <> "SN" Then
                    MessageBox.Show(cMessage, "Renewal Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    SaveRegData()
                    Exit Sub
                Else
                    MessageBox.Show(cMessage, "Installation Password", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    SaveRegData()
                    iMainExit = 1
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' iPassTotal1 folds the digits of iDownloadVar1 with a key K1 made from four cCipher
            ' digits (c23*c16 + c32 - c17). The first digit gives K1+d, and each later digit
            ' multiplies the total by K1+d. With a hypothetical K1 of 5 and code part 467 this
            ' gives 9, then 9*11=99, then 99*12=1188. A total of zero restarts the fold on the
            ' next digit, and a negative total is left unchanged.
            iPassTotal1 = 0
            iPassTotal2 = 0
            cTempBc = Trim(CStr(iDownloadVar1))
            For i = 1 To Len(cTempBc)
                If iPassTotal1 = 0 Then
                    iPassTotal1 = myCInt(Mid(cCipher, 23, 1)) * myCInt(Mid(cCipher, 16, 1)) + myCInt(Mid(cCipher, 32, 1)) - myCInt(Mid(cCipher, 17, 1)) + myCInt(Mid(cTempBc, i, 1))
                Else
                    If iPassTotal1 > 0 Then
                        iPassTotal1 = iPassTotal1 * (myCInt(Mid(cCipher, 23, 1)) * myCInt(Mid(cCipher, 16, 1)) + myCInt(Mid(cCipher, 32, 1)) - _
                             myCInt(Mid(cCipher, 17, 1)) + myCInt(Mid(cTempBc, i, 1)))
                    End If
                End If
            Next i
            ' iPassTotal2 does the same over iDownloadVar2 with key K2 = c31 - c11 - c24 + c16.
            ' With a hypothetical K2 of 2 and code part 135 this gives 3, then 3*5=15, then
            ' 15*7=105.
            cTempBc = Trim(CStr(iDownloadVar2))
            For j = 1 To Len(cTempBc)
                If iPassTotal2 = 0 Then
                    iPassTotal2 = myCInt(Mid(cCipher, 31, 1)) - myCInt(Mid(cCipher, 11, 1)) - myCInt(Mid(cCipher, 24, 1)) + myCInt(Mid(cCipher, 16, 1)) + myCInt(Mid(cTempBc, j, 1))
                Else
                    If iPassTotal2 > 0 Then
                        iPassTotal2 = iPassTotal2 * (myCInt(Mid(cCipher, 31, 1)) - myCInt(Mid(cCipher, 11, 1)) - myCInt(Mid(cCipher, 24, 1)) + _
                             myCInt(Mid(cCipher, 16, 1)) + myCInt(Mid(cTempBc, j, 1)))
                    End If
                End If
            Next j
            ' The fixed temporary password is honored only in annual mode and only while no
            ' temporary license is recorded. It is also refused on a local installation. Both
            ' refusals show the prompt again without counting a failure.
            If bAnnualFlag = True And cInput = "01087500" Then
                If bAnnualTempLicenseFlag = True Then
                    MessageBox.Show("This Temporary License Password has already been used for this License Renewal." & vbCrLf & vbCrLf & "You must enter the Annual License Password that was provided after your license renewal order was processed." & vbCrLf & vbCrLf & "Contact Customer Support for additional assistance." & vbCrLf & vbCrLf & "Example Labs LLC" & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: info@examplelabs.example", "Temporary License Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Continue While
                Else
                    If cSerialNumber = "SN" Then
                        MessageBox.Show("This Temporary License Password is not valid for a New Installation." & vbCrLf & vbCrLf & "You must enter the Annual License Password that was provided after your Annual License order was processed." & vbCrLf & vbCrLf & "Contact Customer Support for additional assistance." & vbCrLf & vbCrLf & "Example Labs LLC" & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: info@examplelabs.example", "Temporary License Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Continue While
                    ElseIf cSerialNumber <> "SN" Then
                        ' The temporary expiration is two days from now when fewer than two days
                        ' remain, and otherwise two days past the remaining count, so 10 days left
                        ' gives a date 12 days out.
                        If iTempCc < 2 Then
                            'Temporarily set the expiration date to two days in the future so that no other warnings are needed.
                            Dim TodayC = DateTime.Now
                            simpleDT = TodayC.AddDays(2)
                            ' Encoded dates put single digits at positions 5, 10, 15, 20, 25 and
                            ' 30 of a 34-character string, between fixed four-digit groups. Those
                            ' slots hold the year's last and tens digits, the day's ones and tens
                            ' digits, then the month's ones and tens digits. The final group
                            ' differs between the temporary, reference and expiration strings. For
                            ' example, day 7 puts 7 at position 15 and 0 at position 20.
                            cAnnualTempExpDate = "3974" & Mid(simpleDT.Year.ToString("0000"), 4, 1) & "0293" & Mid(simpleDT.Year.ToString("0000"), 3, 1) & "9891" & Mid(simpleDT.Day.ToString("00"), 2, 1) & _
                            "4523" & Mid(simpleDT.Day.ToString("00"), 1, 1) & "8612" & Mid(simpleDT.Month.ToString("00"), 2, 1) & "4706" & Mid(simpleDT.Month.ToString("00"), 1, 1) & "9012"
                            cAnnualReferenceDate = "3974" & Mid(dtNow.Year.ToString("0000"), 4, 1) & "0293" & Mid(dtNow.Year.ToString("0000"), 3, 1) & "9891" & Mid(dtNow.Day.ToString("00"), 2, 1) & _
                                "4523" & Mid(dtNow.Day.ToString("00"), 1, 1) & "8612" & Mid(dtNow.Month.ToString("00"), 2, 1) & "4706" & Mid(dtNow.Month.ToString("00"), 1, 1) & "5678"
                            ' The new dates and flag are saved before TestAnnualDates runs. The
                            ' method then returns at once, so no normal password check follows.
                            bAnnualTempLicenseFlag = True
                            bAnnualError = False
                            SaveRegData()
                            TestAnnualDates()
                            MessageBox.Show("Temporary Password Accepted" & vbCrLf & vbCrLf & "This Temporary Password will need to be replaced by the Annual Password that will be provided when your Annual Renewal order is processed.", "Temporary License Accepted", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Sub
                        ElseIf iTempCc >= 2 Then
                            Dim TodayC = DateTime.Now
                            simpleDT = TodayC.AddDays(iTempCc + 2)
                            cAnnualTempExpDate = "3974" & Mid(simpleDT.Year.ToString("0000"), 4, 1) & "0293" & Mid(simpleDT.Year.ToString("0000"), 3, 1) & "9891" & Mid(simpleDT.Day.ToString("00"), 2, 1) & _
                            "4523" & Mid(simpleDT.Day.ToString("00"), 1, 1) & "8612" & Mid(simpleDT.Month.ToString("00"), 2, 1) & "4706" & Mid(simpleDT.Month.ToString("00"), 1, 1) & "9012"
                            cAnnualReferenceDate = "3974" & Mid(dtNow.Year.ToString("0000"), 4, 1) & "0293" & Mid(dtNow.Year.ToString("0000"), 3, 1) & "9891" & Mid(dtNow.Day.ToString("00"), 2, 1) & _
                                "4523" & Mid(dtNow.Day.ToString("00"), 1, 1) & "8612" & Mid(dtNow.Month.ToString("00"), 2, 1) & "4706" & Mid(dtNow.Month.ToString("00"), 1, 1) & "5678"
                            bAnnualTempLicenseFlag = True
                            bAnnualError = False
                            SaveRegData()
                            TestAnnualDates()
                            MessageBox.Show("Temporary Password Accepted" & vbCrLf & vbCrLf & "This Temporary Password will need to be replaced by the Annual Password that will be provided when your Annual Renewal order is processed.", "Temporary License Accepted", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' In annual mode the password is followed by nine characters. Input shorter than 12 is
            ' replaced by zeros so the split below cannot fail, and such input can never pass the
            ' marker check. For example, "1188105352261147" splits into "1188105" and "352261147".
            cInput = Trim(cInput)
            If bAnnualFlag = True Then
                '====================================================================================
                '   IF ANNUAL LICENSE ARE REQUIRED, split the last 9 digits off the input
                '   -if input is shorter than 12 characters, use all zeros
                '====================================================================================
                If Len(cInput) < 12 Then
                    cInput = "000000000000"
                End If
                cTempBc = Strings.Right(cInput, 9)
                cInput = Strings.Left(cInput, Len(cInput) - 9)
            End If
            '======================================================
            'Check password and exit if (new) match.
            '======================================================
            If cInput <> Trim(CStr(iPassTotal1)) & Trim(CStr(iPassTotal2)) Then
                iFailedPass = iFailedPass + 1
                If iFailedPass > 5 Then
                    If iFailedPass > 5 Then
                        MessageBox.Show("Incorrect Password Limit Exceeded!", "Incorrect Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    SaveRegData()
                    iMainExit = 1
                    Me.Close()
                    Exit Sub
                End If
                cMessage = ""
                ' If the user typed back the displayed code itself, the error message explains
                ' that the code is not the password. The renewal case gets no such hint.
                If iDownload = 0 And cInput = Trim(CStr(iDownloadVar1)) & "-" & Trim(CStr(iDownloadVar2)) & "-" & cTempBa Then cMessage = "The Password is not the same as the CD Bypass Code. Contact us with the CD Bypass Code to obtain a valid Password." & vbCrLf & vbCrLf
                If iDownload = 1 And cInput = Trim(CStr(iDownloadVar1)) & "-" & Trim(CStr(iDownloadVar2)) & "-" & cTempBa Then cMessage = "The Password is not the same as the Download Code. Contact us with the Download Code to obtain a valid Password." & vbCrLf & vbCrLf
                If iDownload = 2 And cInput = Trim(CStr(iDownloadVar1)) & "-" & Trim(CStr(iDownloadVar2)) & "-" & cTempBa Then cMessage = "The Password is not the same as the Installation Code. Contact us with the Installation Code to obtain a valid Password." & vbCrLf & vbCrLf
                If iDownload = 3 And cInput = Trim(CStr(iDownloadVar1)) & "-" & Trim(CStr(iDownloadVar2)) & "-" & cTempBa & cTempBb Then cMessage = "The Password is not the same as the Annual Code. Contact us with the Annual Code to obtain a valid Password." & vbCrLf & vbCrLf
                cMessage = cMessage & "Incorrect Password..." & vbCrLf & vbCrLf & " The Password must be obtained directly from Example Labs." & vbCrLf & vbCrLf & "Example Labs LLC" & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: password@examplelabs.example"
                MessageBox.Show(cMessage, "Incorrect Password", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ElseIf bAnnualFlag = False And cInput = Trim(CStr(iPassTotal1)) & Trim(CStr(iPassTotal2)) Then

                Exit Sub
            ElseIf bAnnualFlag = True Then
                ' A matching annual password must also carry 3, 2 and 1 at positions 1, 4 and 7 of
                ' its nine trailing characters. A miss counts as a failure just like a wrong
                ' password, and "352261147" passes.
                If (Mid(cTempBc, 1, 1) <> "3") Or (Mid(cTempBc, 4, 1) <> "2") Or (Mid(cTempBc, 7, 1) <> "1") Then
                    iFailedPass = iFailedPass + 1
                    If iFailedPass > 5 Then
                        If iFailedPass > 5 Then
                            MessageBox.Show("Incorrect Password Limit Exceeded!", "Incorrect Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        SaveRegData()
                        iMainExit = 1
                        Me.Close()
                        Exit Sub
                    End If
                    cMessage = "Incorrect Annual Password..." & vbCrLf & vbCrLf & " The Annual Password must be obtained directly from Example Labs." & vbCrLf & vbCrLf & "Example Labs LLC" & vbCrLf & "Tel: 1-555-555-0100 (U.S.A)" & vbCrLf & "E-mail: password@examplelabs.example"
                    MessageBox.Show(cMessage, "Incorrect Annual Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Exit While
                End If
            End If
        End While
        '======================================================
        'Set the new Annual license expiration date and reset key variables
        '... if annual flag is set and license is not locked
        '======================================================
        cAnnualExpirationDate = "3974" & Mid(cTempBc, 2, 1) & "0293" & Mid(cTempBc, 3, 1) & "9891" & Mid(cTempBc, 5, 1) & "4523" & Mid(cTempBc, 6, 1) & "8612" & _
            Mid(cTempBc, 8, 1) & "4706" & Mid(cTempBc, 9, 1) & "1234"
        ' The reference date records today in the same layout. It uses dtNow, captured at the
        ' start, so the expiration and reference refer to the same moment.
        cAnnualReferenceDate = "3974" & Mid(dtNow.Year.ToString("0000"), 4, 1) & "0293" & Mid(dtNow.Year.ToString("0000"), 3, 1) & "9891" & Mid(dtNow.Day.ToString("00"), 2, 1) & _
            "4523" & Mid(dtNow.Day.ToString("00"), 1, 1) & "8612" & Mid(dtNow.Month.ToString("00"), 2, 1) & "4706" & Mid(dtNow.Month.ToString("00"), 1, 1) & "5678"
        ' Clearing the temporary flag lets the temporary password be accepted again on a later
        ' renewal, and the three warning counters are reset to zero.
        bAnnualTempLicenseFlag = False
        bAnnualError = False
        iWarningPerm5 = 0
        iWarningPerm6 = 0
        iWarningPerm7 = 0
        SaveRegData()
        TestAnnualDates()
        Exit Sub
Errorhandler:
        ' Any error leaves through here: iMainExit is set to 1 and the main form closes without
        ' saving.
        iMainExit = 1
        Me.Close()

    End Sub

#End Region
#End Region

End Class
