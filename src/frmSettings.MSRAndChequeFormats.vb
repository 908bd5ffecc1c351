Imports System.IO

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "MSR Formats"

    ''' <summary>
    ''' Shows the card reader options in use on the MSR tab.
    ''' </summary>
    Private Sub InitializeForm()
        chkTrack1.Checked = g_objMSR.IsTrack1
        chkTrack2.Checked = g_objMSR.IsTrack2
        chkTrack3.Checked = g_objMSR.IsTrack3
        chkCR.Checked = g_objMSR.IsAddCR
        chkRemoveLeadingSen.Checked = g_objMSR.IsRemoveLeadSen
        chkRemoveEndSen.Checked = g_objMSR.IsRemoveEndSen
        chkReadCardOnly.Checked = g_objMSR.IsReadCardNumOnly
        chkRemoveBin.Checked = g_objMSR.IsRemoveBIN
        chkSTX.Checked = g_objMSR.IsAddSTX
        chkETX.Checked = g_objMSR.IsAddETX
        chkMsgSingle.Checked = g_objMSR.IsMsgSingle
    End Sub

    ''' <summary>
    ''' Lists "Use my custom design" and the predefined card reader formats, and selects the one in
    ''' use, as GetPredefinedFormats does for the cheque formats.
    ''' </summary>
    Private Sub GetPredefinedMSRFormats()
        cboPredefinedMSRFormats.Items.Clear()
        cboPredefinedMSRFormats.Items.Add("Use my custom design")
        For Each strFile As String In Directory.GetFiles(g_strPredefinedMSRFormatPath)
            Dim strName As String = Path.GetFileName(strFile)
            If Not strName.Equals("Format.imagesafe") And Not strName.Equals("FormatInUse.imagesafe") Then
                cboPredefinedMSRFormats.Items.Add(strName.Replace(".imagesafe", ""))
            End If
        Next

        If g_strMSRFormatFilePath.Equals(g_strPredefinedMSRFormatPath & "\Format.imagesafe") Then
            cboPredefinedMSRFormats.SelectedIndex = 0
        Else
            cboPredefinedMSRFormats.Text = Path.GetFileName(g_strMSRFormatFilePath).Replace(".imagesafe", "")
        End If
    End Sub

    Private Sub cboPredefinedMSRFormats_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPredefinedMSRFormats.SelectedIndexChanged
        If cboPredefinedMSRFormats.SelectedIndex = 0 Then
            g_strMSRFormatFilePath = g_strPredefinedMSRFormatPath & "\Format.imagesafe"
        Else
            g_strMSRFormatFilePath = g_strPredefinedMSRFormatPath & "\" & cboPredefinedMSRFormats.SelectedItem.ToString() & ".imagesafe"
        End If
        clsGeneral.LoadMSRFormat(g_strMSRFormatFilePath)
        InitializeForm()
    End Sub

    ''' <summary>
    ''' Records the card reader format in use, as SaveFormatFilePathInUse does for cheques.
    ''' </summary>
    Private Function SaveMSRFormatFilePathInUse() As Boolean
        Try
            File.WriteAllText(g_strMSRFormatFilePathInUse, Path.GetFileName(g_strMSRFormatFilePath) & vbCrLf)
            Return True
        Catch ex As Exception
            WriteToLogFile("SaveMSRFormatFilePathInUse", ex.Message)
            Return False
        End Try
    End Function

    Private Function SaveMSRFormatToObject() As Boolean
        g_objMSR = New clsMSR(chkTrack1.Checked, chkTrack2.Checked, chkTrack3.Checked, chkCR.Checked, chkRemoveLeadingSen.Checked,
                              chkRemoveEndSen.Checked, chkReadCardOnly.Checked, chkRemoveBin.Checked, chkSTX.Checked, chkETX.Checked, chkMsgSingle.Checked)
        Return True
    End Function

    Private Function SaveMSRFormatToFile() As Boolean
        Try
            clsGeneral.SaveMSRFormat(g_objMSR, g_strMSRFormatFilePath)
            Return True
        Catch ex As Exception
            WriteToLogFile("SaveMSRFormatToFile", ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The options shown become my custom design.
    ''' </summary>
    Private Sub btnAddMSRCustomDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMSRCustomDesign.Click
        g_strMSRFormatFilePath = g_strPredefinedMSRFormatPath & "\Format.imagesafe"
        If SaveMSRFormatToObject() And SaveMSRFormatToFile() Then cboPredefinedMSRFormats.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' With only the card number read, the tracks and their cleaning options do not apply.
    ''' </summary>
    Private Sub chkReadCardOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReadCardOnly.CheckedChanged
        grpMSRFieldSelection.Enabled = Not chkReadCardOnly.Checked
        chkRemoveLeadingSen.Enabled = Not chkReadCardOnly.Checked
        chkRemoveEndSen.Enabled = Not chkReadCardOnly.Checked
        chkRemoveBin.Enabled = Not chkReadCardOnly.Checked
        chkMsgSingle.Enabled = Not chkReadCardOnly.Checked
    End Sub

#End Region

#Region "Cheque Formats"

    ''' <summary>
    ''' A format picked by the user becomes the format in use: it is loaded and its fields shown.
    ''' While the form fills itself only the controls are locked or unlocked.
    ''' </summary>
    Private Sub cboPredefinedFormats_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPredefinedFormats.SelectedIndexChanged
        If m_blnLoadFinished Then
            If cboPredefinedFormats.SelectedIndex = 0 Then
                g_strFormatFilePath = g_strPredefinedFormatPath & "\Format.imagesafe"
            ElseIf cboPredefinedFormats.SelectedItem.ToString().Equals("INDUE/LYNX") Then
                g_strFormatFilePath = g_strPredefinedFormatPath & "\indue-lynx.imagesafe"
            Else
                g_strFormatFilePath = g_strPredefinedFormatPath & "\" & cboPredefinedFormats.SelectedItem.ToString() & ".imagesafe"
            End If
            clsGeneral.LoadFormat(g_strFormatFilePath)
            clsGeneral.GetIndividualFormats()
            InitializeFieldsInUse()
            PopulateSeparatedFormats()
            txtOutput.Text = g_strFinalFormat
        End If
        InitializeFormWithPredefinedFormats()
    End Sub

    ''' <summary>
    ''' The format shown becomes my custom design.
    ''' </summary>
    Private Sub btnAddChequeCustomDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddChequeCustomDesign.Click
        g_strFormatFilePath = g_strPredefinedFormatPath & "\Format.imagesafe"
        If SaveFormatToFile() Then cboPredefinedFormats.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' A field ticked by the user is added to the end of the final format, with the group it had
    ''' or else its name alone, and gets default rules if it has none. A field cleared is taken out
    ''' of the final format; its group is kept until the format is saved.
    ''' </summary>
    Private Sub SetFieldInUse(ByVal blnInUse As Boolean, ByVal strField As String, ByRef strFieldFormat As String)
        Dim lstGroups As New List(Of String)(g_strFinalFormat.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))
        If Not blnInUse Then
            lstGroups.RemoveAll(Function(s) s.ToUpper.Contains(strField))
        ElseIf Not lstGroups.Exists(Function(s) s.ToUpper.Contains(strField)) Then
            If strFieldFormat.Length = 0 Then strFieldFormat = strField
            lstGroups.Add(strFieldFormat)
            If Not g_strFieldsFormatArr.Exists(Function(f) f.Name = strField) Then
                g_strFieldsFormatArr.Add(New clsField(strField, 999, False, 0, 32, FillDirection.fsLeft, False, False, False, False, False, 32, 32, False, 45, "<9>", False))
            End If
        End If
        g_strFinalFormat = String.Join(" ", lstGroups)
        txtOutput.Text = g_strFinalFormat
    End Sub

    Private Sub chkCheqNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheqNo.CheckedChanged
        If m_blnLoadFinished Then SetFieldInUse(chkCheqNo.Checked, "<CHEQNO>", g_strChequeNoFormat)
    End Sub

    Private Sub chkBSB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBSB.CheckedChanged
        If m_blnLoadFinished Then SetFieldInUse(chkBSB.Checked, "<BSB>", g_strBSBFormat)
    End Sub

    Private Sub chkAccNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAccNo.CheckedChanged
        If m_blnLoadFinished Then SetFieldInUse(chkAccNo.Checked, "<ACCNO>", g_strAccNoFormat)
    End Sub

    ''' <summary>
    ''' Changes the final format when its prefix/suffix group is shown, else the format of the
    ''' field being edited, which is replaced in the final format too; as the TAB and CR buttons
    ''' do. The change is given the format, the placeholder of the part and whether the prefix
    ''' side is chosen.
    ''' </summary>
    Private Sub ChangeFormat(ByVal fnChange As Func(Of String, String, Boolean, String))
        Dim strOld As String
        If grpFinalPreSuf.Visible = True Then
            g_strFinalFormat = fnChange(g_strFinalFormat, "Everything in the MICR line", radPrefixFinal.Checked)
        ElseIf chkChequeNoEdit.Checked = True Then
            strOld = g_strChequeNoFormat
            g_strChequeNoFormat = fnChange(strOld, "<CHEQNO>", radPrefixChqNo.Checked)
            txtChequeNoFormat.Text = g_strChequeNoFormat
            g_strFinalFormat = g_strFinalFormat.Replace(strOld, g_strChequeNoFormat)
        ElseIf chkBSBEdit.Checked = True Then
            strOld = g_strBSBFormat
            g_strBSBFormat = fnChange(strOld, "<BSB>", radPrefixBSB.Checked)
            txtBSBFormat.Text = g_strBSBFormat
            g_strFinalFormat = g_strFinalFormat.Replace(strOld, g_strBSBFormat)
        ElseIf chkAccNoEdit.Checked = True Then
            strOld = g_strAccNoFormat
            g_strAccNoFormat = fnChange(strOld, "<ACCNO>", radPrefixAccNo.Checked)
            txtAccountNoFormat.Text = g_strAccNoFormat
            g_strFinalFormat = g_strFinalFormat.Replace(strOld, g_strAccNoFormat)
        End If
        txtOutput.Text = g_strFinalFormat
        lblResult.Text = ""
    End Sub

    ''' <summary>
    ''' Adds the STX token "&lt;2&gt;" or the ETX token "&lt;3&gt;" before or after the part.
    ''' </summary>
    Private Sub btnAddSTX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSTX.Click, btnAddETX.Click
        Dim strToken As String = CStr(IIf(sender Is btnAddSTX, "<2>", "<3>"))
        ChangeFormat(Function(strFormat, strPlaceholder, blnPrefix) CStr(IIf(blnPrefix, strToken & strFormat, strFormat & strToken)))
    End Sub

    ''' <summary>
    ''' Removes one STX or ETX token from the chosen side of the part's placeholder.
    ''' </summary>
    Private Sub btnRemoveSTX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSTX.Click, btnRemoveETX.Click
        Dim strToken As String = CStr(IIf(sender Is btnRemoveSTX, "<2>", "<3>"))
        ChangeFormat(Function(strFormat, strPlaceholder, blnPrefix)
                         Dim intIndex As Integer = strFormat.IndexOf(strPlaceholder)
                         If intIndex < 0 Then Return strFormat
                         Dim strPref As String = strFormat.Substring(0, intIndex)
                         Dim strSuf As String = strFormat.Substring(intIndex + strPlaceholder.Length)
                         If blnPrefix And strPref.Contains(strToken) Then strPref = strPref.Remove(strPref.IndexOf(strToken), strToken.Length)
                         If Not blnPrefix And strSuf.Contains(strToken) Then strSuf = strSuf.Remove(strSuf.IndexOf(strToken), strToken.Length)
                         Return strPref & strPlaceholder & strSuf
                     End Function)
    End Sub

    Private Sub chkFill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFill.CheckedChanged, chkReplace.CheckedChanged, chkSplit.CheckedChanged
        txtFillLength.Enabled = chkFill.Checked
        txtFillChar.Enabled = chkFill.Checked
        UltraGroupBox3.Enabled = chkFill.Checked
        txtOldChar.Enabled = chkReplace.Checked
        txtNewChar.Enabled = chkReplace.Checked
        txtSplitChar.Enabled = chkSplit.Checked
        txtFormatsBetweenSplits.Enabled = chkSplit.Checked
    End Sub

    ''' <summary>
    ''' Keeps [Date] and [Time] in the name for display as the user ticks them; the cheque file
    ''' names are made from it.
    ''' </summary>
    Private Sub chkAddDateToFileName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAddDateToFileName.CheckedChanged, chkAddTimeToFileName.CheckedChanged
        If m_blnLoadFinished Then
            g_strImageFileNameForDisplay = clsGeneral.ImageFileNameForDisplay(g_strImageFileName, chkAddDateToFileName.Checked, chkAddTimeToFileName.Checked)
        End If
    End Sub

    Private Sub btnImagePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImagePath.Click, butIDCardSavePathBrowse.Click
        Dim txtPath As TextBox = CType(IIf(sender Is btnImagePath, txtImagePath, txtIDCardSavePath), TextBox)
        fbdBrowse.SelectedPath = txtPath.Text
        If fbdBrowse.ShowDialog() = Windows.Forms.DialogResult.OK Then txtPath.Text = fbdBrowse.SelectedPath
    End Sub

#End Region

    Private Sub rbConnectionTypeNetwork_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbConnectionTypeNetwork.CheckedChanged
        txtConnectionHost.Enabled = rbConnectionTypeNetwork.Checked
        txtConnectionHost.ReadOnly = Not rbConnectionTypeNetwork.Checked
    End Sub

End Class
