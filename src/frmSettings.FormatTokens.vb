Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a tab token "&lt;9&gt;" (character code 9) before or after the selected part. When the
    ''' final-line group is shown it takes priority over any field checkbox. Otherwise only the
    ''' first checked of cheque number, BSB and account number is edited.
    ''' </summary>
    Private Sub btnAddTAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTAB.Click

        ' strTemp keeps a field's group as it was before the edit; on the final-line path it is
        ' never assigned and stays unused.
        Dim strTemp As String = ""

        ' On the final-line path only g_strFinalFormat changes; the three field groups and their
        ' text boxes keep their text, so the token added here belongs to no field group.
        If grpFinalPreSuf.Visible = True Then
            If radPrefixFinal.Checked = True Then
                ' Prepending puts the new token outermost: "<9>" added to "<13>Everything in the
                ' MICR line" gives "<9><13>Everything in the MICR line".
                g_strFinalFormat = "<9>" & g_strFinalFormat
            Else
                ' Appending puts the new token last: on the default final format "<CHEQNO><9>
                ' <BSB><9> <ACCNO><13>" a suffix tab gives "<CHEQNO><9> <BSB><9> <ACCNO><13><9>".
                g_strFinalFormat = g_strFinalFormat & "<9>"
            End If

            ' txtOutput shows the format text itself, tokens included, and lblResult is emptied so
            ' no earlier result is left beside a changed format.
            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        Else
            If chkChequeNoEdit.Checked = True Then
                ' The old text must be captured before the field changes, because it is the search
                ' string for the Replace below. It must not be empty, since String.Replace rejects
                ' an empty search string.
                strTemp = g_strChequeNoFormat

                ' Each field has its own prefix or suffix radio pair; radPrefixChqNo is read here,
                ' independent of radPrefixFinal and of the other fields' pairs.
                If radPrefixChqNo.Checked = True Then
                    g_strChequeNoFormat = "<9>" & g_strChequeNoFormat
                Else
                    g_strChequeNoFormat = g_strChequeNoFormat & "<9>"
                End If

                ' Every copy of the old text in the final format is replaced, including one that
                ' sits inside another part's format. Example: old "<CHEQNO>", new "<CHEQNO><9>",
                ' so "<BSB><CHEQNO>" becomes "<BSB><CHEQNO><9>".
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)
                ' Here the box is set after the Replace, while the BSB and account branches set it
                ' before; neither step reads the other's result, so the order does not change the
                ' outcome.
                txtChequeNoFormat.Text = g_strChequeNoFormat

            ElseIf chkBSBEdit.Checked = True Then
                ' Example: BSB group "<BSB><9>" with suffix chosen becomes "<BSB><9><9>", and the
                ' default final format becomes "<CHEQNO><9> <BSB><9><9> <ACCNO><13>".
                strTemp = g_strBSBFormat

                If radPrefixBSB.Checked = True Then
                    g_strBSBFormat = "<9>" & g_strBSBFormat
                Else
                    g_strBSBFormat = g_strBSBFormat & "<9>"
                End If

                txtBSBFormat.Text = g_strBSBFormat
                ' If the old group text is not found in the final format, Replace changes nothing
                ' there, and only the field global and its box carry the new token.
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)

            ElseIf chkAccNoEdit.Checked = True Then
                strTemp = g_strAccNoFormat

                ' Example: account group "<ACCNO><13>" with prefix chosen becomes
                ' "<9><ACCNO><13>"; the carriage return stays outermost on the right.
                If radPrefixAccNo.Checked = True Then
                    g_strAccNoFormat = "<9>" & g_strAccNoFormat
                Else
                    g_strAccNoFormat = g_strAccNoFormat & "<9>"
                End If

                txtAccountNoFormat.Text = g_strAccNoFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)

            End If

            ' Reached from every field branch and also when no box is checked, in which case the
            ' box is rewritten with the unchanged final format.
            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Removes at most one tab token per click, and only from the side chosen by the prefix or
    ''' suffix radio button. The part is split around its placeholder, so tokens on the other side
    ''' are left alone.
    ''' </summary>
    Private Sub btnRemoveTAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveTAB.Click

        'remove tab characters from the text field

        Dim strPref As String = ""
        Dim strSuf As String = ""
        Dim strTemp As String = ""
        ' intIndex locates the placeholder or the marker text, and intIndex2 the token within one
        ' side; each is -1 when its text is missing, and then that step changes nothing.
        Dim intIndex As Integer = 0
        Dim intIndex2 As Integer = 0

        ' Any exception in the branches below is caught, logged with the source "RemoveTAB" and
        ' followed by clearing lblResult, so the click then ends without the shared refresh.
        Try
            ' Splitting at the marker keeps the search to one side of it: "<9>Everything in the
            ' MICR line<9>" with prefix chosen becomes "Everything in the MICR line<9>".
            If grpFinalPreSuf.Visible = True Then
                'removing TAB character from the final output
                intIndex = g_strFinalFormat.IndexOf("Everything in the MICR line")
                ' 27 is the length of "Everything in the MICR line", so strSuf starts just after
                ' it. If that text is not in the final format, nothing changes.
                If intIndex > -1 Then
                    ' With the marker at the very start, strPref is empty, IndexOf returns -1 and
                    ' a prefix removal leaves the format as it was.
                    strPref = g_strFinalFormat.Substring(0, intIndex)
                    strSuf = g_strFinalFormat.Substring(intIndex + 27)

                    If radPrefixFinal.Checked = True Then
                        ' Prefix tokens are prepended, so the leftmost "<9>" found here is the one
                        ' added last.
                        intIndex2 = strPref.IndexOf("<9>")
                        If intIndex2 > -1 Then
                            ' 3 is the length of "<9>".
                            strPref = strPref.Remove(intIndex2, 3)
                        End If
                    Else
                        ' Suffix tokens are appended, so the leftmost tab after the marker is the
                        ' first one added: "...line<9><13><9>" becomes "...line<13><9>".
                        intIndex2 = strSuf.IndexOf("<9>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 3)
                        End If
                    End If

                    ' Only the first copy of the marker is the split point; a later copy stays
                    ' inside strSuf and is rebuilt unchanged.
                    g_strFinalFormat = strPref & "Everything in the MICR line" & strSuf
                    txtOutput.Text = g_strFinalFormat

                End If
                ' Exit Sub skips the shared refresh at the end, so txtOutput is set inside the If,
                ' and lblResult is not cleared on this path.
                Exit Sub

            ElseIf chkChequeNoEdit.Checked = True Then
                ' IndexOf is case-sensitive here, while GetIndividualFormats matches "<CHEQNO>" in
                ' any case; a group holding "<cheqno>" is not found, and nothing is removed.
                intIndex = g_strChequeNoFormat.IndexOf("<CHEQNO>")
                If intIndex > -1 Then
                    strPref = g_strChequeNoFormat.Substring(0, intIndex)
                    ' Example: "<9><CHEQNO><13>" gives intIndex 3, strPref "<9>" and strSuf
                    ' "<13>". 8 is the length of "<CHEQNO>". Only the first placeholder is the
                    ' split point; a second one stays inside strSuf.
                    strSuf = g_strChequeNoFormat.Substring(intIndex + 8)

                    If radPrefixChqNo.Checked = True Then
                        ' In the prefix the leftmost tab is the outermost, the last one prefixed:
                        ' "<9><32><9><CHEQNO>" becomes "<32><9><CHEQNO>".
                        intIndex2 = strPref.IndexOf("<9>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 3)
                        End If
                    Else
                        ' IndexOf finds the leftmost token. Suffix tokens are appended, so the
                        ' leftmost one is the first added, next to the placeholder. Example:
                        ' "<CHEQNO><9><32><9>" becomes "<CHEQNO><32><9>".
                        intIndex2 = strSuf.IndexOf("<9>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 3)
                        End If
                    End If

                    ' strTemp keeps the old text as the Replace search string. The field global
                    ' and its text box are updated before the Replace, so if the Replace throws,
                    ' the catch logs it and the final format keeps the old field text while the
                    ' field shows the new text.
                    strTemp = g_strChequeNoFormat
                    ' The side not chosen is copied back as it was, so "<9><CHEQNO><9>" with
                    ' suffix chosen becomes "<9><CHEQNO>".
                    g_strChequeNoFormat = strPref & "<CHEQNO>" & strSuf
                    txtChequeNoFormat.Text = g_strChequeNoFormat
                    ' strTemp always holds the placeholder, so it is never the empty search text
                    ' that Replace rejects; when no tab was found it equals the new group and
                    ' Replace leaves the final format as it was.
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)
                End If

            ElseIf chkBSBEdit.Checked = True Then
                ' Example: "<BSB><9>" with suffix chosen gives intIndex 0, strPref "" and strSuf
                ' "<9>"; the tab is removed and the group becomes "<BSB>".
                intIndex = g_strBSBFormat.IndexOf("<BSB>")
                If intIndex > -1 Then
                    strPref = g_strBSBFormat.Substring(0, intIndex)
                    ' 5 is the length of "<BSB>".
                    strSuf = g_strBSBFormat.Substring(intIndex + 5)

                    If radPrefixBSB.Checked = True Then
                        intIndex2 = strPref.IndexOf("<9>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 3)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<9>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 3)
                        End If
                    End If

                    strTemp = g_strBSBFormat
                    g_strBSBFormat = strPref & "<BSB>" & strSuf
                    txtBSBFormat.Text = g_strBSBFormat
                    ' On the default final format this turns "<CHEQNO><9> <BSB><9> <ACCNO><13>"
                    ' into "<CHEQNO><9> <BSB> <ACCNO><13>".
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)
                End If

            ElseIf chkAccNoEdit.Checked = True Then
                ' Example: "<ACCNO><13>" with suffix chosen has strSuf "<13>", which holds no tab,
                ' so intIndex2 is -1 and the group is rebuilt as it was.
                intIndex = g_strAccNoFormat.IndexOf("<ACCNO>")
                If intIndex > -1 Then
                    strPref = g_strAccNoFormat.Substring(0, intIndex)
                    ' 7 is the length of "<ACCNO>".
                    strSuf = g_strAccNoFormat.Substring(intIndex + 7)

                    If radPrefixAccNo.Checked = True Then
                        intIndex2 = strPref.IndexOf("<9>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 3)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<9>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 3)
                        End If
                    End If

                    strTemp = g_strAccNoFormat
                    g_strAccNoFormat = strPref & "<ACCNO>" & strSuf
                    txtAccountNoFormat.Text = g_strAccNoFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)
                End If

            End If

            ' When no field is checked, or its placeholder is missing, the formats stay as they
            ' are, but the output is still refreshed and the result label cleared.
            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        Catch exErr As Exception
            ' Only the exception message is logged; the source name tells which remove button
            ' failed.
            WriteToLogFile("RemoveTAB", exErr.Message)
            ' txtOutput is not refreshed on this path, so it keeps the text shown before the click
            ' even where a field global already changed.
            lblResult.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Adds a carriage-return token "&lt;13&gt;" (character code 13). The same target rules apply
    ''' as for the tab button.
    ''' </summary>
    Private Sub btnAddCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCR.Click

        ' Mirrors btnAddTAB_Click with "<13>" in place of "<9>"; a change to the target rules or
        ' to the order of updates has to be made in each add handler alike.
        Dim strTemp As String = ""

        If grpFinalPreSuf.Visible = True Then
            If radPrefixFinal.Checked = True Then
                ' Example: prefixing the default final format gives "<13><CHEQNO><9> <BSB><9>
                ' <ACCNO><13>"; the "<13>" already at the end is left as it is.
                g_strFinalFormat = "<13>" & g_strFinalFormat
            Else
                g_strFinalFormat = g_strFinalFormat & "<13>"
            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        Else
            If chkChequeNoEdit.Checked = True Then
                strTemp = g_strChequeNoFormat

                If radPrefixChqNo.Checked = True Then
                    ' Example: cheque group "<CHEQNO><9>" becomes "<13><CHEQNO><9>", and the first
                    ' group of the final format changes to match.
                    g_strChequeNoFormat = "<13>" & g_strChequeNoFormat
                Else
                    g_strChequeNoFormat = g_strChequeNoFormat & "<13>"
                End If

                txtChequeNoFormat.Text = g_strChequeNoFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)

            ElseIf chkBSBEdit.Checked = True Then
                strTemp = g_strBSBFormat

                If radPrefixBSB.Checked = True Then
                    ' Example: prefixing "<BSB><9>" gives "<13><BSB><9>"; in the default final
                    ' format the middle group changes to match.
                    g_strBSBFormat = "<13>" & g_strBSBFormat
                Else
                    g_strBSBFormat = g_strBSBFormat & "<13>"
                End If

                txtBSBFormat.Text = g_strBSBFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)

            ElseIf chkAccNoEdit.Checked = True Then
                strTemp = g_strAccNoFormat

                If radPrefixAccNo.Checked = True Then
                    g_strAccNoFormat = "<13>" & g_strAccNoFormat
                Else
                    g_strAccNoFormat = g_strAccNoFormat & "<13>"
                End If

                txtAccountNoFormat.Text = g_strAccNoFormat
                ' Duplicates are allowed: "<ACCNO><13>" with suffix chosen becomes
                ' "<ACCNO><13><13>", and each copy needs its own remove click.
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)

            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Removes one "&lt;13&gt;" token per click. The search needs the closing bracket right after
    ''' 13, so this button never matches or splits a "&lt;13,10&gt;" pair.
    ''' </summary>
    Private Sub btnRemoveCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCR.Click

        'remove CR characters from the text field

        Dim strPref As String = ""
        Dim strSuf As String = ""
        Dim strTemp As String = ""
        Dim intIndex As Integer = 0
        Dim intIndex2 As Integer = 0

        ' Same steps as btnRemoveTAB_Click; only the token "<13>", its length 4 and the log source
        ' "RemoveCR" differ.
        Try
            If grpFinalPreSuf.Visible = True Then
                'removing CR character from the final format
                intIndex = g_strFinalFormat.IndexOf("Everything in the MICR line")
                If intIndex > -1 Then
                    strPref = g_strFinalFormat.Substring(0, intIndex)
                    strSuf = g_strFinalFormat.Substring(intIndex + 27)

                    If radPrefixFinal.Checked = True Then
                        ' The search skips "<13,10>": in "<13,10><13>Everything in the MICR line"
                        ' IndexOf finds "<13>" at index 7, and strPref becomes "<13,10>".
                        intIndex2 = strPref.IndexOf("<13>")
                        If intIndex2 > -1 Then
                            ' 4 is the length of "<13>".
                            strPref = strPref.Remove(intIndex2, 4)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<13>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 4)
                        End If
                    End If

                    g_strFinalFormat = strPref & "Everything in the MICR line" & strSuf
                    txtOutput.Text = g_strFinalFormat

                End If
                Exit Sub
            ElseIf chkChequeNoEdit.Checked = True Then
                intIndex = g_strChequeNoFormat.IndexOf("<CHEQNO>")
                If intIndex > -1 Then
                    strPref = g_strChequeNoFormat.Substring(0, intIndex)
                    strSuf = g_strChequeNoFormat.Substring(intIndex + 8)

                    If radPrefixChqNo.Checked = True Then
                        intIndex2 = strPref.IndexOf("<13>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 4)
                        End If
                    Else
                        ' Example: "<CHEQNO><13,10><13>" with suffix chosen gives strSuf
                        ' "<13,10><13>", finds "<13>" at index 7 and becomes "<CHEQNO><13,10>".
                        intIndex2 = strSuf.IndexOf("<13>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 4)
                        End If
                    End If

                    strTemp = g_strChequeNoFormat
                    g_strChequeNoFormat = strPref & "<CHEQNO>" & strSuf
                    txtChequeNoFormat.Text = g_strChequeNoFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)
                End If

            ElseIf chkBSBEdit.Checked = True Then
                intIndex = g_strBSBFormat.IndexOf("<BSB>")
                If intIndex > -1 Then
                    strPref = g_strBSBFormat.Substring(0, intIndex)
                    strSuf = g_strBSBFormat.Substring(intIndex + 5)

                    If radPrefixBSB.Checked = True Then
                        intIndex2 = strPref.IndexOf("<13>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 4)
                        End If
                    Else
                        ' A suffix of "<13,10>" alone yields -1 here, so the pair is kept and the
                        ' group is rebuilt unchanged.
                        intIndex2 = strSuf.IndexOf("<13>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 4)
                        End If
                    End If

                    strTemp = g_strBSBFormat
                    g_strBSBFormat = strPref & "<BSB>" & strSuf
                    txtBSBFormat.Text = g_strBSBFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)
                End If

            ElseIf chkAccNoEdit.Checked = True Then
                intIndex = g_strAccNoFormat.IndexOf("<ACCNO>")
                If intIndex > -1 Then
                    strPref = g_strAccNoFormat.Substring(0, intIndex)
                    strSuf = g_strAccNoFormat.Substring(intIndex + 7)

                    If radPrefixAccNo.Checked = True Then
                        intIndex2 = strPref.IndexOf("<13>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 4)
                        End If
                    Else
                        ' Example: "<ACCNO><13>" with suffix chosen loses its only token and
                        ' becomes "<ACCNO>"; the default final format then ends in "<ACCNO>".
                        intIndex2 = strSuf.IndexOf("<13>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 4)
                        End If
                    End If

                    strTemp = g_strAccNoFormat
                    g_strAccNoFormat = strPref & "<ACCNO>" & strSuf
                    txtAccountNoFormat.Text = g_strAccNoFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)
                End If

            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        Catch exErr As Exception
            WriteToLogFile("RemoveCR", exErr.Message)
            lblResult.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Adds "&lt;13,10&gt;", a carriage return followed by a line feed, as one token. It can only
    ''' be removed as a whole, by the CR LF button.
    ''' </summary>
    Private Sub btnAddCRLF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCRLF.Click

        ' Mirrors the other add handlers with the seven-character pair token; the comma inside it
        ' does not matter to GetIndividualFormats, which splits only at spaces.
        Dim strTemp As String = ""

        If grpFinalPreSuf.Visible = True Then
            If radPrefixFinal.Checked = True Then
                ' Example: prefixing the default final format gives "<13,10><CHEQNO><9> <BSB><9>
                ' <ACCNO><13>".
                g_strFinalFormat = "<13,10>" & g_strFinalFormat
            Else
                g_strFinalFormat = g_strFinalFormat & "<13,10>"
            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        Else
            If chkChequeNoEdit.Checked = True Then
                strTemp = g_strChequeNoFormat

                If radPrefixChqNo.Checked = True Then
                    g_strChequeNoFormat = "<13,10>" & g_strChequeNoFormat
                Else
                    ' Example: suffixing "<CHEQNO><9>" gives "<CHEQNO><9><13,10>".
                    g_strChequeNoFormat = g_strChequeNoFormat & "<13,10>"
                End If

                txtChequeNoFormat.Text = g_strChequeNoFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)

            ElseIf chkBSBEdit.Checked = True Then
                strTemp = g_strBSBFormat

                If radPrefixBSB.Checked = True Then
                    g_strBSBFormat = "<13,10>" & g_strBSBFormat
                Else
                    g_strBSBFormat = g_strBSBFormat & "<13,10>"
                End If

                txtBSBFormat.Text = g_strBSBFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)

            ElseIf chkAccNoEdit.Checked = True Then
                strTemp = g_strAccNoFormat

                If radPrefixAccNo.Checked = True Then
                    g_strAccNoFormat = "<13,10>" & g_strAccNoFormat
                Else
                    g_strAccNoFormat = g_strAccNoFormat & "<13,10>"
                End If

                txtAccountNoFormat.Text = g_strAccNoFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)

            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Removes one "&lt;13,10&gt;" token per click; 7 is its length in every Remove below.
    ''' </summary>
    Private Sub btnRemoveCRLF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCRLF.Click

        'remove CR,LF characters from the text field

        Dim strPref As String = ""
        Dim strSuf As String = ""
        Dim strTemp As String = ""
        Dim intIndex As Integer = 0
        Dim intIndex2 As Integer = 0

        ' Mirrors btnRemoveCR_Click with "<13,10>"; the search needs ",10>" after 13, so a lone
        ' "<13>" is never matched or removed here.
        Try
            If grpFinalPreSuf.Visible = True Then
                'removing CR,LF characters from the final format
                intIndex = g_strFinalFormat.IndexOf("Everything in the MICR line")
                If intIndex > -1 Then
                    strPref = g_strFinalFormat.Substring(0, intIndex)
                    strSuf = g_strFinalFormat.Substring(intIndex + 27)

                    If radPrefixFinal.Checked = True Then
                        intIndex2 = strPref.IndexOf("<13,10>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 7)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<13,10>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 7)
                        End If
                    End If

                    ' Example: "Everything in the MICR line<13,10><13,10>" with suffix chosen
                    ' loses the first pair and becomes "Everything in the MICR line<13,10>".
                    g_strFinalFormat = strPref & "Everything in the MICR line" & strSuf
                    txtOutput.Text = g_strFinalFormat

                End If
                Exit Sub

            ElseIf chkChequeNoEdit.Checked = True Then
                intIndex = g_strChequeNoFormat.IndexOf("<CHEQNO>")
                If intIndex > -1 Then
                    strPref = g_strChequeNoFormat.Substring(0, intIndex)
                    strSuf = g_strChequeNoFormat.Substring(intIndex + 8)

                    If radPrefixChqNo.Checked = True Then
                        intIndex2 = strPref.IndexOf("<13,10>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 7)
                        End If
                    Else
                        ' Example: "<CHEQNO><13><13,10>" with suffix chosen finds the pair at
                        ' index 4 of strSuf and becomes "<CHEQNO><13>".
                        intIndex2 = strSuf.IndexOf("<13,10>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 7)
                        End If
                    End If

                    strTemp = g_strChequeNoFormat
                    g_strChequeNoFormat = strPref & "<CHEQNO>" & strSuf
                    txtChequeNoFormat.Text = g_strChequeNoFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)
                End If

            ElseIf chkBSBEdit.Checked = True Then
                intIndex = g_strBSBFormat.IndexOf("<BSB>")
                If intIndex > -1 Then
                    strPref = g_strBSBFormat.Substring(0, intIndex)
                    strSuf = g_strBSBFormat.Substring(intIndex + 5)

                    If radPrefixBSB.Checked = True Then
                        ' Example: "<13,10><BSB>" with prefix chosen finds the pair at index 0 and
                        ' becomes "<BSB>".
                        intIndex2 = strPref.IndexOf("<13,10>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 7)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<13,10>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 7)
                        End If
                    End If

                    strTemp = g_strBSBFormat
                    g_strBSBFormat = strPref & "<BSB>" & strSuf
                    txtBSBFormat.Text = g_strBSBFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)
                End If

            ElseIf chkAccNoEdit.Checked = True Then
                intIndex = g_strAccNoFormat.IndexOf("<ACCNO>")
                If intIndex > -1 Then
                    strPref = g_strAccNoFormat.Substring(0, intIndex)
                    strSuf = g_strAccNoFormat.Substring(intIndex + 7)

                    If radPrefixAccNo.Checked = True Then
                        intIndex2 = strPref.IndexOf("<13,10>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 7)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<13,10>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 7)
                        End If
                    End If

                    strTemp = g_strAccNoFormat
                    g_strAccNoFormat = strPref & "<ACCNO>" & strSuf
                    txtAccountNoFormat.Text = g_strAccNoFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)
                End If

            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        Catch exErr As Exception
            WriteToLogFile("RemoveCRLF", exErr.Message)
            lblResult.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Adds a space token "&lt;32&gt;" (character code 32).
    ''' </summary>
    Private Sub btnAddSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSpace.Click

        ' Storing the space as "<32>" rather than a literal space keeps the group whole for
        ' GetIndividualFormats, which splits the final format at literal spaces.
        Dim strTemp As String = ""

        If grpFinalPreSuf.Visible = True Then
            If radPrefixFinal.Checked = True Then
                g_strFinalFormat = "<32>" & g_strFinalFormat
            Else
                g_strFinalFormat = g_strFinalFormat & "<32>"
            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        Else
            If chkChequeNoEdit.Checked = True Then
                strTemp = g_strChequeNoFormat

                If radPrefixChqNo.Checked = True Then
                    g_strChequeNoFormat = "<32>" & g_strChequeNoFormat
                Else
                    g_strChequeNoFormat = g_strChequeNoFormat & "<32>"
                End If

                txtChequeNoFormat.Text = g_strChequeNoFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)

            ElseIf chkBSBEdit.Checked = True Then
                strTemp = g_strBSBFormat

                If radPrefixBSB.Checked = True Then
                    ' Example: BSB group "<BSB><9>" with prefix chosen becomes "<32><BSB><9>", and
                    ' the literal spaces between groups in the final format stay as they were.
                    g_strBSBFormat = "<32>" & g_strBSBFormat
                Else
                    g_strBSBFormat = g_strBSBFormat & "<32>"
                End If

                txtBSBFormat.Text = g_strBSBFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)

            ElseIf chkAccNoEdit.Checked = True Then
                strTemp = g_strAccNoFormat

                If radPrefixAccNo.Checked = True Then
                    g_strAccNoFormat = "<32>" & g_strAccNoFormat
                Else
                    g_strAccNoFormat = g_strAccNoFormat & "<32>"
                End If

                txtAccountNoFormat.Text = g_strAccNoFormat
                g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)

            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Removes one "&lt;32&gt;" token per click; 4 is its length in every Remove below.
    ''' </summary>
    Private Sub btnRemoveSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSpace.Click

        'remove SPACE character from the text field

        Dim strPref As String = ""
        Dim strSuf As String = ""
        Dim strTemp As String = ""
        Dim intIndex As Integer = 0
        Dim intIndex2 As Integer = 0

        Try
            If grpFinalPreSuf.Visible = True Then
                'removing SPACE character from the final output
                intIndex = g_strFinalFormat.IndexOf("Everything in the MICR line")
                If intIndex > -1 Then
                    strPref = g_strFinalFormat.Substring(0, intIndex)
                    strSuf = g_strFinalFormat.Substring(intIndex + 27)

                    If radPrefixFinal.Checked = True Then
                        ' Only "<32>" tokens are searched; the literal spaces that separate groups
                        ' in the final format are never removed by this button.
                        intIndex2 = strPref.IndexOf("<32>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 4)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<32>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 4)
                        End If
                    End If

                    g_strFinalFormat = strPref & "Everything in the MICR line" & strSuf
                    txtOutput.Text = g_strFinalFormat

                End If
                Exit Sub
            ElseIf chkChequeNoEdit.Checked = True Then
                intIndex = g_strChequeNoFormat.IndexOf("<CHEQNO>")
                If intIndex > -1 Then
                    strPref = g_strChequeNoFormat.Substring(0, intIndex)
                    strSuf = g_strChequeNoFormat.Substring(intIndex + 8)

                    If radPrefixChqNo.Checked = True Then
                        intIndex2 = strPref.IndexOf("<32>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 4)
                        End If
                    Else
                        ' Example: "<CHEQNO><32><9><32>" with suffix chosen removes the first
                        ' space token and becomes "<CHEQNO><9><32>".
                        intIndex2 = strSuf.IndexOf("<32>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 4)
                        End If
                    End If

                    strTemp = g_strChequeNoFormat
                    g_strChequeNoFormat = strPref & "<CHEQNO>" & strSuf
                    txtChequeNoFormat.Text = g_strChequeNoFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)
                End If

            ElseIf chkBSBEdit.Checked = True Then
                intIndex = g_strBSBFormat.IndexOf("<BSB>")
                If intIndex > -1 Then
                    strPref = g_strBSBFormat.Substring(0, intIndex)
                    strSuf = g_strBSBFormat.Substring(intIndex + 5)

                    If radPrefixBSB.Checked = True Then
                        intIndex2 = strPref.IndexOf("<32>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 4)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<32>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 4)
                        End If
                    End If

                    strTemp = g_strBSBFormat
                    g_strBSBFormat = strPref & "<BSB>" & strSuf
                    txtBSBFormat.Text = g_strBSBFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)
                End If

            ElseIf chkAccNoEdit.Checked = True Then
                intIndex = g_strAccNoFormat.IndexOf("<ACCNO>")
                If intIndex > -1 Then
                    strPref = g_strAccNoFormat.Substring(0, intIndex)
                    strSuf = g_strAccNoFormat.Substring(intIndex + 7)

                    If radPrefixAccNo.Checked = True Then
                        intIndex2 = strPref.IndexOf("<32>")
                        If intIndex2 > -1 Then
                            strPref = strPref.Remove(intIndex2, 4)
                        End If
                    Else
                        intIndex2 = strSuf.IndexOf("<32>")
                        If intIndex2 > -1 Then
                            strSuf = strSuf.Remove(intIndex2, 4)
                        End If
                    End If

                    strTemp = g_strAccNoFormat
                    g_strAccNoFormat = strPref & "<ACCNO>" & strSuf
                    txtAccountNoFormat.Text = g_strAccNoFormat
                    ' If the final format holds "<32><ACCNO><13>", a prefix removal turns it back
                    ' into "<ACCNO><13>" there too.
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)
                End If

            End If

            txtOutput.Text = g_strFinalFormat
            lblResult.Text = ""

        Catch exErr As Exception
            WriteToLogFile("RemoveSPACE", exErr.Message)
            lblResult.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Adds the trimmed text of txtDelimeter wrapped in angle brackets, so "|" is stored as
    ''' "&lt;|&gt;". Nothing changes unless ValidateDelimeterInput returns True.
    ''' </summary>
    Private Sub btnAddDelimeter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDelimeter.Click

        Dim strTemp As String = ""

        ' txtDelimeter.Text is read again in each branch after the check; nothing between the
        ' check and those reads changes the box, so the validated text is what is added.
        If ValidateDelimeterInput() = True Then
            ' On the final-line path no checkbox is needed; only the field path warns when none is
            ' checked.
            If grpFinalPreSuf.Visible = True Then
                If radPrefixFinal.Checked = True Then
                    ' Trim runs on each use, so leading or trailing blanks in the box never reach
                    ' the format.
                    g_strFinalFormat = "<" & txtDelimeter.Text.Trim() & ">" & g_strFinalFormat
                Else
                    ' Example: delimiter "|" appended to the default final format gives
                    ' "<CHEQNO><9> <BSB><9> <ACCNO><13><|>".
                    g_strFinalFormat = g_strFinalFormat & "<" & txtDelimeter.Text.Trim() & ">"
                End If

                txtOutput.Text = g_strFinalFormat
                lblResult.Text = ""

            Else
                If chkChequeNoEdit.Checked = True Then
                    strTemp = g_strChequeNoFormat

                    If radPrefixChqNo.Checked = True Then
                        ' The text is wrapped as is, so a numeric entry such as 44 becomes "<44>",
                        ' the same text as a character-code token.
                        g_strChequeNoFormat = "<" & txtDelimeter.Text.Trim() & ">" & g_strChequeNoFormat
                    Else
                        g_strChequeNoFormat = g_strChequeNoFormat & "<" & txtDelimeter.Text.Trim() & ">"
                    End If

                    txtChequeNoFormat.Text = g_strChequeNoFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strChequeNoFormat)

                ElseIf chkBSBEdit.Checked = True Then
                    strTemp = g_strBSBFormat

                    If radPrefixBSB.Checked = True Then
                        ' Example: "<BSB><9>" with delimiter "-" prefixed becomes "<-><BSB><9>".
                        g_strBSBFormat = "<" & txtDelimeter.Text.Trim() & ">" & g_strBSBFormat
                    Else
                        g_strBSBFormat = g_strBSBFormat & "<" & txtDelimeter.Text.Trim() & ">"
                    End If

                    txtBSBFormat.Text = g_strBSBFormat
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strBSBFormat)

                ElseIf chkAccNoEdit.Checked = True Then
                    strTemp = g_strAccNoFormat

                    If radPrefixAccNo.Checked = True Then
                        g_strAccNoFormat = "<" & txtDelimeter.Text.Trim() & ">" & g_strAccNoFormat
                    Else
                        g_strAccNoFormat = g_strAccNoFormat & "<" & txtDelimeter.Text.Trim() & ">"
                    End If

                    txtAccountNoFormat.Text = g_strAccNoFormat
                    ' Example: account group "<ACCNO><13>" with delimiter ";" prefixed becomes
                    ' "<;><ACCNO><13>", and the final format changes to match.
                    g_strFinalFormat = g_strFinalFormat.Replace(strTemp, g_strAccNoFormat)

                Else
                    ' With no field checked the formats stay unchanged; the output box is still
                    ' refreshed below.
                    MsgBox("Please select a field to configure", MsgBoxStyle.Exclamation, "Adding Delimeter")
                End If

                ' Runs after the no-field warning too, rewriting the output box with the unchanged
                ' format.
                txtOutput.Text = g_strFinalFormat
                lblResult.Text = ""

            End If

        End If

    End Sub

End Class
