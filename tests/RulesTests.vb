''' <summary>
''' The rules the scans and the start rest on: the cheque field rules, the card track cleaning,
''' the licence dialog and the start-up check of registered devices.
''' </summary>
Public Class RulesTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so FirstRun and LoadFormats run again before
    ''' every test below.
    ''' </summary>
    Public Sub New()
        FirstRun()
        LoadFormats()
    End Sub

    ''' <summary>
    ''' Builds a field named by its token with the constructor's values, then lets the caller's
    ''' action change only the options a test is about, so each test lists just the rules it checks.
    ''' </summary>
    Private Shared Function Field(ByVal strName As String, ByVal fnSet As Action(Of clsField)) As clsField
        Dim objField As New clsField(strName, 999, False, 0, 32, 0, False, False, False, False, False, 32, 32, False, 45, "<9>", False)
        fnSet(objField)
        Return objField
    End Function

    <Fact>
    Public Sub ChequeFieldRulesApplyInTheirOrder()
        Dim strRaw As String = "", strChqNo As String = "", strBsb As String = "", strAccNo As String = ""
        ' The field list is shared state outside this class, so it is cleared first and only the
        ' three fields added below take part.
        g_strFieldsFormatArr.Clear()
        ' Truncation counts dashes before they are removed.
        g_strFieldsFormatArr.Add(Field("<CHEQNO>", Sub(f)
                                                       ' The cheque number piece is 12-34-56: cut to 6
                                                       ' characters it is 12-34-, and removing dashes then
                                                       ' leaves 1234.
                                                       f.MaxLength = 6
                                                       f.IsRemoveDashes = True
                                                   End Sub))
        ' Letters and leading zeros go, then the fill is added on both sides and replaced too.
        g_strFieldsFormatArr.Add(Field("<BSB>", Sub(f)
                                                    ' The BSB piece 0a07 becomes 007 without its letters
                                                    ' and 7 without leading zeros, is filled with one
                                                    ' code 42 on each side, and each code 42 is then
                                                    ' replaced by code 35, which the assertion shows as
                                                    ' #7#.
                                                    f.IsRemoveChars = True
                                                    f.IsRemoveLeadingZeros = True
                                                    f.IsFill = True
                                                    f.FillLength = 1
                                                    f.FillChar = 42
                                                    f.FillDirection = FillDirection.fsLeftandRight
                                                    f.IsReplace = True
                                                    f.OldChar = 42
                                                    f.NewChar = 35
                                                End Sub))
        g_strFieldsFormatArr.Add(Field("<ACCNO>", Sub(f) f.IsRemoveSpaces = True))

        ' The raw line comes back without the trailing null character, while the fields are cut at
        ' the u and t markers.
        Assert.True(GetProcessedCheckScanData("12-34-56u0a07t8 9" & vbNullChar, strRaw, strChqNo, strBsb, strAccNo))
        Assert.Equal("12-34-56u0a07t8 9", strRaw)
        Assert.Equal("1234", strChqNo)
        Assert.Equal("#7#", strBsb)
        Assert.Equal("89", strAccNo)

        ' A space before a marker stays with the field before it, and the marker then goes with the
        ' field after it.
        Assert.True(GetProcessedCheckScanData("1234 u567 t890", strRaw, strChqNo, strBsb, strAccNo))
        ' Only the account field removes spaces here, so the cheque number keeps its trailing
        ' space.
        Assert.Equal("1234 ", strChqNo)
        Assert.Equal("t890", strAccNo)
    End Sub

    <Fact>
    Public Sub SplitFieldIsTypedWithTheTokensBetweenItsPieces()
        AddDevice("SCAN1", "")
        AddDocument("SCAN1", "manual", "chq", "1234u567t89-01")
        OpenDevice("SCAN1")
        g_strFinalFormat = "<ACCNO><13>"
        g_strFieldsFormatArr.Clear()
        g_strFieldsFormatArr.Add(Field("<ACCNO>", Sub(f)
                                                      f.IsSplit = True
                                                      f.SplitDelimeter = 45
                                                      f.FormatsBetweenSplits = "<9>"
                                                  End Sub))

        ' The account piece 89-01 is split at code 45 into 89 and 01, the <9> between the pieces
        ' comes out as a tab, and the <13> of the final format ends the line.
        Assert.Equal("89" & vbTab & "01" & vbLf, Typed(AddressOf GetScanData))
    End Sub

    <Fact>
    Public Sub CardTracksAreCleanedAsTheMSROptionsSay()
        Dim strPan As String = "", strT1 As String = "", strT2 As String = "", strT3 As String = ""
        g_objMSR = New clsMSR(True, True, True, False, True, True, False, True, False, False, False)
        Assert.True(GetProcessedMSRScanData("%B1234^DOE^99?", "12;4111=25?34", "b77", strPan, strT1, strT2, strT3))
        ' Track 1 loses the B after its first character, track 2 loses the text before ; and after
        ' ?, and track 3 comes back empty.
        Assert.Equal({"%1234^DOE^99?", ";4111=25?", ""}, {strT1, strT2, strT3})

        ' Card number only: the first track longer than 14, with digits trimmed from both ends.
        g_objMSR.IsReadCardNumOnly = True
        ' Track 1 is only 5 characters, so track 2 is used, and its leading 12 and trailing 25 are
        ' trimmed.
        Assert.True(GetProcessedMSRScanData("short", "12;4111111111111111=25", "", strPan, strT1, strT2, strT3))
        Assert.Equal(";4111111111111111=", strPan)

        ' A missing track is an error: logged, with every output empty.
        Assert.False(GetProcessedMSRScanData(Nothing, "x", "y", strPan, strT1, strT2, strT3))
        ' strPan held a number from the call before, so this also shows that a failed call clears
        ' outputs it set earlier.
        Assert.Equal("", strPan & strT1 & strT2 & strT3)
    End Sub

    <Fact>
    Public Sub LicenceDialogRefusesAKeyThatIsNotValidAndCancelLeavesTheDeviceUnregistered()
        AddDevice("SCAN1", "")
        File.WriteAllText(Path.Combine(DevicesFolder, "SCAN1", "serial"), "SN-42")
        OpenDevice("SCAN1")
        Dim strSerial As String = ""
        Using frmKey As New frmLicense
            Dim lstCaptions As List(Of String) = Answering(Sub() Assert.Equal(DialogResult.Cancel, frmKey.ShowDialog()),
                                                           Sub(frmOpen)
                                                               ' Forms other than the licence dialog, such as the
                                                               ' message it raises, are left to Answering.
                                                               If frmOpen IsNot frmKey Then Return
                                                               strSerial = frmKey.txtSerial.Text
                                                               ' The first time the handler sees the dialog it
                                                               ' enters a key that is refused; the next time,
                                                               ' txtKey is no longer empty and it cancels instead.
                                                               If frmKey.txtKey.Text = "" Then
                                                                   frmKey.txtKey.Text = "not a key"
                                                                   frmKey.btnOK.PerformClick()
                                                               Else
                                                                   frmKey.btnCancel.PerformClick()
                                                               End If
                                                           End Sub)
            ' One caption means the refused key raised exactly one message before Cancel closed
            ' the dialog.
            Assert.Equal({"Device Licence"}, lstCaptions)
        End Using
        Assert.Equal("SN-42", strSerial)
        ' Settings are read back from storage, so this checks what was saved, not what is in
        ' memory.
        Assert.Empty(clsSettings.LoadSettings().RegisteredDevices)
    End Sub

    <Fact>
    Public Sub StartUpDropsRegistrationsThatAreNotTheDevicesKey()
        Settings.RegisteredDevices.Add("SN-1", "not its key")
        Settings.SaveSettings()

        ' Reloading first makes ValidateRegisteredDevices work from the stored registrations, as
        ' it would at start.
        Settings = clsSettings.LoadSettings()
        ValidateRegisteredDevices()

        Assert.Empty(Settings.RegisteredDevices)
    End Sub
End Class
