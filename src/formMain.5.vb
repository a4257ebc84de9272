' Runs start-up checks on licensing and installation and shows the related notices.
' TestAnnualDates reads three dates whose digits are scattered through strings, held in
' cAnnualExpirationDate, cAnnualTempExpDate and cAnnualReferenceDate. It rejects bad keys or a
' clock set earlier than the reference date and warns as expiration nears, then stores today as
' the new reference before calling SaveRegData. TestCD stores the system drive's scaled volume
' serial in lADSN and, unless iDownload is nonzero, prompts until a CD whose label starts with
' "UN" is found. TestDiskSerialNumber compares the drive's current scaled serial with lADSN.
' Failures are reported through shared fields such as bAnnualError, iMainExit and cMessage.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Partial Public Class formMain
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Builds the notice in the shared cMessage field, so any earlier text there is replaced.
    ''' </summary>
    Public Sub DisplayDpiWarning()
        cMessage = "The " & cProductName & " software is optimized for a standard screen display resolution of 96 dpi. The current screen display resolution of your system is " & cSystemDpiString & " dpi." & vbCrLf & vbCrLf & _
        "Although the quality of the data will not be affected by a this setting, the appearance of some of the windows and controls may be slightly affected. " & _
        "This optional screen display resolution setting for your system can be modified in the Display Settings portion of the operating system Control Panel. Contact us if you have any questions regarding this setting." & vbCrLf & vbCrLf & _
        "Example Software, Inc." & vbCrLf & _
        "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
        "E-mail: info@examplesoftware.example"

        MessageBox.Show(cMessage, "System Display dpi Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Uses the shared cMessage field as well, overwriting whatever the last notice left in it.
    ''' </summary>
    Public Sub DisplayWPWarning()
        cMessage = "The current user does not have write privileges for the " & cProductName & " program folder." & vbCrLf & vbCrLf & _
                    "Contact Customer Support for further assistance:" & vbCrLf & vbCrLf & _
                    "Example Software, Inc." & vbCrLf & _
                    "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                    "E-mail: info@examplesoftware.example"
        MessageBox.Show(cMessage, "Write Privileges Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub
    ''' <summary>
    ''' Does nothing unless bAnnualFlag is set. Every rejection sets bAnnualError and returns before
    ''' the reference date is updated, so SaveRegData runs only when every check passes.
    ''' </summary>
    Private Sub TestAnnualDates()
        ' A failed conversion sends control to the handler at the end, which ends the program. For
        ' example, CInt throws when Mid returns a non-digit or an empty string because a key is
        ' too short.
        On Error GoTo LocalErrorHandler

        If Not bAnnualFlag Then
            Exit Sub
        End If

        Dim bFixError As Boolean
        ' The time is read once, so every comparison and the new reference date use the same
        ' instant.
        Dim dLocalCurrentDate As Date = Now()

        cAnnualStringMonth(1) = "January"
        cAnnualStringMonth(2) = "February"
        cAnnualStringMonth(3) = "March"
        cAnnualStringMonth(4) = "April"
        cAnnualStringMonth(5) = "May"
        cAnnualStringMonth(6) = "June"
        cAnnualStringMonth(7) = "July"
        cAnnualStringMonth(8) = "August"
        cAnnualStringMonth(9) = "September"
        cAnnualStringMonth(10) = "October"
        cAnnualStringMonth(11) = "November"
        cAnnualStringMonth(12) = "December"

        ' Holds the days before each month in a 365-day year; February always counts 28 days. For
        ' example, March 15 gives 59 + 15 = 74.
        iAnnualIntegerDayOfYear(1) = 0
        iAnnualIntegerDayOfYear(2) = 31
        iAnnualIntegerDayOfYear(3) = 59
        iAnnualIntegerDayOfYear(4) = 90
        iAnnualIntegerDayOfYear(5) = 120
        iAnnualIntegerDayOfYear(6) = 151
        iAnnualIntegerDayOfYear(7) = 181
        iAnnualIntegerDayOfYear(8) = 212
        iAnnualIntegerDayOfYear(9) = 243
        iAnnualIntegerDayOfYear(10) = 273
        iAnnualIntegerDayOfYear(11) = 304
        iAnnualIntegerDayOfYear(12) = 334

        ' Each of the three strings must end with its own fixed four-character suffix. The
        ' reference string built near the end of this method ends with the suffix checked here, so
        ' that string passes this test on the next run.
        If VB.Right(cAnnualExpirationDate, 4) <> "1234" Or VB.Right(cAnnualTempExpDate, 4) <> "9012" Or VB.Right(cAnnualReferenceDate, 4) <> "5678" Then
            MessageBox.Show("Annual License Key Matching Error." & vbCrLf & vbCrLf & _
                            "Contact Customer Support for Assistance." & vbCrLf & vbCrLf & _
                            "Example Software, Inc." & vbCrLf & _
                            "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                            "E-mail: info@examplesoftware.example", _
                            "Annual License Key Matching Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            bAnnualError = True
            Exit Sub
        End If

        bFixError = False

        ' Each field is two digits taken from fixed positions: tens at 20 and ones at 15 for the
        ' day, tens at 30 and ones at 25 for the month, tens at 10 and ones at 5 for the year. For
        ' example, '2' at position 10 and '5' at position 5 give year 25.
        If CInt(Mid(cAnnualExpirationDate, 20, 1) & Mid(cAnnualExpirationDate, 15, 1)) < 1 Or CInt(Mid(cAnnualExpirationDate, 20, 1) & Mid(cAnnualExpirationDate, 15, 1)) > 31 Then bFixError = True
        If CInt(Mid(cAnnualExpirationDate, 30, 1) & Mid(cAnnualExpirationDate, 25, 1)) < 1 Or CInt(Mid(cAnnualExpirationDate, 30, 1) & Mid(cAnnualExpirationDate, 25, 1)) > 12 Then bFixError = True
        If CInt(Mid(cAnnualExpirationDate, 10, 1) & Mid(cAnnualExpirationDate, 5, 1)) < 0 Or CInt(Mid(cAnnualExpirationDate, 10, 1) & Mid(cAnnualExpirationDate, 5, 1)) > 99 Then bFixError = True

        ' The temporary date allows 0 for the day and the month, whereas the other two dates
        ' require at least 1.
        If CInt(Mid(cAnnualTempExpDate, 20, 1) & Mid(cAnnualTempExpDate, 15, 1)) < 0 Or CInt(Mid(cAnnualTempExpDate, 20, 1) & Mid(cAnnualTempExpDate, 15, 1)) > 31 Then bFixError = True
        If CInt(Mid(cAnnualTempExpDate, 30, 1) & Mid(cAnnualTempExpDate, 25, 1)) < 0 Or CInt(Mid(cAnnualTempExpDate, 30, 1) & Mid(cAnnualTempExpDate, 25, 1)) > 12 Then bFixError = True
        If CInt(Mid(cAnnualTempExpDate, 10, 1) & Mid(cAnnualTempExpDate, 5, 1)) < 0 Or CInt(Mid(cAnnualTempExpDate, 10, 1) & Mid(cAnnualTempExpDate, 5, 1)) > 99 Then bFixError = True

        If CInt(Mid(cAnnualReferenceDate, 20, 1) & Mid(cAnnualReferenceDate, 15, 1)) < 1 Or CInt(Mid(cAnnualReferenceDate, 20, 1) & Mid(cAnnualReferenceDate, 15, 1)) > 31 Then bFixError = True
        If CInt(Mid(cAnnualReferenceDate, 30, 1) & Mid(cAnnualReferenceDate, 25, 1)) < 1 Or CInt(Mid(cAnnualReferenceDate, 30, 1) & Mid(cAnnualReferenceDate, 25, 1)) > 12 Then bFixError = True
        If CInt(Mid(cAnnualReferenceDate, 10, 1) & Mid(cAnnualReferenceDate, 5, 1)) < 0 Or CInt(Mid(cAnnualReferenceDate, 10, 1) & Mid(cAnnualReferenceDate, 5, 1)) > 99 Then bFixError = True

        If bFixError Then
            MessageBox.Show("Annual License Key Date Range Reference Error." & vbCrLf & vbCrLf & _
                            "Make sure your computer's Date and Time are set correctly. Also make sure you have entered the Annual Password correctly (when entering an Annual Password)." & vbCrLf & vbCrLf & _
                            "Contact Customer Support for Assistance." & vbCrLf & vbCrLf & _
                            "Example Software, Inc." & vbCrLf & _
                            "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                            "E-mail: info@examplesoftware.example", _
                            "Annual License Key Date Range Reference Error.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            bAnnualError = True
            Exit Sub
        End If

        ' These conversions repeat the ones checked above, so the range checks guarantee that each
        ' month is within 0 to 12 before it indexes the month tables.
        iAnnualExpirationDateDay = CInt(Mid(cAnnualExpirationDate, 20, 1) & Mid(cAnnualExpirationDate, 15, 1))
        iAnnualExpirationDateMonth = CInt(Mid(cAnnualExpirationDate, 30, 1) & Mid(cAnnualExpirationDate, 25, 1))
        iAnnualExpirationDateYear = CInt(Mid(cAnnualExpirationDate, 10, 1) & Mid(cAnnualExpirationDate, 5, 1))

        iAnnualTempExpDateDay = CInt(Mid(cAnnualTempExpDate, 20, 1) & Mid(cAnnualTempExpDate, 15, 1))
        iAnnualTempExpDateMonth = CInt(Mid(cAnnualTempExpDate, 30, 1) & Mid(cAnnualTempExpDate, 25, 1))
        iAnnualTempExpDateYear = CInt(Mid(cAnnualTempExpDate, 10, 1) & Mid(cAnnualTempExpDate, 5, 1))

        iAnnualReferenceDateDay = CInt(Mid(cAnnualReferenceDate, 20, 1) & Mid(cAnnualReferenceDate, 15, 1))
        iAnnualReferenceDateMonth = CInt(Mid(cAnnualReferenceDate, 30, 1) & Mid(cAnnualReferenceDate, 25, 1))
        iAnnualReferenceDateYear = CInt(Mid(cAnnualReferenceDate, 10, 1) & Mid(cAnnualReferenceDate, 5, 1))

        iAnnualExpirationDateDayOfYear = iAnnualIntegerDayOfYear(iAnnualExpirationDateMonth) + iAnnualExpirationDateDay
        iAnnualTempExpDateDayOfYear = iAnnualIntegerDayOfYear(iAnnualTempExpDateMonth) + iAnnualTempExpDateDay
        iAnnualReferenceDateDayOfYear = iAnnualIntegerDayOfYear(iAnnualReferenceDateMonth) + iAnnualReferenceDateDay

        ' Dates are compared as (year - 2000) * 365 + day of year. If today comes before the
        ' stored reference date, the clock is treated as set back and the key is rejected.
        If ((dLocalCurrentDate.Year - 2000) * 365) + dLocalCurrentDate.DayOfYear < (iAnnualReferenceDateYear * 365) + iAnnualReferenceDateDayOfYear Then
            MessageBox.Show("Annual License Key System Reference Error." & vbCrLf & vbCrLf & _
                            "Make sure your computer's Date and Time are set correctly." & vbCrLf & vbCrLf & _
                            "Contact Customer Support for Assistance." & vbCrLf & vbCrLf & _
                            "Example Software, Inc." & vbCrLf & _
                            "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                            "E-mail: info@examplesoftware.example", _
                            "Annual License Key System Reference Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            bAnnualError = True
            Exit Sub
        End If

        If bAnnualTempLicenseFlag = False Then
            Dim bWarningExpiration As Boolean
            Dim iDaysToExpiration As Integer
            Dim cDownloadCode As String

            ' This uses the same day count as the check above. For example, an expiration of year
            ' 25, day 74, gives 9199; today in 2025, day 60, gives 9185, which leaves 14 days.
            iDaysToExpiration = (iAnnualExpirationDateYear * 365) + iAnnualExpirationDateDayOfYear - (((dLocalCurrentDate.Year - 2000) * 365) + dLocalCurrentDate.DayOfYear)

            bWarningExpiration = False

            ' The renewal code joins the two download values and the first and last four
            ' characters of the serial number. Each warning shown adds an 'R', and an expired key
            ' adds an 'X'.
            cDownloadCode = Trim(iDownloadVar1) & "-" & Trim(iDownloadVar2) & "-" & VB.Left(cSerialNumber, 1) & VB.Right(cSerialNumber, 4)

            ' The three windows (30 to 21, 20 to 11 and 10 to 0 days) each warn only while their
            ' iWarningPerm flag is 0. The flag is then set to 1, so each window warns once, and
            ' only for serial numbers other than "SN".
            If cSerialNumber <> "SN" And iDaysToExpiration >= 21 And iDaysToExpiration <= 30 And iWarningPerm5 = 0 Then
                cDownloadCode = cDownloadCode & "R"
                iWarningPerm5 = 1
                bWarningExpiration = True
            End If

            If cSerialNumber <> "SN" And iDaysToExpiration >= 11 And iDaysToExpiration <= 20 And iWarningPerm6 = 0 Then
                cDownloadCode = cDownloadCode & "R"
                iWarningPerm6 = 1
                bWarningExpiration = True
            End If

            If cSerialNumber <> "SN" And iDaysToExpiration >= 0 And iDaysToExpiration <= 10 And iWarningPerm7 = 0 Then
                cDownloadCode = cDownloadCode & "R"
                iWarningPerm7 = 1
                bWarningExpiration = True
            End If

            If bWarningExpiration Then
                MessageBox.Show("The Annual License Key for the " & cProductName & " Software" & vbCrLf & _
                                "will Expire on " & cAnnualStringMonth(iAnnualExpirationDateMonth) & " " & iAnnualExpirationDateDay.ToString() & ", " & (iAnnualExpirationDateYear + 2000).ToString("0000") & vbCrLf & vbCrLf & vbCrLf & _
                                "To renew the Annual License, please provide the following Renewal Code when renewing the license..." & vbCrLf & vbCrLf & _
                                "Renewal Code:" & vbCrLf & _
                                cDownloadCode & vbCrLf & vbCrLf & vbCrLf & _
                                "Renewal Website:" & vbCrLf & _
                                "https: //www.examplesoftware.example/renew" & vbCrLf & vbCrLf & _
                                "Renewal Contact:" & vbCrLf & _
                                "Example Software, Inc." & vbCrLf & _
                                "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                                "E-mail: order@examplesoftware.example", _
                                "Annual License Expiration Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' A negative count means the expiration day has passed. The expiration message is
            ' shown to any serial number, and the method returns before the reference date is
            ' updated.
            If iDaysToExpiration < 0 Then
                cDownloadCode = cDownloadCode & "X"

                MessageBox.Show("The Annual License Key for the " & cProductName & " Software" & vbCrLf & _
                                "Expired on " & cAnnualStringMonth(iAnnualExpirationDateMonth) & " " & iAnnualExpirationDateDay.ToString() & ", " & (iAnnualExpirationDateYear + 2000).ToString("0000") & vbCrLf & vbCrLf & vbCrLf & _
                                "To renew the Annual License, please provide the following Renewal Code when renewing the license..." & vbCrLf & vbCrLf & _
                                "Renewal Code:" & vbCrLf & _
                                cDownloadCode & vbCrLf & vbCrLf & vbCrLf & _
                                "Renewal Website:" & vbCrLf & _
                                "https: //www.examplesoftware.example/renew" & vbCrLf & vbCrLf & _
                                "Renewal Contact:" & vbCrLf & _
                                "Example Software, Inc." & vbCrLf & _
                                "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                                "E-mail: order@examplesoftware.example", _
                                "Annual License Expired", MessageBoxButtons.OK, MessageBoxIcon.Information)

                bAnnualError = True
                Exit Sub

            End If

        End If

        ' A temporary license is checked only against its own expiration date. Expiring on the day
        ' itself is still allowed, because the test uses a strict greater-than.
        If bAnnualTempLicenseFlag = True Then
            If ((dLocalCurrentDate.Year - 2000) * 365) + dLocalCurrentDate.DayOfYear > (iAnnualTempExpDateYear * 365) + iAnnualTempExpDateDayOfYear Then
                MessageBox.Show("The Temporary License Key for the " & cProductName & " Software" & vbCrLf & _
                            "Expired on " & cAnnualStringMonth(iAnnualTempExpDateMonth) & " " & iAnnualTempExpDateDay.ToString() & ", " & (iAnnualTempExpDateYear + 2000).ToString("0000") & "." & vbCrLf & vbCrLf & _
                            "Please go to the Help Menu, and select Annual License Key to enter the Annual License Key that was provided after your license renewal order was processed." & vbCrLf & vbCrLf & _
                            "Contact Customer Support for additional assistance." & vbCrLf & vbCrLf & _
                            "Example Software, Inc." & vbCrLf & _
                            "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                            "E-mail: info@examplesoftware.example", _
                             "Temporary License Expired", MessageBoxButtons.OK, MessageBoxIcon.Information)

                bAnnualError = True
                Exit Sub
            End If
        End If

        ' Writes today back into the reference string using the same digit positions that are read
        ' above: year ones at 5, year tens at 10, day ones at 15, day tens at 20, month ones at 25
        ' and month tens at 30. The next run then rejects any clock earlier than today.
        cAnnualReferenceDate = "3974" & Mid(dLocalCurrentDate.Year.ToString("0000"), 4, 1) & "0293" & Mid(dLocalCurrentDate.Year.ToString("0000"), 3, 1) & "9891" & Mid(dLocalCurrentDate.Day.ToString("00"), 2, 1) & "4523" & Mid(dLocalCurrentDate.Day.ToString("00"), 1, 1) & _
                                "8612" & Mid(dLocalCurrentDate.Month.ToString("00"), 2, 1) & "4706" & Mid(dLocalCurrentDate.Month.ToString("00"), 1, 1) & "5678"

        ' Runs only after the reference date has been updated, so the saved data includes today's
        ' date.
        SaveRegData()
        Exit Sub

LocalErrorHandler:
        MessageBox.Show("General Error Extracting Annual License Information", "Annual License", MessageBoxButtons.OK, MessageBoxIcon.Error)
        bAnnualError = True
        ' Setting iMainExit before Close lets the rest of the program see that it is ending
        ' because of this error.
        iMainExit = 1
        Me.Close()

    End Sub
    ''' <summary>
    ''' Compares the system drive's scaled serial number with the stored value in lADSN. A mismatch,
    ''' an unreadable drive or an unset stored value shows an error and closes the form, except for
    ''' one case where the drive is unreadable.
    ''' </summary>
    Private Sub TestDiskSerialNumber()
        On Error GoTo LocalErrorHandler

        Dim drive As Scripting.Drive
        Dim FileSystemObject As Scripting.FileSystemObject
        Dim lTempADSN As Double
        Dim cGUID As New System.Guid("{0D43FE01-F093-11CF-8940-00A0C9054228}")

        ' Creates the COM object registered under this GUID and uses it as a
        ' Scripting.FileSystemObject.
        FileSystemObject = Activator.CreateInstance(System.Type.GetTypeFromCLSID(cGUID))

        lTempADSN = 0

        ' The first three characters of SystemRoot name the system drive's root, such as "C:\".
        drive = FileSystemObject.GetDrive(VB.Left(Environment.GetEnvironmentVariable("SystemRoot"), 3))

        If drive.IsReady Then
            ' The serial number is divided by -7 before storage, in the same way TestCD fills
            ' lADSN. For example, serial 700 is stored as -100.
            lTempADSN = CLng(drive.SerialNumber / -7)
        Else
            ' -999 marks a drive that is not ready. The conditions below test for it directly.
            lTempADSN = -999
        End If

        ' If the drive cannot be read, the check passes silently when the last four characters of
        ' lADSN match the last four of the serial number.
        If lTempADSN = -999 And VB.Right(CStr(lADSN), 4) = VB.Right(cSerialNumber, 4) Then Exit Sub

        If lTempADSN <> lADSN Or (lADSN = 0 Or lTempADSN = -999) Then
            'Message information setting
            If CLng(lTempADSN / -7) <> lADSN Then
                cMessage = "The hardware present on this computer does not match the hardware present during the original installation of the " & _
                            cProductName & " software." & vbCrLf & vbCrLf & _
                            "You will need to remove, and then reinstall the " & cProductName & " software from the original CD or contact Example Software for download instructions." & vbCrLf & vbCrLf & _
                            "Example Software, Inc." & vbCrLf & _
                            "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                            "E-mail: info@examplesoftware.example"
            End If
            ' Checked second, so when the stored value is 0 or the drive is not ready, this
            ' message replaces the mismatch message.
            If lADSN = 0 Or lTempADSN = -999 Then
                cMessage = "Unable to extract required hardware settings from this computer." & vbCrLf & vbCrLf & _
                            "Please contact Example Software for assistance." & vbCrLf & vbCrLf & _
                            "Example Software, Inc." & vbCrLf & _
                            "Tel: 1-800-555-0100 (U.S.A)" & vbCrLf & _
                            "E-mail: info@examplesoftware.example"
            End If
            MessageBox.Show(cMessage, "Hardware Conflict", MessageBoxButtons.OK, MessageBoxIcon.Error)
            iMainExit = 1
            Me.Close()

            Exit Sub
        End If

        Exit Sub

        'ErrorHandler here
LocalErrorHandler:
        ' Records where the error happened in cLocation before handing it to the shared
        ' GeneralErrorHandler.
        cLocation = "formMain: TestDiskSerialNumber"
        GeneralErrorHandler()
    End Sub
    ''' <summary>
    ''' Refreshes lADSN from the system drive and then, unless iDownload is nonzero, looks for a
    ''' ready CD-ROM whose volume label starts with "UN". It keeps showing the MainCD prompt while
    ''' the user's choice sets iMessageReturnFlag1 to 1.
    ''' </summary>
    Private Sub TestCD()
        On Error GoTo LocalErrorHandler

        Dim drive As Scripting.Drive
        Dim FileSystemObject As Scripting.FileSystemObject
        Dim [Object] As String
        Dim cGUID As New System.Guid("{0D43FE01-F093-11CF-8940-00A0C9054228}")

        FileSystemObject = Activator.CreateInstance(System.Type.GetTypeFromCLSID(cGUID))

        drive = FileSystemObject.GetDrive(VB.Left(Environment.GetEnvironmentVariable("SystemRoot"), 3))

        ' lADSN is updated only when the drive is ready. Otherwise it keeps its previous value,
        ' which TestDiskSerialNumber later compares against.
        If drive.IsReady Then
            lADSN = CLng(drive.SerialNumber / -7)
        End If

' Retries jump back here, so every pass scans the drives again.
LocalStart:

        If iDownload = 0 Then

            For Each [Object] In Environment.GetLogicalDrives()
                drive = FileSystemObject.GetDrive([Object])

                If drive.DriveType = Scripting.DriveTypeConst.CDRom Then
                    If drive.IsReady Then
                        ' The check ignores case, so labels starting with "un" also match.
                        ' bCDCheck is only ever set to True here and is never reset.
                        If UCase(VB.Left(drive.VolumeName, 2)) = "UN" Then bCDCheck = True
                    End If
                End If

            Next [Object]

            If bCDCheck Then

                Exit Sub

            End If

            If Not bCDCheck Then
                ' Sizes the message form to the MainCD panel plus the fixed border sizes and a
                ' 4-pixel margin. The panel sits 3 pixels in from the top left.
                formXYMessages.PanelMainCD.Size = New Size(498, 178)
                formXYMessages.Width = formXYMessages.PanelMainCD.Width + iClientFixedSingleWidth + 4
                formXYMessages.Height = formXYMessages.PanelMainCD.Height + iClientFixedSingleHeight + 4
                formXYMessages.PanelMainCD.Left = 3
                formXYMessages.PanelMainCD.Top = 3
                ' cMessagePage selects which panel formXYMessages shows.
                cMessagePage = "MainCD"

                formXYMessages.ShowDialog()

                formXYMessages.Dispose()

                System.Windows.Forms.Application.DoEvents()

                ' A value of 1 from the dialog means retry: wait, then scan the drives again. Any
                ' other value leaves the loop.
                If iMessageReturnFlag1 = 1 Then

                    Call MyDelay(1000)

                    GoTo LocalStart

                End If

            End If

        End If

        ' Releases the file system objects only when the dialog did not request a retry.
        If iMessageReturnFlag1 = 0 Then

            FileSystemObject = Nothing
            drive = Nothing
            Exit Sub

        End If

        Exit Sub

        'ErrorHandler here
LocalErrorHandler:
        ' Any error, for example from reading a drive, skips the failing statement and continues
        ' with the next one, so the scan carries on rather than stopping.
        Resume Next

    End Sub

End Class
