Imports System.Text.RegularExpressions

''' <summary>
''' The scans, through modScanning.GetScanData with an opened stand-in device, as frmMain's
''' thread calls it for a registered device.
''' </summary>
Public Class ScanningTests
    ''' <summary>
    ''' As in the other test classes, xUnit makes a new instance per test, so each test starts from
    ''' FirstRun and LoadFormats.
    ''' </summary>
    Public Sub New()
        FirstRun()
        LoadFormats()
    End Sub

    <Fact>
    Public Sub ManualChequeIsTypedEndorsedAndSavedAndCounted()
        ' AddDevice returns the device folder, where the endorsements file is read afterwards.
        Dim strDevice As String = AddDevice("SCAN1", "EndorseFront")
        AddDocument("SCAN1", "manual", "chq", "1234u567t890", "chq.front.png", "chq.back.png")
        OpenDevice("SCAN1")
        Settings.ChequePrintingFrontOnCheque = True
        ' %d is printed as today's date in yyyyMMdd form, as the endorsement assertion shows.
        Settings.ChequePrintingFrontText = "PAID %d"
        g_strImagePath = OutputFolder
        g_strImageFileNameForDisplay = g_strImageFileName

        Assert.Equal("1234" & vbTab & "567" & vbTab & "890" & vbLf, Typed(AddressOf GetScanData))

        Assert.Equal("Front: PAID " & Now.ToString("yyyyMMdd"), File.ReadAllText(Path.Combine(strDevice, "endorsements.txt")).Trim())
        Assert.True(File.Exists(Path.Combine(OutputFolder, "Cheque_Front.jpg")))
        Assert.True(File.Exists(Path.Combine(OutputFolder, "Cheque_Back.jpg")))
        ' The scan count is saved to settings, so a fresh load shows 1 after this single cheque.
        Assert.Equal(1, clsSettings.LoadSettings().ScanNumber)
    End Sub

    <Fact>
    Public Sub AllInOneChequeWithRawLineFormatTypesTheWholeLine()
        AddDevice("SCAN1", "AllMode")
        AddDocument("SCAN1", "auto", "chq", "1234u567t890")
        OpenDevice("SCAN1")
        g_strFormatFilePath = g_strPredefinedFormatPath & "\0000.imagesafe"
        clsGeneral.LoadFormat(g_strFormatFilePath)

        ' With predefined format 0000 the whole line is typed, its markers coming out upper case.
        Assert.Equal("1234U567T890", Typed(AddressOf GetScanData))
    End Sub

    <Fact>
    Public Sub IDCardImageIsSavedUnderItsFileName()
        AddDevice("SCAN1", "ID")
        AddDocument("SCAN1", "id", "card", Nothing, "card.png")
        OpenDevice("SCAN1")
        g_strImagePath = OutputFolder
        Settings.IDCardSavePath = OutputFolder
        ' %d becomes the date, %t six digits, %n the scan number 1, and %%n a literal %n, as the
        ' pattern below checks.
        Settings.IDCardFileName = "ID_%d_%t_%n_%%n"

        GetScanData()

        ' Single fails the test unless exactly one file was written.
        Dim strSaved As String = Path.GetFileName(Directory.GetFiles(OutputFolder).Single())
        Assert.Matches("^ID_" & Now.ToString("yyyyMMdd") & "_\d{6}_1_%n\.jpg$", strSaved)
    End Sub

    <Fact>
    Public Sub CardSwipeIsTypedAsTheMSROptionsSay()
        AddDevice("SCAN1", "MSR")
        AddDocument("SCAN1", "msr", "swipe", "B4111111111111111" & vbLf & "12345B678" & vbLf & "999")
        OpenDevice("SCAN1")
        g_objMSR = New clsMSR(True, True, False, True, False, False, False, True, False, False, False)

        ' The B inside track 2 and the whole of track 3 are left out, and each typed track ends
        ' with a line feed.
        Assert.Equal("4111111111111111" & vbLf & "12345678" & vbLf, Typed(AddressOf GetScanData))
    End Sub

    <Fact>
    Public Sub ChequeLineEndingAtAMarkerIsLoggedAndNotTyped()
        AddDevice("SCAN1", "")
        AddDocument("SCAN1", "manual", "chq", "1234u")
        OpenDevice("SCAN1")

        ' A line ending at a marker types nothing, and the failure is logged under
        ' GetProcessScanData.
        Assert.Equal("", Typed(AddressOf GetScanData))
        Assert.Contains("GetProcessScanData", File.ReadAllText(Path.Combine(g_strApplicationPath, "ExcellaWedge.log")))
    End Sub
End Class
