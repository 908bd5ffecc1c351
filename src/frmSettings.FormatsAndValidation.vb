' Settings-form code that checks, stores and writes out two kinds of configuration: how scanned
' image files are named, and per-field cleanup rules for the three fields tagged "<CHEQNO>",
' "<BSB>" and "<ACCNO>". The field rules live in the shared list g_strFieldsFormatArr. Ticking one
' field's Edit checkbox unticks the other two and loads that field's entry into the controls
' through ShowFieldFormats. ValidateFormatSettingInput then checks the control values,
' SaveFormatToArrList writes them back into the matching list entry, and SaveFormatToFile writes
' g_strFinalFormat and the whole list to disk. Image naming follows a separate path:
' SaveImageSettingToFile validates the suffixes, copies the controls into globals and writes them
' out.
Imports System.IO
Imports System.Text


Partial Public Class frmSettings
    Inherits Form

#Region "FILES VALIDATION & FORMATS"

    ''' <summary>
    ''' Returns False in two cases: input is rejected, with a message box shown, or an exception is
    ''' logged. All validation runs before the old file is touched, so rejected input leaves the
    ''' previous settings file in place. The globals are updated only after the new writer has
    ''' opened.
    ''' </summary>
    Private Function SaveImageSettingToFile() As Boolean
        Dim blnStatus As Boolean = True
        Dim objStreamWriter As StreamWriter = Nothing

        Try
            ' One suffix may be empty, but not both. With front "_F" and back "" the check passes;
            ' with both blank the method returns at once.
            If Me.txtFrontImageSuffix.Text.Length = 0 And Me.txtBackImageSuffix.Text.Length = 0 Then
                MsgBox("Front and Back Image Suffixes cannot be both empty !", MsgBoxStyle.Information, "Invalid Image Settings")
                Return False
            End If

            ' The trimmed suffix is compared with every character the platform forbids in file
            ' names. The first character found ends the method with a single message.
            For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
                If Me.txtFrontImageSuffix.Text.Trim().Contains(c) Then
                    MsgBox("Front Image Suffix can not contain / \ ,  : * ? < > |", MsgBoxStyle.Information, "Invalid Image Settings")
                    Return False
                End If
            Next

            For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
                If Me.txtBackImageSuffix.Text.Trim().Contains(c) Then
                    MsgBox("Back Image Suffix can not contain / \ ,  : * ? < > |", MsgBoxStyle.Information, "Invalid Image Settings")
                    Return False
                End If
            Next

            ' The old file is removed before the new one is created. Past this point, a failure
            ' leaves no settings file at all rather than the previous one.
            If IO.File.Exists(g_strImageSettingFilePath) Then
                IO.File.Delete(g_strImageSettingFilePath)
            End If

            ' Opens a new file at the global path. This throws if the folder is missing or locked,
            ' which the Catch below turns into a False result.
            objStreamWriter = New StreamWriter(g_strImageSettingFilePath)

            g_strImageFileName = Me.txtImageFileName.Text.Trim()
            g_strImagePath = Me.txtImagePath.Text.Trim()

            ' Only the TIFF radio selects "TIF". Every other state, including no radio checked,
            ' stores "JPG".
            If Me.radTIFF.Checked = True Then
                g_strImageType = "TIF"
            Else
                g_strImageType = "JPG"
            End If

            ' The three include-in-name options are kept as the integers 1 and 0, not as Booleans,
            ' both in the globals and in the file.
            If Me.chkAddChequeNo.Checked = True Then
                g_intImageAddChequeNo = 1
            Else
                g_intImageAddChequeNo = 0
            End If

            If Me.chkAddBsbNo.Checked = True Then
                g_intImageAddBsbNo = 1
            Else
                g_intImageAddBsbNo = 0
            End If

            If Me.chkAddAccNo.Checked = True Then
                g_intImageAddAccNo = 1
            Else
                g_intImageAddAccNo = 0
            End If

            g_strFrontImageSuffix = Me.txtFrontImageSuffix.Text
            g_strBackImageSuffix = Me.txtBackImageSuffix.Text

            ' Writes one line of ten "|"-separated values in a fixed order: path, file name, date
            ' flag, time flag, type, cheque flag, BSB flag, account flag, front suffix, back
            ' suffix. For example, "img|scan|True|False|TIF|1|0|1|_F|_B". The date and time flags
            ' are written as "True"/"False" and are not copied into any global here. Any reader of
            ' this file depends on this exact order.
            objStreamWriter.WriteLine(g_strImagePath & "|" & _
            g_strImageFileName & "|" & _
            Me.chkAddDateToFileName.Checked.ToString() & "|" & _
            Me.chkAddTimeToFileName.Checked.ToString() & "|" & _
            g_strImageType & "|" & _
            g_intImageAddChequeNo.ToString() & "|" & _
            g_intImageAddBsbNo.ToString() & "|" & _
            g_intImageAddAccNo.ToString() & "|" & _
            g_strFrontImageSuffix & "|" & _
            g_strBackImageSuffix)

            ' On success the writer is closed here, which flushes the line to disk. The Catch
            ' block closes it on the failure path.
            objStreamWriter.Close()

        Catch ex As Exception
            ' Any exception, whether from deletion, creation or writing, is logged under this
            ' method's name and the method returns False.
            WriteToLogFile("SaveImageSettingToFile", ex.Message)

            If objStreamWriter IsNot Nothing Then
                objStreamWriter.Close()
                objStreamWriter.Dispose()
            End If

            blnStatus = False
        End Try

        SaveImageSettingToFile = blnStatus

    End Function

    ''' <summary>
    ''' Save formats to the format file
    ''' </summary>
    Public Function SaveFormatToFile() As Boolean
        ' The first line of the file is always g_strFinalFormat. It is followed by one line per
        ' entry in g_strFieldsFormatArr, in list order.
        Dim blnStatus As Boolean = True
        Dim objField As clsField
        Dim objStreamWriter As StreamWriter = Nothing

        Try
            ' The existing file is deleted first. If an error follows, the file is absent rather
            ' than holding its previous contents.
            If IO.File.Exists(g_strFormatFilePath) Then
                IO.File.Delete(g_strFormatFilePath)
            End If

            objStreamWriter = New StreamWriter(g_strFormatFilePath)
            objStreamWriter.WriteLine(g_strFinalFormat)

            For Each objField In g_strFieldsFormatArr
                ' Each field becomes 16 comma-separated values in this fixed order. A field saved
                ' with every option off after SaveFormatToArrList holds MaxLength 999, FillLength
                ' 0, FillChar 32, OldChar 32, NewChar 32, SplitDelimeter 45 and
                ' FormatsBetweenSplits "<9>". FormatsBetweenSplits is the last column, so any
                ' reader must take it as the remainder of the line.
                objStreamWriter.WriteLine(objField.Name & "," & _
                                        objField.MaxLength.ToString & "," & _
                                        objField.IsFill.ToString & "," & _
                                        objField.FillLength.ToString & "," & _
                                        objField.FillChar.ToString & "," & _
                                        objField.FillDirection.ToString & "," & _
                                        objField.IsRemoveDashes.ToString & "," & _
                                        objField.IsRemoveSpaces.ToString & "," & _
                                        objField.IsRemoveLeadingZeros.ToString & "," & _
                                        objField.IsRemoveChars.ToString & "," & _
                                        objField.IsReplace.ToString & "," & _
                                        objField.OldChar.ToString & "," & _
                                        objField.NewChar.ToString & "," & _
                                        objField.IsSplit.ToString & "," & _
                                        objField.SplitDelimeter.ToString & "," & _
                                        objField.FormatsBetweenSplits)
            Next

            objStreamWriter.Close()

        Catch ex As Exception
            ' Failures are logged under the label "SaveFormat", not the method's full name, and
            ' the method reports False.
            WriteToLogFile("SaveFormat", ex.Message)

            If objStreamWriter IsNot Nothing Then
                objStreamWriter.Close()
                objStreamWriter.Dispose()
            End If

            blnStatus = False
        End Try

        SaveFormatToFile = blnStatus

    End Function

    ''' <summary>
    ''' Copies the entry whose Name equals strFormatName into the field-format controls. The method
    ''' returns False only when the list is empty. An unknown name returns True and leaves the
    ''' controls as they were. If several entries share the name, each one overwrites the controls
    ''' in turn, so the last one wins.
    ''' </summary>
    Private Function ShowFieldFormats(ByVal strFormatName As String) As Boolean

        Dim blnStatus As Boolean = True
        Dim objField As clsField

        If g_strFieldsFormatArr.Count > 0 Then
            For Each objField In g_strFieldsFormatArr
                If objField.Name = strFormatName Then
                    '- Max Length
                    If objField.MaxLength <> 999 Then
                        Me.txtMaxLength.Text = objField.MaxLength.ToString()
                    Else
                        Me.txtMaxLength.Text = ""
                    End If

                    '- Remove Dash
                    If objField.IsRemoveDashes = True Then
                        Me.chkRemoveDash.Checked = True
                    Else
                        Me.chkRemoveDash.Checked = False
                    End If

                    '- Remove Space
                    If objField.IsRemoveSpaces = True Then
                        Me.chkRemoveSpace.Checked = True
                    Else
                        Me.chkRemoveSpace.Checked = False
                    End If

                    '- Remove Leading Zeros
                    If objField.IsRemoveLeadingZeros = True Then
                        Me.chkRemoveLeadingZero.Checked = True
                    Else
                        Me.chkRemoveLeadingZero.Checked = False
                    End If

                    '- Remove Chars
                    If objField.IsRemoveChars = True Then
                        Me.chkRemoveChar.Checked = True
                    Else
                        Me.chkRemoveChar.Checked = False
                    End If

                    '=> Fill
                    If objField.IsFill = True Then
                        Me.chkFill.Checked = True
                        Me.txtFillLength.Text = objField.FillLength.ToString()
                        ' The fill character is stored as a numeric code and shown as that number,
                        ' for example 32, not as the character. ValidateFormatSettingInput expects
                        ' it in this numeric form.
                        Me.txtFillChar.Text = objField.FillChar.ToString()

                        If objField.FillDirection = FillDirection.fsLeft Then
                            Me.radFillLeft.Checked = True
                        ElseIf objField.FillDirection = FillDirection.fsRight Then
                            Me.radFillRight.Checked = True
                        ElseIf objField.FillDirection = FillDirection.fsLeftandRight Then
                            Me.radFillBoth.Checked = True
                        Else
                            ' An unrecognised direction clears all three radios. If Fill stays
                            ' ticked, ValidateFormatSettingInput will then require a direction
                            ' before the entry can be saved.
                            Me.radFillLeft.Checked = False
                            Me.radFillRight.Checked = False
                            Me.radFillBoth.Checked = False
                        End If
                    Else
                        ' With Fill off, the stored placeholders (length 0, code 32) are hidden
                        ' and the boxes are blanked instead.
                        Me.chkFill.Checked = False
                        Me.txtFillLength.Text = ""
                        Me.txtFillChar.Text = ""
                        Me.radFillLeft.Checked = False
                        Me.radFillRight.Checked = False
                        Me.radFillBoth.Checked = False
                    End If

                    '=> Replace
                    If objField.IsReplace = True Then
                        Me.chkReplace.Checked = True
                        ' Old and new characters are shown as numeric codes, the same form the
                        ' validation and save steps use.
                        Me.txtOldChar.Text = objField.OldChar.ToString()
                        Me.txtNewChar.Text = objField.NewChar.ToString()
                    Else
                        Me.chkReplace.Checked = False
                        Me.txtOldChar.Text = ""
                        Me.txtNewChar.Text = ""
                    End If

                    '=> Split
                    If objField.IsSplit = True Then
                        Me.chkSplit.Checked = True
                        ' The split delimiter is shown as a number. The formats string is shown as
                        ' stored, for example "<9>".
                        Me.txtSplitChar.Text = objField.SplitDelimeter.ToString()
                        Me.txtFormatsBetweenSplits.Text = objField.FormatsBetweenSplits
                    Else
                        Me.chkSplit.Checked = False
                        Me.txtSplitChar.Text = ""
                        Me.txtFormatsBetweenSplits.Text = ""
                    End If

                End If
            Next
        Else
            blnStatus = False
        End If

        Return blnStatus

    End Function

    ''' <summary>
    ''' Switches the form between the item "0000" and every other item of cboPredefinedFormats. An
    ''' item must be selected, since SelectedItem is dereferenced. For "0000", field selection and
    ''' field settings are disabled and grpFinalPreSuf is shown. Any other item enables editing and
    ''' hides grpFinalPreSuf.
    ''' </summary>
    Private Sub InitializeFormWithPredefinedFormats()

        '- If click on predefined format => disable field selection
        If Me.cboPredefinedFormats.SelectedItem.ToString().Equals("0000") Then
            grpFieldSelection.Enabled = False
            grpFieldSettings.Enabled = False
            grpFinalPreSuf.Visible = True
        Else
            grpFieldSelection.Enabled = True
            grpFieldSettings.Enabled = True
            grpFinalPreSuf.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Puts every control that ShowFieldFormats fills back to blank or unchecked. The Edit checkbox
    ''' handlers call it when a field is unticked, so the controls never show a stale field's
    ''' settings.
    ''' </summary>
    Private Sub ClearFieldFormats()
        Me.txtMaxLength.Text = ""
        Me.chkRemoveDash.Checked = False
        Me.chkRemoveSpace.Checked = False
        Me.chkRemoveLeadingZero.Checked = False
        Me.chkRemoveChar.Checked = False
        Me.chkFill.Checked = False
        Me.txtFillLength.Text = ""
        Me.txtFillChar.Text = ""
        Me.radFillLeft.Checked = False
        Me.radFillBoth.Checked = False
        Me.radFillRight.Checked = False
        Me.chkReplace.Checked = False
        Me.txtOldChar.Text = ""
        Me.txtNewChar.Text = ""
        Me.chkSplit.Checked = False
        Me.txtSplitChar.Text = ""
        Me.txtFormatsBetweenSplits.Text = ""
    End Sub

    Private Function ValidateDelimeterInput() As Boolean
        Dim blnStatus As Boolean = True

        ' The delimiter text is converted and must fall in 0–255. For example, "9" passes and
        ' "300" fails. The message box is shown here, so callers only need the Boolean result.
        If ConvertToInteger(Me.txtDelimeter.Text.Trim()) < 0 Or ConvertToInteger(Me.txtDelimeter.Text.Trim()) > 255 Then blnStatus = False

        If blnStatus = False Then MsgBox("Delimeters must be >= 0 AND < 256. Please refer to ASCII Tables", MsgBoxStyle.Exclamation, "Invalid Input")

        Return blnStatus
    End Function

    ''' <summary>
    ''' Unlike the image-suffix checks, this method collects every problem into one message and
    ''' shows a single box at the end. The user therefore sees all errors at once. It returns False
    ''' if any check failed.
    ''' </summary>
    Private Function ValidateFormatSettingInput() As Boolean
        Dim blnStatus As Boolean = True
        Dim strMsg As New StringBuilder

        '- Max Length
        If Me.txtMaxLength.Text.Length > 0 Then
            ' A blank Max Length is allowed; SaveFormatToArrList maps it to 999. A value that is
            ' filled in must convert to at least 1.
            If ConvertToInteger(Me.txtMaxLength.Text.Trim()) < 1 Then
                strMsg.AppendLine("Max Length must be > 0 OR blank")
                blnStatus = False
            End If
        End If

        '=> Fill
        If Me.chkFill.Checked = True Then
            '- Fill Length
            If ConvertToInteger(Me.txtFillLength.Text.Trim()) < 1 Then
                strMsg.AppendLine("Fill Length must be > 0")
                blnStatus = False
            End If

            '- Fill Char
            If ConvertToInteger(Me.txtFillChar.Text.Trim()) < 0 Or ConvertToInteger(Me.txtFillChar.Text.Trim()) > 255 Then
                strMsg.AppendLine("Fill Char must be >= 0 AND < 256. Please refer to ASCII Tables")
                blnStatus = False
            End If

            '- Fill Direction
            If Me.radFillLeft.Checked = False And Me.radFillBoth.Checked = False And Me.radFillRight.Checked = False Then
                strMsg.AppendLine("Please select Fill Direction")
                blnStatus = False
            End If
        End If

        '=> Replace
        If Me.chkReplace.Checked = True Then
            '- Old Char
            If ConvertToInteger(Me.txtOldChar.Text.Trim()) < 0 Or ConvertToInteger(Me.txtOldChar.Text.Trim()) > 255 Then
                strMsg.AppendLine("Old Char must be >= 0 AND < 256. Please refer to ASCII Tables")
                blnStatus = False
            End If

            '- New Char
            If ConvertToInteger(Me.txtNewChar.Text.Trim()) < 0 Or ConvertToInteger(Me.txtNewChar.Text.Trim()) > 255 Then
                strMsg.AppendLine("New Char must be >= 0 AND < 256. Please refer to ASCII Tables")
                blnStatus = False
            End If
        End If

        '- Image Path, Image Name
        If Me.txtImagePath.Text.Trim().Length > 0 Then
            ' An image name is required only when an image path is given. The name must also pass
            ' the same invalid-file-name-character test as the suffixes. Exit For keeps this to
            ' one message however many bad characters appear.
            If Me.txtImageFileName.Text.Trim().Length = 0 Then
                strMsg.AppendLine("Image Name can not be blank")
                blnStatus = False
            Else
                For Each c As Char In System.IO.Path.GetInvalidFileNameChars()
                    If Me.txtImageFileName.Text.Trim().Contains(c) Then
                        strMsg.AppendLine("Image Name can not contain / \ ,  : * ? < > |")
                        blnStatus = False
                        Exit For
                    End If
                Next
            End If
        End If

        '=> Split
        If Me.chkSplit.Checked = True Then

            '- Split Char
            If ConvertToInteger(Me.txtSplitChar.Text.Trim()) < 0 Or ConvertToInteger(Me.txtSplitChar.Text.Trim()) > 255 Then
                strMsg.AppendLine("Split Char must be >= 0 AND < 256. Please refer to ASCII Tables")
                blnStatus = False
            End If

            '- Formats Between Split
            '- Seperate formats input by SPACE and check
            Dim arrFormatParameters As String() = Nothing
            Dim strTempValue As String = ""
            ' The formats text is split on single spaces, so each token must look like "<n>". For
            ' example, "<9> <45>" gives "<9>" and "<45>". A double space or a trailing space
            ' produces an empty token, which fails the pattern check below.
            arrFormatParameters = (Me.txtFormatsBetweenSplits.Text).Split(" "c)
            If arrFormatParameters IsNot Nothing Then
                For Each str As String In arrFormatParameters
                    ' check valid input <n> pattern
                    If str.Contains("<") And str.Contains(">") Then
                        ' Strips every trailing ">" and every leading "<", so "<45>" becomes "45"
                        ' and "<<7>>" becomes "7". The remaining text is then range-checked.
                        str = str.TrimEnd(">"c).TrimStart("<"c)
                        ' then check between 0->255
                        If ConvertToInteger(str) < 0 Or ConvertToInteger(str) > 255 Then
                            strMsg.AppendLine("Formats must be >= 0 AND < 256. Please refer to ASCII Tables")
                            blnStatus = False
                            ' The first bad token stops the loop, so at most one formats message
                            ' is added however many tokens are wrong.
                            Exit For
                        End If
                    Else
                        strMsg.AppendLine("Formats must follow pattern: <Format1> <Format2> ...Please refer to ASCII Tables")
                        blnStatus = False
                        Exit For
                    End If
                Next
            Else
                strMsg.AppendLine("Formats must follow pattern: <Format1> <Format2> ...Must be >= 0 AND < 256. Please refer to ASCII Tables")
                blnStatus = False
            End If
        End If

        ' All collected messages appear in one box, one per line, in the order the checks ran.
        If blnStatus = False Then MsgBox(strMsg.ToString(), MsgBoxStyle.Exclamation, "Invalid Input")

        Return blnStatus

    End Function

    ''' <summary>
    ''' Writes the control values into the list entry of whichever field's Edit checkbox is ticked.
    ''' The checks follow the order cheque number, BSB, account number. The method converts values
    ''' with no range checks of its own, so ValidateFormatSettingInput should pass first. It returns
    ''' False only when the list is empty; if no Edit box is ticked, nothing changes and it returns
    ''' True.
    ''' </summary>
    Private Function SaveFormatToArrList() As Boolean

        Dim blnStatus As Boolean = True
        Dim objField As clsField
        If g_strFieldsFormatArr.Count = 0 Then blnStatus = False

        '- Check what field is being formated and save
        If chkChequeNoEdit.Checked = True Then
            For x = 0 To g_strFieldsFormatArr.Count - 1
                ' Every entry is visited, and only the one named "<CHEQNO>" is updated.
                objField = g_strFieldsFormatArr.Item(x)
                If objField.Name.Equals("<CHEQNO>") Then

                    '- Save new formats to array list
                    '- Max Length
                    If Me.txtMaxLength.Text.Length = 0 Then
                        ' A blank Max Length becomes the value 999, which ShowFieldFormats turns
                        ' back into a blank box.
                        objField.MaxLength = 999
                    Else
                        objField.MaxLength = ConvertToInteger(Me.txtMaxLength.Text.Trim())
                    End If

                    '- Remove Dash
                    If Me.chkRemoveDash.Checked = True Then
                        objField.IsRemoveDashes = True
                    Else
                        objField.IsRemoveDashes = False
                    End If

                    '- Remove Space
                    If Me.chkRemoveSpace.Checked = True Then
                        objField.IsRemoveSpaces = True
                    Else
                        objField.IsRemoveSpaces = False
                    End If

                    '- Remove Leading Zeros
                    If Me.chkRemoveLeadingZero.Checked = True Then
                        objField.IsRemoveLeadingZeros = True
                    Else
                        objField.IsRemoveLeadingZeros = False
                    End If

                    '- Remove Chars
                    If Me.chkRemoveChar.Checked = True Then
                        objField.IsRemoveChars = True
                    Else
                        objField.IsRemoveChars = False
                    End If

                    '- Fill
                    If Me.chkFill.Checked = True Then
                        objField.IsFill = True
                        objField.FillLength = ConvertToInteger(Me.txtFillLength.Text.Trim())
                        objField.FillChar = ConvertToInteger(Me.txtFillChar.Text.Trim())

                        ' If no radio is checked, no branch runs and FillDirection keeps its
                        ' previous value.
                        If Me.radFillLeft.Checked = True Then
                            objField.FillDirection = FillDirection.fsLeft
                        ElseIf Me.radFillRight.Checked = True Then
                            objField.FillDirection = FillDirection.fsRight
                        ElseIf Me.radFillBoth.Checked = True Then
                            objField.FillDirection = FillDirection.fsLeftandRight
                        End If

                    Else
                        ' With Fill off, the entry gets fixed defaults: length 0, character code
                        ' 32 (a space) and direction fsLeft. These are the values SaveFormatToFile
                        ' then writes.
                        objField.IsFill = False
                        objField.FillLength = 0
                        objField.FillChar = 32
                        objField.FillDirection = FillDirection.fsLeft
                    End If

                    '- Replace
                    If Me.chkReplace.Checked = True Then
                        objField.IsReplace = True
                        objField.OldChar = ConvertToInteger(Me.txtOldChar.Text.Trim())
                        objField.NewChar = ConvertToInteger(Me.txtNewChar.Text.Trim())
                    Else
                        objField.IsReplace = False
                        ' With Replace off, both characters default to code 32, so any replacement
                        ' stored would swap a space for a space.
                        objField.OldChar = 32
                        objField.NewChar = 32
                    End If

                    '- Split
                    If Me.chkSplit.Checked = True Then
                        objField.IsSplit = True
                        objField.SplitDelimeter = ConvertToInteger(Me.txtSplitChar.Text.Trim())
                        objField.FormatsBetweenSplits = Me.txtFormatsBetweenSplits.Text
                    Else
                        ' With Split off, the delimiter defaults to 45 and the formats text to
                        ' "<9>". These are the values ShowFieldFormats hides when split is off.
                        objField.IsSplit = False
                        objField.SplitDelimeter = 45 '-
                        objField.FormatsBetweenSplits = "<9>"
                    End If

                    ' The changed entry is stored back at the same index, so list order, and
                    ' therefore line order in the saved file, is kept.
                    g_strFieldsFormatArr.Item(x) = objField

                End If
            Next
        ElseIf chkBSBEdit.Checked = True Then
            ' Same update as the cheque branch, applied to the "<BSB>" entry. It runs only when
            ' the cheque Edit box is not ticked.
            For x = 0 To g_strFieldsFormatArr.Count - 1
                objField = g_strFieldsFormatArr.Item(x)
                If objField.Name.Equals("<BSB>") Then

                    '- Save new formats to array list
                    '- Max Length
                    If Me.txtMaxLength.Text.Length = 0 Then
                        ' Blank becomes the 999 sentinel, as for the other fields.
                        objField.MaxLength = 999
                    Else
                        objField.MaxLength = ConvertToInteger(Me.txtMaxLength.Text.Trim())
                    End If

                    '- Remove Dash
                    If Me.chkRemoveDash.Checked = True Then
                        objField.IsRemoveDashes = True
                    Else
                        objField.IsRemoveDashes = False
                    End If

                    '- Remove Space
                    If Me.chkRemoveSpace.Checked = True Then
                        objField.IsRemoveSpaces = True
                    Else
                        objField.IsRemoveSpaces = False
                    End If

                    '- Remove Leading Zeros
                    If Me.chkRemoveLeadingZero.Checked = True Then
                        objField.IsRemoveLeadingZeros = True
                    Else
                        objField.IsRemoveLeadingZeros = False
                    End If

                    '- Remove Chars
                    If Me.chkRemoveChar.Checked = True Then
                        objField.IsRemoveChars = True
                    Else
                        objField.IsRemoveChars = False
                    End If

                    '- Fill
                    If Me.chkFill.Checked = True Then
                        objField.IsFill = True
                        objField.FillLength = ConvertToInteger(Me.txtFillLength.Text.Trim())
                        objField.FillChar = ConvertToInteger(Me.txtFillChar.Text.Trim())

                        If Me.radFillLeft.Checked = True Then
                            objField.FillDirection = FillDirection.fsLeft
                        ElseIf Me.radFillRight.Checked = True Then
                            objField.FillDirection = FillDirection.fsRight
                        ElseIf Me.radFillBoth.Checked = True Then
                            objField.FillDirection = FillDirection.fsLeftandRight
                        End If

                    Else
                        ' Fill-off defaults are the same as in the other branches: 0, code 32,
                        ' fsLeft.
                        objField.IsFill = False
                        objField.FillLength = 0
                        objField.FillChar = 32
                        objField.FillDirection = FillDirection.fsLeft
                    End If

                    '- Replace
                    If Me.chkReplace.Checked = True Then
                        objField.IsReplace = True
                        objField.OldChar = ConvertToInteger(Me.txtOldChar.Text.Trim())
                        objField.NewChar = ConvertToInteger(Me.txtNewChar.Text.Trim())
                    Else
                        objField.IsReplace = False
                        objField.OldChar = 32
                        objField.NewChar = 32
                    End If

                    '- Split
                    If Me.chkSplit.Checked = True Then
                        objField.IsSplit = True
                        objField.SplitDelimeter = ConvertToInteger(Me.txtSplitChar.Text.Trim())
                        objField.FormatsBetweenSplits = Me.txtFormatsBetweenSplits.Text
                    Else
                        ' Split-off defaults are the same: delimiter 45 and formats "<9>".
                        objField.IsSplit = False
                        objField.SplitDelimeter = 45 '-
                        objField.FormatsBetweenSplits = "<9>"
                    End If

                    ' Writes the BSB entry back at its original index.
                    g_strFieldsFormatArr.Item(x) = objField

                End If
            Next
        ElseIf chkAccNoEdit.Checked = True Then
            ' Same update for the "<ACCNO>" entry. It runs only when neither the cheque nor the
            ' BSB Edit box is ticked.
            For x = 0 To g_strFieldsFormatArr.Count - 1
                objField = g_strFieldsFormatArr.Item(x)
                If objField.Name.Equals("<ACCNO>") Then


                    '- Save new formats to array list
                    '- Max Length
                    If Me.txtMaxLength.Text.Length = 0 Then
                        ' Blank Max Length becomes 999 here too.
                        objField.MaxLength = 999
                    Else
                        objField.MaxLength = ConvertToInteger(Me.txtMaxLength.Text.Trim())
                    End If

                    '- Remove Dash
                    If Me.chkRemoveDash.Checked = True Then
                        objField.IsRemoveDashes = True
                    Else
                        objField.IsRemoveDashes = False
                    End If

                    '- Remove Space
                    If Me.chkRemoveSpace.Checked = True Then
                        objField.IsRemoveSpaces = True
                    Else
                        objField.IsRemoveSpaces = False
                    End If

                    '- Remove Leading Zeros
                    If Me.chkRemoveLeadingZero.Checked = True Then
                        objField.IsRemoveLeadingZeros = True
                    Else
                        objField.IsRemoveLeadingZeros = False
                    End If

                    '- Remove Chars
                    If Me.chkRemoveChar.Checked = True Then
                        objField.IsRemoveChars = True
                    Else
                        objField.IsRemoveChars = False
                    End If

                    '- Fill
                    If Me.chkFill.Checked = True Then
                        objField.IsFill = True
                        objField.FillLength = ConvertToInteger(Me.txtFillLength.Text.Trim())
                        objField.FillChar = ConvertToInteger(Me.txtFillChar.Text.Trim())

                        If Me.radFillLeft.Checked = True Then
                            objField.FillDirection = FillDirection.fsLeft
                        ElseIf Me.radFillRight.Checked = True Then
                            objField.FillDirection = FillDirection.fsRight
                        ElseIf Me.radFillBoth.Checked = True Then
                            objField.FillDirection = FillDirection.fsLeftandRight
                        End If

                    Else
                        ' Fill-off defaults are the same as for the other fields.
                        objField.IsFill = False
                        objField.FillLength = 0
                        objField.FillChar = 32
                        objField.FillDirection = FillDirection.fsLeft
                    End If

                    '- Replace
                    If Me.chkReplace.Checked = True Then
                        objField.IsReplace = True
                        objField.OldChar = ConvertToInteger(Me.txtOldChar.Text.Trim())
                        objField.NewChar = ConvertToInteger(Me.txtNewChar.Text.Trim())
                    Else
                        objField.IsReplace = False
                        objField.OldChar = 32
                        objField.NewChar = 32
                    End If

                    '- Split
                    If Me.chkSplit.Checked = True Then
                        objField.IsSplit = True
                        objField.SplitDelimeter = ConvertToInteger(Me.txtSplitChar.Text.Trim())
                        objField.FormatsBetweenSplits = Me.txtFormatsBetweenSplits.Text
                    Else
                        ' Split-off defaults are the same as for the other fields.
                        objField.IsSplit = False
                        objField.SplitDelimeter = 45 '-
                        objField.FormatsBetweenSplits = "<9>"
                    End If

                    ' Writes the account entry back at its original index.
                    g_strFieldsFormatArr.Item(x) = objField

                End If
            Next
        End If

        Return blnStatus

    End Function

    ''' <summary>
    ''' Uses the field-inclusion checkboxes (chkCheqNo, chkBSB, chkAccNo), not the Edit checkboxes.
    ''' Each field left out has its global format string emptied, while included fields keep theirs.
    ''' </summary>
    Private Sub ClearFormatValues()
        '- If FormatName is not checked => BankFormat doesnt have FormatName
        If Not chkCheqNo.Checked = True Then g_strChequeNoFormat = ""
        If Not chkBSB.Checked = True Then g_strBSBFormat = ""
        If Not chkAccNo.Checked = True Then g_strAccNoFormat = ""
    End Sub

    ''' <summary>
    ''' Together with the BSB and account handlers, this keeps at most one Edit box ticked.
    ''' Unticking the other two at 691–692 fires their handlers first, if they were ticked. Their
    ''' Else branches clear the controls and disable grpFieldSettings before this handler re-enables
    ''' it and loads the cheque entry. If ShowFieldFormats ran before those unticks, the loaded
    ''' values would be wiped.
    ''' </summary>
    Private Sub chkChequeNoEdit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkChequeNoEdit.CheckedChanged
        If chkChequeNoEdit.Checked = True Then
            Me.chkBSBEdit.Checked = False
            Me.chkAccNoEdit.Checked = False

            Me.grpFieldSettings.Text = "Field CheckNo Formats"

            '- If not a predefined format => enable field editing
            If Not cboPredefinedFormats.SelectedItem.ToString().Equals("0000") Then
                Me.txtChequeNoFormat.Enabled = True
                Me.txtBSBFormat.Enabled = False
                Me.txtAccountNoFormat.Enabled = False

                Me.btnUpChqNo.Enabled = True
                Me.btnDownChqNo.Enabled = True

                Me.grpCheqNoPreSuf.Enabled = True

                Me.grpFieldSettings.Enabled = True
            End If

            ' Called after the other handlers have cleared the controls, so the cheque entry's
            ' values are the ones left showing.
            Call ShowFieldFormats("<CHEQNO>")

        Else
            ' Unticking disables this field's controls and blanks the shared settings. The handler
            ' of a newly ticked box, if any, then sets them up again.
            Me.txtChequeNoFormat.Enabled = False
            Me.btnUpChqNo.Enabled = False
            Me.btnDownChqNo.Enabled = False
            Me.grpCheqNoPreSuf.Enabled = False

            Me.grpFieldSettings.Enabled = False
            Me.grpFieldSettings.Text = "Field Formats"

            Call ClearFieldFormats()

        End If

        ' Every toggle, on or off, clears the previous result text.
        Me.lblResult.Text = ""

    End Sub

    ''' <summary>
    ''' Mirrors the cheque handler for the BSB field. The other Edit boxes are unticked before this
    ''' field's entry is loaded.
    ''' </summary>
    Private Sub chkBSBEdit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBSBEdit.CheckedChanged
        If chkBSBEdit.Checked = True Then
            Me.chkChequeNoEdit.Checked = False
            Me.chkAccNoEdit.Checked = False

            Me.grpFieldSettings.Text = "Field BSB Formats"

            '- If not a predefined format => enable field editing
            If Not cboPredefinedFormats.SelectedItem.ToString().Equals("0000") Then
                Me.txtChequeNoFormat.Enabled = False
                Me.txtBSBFormat.Enabled = True
                Me.txtAccountNoFormat.Enabled = False

                Me.btnUpBSB.Enabled = True
                Me.btnDownBSB.Enabled = True

                Me.grpBSBPreSuf.Enabled = True

                Me.grpFieldSettings.Enabled = True
            End If

            ' Loads the "<BSB>" entry after the other handlers have cleared the shared controls.
            Call ShowFieldFormats("<BSB>")
        Else
            ' Unticking BSB disables only the BSB controls and clears the shared settings.
            Me.txtBSBFormat.Enabled = False
            Me.btnUpBSB.Enabled = False
            Me.btnDownBSB.Enabled = False
            Me.grpBSBPreSuf.Enabled = False

            Me.grpFieldSettings.Enabled = False
            Me.grpFieldSettings.Text = "Field Formats"

            Call ClearFieldFormats()
        End If

        Me.lblResult.Text = ""

    End Sub

    ''' <summary>
    ''' Mirrors the cheque handler for the account-number field, with the same order of untick, then
    ''' enable, then load.
    ''' </summary>
    Private Sub chkAccNoEdit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAccNoEdit.CheckedChanged
        If chkAccNoEdit.Checked = True Then
            Me.chkChequeNoEdit.Checked = False
            Me.chkBSBEdit.Checked = False

            Me.grpFieldSettings.Text = "Field AccNo Formats"

            '- If not a predefined format => enable field editing
            If Not cboPredefinedFormats.SelectedItem.ToString().Equals("0000") Then
                Me.txtChequeNoFormat.Enabled = False
                Me.txtBSBFormat.Enabled = False
                Me.txtAccountNoFormat.Enabled = True

                Me.btnUpAccNo.Enabled = True
                Me.btnDownAccNo.Enabled = True

                Me.grpAccNoPreSuf.Enabled = True

                Me.grpFieldSettings.Enabled = True
            End If

            ' Loads the "<ACCNO>" entry into the shared controls.
            Call ShowFieldFormats("<ACCNO>")
        Else
            ' Unticking disables only the account controls and clears the shared settings.
            Me.txtAccountNoFormat.Enabled = False
            Me.btnUpAccNo.Enabled = False
            Me.btnDownAccNo.Enabled = False
            Me.grpAccNoPreSuf.Enabled = False

            Me.grpFieldSettings.Enabled = False
            Me.grpFieldSettings.Text = "Field Formats"

            Call ClearFieldFormats()
        End If

        Me.lblResult.Text = ""
    End Sub

#End Region

End Class
