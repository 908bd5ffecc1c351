Imports ValtatiaExcellaDriver

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Button Click Events"

    ''' <summary>
    ''' Removes one delimiter token (the trimmed text of txtDelimeter between angle brackets) from
    ''' the prefix or suffix side of the field being edited. The new group is written to the field's
    ''' format, its text box and the final format, the same way btnRemoveSTX_Click handles STX and
    ''' ETX tokens. The edit boxes are tested in the order cheque number, BSB, account number, and
    ''' only the first one ticked is changed.
    ''' </summary>
    Private Sub btnRemoveDelimeter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveDelimeter.Click
        Dim intPosition As Integer
        Dim intDelimeterPosition As Integer

        Dim strPref As String = ""
        Dim strSuf As String = ""
        Dim strTemp As String = ""

        intPosition = 0
        intDelimeterPosition = 0

        Try
            'validation for delimeter input
            If ValidateDelimeterInput() = False Then
                Exit Sub
            End If

            If chkChequeNoEdit.Checked = True Then
                ' When the placeholder is missing from the cheque number group, the group is left
                ' exactly as it was.
                intPosition = clsGlobal.g_strChequeNoFormat.IndexOf("<CHEQNO>")
                If intPosition > -1 Then
                    strPref = clsGlobal.g_strChequeNoFormat.Substring(0, intPosition)
                    ' 8 is the length of "<CHEQNO>", so strSuf starts just after the placeholder.
                    ' For example, "<2><CHEQNO><9>" splits into strPref "<2>" and strSuf "<9>".
                    strSuf = clsGlobal.g_strChequeNoFormat.Substring(intPosition + 8)

                    If radPrefixChqNo.Checked = True Then
                        ' IndexOf finds only the first match, so one click removes one token. With
                        ' the same delimiter appearing twice, two clicks are needed.
                        intDelimeterPosition = strPref.IndexOf("<" & txtDelimeter.Text.Trim & ">")
                        If intDelimeterPosition > -1 Then
                            ' The extra 2 counts the two angle brackets around the typed text.
                            ' Typing "9" removes the three characters of "<9>", so "<9><3>"
                            ' becomes "<3>".
                            strPref = strPref.Remove(intDelimeterPosition, txtDelimeter.Text.Trim.Length + 2)
                        End If
                    Else
                        intDelimeterPosition = strSuf.IndexOf("<" & txtDelimeter.Text.Trim & ">")
                        If intDelimeterPosition > -1 Then
                            strSuf = strSuf.Remove(intDelimeterPosition, txtDelimeter.Text.Trim.Length + 2)
                        End If
                    End If

                    ' The old group is kept so it can be found in the final format. String.Replace
                    ' swaps every copy of that old text there, not only the first.
                    strTemp = clsGlobal.g_strChequeNoFormat
                    clsGlobal.g_strChequeNoFormat = strPref & "<CHEQNO>" & strSuf
                    txtChequeNoFormat.Text = clsGlobal.g_strChequeNoFormat

                    clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Replace(strTemp, clsGlobal.g_strChequeNoFormat)
                End If

            ElseIf chkBSBEdit.Checked = True Then
                intPosition = clsGlobal.g_strBSBFormat.IndexOf("<BSB>")
                If intPosition > -1 Then
                    strPref = clsGlobal.g_strBSBFormat.Substring(0, intPosition)
                    ' 5 is the length of "<BSB>". For example, "<BSB><9>" gives an empty strPref
                    ' and strSuf "<9>".
                    strSuf = clsGlobal.g_strBSBFormat.Substring(intPosition + 5)

                    If radPrefixBSB.Checked = True Then
                        intDelimeterPosition = strPref.IndexOf("<" & txtDelimeter.Text.Trim & ">")
                        If intDelimeterPosition > -1 Then
                            strPref = strPref.Remove(intDelimeterPosition, txtDelimeter.Text.Trim.Length + 2)
                        End If
                    Else
                        intDelimeterPosition = strSuf.IndexOf("<" & txtDelimeter.Text.Trim & ">")
                        If intDelimeterPosition > -1 Then
                            strSuf = strSuf.Remove(intDelimeterPosition, txtDelimeter.Text.Trim.Length + 2)
                        End If
                    End If

                    strTemp = clsGlobal.g_strBSBFormat
                    ' The placeholder is put back between the two sides, so only the chosen side
                    ' changes. The other side keeps its tokens in order.
                    clsGlobal.g_strBSBFormat = strPref & "<BSB>" & strSuf
                    txtBSBFormat.Text = clsGlobal.g_strBSBFormat

                    clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Replace(strTemp, clsGlobal.g_strBSBFormat)
                End If
            ElseIf chkAccNoEdit.Checked = True Then
                intPosition = clsGlobal.g_strAccNoFormat.IndexOf("<ACCNO>")
                If intPosition > -1 Then
                    strPref = clsGlobal.g_strAccNoFormat.Substring(0, intPosition)
                    ' 7 is the length of "<ACCNO>", so strSuf holds everything after the account
                    ' number placeholder.
                    strSuf = clsGlobal.g_strAccNoFormat.Substring(intPosition + 7)

                    If radPrefixAccNo.Checked = True Then
                        intDelimeterPosition = strPref.IndexOf("<" & txtDelimeter.Text.Trim & ">")
                        If intDelimeterPosition > -1 Then
                            strPref = strPref.Remove(intDelimeterPosition, txtDelimeter.Text.Trim.Length + 2)
                        End If
                    Else
                        intDelimeterPosition = strSuf.IndexOf("<" & txtDelimeter.Text.Trim & ">")
                        If intDelimeterPosition > -1 Then
                            strSuf = strSuf.Remove(intDelimeterPosition, txtDelimeter.Text.Trim.Length + 2)
                        End If
                    End If

                    strTemp = clsGlobal.g_strAccNoFormat
                    clsGlobal.g_strAccNoFormat = strPref & "<ACCNO>" & strSuf
                    txtAccountNoFormat.Text = clsGlobal.g_strAccNoFormat

                    ' Replacing the old text with the new keeps the account number group at its
                    ' place in the final format. The other groups are not touched.
                    clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Replace(strTemp, clsGlobal.g_strAccNoFormat)
                End If
            Else
                ' Reached when no edit box is ticked. The output text is still refreshed below,
                ' showing the unchanged final format.
                MsgBox("Please select a field to configure", MsgBoxStyle.Exclamation, "Removing Delimeter")
            End If

            ' Runs after every branch, so the preview always matches g_strFinalFormat even when no
            ' token was found.
            txtOutput.Text = clsGlobal.g_strFinalFormat
            lblResult.Text = ""
        Catch ex As Exception
            ' Errors are written to the log only. The user sees the result label cleared and no
            ' message.
            clsGeneral.WriteToLogFile("Delimeter", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Only the tab that is showing is saved. Edits left on other tabs stay unsaved until their own
    ''' tab is showing when Save is clicked. A tab name not listed here makes the click do nothing.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Select Case tcSettings.SelectedTab.Name
            Case "tpConnection"
                Me.SaveConnectionSettings()

            Case "tpChequeSettings"
                Me.SaveCheckSettings()

            Case "tpChequePrinting"
                Me.SaveChequePrintingSettings()

            Case "tpMsrSettings"
                Me.SaveMSRSettings()

            Case "tpIDCard"
                Me.SaveIDCardSettings()

            Case "tpTimeOutSettings"
                SaveDriverTimeout()

            Case "tpSecuritySettings"
                ' The typed old password goes through the same DES encryption used when storing it
                ' at the change below, and the two encrypted strings are compared. A wrong old
                ' password stops the change before the new fields are looked at.
                If modEncryption.DESEncryptString(txtOldPass.Text).Equals(m_modExcellaDemo.Settings.SettingsPassword) Then
                    If txtNewPass.Text.Length > 0 Then
                        If txtConfirmPass.Text.Length > 0 Then
                            ' String.Equals compares ordinally, so the new and confirm texts must
                            ' match exactly, case included, before the password is replaced.
                            If txtNewPass.Text.Equals(txtConfirmPass.Text) Then
                                m_modExcellaDemo.Settings.SettingsPassword = modEncryption.DESEncryptString(txtNewPass.Text)
                                ' The new encrypted password is written to the settings store at
                                ' once, without waiting for any other save.
                                m_modExcellaDemo.Settings.SaveSettings()
                                MsgBox("Your Password has been changed! Please keep it safe for future reference!", MsgBoxStyle.Information, "Password changed")

                                'Clear all data
                                txtOldPass.Text = ""
                                ' The three boxes are emptied only after a successful change. On
                                ' every failure path they keep what was typed.
                                txtNewPass.Text = ""
                                txtConfirmPass.Text = ""
                            End If
                        Else
                            MsgBox("Confirm New Password can not be blank!", MsgBoxStyle.Information, "Change Pasword")
                        End If
                    Else
                        MsgBox("New Password can not be blank!", MsgBoxStyle.Information, "Change Pasword")
                    End If
                Else
                    MsgBox("Old Password is invalid!", MsgBoxStyle.Information, "Change Pasword")
                End If

        End Select
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Fills every tab's controls from the stored settings. A connection type other than exactly
    ''' "USB" or "Network" leaves both radio buttons unchecked.
    ''' </summary>
    Private Sub LoadSettings()
        rbConnectionTypeUsb.Checked = (m_modExcellaDemo.Settings.ConnectionType = "USB")
        rbConnectionTypeNetwork.Checked = (m_modExcellaDemo.Settings.ConnectionType = "Network")
        txtConnectionHost.Text = m_modExcellaDemo.Settings.ConnectionNetworkName
        txtIDCardSavePath.Text = m_modExcellaDemo.Settings.IDCardSavePath
        txtIDCardFileName.Text = m_modExcellaDemo.Settings.IDCardFileName
        cmbIDCardDateFormat.Text = m_modExcellaDemo.Settings.IDCardDateFormat
        cmbIDCardTimeFormat.Text = m_modExcellaDemo.Settings.IDCardTimeFormat
        txtChequePrintingFrontText.Text = m_modExcellaDemo.Settings.ChequePrintingFrontText
        chkChequePrintingFrontCheque.Checked = m_modExcellaDemo.Settings.ChequePrintingFrontOnCheque
        chkChequePrintingFrontImage.Checked = m_modExcellaDemo.Settings.ChequePrintingFrontOnImage
        ' One combo index carries both size and style. Indexes 0 to 2 are Normal, Bold and Wide at
        ' normal size, and 3 to 5 are the same styles large. For example, large Bold gives 3 + 1 =
        ' 4. SaveChequePrintingSettings decodes this index, so the combo items must stay in this
        ' order.
        cmbChequePrintingFrontFont.SelectedIndex = IIf(m_modExcellaDemo.Settings.ChequePrintingFrontLarge, 3, 0) + _
            Array.IndexOf({"Normal", "Bold", "Wide"}, m_modExcellaDemo.Settings.ChequePrintingFrontStyle)
        txtChequePrintingBackText.Text = m_modExcellaDemo.Settings.ChequePrintingBackText
        chkChequePrintingBackCheque.Checked = m_modExcellaDemo.Settings.ChequePrintingBackOnCheque
        chkChequePrintingBackImage.Checked = m_modExcellaDemo.Settings.ChequePrintingBackOnImage
        ' Same encoding for the back text, using its own large flag and style.
        cmbChequePrintingBackFont.SelectedIndex = IIf(m_modExcellaDemo.Settings.ChequePrintingBackLarge, 3, 0) + _
            Array.IndexOf({"Normal", "Bold", "Wide"}, m_modExcellaDemo.Settings.ChequePrintingBackStyle)
        cmbChequePrintingDateFormat.Text = m_modExcellaDemo.Settings.ChequePrintingDateFormat
        cmbChequePrintingTimeFormat.Text = m_modExcellaDemo.Settings.ChequePrintingTimeFormat
        ' The timeout is shown as plain digits; SaveDriverTimeout parses it back into a UInteger.
        txtTimeout.Text = CStr(m_modExcellaDemo.Settings.DriverTimeout)
    End Sub

    Private Sub SaveConnectionSettings()
        ' The old type and host are kept so the comparison below can tell whether the device
        ' connection must be reopened.
        Dim prevConnectionType As String = m_modExcellaDemo.Settings.ConnectionType
        Dim prevHost As String = m_modExcellaDemo.Settings.ConnectionNetworkName
        ' Any state other than USB checked is stored as "Network".
        m_modExcellaDemo.Settings.ConnectionType = CStr(IIf(rbConnectionTypeUsb.Checked, "USB", "Network"))
        m_modExcellaDemo.Settings.ConnectionNetworkName = txtConnectionHost.Text
        m_modExcellaDemo.Settings.SaveSettings()
        ' Both device flags are raised when the type changes, or when Network stays in use and the
        ' host text changes. Switching USB to Network raises them. Editing the host while USB
        ' stays in use does not.
        If prevConnectionType <> m_modExcellaDemo.Settings.ConnectionType OrElse _
                (m_modExcellaDemo.Settings.ConnectionType = "Network" And prevHost <> m_modExcellaDemo.Settings.ConnectionNetworkName) Then
            m_modExcellaDemo.g_blnCloseDevice = True
            m_modExcellaDemo.g_blnOpenDevice = True
        End If
        lblResult.Text = "Saved successfully"
    End Sub

    ''' <summary>
    ''' Two paths are taken depending on g_strFieldsFormatArr. An empty list means no field rules to
    ''' write, so the path in use, image settings and format are saved without validation. Otherwise
    ''' the input is validated, the fields are copied into the list and saved, and the global format
    ''' values are cleared only after every step succeeds.
    ''' </summary>
    Private Sub SaveCheckSettings()
        Dim bolResult As Boolean

        'Save to arraylist and write to file
        If clsGlobal.g_strFieldsFormatArr.Count = 0 Then  'no change to current record format setting
            ' VB And does not short-circuit. All three saves run even when an earlier one returns
            ' False, and the result is True only if each returned True.
            If Me.SaveFormatFilePathInUse() And _
               Me.SaveImageSettingToFile() And _
               Me.SaveFormatToFile() Then
                bolResult = True
            Else
                ' no need to roll back since no change made to XML record format file
                bolResult = False
            End If
        Else

            'validate for user input
            If Me.ValidateFormatSettingInput() Then
                'Save to arraylist and write to file
                If Me.SaveFormatFilePathInUse() And _
                   Me.SaveFormatToArrList() And _
                   Me.SaveFormatToFile() Then
                    ' Image settings are saved only after the three format steps succeed. If this
                    ' save fails, bolResult stays False and the global values are not cleared.
                    If Me.SaveImageSettingToFile() Then
                        'clear value in global variables
                        Me.ClearFormatValues()
                        bolResult = True
                    End If
                Else
                    ' no need to roll back since arraylist change at this point should not effect
                    ' device settings
                    bolResult = False
                End If
            End If
        End If

        ' One label reports the outcome of the whole sequence, not of the single step that failed.
        If bolResult Then
            lblResult.Text = "Saved successfully"
        Else
            lblResult.Text = "Error. Saved failed"
        End If
    End Sub

    ''' <summary>
    ''' Copies the printing tab into the settings object and writes it with a single SaveSettings
    ''' call at the end.
    ''' </summary>
    Private Sub SaveChequePrintingSettings()
        m_modExcellaDemo.Settings.ChequePrintingFrontText = txtChequePrintingFrontText.Text
        m_modExcellaDemo.Settings.ChequePrintingFrontOnCheque = chkChequePrintingFrontCheque.Checked
        m_modExcellaDemo.Settings.ChequePrintingFrontOnImage = chkChequePrintingFrontImage.Checked
        ' Decodes the combined font index. Integer part of index / 3 nonzero means large, and Mod
        ' 3 picks the style. For example, index 5 gives Int(5 / 3) = 1, so large, and 5 Mod 3 = 2,
        ' so Wide.
        m_modExcellaDemo.Settings.ChequePrintingFrontLarge = Int(cmbChequePrintingFrontFont.SelectedIndex / 3) <> 0
        m_modExcellaDemo.Settings.ChequePrintingFrontStyle = _
            {"Normal", "Bold", "Wide"}(cmbChequePrintingFrontFont.SelectedIndex Mod 3)
        m_modExcellaDemo.Settings.ChequePrintingBackText = txtChequePrintingBackText.Text
        m_modExcellaDemo.Settings.ChequePrintingBackOnCheque = chkChequePrintingBackCheque.Checked
        m_modExcellaDemo.Settings.ChequePrintingBackOnImage = chkChequePrintingBackImage.Checked
        ' Same decoding for the back text, keeping the front and back choices independent.
        m_modExcellaDemo.Settings.ChequePrintingBackLarge = Int(cmbChequePrintingBackFont.SelectedIndex / 3) <> 0
        m_modExcellaDemo.Settings.ChequePrintingBackStyle = _
            {"Normal", "Bold", "Wide"}(cmbChequePrintingBackFont.SelectedIndex Mod 3)
        m_modExcellaDemo.Settings.ChequePrintingDateFormat = cmbChequePrintingDateFormat.Text
        m_modExcellaDemo.Settings.ChequePrintingTimeFormat = cmbChequePrintingTimeFormat.Text
        m_modExcellaDemo.Settings.SaveSettings()
        lblResult.Text = "Saved successfully"
    End Sub
    Private Sub SaveMSRSettings()
        Dim bolResult As Boolean

        ' A format must be selected. With SelectedIndex -1 nothing is written, and bolResult's
        ' default False shows the failure text.
        If cboPredefinedMSRFormats.SelectedIndex > -1 Then

            ' And evaluates every call left to right. The in-use file name is recorded first, then
            ' g_objMSR is rebuilt from the check boxes, then that object is written to
            ' g_strMSRFormatFilePath.
            If Me.SaveMSRFormatFilePathInUse() And _
                Me.SaveMSRFormatToObject() And _
                Me.SaveMSRFormatToFile() Then
                bolResult = True
            Else
                bolResult = False
            End If
        End If

        If bolResult Then
            lblResult.Text = "Saved successfully"
        Else
            lblResult.Text = "Error. Saved failed"
        End If
    End Sub

    Private Sub SaveIDCardSettings()
        ' The ID card tab values are stored as typed, with no checks on the path or formats.
        m_modExcellaDemo.Settings.IDCardSavePath = txtIDCardSavePath.Text
        m_modExcellaDemo.Settings.IDCardFileName = txtIDCardFileName.Text
        m_modExcellaDemo.Settings.IDCardDateFormat = cmbIDCardDateFormat.Text
        m_modExcellaDemo.Settings.IDCardTimeFormat = cmbIDCardTimeFormat.Text
        m_modExcellaDemo.Settings.SaveSettings()
        lblResult.Text = "Saved successfully"
    End Sub

    Private Sub SaveDriverTimeout()
        Dim value As UInteger
        ' UInteger.TryParse rejects empty text, a minus sign, decimals and values above
        ' 4294967295. In that case neither the driver nor the stored settings change.
        If UInteger.TryParse(txtTimeout.Text, value) Then
            ' The new timeout is applied to the driver right away, as well as being saved for the
            ' next time the settings are loaded.
            Device.DriverTimeout = value
            m_modExcellaDemo.Settings.DriverTimeout = value
            m_modExcellaDemo.Settings.SaveSettings()
            lblResult.Text = "Saved successfully"
        Else
            lblResult.Text = "Error. Saved failed"
        End If
    End Sub

    ''' <summary>
    ''' Moves the first group containing "cheqno" (any case) one place left in the final format by
    ''' swapping it with its neighbour. For example, "&lt;BSB&gt; &lt;ACCNO&gt; &lt;CHEQNO&gt;"
    ''' becomes "&lt;BSB&gt; &lt;CHEQNO&gt; &lt;ACCNO&gt;".
    ''' </summary>
    Private Sub btnUpChqNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpChqNo.Click
        Dim arrResult() As String = Nothing
        Dim strNewValue As String = ""

        Try
            ' Groups are split on single spaces. Two spaces in a row leave an empty entry, which
            ' is swapped like any other group.
            arrResult = clsGlobal.g_strFinalFormat.Split(" "c)
            If arrResult IsNot Nothing Then
                For i As Integer = 0 To arrResult.Length - 1
                    If arrResult(i).ToLower.Contains("cheqno") = True Then
                        ' A match at index 0 cannot move left, so the loop goes on to any later
                        ' group containing the name. If none is found, the format is unchanged.
                        If i > 0 Then
                            strNewValue = arrResult(i - 1)
                            arrResult(i - 1) = arrResult(i)
                            arrResult(i) = strNewValue

                            ' Rebuilds the format with one space after each group, then cuts the
                            ' trailing space. For example, "<BSB> <CHEQNO> <ACCNO> " becomes
                            ' "<BSB> <CHEQNO> <ACCNO>".
                            clsGlobal.g_strFinalFormat = ""
                            For j As Integer = 0 To arrResult.Length - 1
                                clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat & arrResult(j) & " "
                            Next
                            clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Substring(0, clsGlobal.g_strFinalFormat.Length - 1)
                            txtOutput.Text = clsGlobal.g_strFinalFormat
                            ' Leaves right after the first swap, so each click moves the group
                            ' exactly one place.
                            Exit Sub
                        End If
                    End If
                Next
            End If
            lblResult.Text = ""
        Catch ex As Exception
            clsGeneral.WriteToLogFile("CheqNoUp", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Same left move for the first group whose text contains "bsb" in any case. Any group holding
    ''' those letters qualifies.
    ''' </summary>
    Private Sub btnUpBSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpBSB.Click
        Dim arrResult() As String = Nothing
        Dim strNewValue As String = ""

        Try
            arrResult = clsGlobal.g_strFinalFormat.Split(" "c)
            If arrResult IsNot Nothing Then
                For i As Integer = 0 To arrResult.Length - 1
                    If arrResult(i).ToLower.Contains("bsb") = True Then
                        If i > 0 Then
                            strNewValue = arrResult(i - 1)
                            arrResult(i - 1) = arrResult(i)
                            arrResult(i) = strNewValue

                            clsGlobal.g_strFinalFormat = ""
                            For j As Integer = 0 To arrResult.Length - 1
                                clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat & arrResult(j) & " "
                            Next
                            clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Substring(0, clsGlobal.g_strFinalFormat.Length - 1)
                            txtOutput.Text = clsGlobal.g_strFinalFormat
                            Exit Sub
                        End If
                    End If
                Next
            End If
            lblResult.Text = ""
        Catch ex As Exception
            clsGeneral.WriteToLogFile("BSBUp", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Same left move, matching groups that contain "bsb2" in any case.
    ''' </summary>
    Private Sub btnUpBSB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim arrResult() As String = Nothing
        Dim strNewValue As String = ""

        Try
            arrResult = clsGlobal.g_strFinalFormat.Split(" "c)
            If arrResult IsNot Nothing Then
                For i As Integer = 0 To arrResult.Length - 1
                    If arrResult(i).ToLower.Contains("bsb2") = True Then
                        If i > 0 Then
                            strNewValue = arrResult(i - 1)
                            arrResult(i - 1) = arrResult(i)
                            arrResult(i) = strNewValue

                            clsGlobal.g_strFinalFormat = ""
                            For j As Integer = 0 To arrResult.Length - 1
                                clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat & arrResult(j) & " "
                            Next
                            clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Substring(0, clsGlobal.g_strFinalFormat.Length - 1)
                            txtOutput.Text = clsGlobal.g_strFinalFormat
                            Exit Sub
                        End If
                    End If
                Next
            End If
            lblResult.Text = ""
        Catch ex As Exception
            clsGeneral.WriteToLogFile("BSB2Up", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Same left move for the first group containing "accno" in any case.
    ''' </summary>
    Private Sub btnUpAccNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpAccNo.Click
        Dim arrResult() As String = Nothing
        Dim strNewValue As String = ""

        Try
            arrResult = clsGlobal.g_strFinalFormat.Split(" "c)
            If arrResult IsNot Nothing Then
                For i As Integer = 0 To arrResult.Length - 1
                    If arrResult(i).ToLower.Contains("accno") = True Then
                        If i > 0 Then
                            strNewValue = arrResult(i - 1)
                            arrResult(i - 1) = arrResult(i)
                            arrResult(i) = strNewValue

                            clsGlobal.g_strFinalFormat = ""
                            For j As Integer = 0 To arrResult.Length - 1
                                clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat & arrResult(j) & " "
                            Next
                            clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Substring(0, clsGlobal.g_strFinalFormat.Length - 1)
                            txtOutput.Text = clsGlobal.g_strFinalFormat
                            Exit Sub
                        End If
                    End If
                Next
            End If
            lblResult.Text = ""
        Catch ex As Exception
            clsGeneral.WriteToLogFile("AccNoUp", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Moves the first group containing "cheqno" one place right by swapping it with the next
    ''' group. For example, "&lt;CHEQNO&gt; &lt;BSB&gt; &lt;ACCNO&gt;" becomes "&lt;BSB&gt;
    ''' &lt;CHEQNO&gt; &lt;ACCNO&gt;".
    ''' </summary>
    Private Sub btnDownChqNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownChqNo.Click
        Dim arrResult() As String = Nothing
        Dim strNewValue As String = ""

        Try
            arrResult = clsGlobal.g_strFinalFormat.Split(" "c)
            If arrResult IsNot Nothing Then
                For i As Integer = 0 To arrResult.Length - 1
                    If arrResult(i).ToLower.Contains("cheqno") = True Then
                        ' The last group has no right neighbour. The loop then looks for a later
                        ' match, which cannot exist past the end, so the format stays as it is.
                        If i < arrResult.Length - 1 Then
                            strNewValue = arrResult(i + 1)
                            arrResult(i + 1) = arrResult(i)
                            arrResult(i) = strNewValue

                            clsGlobal.g_strFinalFormat = ""
                            For j As Integer = 0 To arrResult.Length - 1
                                clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat & arrResult(j) & " "
                            Next
                            clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Substring(0, clsGlobal.g_strFinalFormat.Length - 1)
                            txtOutput.Text = clsGlobal.g_strFinalFormat
                            Exit Sub
                        End If
                    End If
                Next
            End If
            lblResult.Text = ""
        Catch ex As Exception
            clsGeneral.WriteToLogFile("CheqNoDown", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Same right move for the first group containing "bsb" in any case.
    ''' </summary>
    Private Sub btnDownBSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownBSB.Click
        Dim arrResult() As String = Nothing
        Dim strNewValue As String = ""

        Try
            arrResult = clsGlobal.g_strFinalFormat.Split(" "c)
            If arrResult IsNot Nothing Then
                For i As Integer = 0 To arrResult.Length - 1
                    If arrResult(i).ToLower.Contains("bsb") = True Then
                        If i < arrResult.Length - 1 Then
                            strNewValue = arrResult(i + 1)
                            arrResult(i + 1) = arrResult(i)
                            arrResult(i) = strNewValue

                            clsGlobal.g_strFinalFormat = ""
                            For j As Integer = 0 To arrResult.Length - 1
                                clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat & arrResult(j) & " "
                            Next
                            clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Substring(0, clsGlobal.g_strFinalFormat.Length - 1)
                            txtOutput.Text = clsGlobal.g_strFinalFormat
                            Exit Sub
                        End If
                    End If
                Next
            End If
            lblResult.Text = ""
        Catch ex As Exception
            clsGeneral.WriteToLogFile("Bsb1Down", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Same right move for groups containing "bsb2" in any case.
    ''' </summary>
    Private Sub btnDownBSB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim arrResult() As String = Nothing
        Dim strNewValue As String = ""

        Try
            arrResult = clsGlobal.g_strFinalFormat.Split(" "c)
            If arrResult IsNot Nothing Then
                For i As Integer = 0 To arrResult.Length - 1
                    If arrResult(i).ToLower.Contains("bsb2") = True Then
                        If i < arrResult.Length - 1 Then
                            strNewValue = arrResult(i + 1)
                            arrResult(i + 1) = arrResult(i)
                            arrResult(i) = strNewValue

                            clsGlobal.g_strFinalFormat = ""
                            For j As Integer = 0 To arrResult.Length - 1
                                clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat & arrResult(j) & " "
                            Next
                            clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Substring(0, clsGlobal.g_strFinalFormat.Length - 1)
                            txtOutput.Text = clsGlobal.g_strFinalFormat
                            Exit Sub
                        End If
                    End If
                Next
            End If
            lblResult.Text = ""
        Catch ex As Exception
            clsGeneral.WriteToLogFile("Bsb2Down", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Same right move for the first group containing "accno" in any case.
    ''' </summary>
    Private Sub btnDownAccNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownAccNo.Click
        Dim arrResult() As String = Nothing
        Dim strNewValue As String = ""

        Try
            arrResult = clsGlobal.g_strFinalFormat.Split(" "c)
            If arrResult IsNot Nothing Then
                For i As Integer = 0 To arrResult.Length - 1
                    If arrResult(i).ToLower.Contains("accno") = True Then
                        If i < arrResult.Length - 1 Then
                            strNewValue = arrResult(i + 1)
                            arrResult(i + 1) = arrResult(i)
                            arrResult(i) = strNewValue

                            clsGlobal.g_strFinalFormat = ""
                            For j As Integer = 0 To arrResult.Length - 1
                                clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat & arrResult(j) & " "
                            Next
                            clsGlobal.g_strFinalFormat = clsGlobal.g_strFinalFormat.Substring(0, clsGlobal.g_strFinalFormat.Length - 1)
                            txtOutput.Text = clsGlobal.g_strFinalFormat
                            Exit Sub
                        End If
                    End If
                Next
            End If
            lblResult.Text = ""
        Catch ex As Exception
            clsGeneral.WriteToLogFile("AccNoDown", ex.Message)
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmAsciiStandard modally. The settings form waits until it is closed, and nothing from
    ''' it is read back here.
    ''' </summary>
    Private Sub btnAscii_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAscii.Click
        Dim objNewForm As frmAsciiStandard
        objNewForm = New frmAsciiStandard
        objNewForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frmAsciiExtended modally in the same way. Its result is not used by this form.
    ''' </summary>
    Private Sub btnExtendedAscii_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtendedAscii.Click
        Dim objNewForm As frmAsciiExtended
        objNewForm = New frmAsciiExtended
        objNewForm.ShowDialog()
    End Sub

#End Region
End Class
