''' <summary>
''' The settings dialog, behind its password, through the form's own handlers; each tab's Save is
''' checked in what the program does next.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' The dialog opened by Open; xUnit calls Dispose after each test, which disposes it.
    ''' </summary>
    Private m_frmSettings As frmSettings

    Public Sub New()
        FirstRun()
        LoadFormats()
        ' The stored password is kept in the form DESEncryptString gives, so the password box is
        ' answered with the plain secret.
        Settings.SettingsPassword = DESEncryptString("secret")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If m_frmSettings IsNot Nothing Then m_frmSettings.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the dialog, answering the password box with each password in turn.
    ''' </summary>
    Private Function Open(ParamArray strPasswords() As String) As List(Of String)
        ' intTry counts the password boxes answered: Open("wrong", "secret") answers the first
        ' with wrong and the second with secret, and a box shown after the list runs out is
        ' cancelled.
        Dim intTry As Integer = 0
        m_frmSettings = New frmSettings
        ' The handler ignores every form but the password box; the list returned holds the message
        ' captions the tests compare.
        Return Answering(Sub() m_frmSettings.Show(), Sub(frmOpen)
                                                         Dim frmPassword As frmAcceptPassword = TryCast(frmOpen, frmAcceptPassword)
                                                         If frmPassword Is Nothing Then Return
                                                         If intTry = strPasswords.Length Then
                                                             frmPassword.btnCancel.PerformClick()
                                                         Else
                                                             frmPassword.txtPassword.Text = strPasswords(intTry)
                                                             frmPassword.btnOK.PerformClick()
                                                         End If
                                                         intTry += 1
                                                     End Sub)
    End Function

    Private Function Save(ByVal tpTab As TabPage) As List(Of String)
        ' Save acts on the selected tab, so the tab is chosen before the click.
        m_frmSettings.tcSettings.SelectedTab = tpTab
        Return Answering(Sub() m_frmSettings.btnSave.PerformClick())
    End Function

    <Fact>
    Public Sub WrongPasswordIsRefusedAndTheRightOneOpensTheDialog()
        ' The wrong password raises one Settings Password message, then the second box gets the
        ' right one and the dialog opens.
        Assert.Equal({"Settings Password"}, Open("wrong", "secret"))
        Assert.True(m_frmSettings.Visible)
        Assert.Equal("Use my custom design", m_frmSettings.cboPredefinedFormats.Text)
        Assert.Equal(g_strFinalFormat, m_frmSettings.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub CancelledPasswordLeavesTheDialogUnopened()
        Open()
        ' With no passwords the first box is cancelled, and the dialog stays hidden.
        Assert.False(m_frmSettings.Visible)
    End Sub

    <Fact>
    Public Sub ConnectionSaveAsksTheDeviceThreadToReopen()
        Open("secret")
        m_frmSettings.rbConnectionTypeNetwork.Checked = True
        ' Picking the network type enables the host box, which must hold before keystrokes can
        ' reach it.
        Assert.True(m_frmSettings.txtConnectionHost.Enabled)
        m_frmSettings.Activate()
        m_frmSettings.txtConnectionHost.Focus()
        Pump()
        ' The host is typed as keystrokes into the focused box, with Pump run before and after so
        ' the form handles them.
        SendKeys.SendWait("127.0.0.1")
        Pump()
        ' Both flags are cleared so the last assertion passes only if the Save sets them again.
        g_blnCloseDevice = False
        g_blnOpenDevice = False

        Save(m_frmSettings.tpConnection)

        Assert.Equal("Network", clsSettings.LoadSettings().ConnectionType)
        Assert.Equal("127.0.0.1", clsSettings.LoadSettings().ConnectionNetworkName)
        Assert.True(g_blnCloseDevice And g_blnOpenDevice)
    End Sub

    <Fact>
    Public Sub SavedChequeFormatDrivesTheNextChequesKeystrokesAndFileNames()
        Open("secret")
        m_frmSettings.tcSettings.SelectedTab = m_frmSettings.tpChequeSettings
        m_frmSettings.chkBSB.Checked = False
        m_frmSettings.chkChequeNoEdit.Checked = True
        m_frmSettings.chkFill.Checked = True
        m_frmSettings.txtFillLength.Text = "2"
        m_frmSettings.txtFillChar.Text = "48"
        m_frmSettings.radFillLeft.Checked = True
        m_frmSettings.radPrefixChqNo.Checked = True
        m_frmSettings.btnAddSTX.PerformClick()
        m_frmSettings.btnRemoveSTX.PerformClick()
        m_frmSettings.btnDownChqNo.PerformClick()
        m_frmSettings.txtImagePath.Text = OutputFolder
        m_frmSettings.txtImageFileName.Text = "Img"
        m_frmSettings.chkAddDateToFileName.Checked = False
        m_frmSettings.chkAddTimeToFileName.Checked = False
        m_frmSettings.chkAddChequeNo.Checked = True
        ' With the BSB off, STX added then removed and the cheque number moved down, the account
        ' comes first and the cheque number last.
        Assert.Equal("<ACCNO><13> <CHEQNO><9>", m_frmSettings.txtOutput.Text)

        ' Empty means the Save raised no message.
        Assert.Empty(Save(m_frmSettings.tpChequeSettings))
        Assert.Equal("Saved successfully", m_frmSettings.lblResult.Text)

        ' Formats are loaded again so the scan uses what the Save wrote.
        LoadFormats()
        AddDevice("SCAN1", "")
        AddDocument("SCAN1", "manual", "chq", "1234u567t890", "chq.front.png", "chq.back.png")
        OpenDevice("SCAN1")
        ' The cheque number 1234 is filled on the left to 6 with code 48, giving 001234, which the
        ' file name also carries since date and time are off.
        Assert.Equal("890" & vbLf & "001234" & vbTab, Typed(AddressOf GetScanData))
        Assert.True(File.Exists(Path.Combine(OutputFolder, "Img_001234_FRONT.jpg")))
    End Sub

    <Fact>
    Public Sub PickedPredefinedFormatBecomesTheFormatInUse()
        Open("secret")
        m_frmSettings.tcSettings.SelectedTab = m_frmSettings.tpChequeSettings
        m_frmSettings.cboPredefinedFormats.SelectedItem = "0000"
        ' A predefined format shows the prefix and suffix group and disables field selection.
        Assert.True(m_frmSettings.grpFinalPreSuf.Visible)
        Assert.False(m_frmSettings.grpFieldSelection.Enabled)
        m_frmSettings.radSuffixFinal.Checked = True
        m_frmSettings.btnAddETX.PerformClick()
        ' Adding ETX as a suffix appends <3>; removing it again leaves the format as the line
        ' alone, so the scan types just 1234U567T890.
        Assert.Equal("<Everything in the MICR line><3>", m_frmSettings.txtOutput.Text)
        m_frmSettings.btnRemoveETX.PerformClick()

        Save(m_frmSettings.tpChequeSettings)

        LoadFormats()
        AddDevice("SCAN1", "")
        AddDocument("SCAN1", "manual", "chq", "1234u567t890")
        OpenDevice("SCAN1")
        Assert.Equal("1234U567T890", Typed(AddressOf GetScanData))
    End Sub

    <Fact>
    Public Sub ChequePrintingSaveIsPrintedOnTheNextCheque()
        Open("secret")
        m_frmSettings.txtChequePrintingFrontText.Text = "PAID %n %%"
        m_frmSettings.chkChequePrintingFrontCheque.Checked = True
        ' Font choice 4 is saved as a large bold front font, as the two assertions after the Save
        ' show.
        m_frmSettings.cmbChequePrintingFrontFont.SelectedIndex = 4

        Save(m_frmSettings.tpChequePrinting)

        Assert.True(clsSettings.LoadSettings().ChequePrintingFrontLarge)
        Assert.Equal("Bold", clsSettings.LoadSettings().ChequePrintingFrontStyle)
        Dim strDevice As String = AddDevice("SCAN1", "EndorseFront EndorseBack")
        AddDocument("SCAN1", "manual", "chq", "1234u567t890")
        OpenDevice("SCAN1")
        GetScanData()
        ' %n becomes the scan number 1 and %% a single %, and the file holds only the front line.
        Assert.Equal("Front: PAID 1 %", File.ReadAllText(Path.Combine(strDevice, "endorsements.txt")).Trim())
    End Sub

    <Fact>
    Public Sub MSRSaveIsTheFormatLoadedAtTheNextStart()
        Open("secret")
        m_frmSettings.tcSettings.SelectedTab = m_frmSettings.tpMsrSettings
        m_frmSettings.chkReadCardOnly.Checked = True
        ' Reading the card number only disables the MSR field selection.
        Assert.False(m_frmSettings.grpMSRFieldSelection.Enabled)
        m_frmSettings.chkSTX.Checked = True

        Save(m_frmSettings.tpMsrSettings)

        ' A new clsMSR drops the options in memory, so the flags checked next must come from
        ' LoadFormats reading the saved format.
        g_objMSR = New clsMSR
        LoadFormats()
        Assert.True(g_objMSR.IsReadCardNumOnly And g_objMSR.IsAddSTX And g_objMSR.IsAddCR)
    End Sub

    <Fact>
    Public Sub IDCardSaveNamesTheNextIDCardImage()
        Open("secret")
        m_frmSettings.txtIDCardSavePath.Text = OutputFolder
        m_frmSettings.txtIDCardFileName.Text = "Card_%n"

        Save(m_frmSettings.tpIDCard)

        g_strImagePath = OutputFolder
        AddDevice("SCAN1", "ID ColorScan")
        AddDocument("SCAN1", "id", "card", Nothing, "card.png")
        OpenDevice("SCAN1")
        GetScanData()
        Assert.True(File.Exists(Path.Combine(OutputFolder, "Card_1.jpg")))
    End Sub

    <Fact>
    Public Sub TimeoutSaveSetsTheDriverTimeoutAndRefusesText()
        Open("secret")
        m_frmSettings.txtTimeout.Text = "ten"
        Save(m_frmSettings.tpTimeOutSettings)
        ' Text in the timeout box makes the Save fail.
        Assert.Equal("Error. Saved failed", m_frmSettings.lblResult.Text)

        m_frmSettings.txtTimeout.Text = "5000"
        Save(m_frmSettings.tpTimeOutSettings)
        ' The value is set on Device.DriverTimeout and also saved to settings.
        Assert.Equal(5000UI, Device.DriverTimeout)
        Assert.Equal(5000L, clsSettings.LoadSettings().DriverTimeout)
    End Sub

    <Fact>
    Public Sub PasswordChangeNeedsTheOldPasswordAndOpensWithTheNewOne()
        Open("secret")
        m_frmSettings.txtOldPass.Text = "wrong"
        m_frmSettings.txtNewPass.Text = "newpass"
        m_frmSettings.txtConfirmPass.Text = "newpass"
        ' A wrong old password is refused with one message; the right one then raises the Password
        ' changed message.
        Assert.Equal({"Change Pasword"}, Save(m_frmSettings.tpSecuritySettings))
        m_frmSettings.txtOldPass.Text = "secret"
        Assert.Equal({"Password changed"}, Save(m_frmSettings.tpSecuritySettings))
        ' The open dialog is disposed before Open makes a new one, and Settings is reloaded so the
        ' new password is the one checked.
        m_frmSettings.Dispose()

        Settings = clsSettings.LoadSettings()
        ' No captions means newpass was accepted at the first box.
        Assert.Empty(Open("newpass"))
        Assert.True(m_frmSettings.Visible)
    End Sub

    <Fact>
    Public Sub HarmlessMistakesAreRefusedWithAMessage()
        Open("secret")
        m_frmSettings.tcSettings.SelectedTab = m_frmSettings.tpChequeSettings
        m_frmSettings.txtFrontImageSuffix.Text = ""
        m_frmSettings.txtBackImageSuffix.Text = ""
        ' Empty front and back image suffixes are refused.
        Assert.Equal({"Invalid Image Settings"}, Save(m_frmSettings.tpChequeSettings))
        Assert.Equal("Error. Saved failed", m_frmSettings.lblResult.Text)

        m_frmSettings.txtFrontImageSuffix.Text = "_F"
        m_frmSettings.chkAccNoEdit.Checked = True
        m_frmSettings.chkFill.Checked = True
        m_frmSettings.txtFillLength.Text = "1"
        ' A fill code of 300 is refused with Invalid Input.
        m_frmSettings.txtFillChar.Text = "300"
        m_frmSettings.radFillRight.Checked = True
        Assert.Equal({"Invalid Input"}, Save(m_frmSettings.tpChequeSettings))
        Assert.Equal("Error. Saved failed", m_frmSettings.lblResult.Text)

        ' Only the old password is given, so the change is refused and the stored password stays
        ' the encrypted secret.
        m_frmSettings.txtOldPass.Text = "secret"
        Assert.Equal({"Change Pasword"}, Save(m_frmSettings.tpSecuritySettings))
        Assert.Equal(DESEncryptString("secret"), Settings.SettingsPassword)
    End Sub
    <Fact>
    Public Sub AsciiTablesListTheCodesForTheTokens()
        Open("secret")
        m_frmSettings.tcSettings.SelectedTab = m_frmSettings.tpChequeSettings
        Dim lstTables As New List(Of String)
        ' Copies each ASCII table's text and closes the table form after reading it.
        Dim fnClose As Action(Of Form) = Sub(frmOpen)
                                             If TypeOf frmOpen Is frmAsciiStandard Then
                                                 lstTables.Add(DirectCast(frmOpen, frmAsciiStandard).txtTable.Text)
                                                 frmOpen.Close()
                                             End If
                                         End Sub
        Answering(Sub() m_frmSettings.btnAscii.PerformClick(), fnClose)
        Answering(Sub() m_frmSettings.btnExtendedAscii.PerformClick(), fnClose)

        ' The standard table lists code 2 as STX and 65 as A and stops before 128; the extended
        ' table lists 200 with its character.
        Assert.Contains("   2  STX", lstTables(0))
        Assert.Contains("  65  A", lstTables(0))
        Assert.DoesNotContain(" 128  ", lstTables(0))
        Assert.Contains(" 200  " & Chr(200), lstTables(1))
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsNameAndVersion()
        Dim strShown As String = ""
        Using frmInfo As New frmAbout
            Answering(Sub() frmInfo.ShowDialog(), Sub(frmOpen)
                                                      If frmOpen IsNot frmInfo Then Return
                                                      strShown = frmInfo.lblProductName.Text & " " & frmInfo.lblVersion.Text
                                                      frmInfo.btnOK.PerformClick()
                                                  End Sub)
        End Using
        ' The name and version labels are read while the dialog is open, then OK closes it.
        Assert.Equal("Valtatia Telsalio Excella Wedge Utility Version 1.0.0.0", strShown)
    End Sub
End Class
