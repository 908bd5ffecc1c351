' Turns raw magnetic-stripe track strings and a raw cheque line into output values, then types
' those values into the active application as keystrokes. The two processing functions clear their
' ByRef outputs first and return a Boolean, and those outputs line up with the parameters of the
' matching sender. All behaviour is driven by shared settings in clsGlobal: the MSR option object,
' the clsField format list and the final format string. Every keystroke goes through MySendKeys.
' Both processing functions and the cheque sender log exceptions other than ThreadAbortException
' instead of raising them.
Imports System.Threading
Imports ValtatiaExcellaDriver

Module modDataOutput

    '********************************************************************* 
    '* MODULE:               modDataOutput                                                   
    '* FILENAME:             modDataOutput.bas                                             
    '* DESCRIPTION:          This module handles all the data output       *
    '*                       after successful scan                         *                                                                           
    '* ORIGINAL CREATE DATE: 04 JUN 2013                                                    
    '* MAINTENANCE HISTORY                                                                  
    '*  DATE        PROJECT REQ#       DESCRIPTION                 
    '*  04 JUN 2013    46      Initial Version of VB6                       
    '********************************************************************* 

#Region " Functions "

    ''' <summary>
    ''' The track outputs are assigned only at the end, so a False return leaves them empty. In
    ''' card-number-only mode the tracks are passed through with only NUL characters removed, and
    ''' the card number is found separately. Otherwise the tracks are reshaped by the IsRemoveBIN,
    ''' IsRemoveLeadSen and IsRemoveEndSen options.
    ''' </summary>
    Public Function GetProcessedMSRScanData(ByVal strTrack1 As String, ByVal strTrack2 As String, ByVal strTrack3 As String, ByRef strPanCardNum As String, _
                                            ByRef strTrack1Out As String, ByRef strTrack2Out As String, ByRef strTrack3Out As String) As Boolean
        '******************************************************************************
        'DESCRIPTION: This function processes the MSR scanned data
        'RETURNS:     Boolean True: if OK, else False
        'MODIFICATION HISTORY:
        ' Date      Reason
        ' 04 JUN 13  46-Initial Create
        '******************************************************************************
        strPanCardNum = "" : strTrack1Out = "" : strTrack2Out = "" : strTrack3Out = ""

        Try
            ' Logs the tracks exactly as received, before any cleanup, so the log shows what the
            ' reader delivered.
            If clsGlobal.g_blnIsDebugMode Then
                clsGeneral.WriteToLogFile("Track 1", strTrack1)
                clsGeneral.WriteToLogFile("Track 2", strTrack2)
                clsGeneral.WriteToLogFile("Track 3", strTrack3)
            End If

            ' NUL characters are removed first so that the length tests and digit scans below see
            ' only real text.
            strTrack1 = strTrack1.Replace(vbNullChar, "")
            strTrack2 = strTrack2.Replace(vbNullChar, "")
            strTrack3 = strTrack3.Replace(vbNullChar, "")

            ' Picks the first track, in the order 1, 2, 3, that is longer than 14 characters. If
            ' none qualifies, strPanCardNum stays empty and the trimming below is skipped.
            If clsGlobal.g_objMSR.IsReadCardNumOnly() Then
                If strTrack1 IsNot Nothing AndAlso strTrack1.Length > 14 Then
                    strPanCardNum = strTrack1
                ElseIf strTrack2 IsNot Nothing AndAlso strTrack2.Length > 14 Then
                    strPanCardNum = strTrack2
                ElseIf strTrack3 IsNot Nothing AndAlso strTrack3.Length > 14 Then
                    strPanCardNum = strTrack3
                End If

                If strPanCardNum.Length > 14 Then
                    ' Removes the leading run of digits and then the trailing run of digits,
                    ' keeping the part between them. For example, "12AB34" becomes "AB".
                    While strPanCardNum.Length > 0 AndAlso Char.IsDigit(strPanCardNum.Chars(0))
                        strPanCardNum = strPanCardNum.Substring(1)
                    End While
                    While strPanCardNum.Length > 0 AndAlso Char.IsDigit(strPanCardNum.Chars(strPanCardNum.Length - 1))
                        strPanCardNum = strPanCardNum.Substring(0, strPanCardNum.Length - 1)
                    End While
                End If
            Else
                'Remove BIN?
                If clsGlobal.g_objMSR.IsRemoveBIN Then
                    ' Removes every upper- and lower-case B anywhere in each track, not only at
                    ' the start. This runs before the leading-digit strip, so "B12X" loses the B
                    ' first and then the digits, ending as "X".
                    strTrack1 = strTrack1.Replace("B", "")
                    strTrack2 = strTrack2.Replace("B", "")
                    strTrack3 = strTrack3.Replace("B", "")
                    strTrack1 = strTrack1.Replace("b", "")
                    strTrack2 = strTrack2.Replace("b", "")
                    strTrack3 = strTrack3.Replace("b", "")
                End If

                If clsGlobal.g_objMSR.IsRemoveLeadSen Then
                    ' Drops each track's leading run of digits, up to the first non-digit. For
                    ' example, "91X2" becomes "X2", and a track made only of digits becomes empty.
                    While strTrack1.Length > 0 AndAlso Char.IsDigit(strTrack1.Chars(0))
                        strTrack1 = strTrack1.Substring(1)
                    End While
                    While strTrack2.Length > 0 AndAlso Char.IsDigit(strTrack2.Chars(0))
                        strTrack2 = strTrack2.Substring(1)
                    End While
                    While strTrack3.Length > 0 AndAlso Char.IsDigit(strTrack3.Chars(0))
                        strTrack3 = strTrack3.Substring(1)
                    End While
                End If                    ' Remove Leading Sentinel
                If clsGlobal.g_objMSR.IsRemoveEndSen Then
                    ' Drops each track's trailing run of digits in the same way. For example,
                    ' "X2A45" becomes "X2A".
                    While strTrack1.Length > 0 AndAlso Char.IsDigit(strTrack1.Chars(strTrack1.Length - 1))
                        strTrack1 = strTrack1.Substring(0, strTrack1.Length - 1)
                    End While
                    While strTrack2.Length > 0 AndAlso Char.IsDigit(strTrack2.Chars(strTrack2.Length - 1))
                        strTrack2 = strTrack2.Substring(0, strTrack2.Length - 1)
                    End While
                    While strTrack3.Length > 0 AndAlso Char.IsDigit(strTrack3.Chars(strTrack3.Length - 1))
                        strTrack3 = strTrack3.Substring(0, strTrack3.Length - 1)
                    End While
                End If                      ' Remove Ending Sentinel
            End If

            strTrack1Out = strTrack1
            strTrack2Out = strTrack2
            strTrack3Out = strTrack3
            Return True

        Catch tae As ThreadAbortException
            ' Rethrown so that an aborting thread is not swallowed here and reported as an
            ' ordinary False result.
            Throw
        Catch ex As Exception
            ' Only the message is logged. Control then falls through to Return False with the
            ' track outputs still empty.
            clsGeneral.WriteToLogFile("GetProcessedMSRScanData", ex.Message)
        End Try
        Return False
    End Function                                        'GetProcessedMSRScanData

    ''' <summary>
    ''' Splits a raw cheque line into cheque number, BSB and account number using the first "u" and
    ''' then the first "t" after it, case-insensitively. It then cleans each part with the matching
    ''' clsField rules. strRawDataOut is set early, so it holds the NUL-stripped line even when the
    ''' function returns False. Any index error in the splitting is caught, logged and returns
    ''' False.
    ''' </summary>
    Public Function GetProcessedCheckScanData(ByVal strRawData As String, ByRef strRawDataOut As String, ByRef strChqNoOut As String, ByRef strBsbOut As String, _
                                              ByRef strAccNoOut As String) As Boolean

        '******************************************************************************
        'DESCRIPTION: This function processes the cheque data
        'RETURNS:     Boolean True: if OK, else False
        'MODIFICATION HISTORY:
        ' Date      Reason
        ' 04 JUN 13  46-Initial Create
        '******************************************************************************
        Dim objField As clsField
        Dim strLowerCase As String = ""
        Dim i As Integer, j As Integer, k As Integer
        Dim strFillChar As String
        Dim m As Integer, n As Integer, p As Integer
        Dim blnRetValue As Boolean = False

        strRawDataOut = "" : strChqNoOut = "" : strBsbOut = "" : strAccNoOut = ""

        Try
            If clsGlobal.g_blnIsDebugMode Then
                clsGeneral.WriteToLogFile("Cheque Raw Data", strRawData)
            End If

            strRawData = strRawData.Replace(vbNullChar, "")
            strRawDataOut = strRawData
            ' The lower-case copy is used only to find the markers, while every Substring is taken
            ' from strRawData, so the outputs keep their original case.
            strLowerCase = strRawData.ToLower

            'Incase if the chq no has - or space then don't display it for BSB
            'collect index u - upto cheque number is got , then collect position ""t" upto bsb number collect the rest is acc no
            For i = 0 To strLowerCase.Length - 1
                ' Index 0 is never taken as a marker. j becomes the last index of the cheque
                ' number: the space just before the "u" if there is one, otherwise the "u" itself.
                ' For "12u 34t 56", the "u" is at 2 with "2" before it, so j = 2 and the cheque
                ' number is "12u".
                If strLowerCase.Chars(i) = "u"c AndAlso i > 0 Then
                    If strLowerCase.Chars(i - 1) = " "c Then
                        j = i - 1
                    Else
                        j = i
                    End If
                    Exit For
                End If
            Next i

            ' If no "u" is found after index 0, j keeps its default of 0 and the cheque number is
            ' just the first character.
            strChqNoOut = strRawData.Substring(0, j + 1)

            'Collect BSB
            For i = j To strLowerCase.Length - 1
                If strLowerCase.Chars(i) = "t"c AndAlso i > 0 Then
                    If strLowerCase.Chars(i - 1) = " "c Then
                        k = i - 1
                    Else
                        k = i
                    End If
                    Exit For
                End If
            Next i

            ' One space right after the cheque number is skipped. In the example, index 3 is a
            ' space, so the BSB is Substring(4, 6 - 2 - 1) = "34t".
            If strLowerCase.Chars(j + 1) = " "c Then
                strBsbOut = strRawData.Substring(j + 2, k - j - 1)
            Else
                strBsbOut = strRawData.Substring(j + 1, k - j)
            End If

            ' The account number is everything after k, less one leading space. In the example,
            ' index 7 is a space, so it is "56".
            If strLowerCase.Chars(k + 1) = " "c Then
                strAccNoOut = strRawData.Substring(k + 2)
            Else
                strAccNoOut = strRawData.Substring(k + 1)
            End If

            ' Each format entry is matched to a part by name, ignoring case. A part is processed
            ' only if it is non-empty. The steps run in a fixed order: truncate, remove dashes,
            ' remove spaces, remove letters, trim zeros, fill, then replace.
            For Each objField In clsGlobal.g_strFieldsFormatArr

                If (objField.Name.ToLower.Equals("<cheqno>")) AndAlso strChqNoOut.Length > 0 Then

                    ' A MaxLength of 999 skips truncation. Truncation happens before the removals,
                    ' so the final value can end up shorter than MaxLength.
                    If objField.MaxLength <> 999 Then
                        If strChqNoOut.Length > objField.MaxLength Then
                            strChqNoOut = strChqNoOut.Substring(0, objField.MaxLength)
                        End If
                    End If

                    If objField.IsRemoveDashes Then strChqNoOut = strChqNoOut.Replace("-", "")
                    If objField.IsRemoveSpaces Then strChqNoOut = strChqNoOut.Replace(" ", "")

                    If objField.IsRemoveChars Then
                        ' k is reused here because the BSB and account number are already
                        ' extracted. For Each walks the original string, while k tracks the
                        ' position in the shrinking copy. For "12A3B": "A" is removed at index 2,
                        ' k drops back, "3" then sits at 2, and "B" is removed at 3, leaving
                        ' "123".
                        k = 0
                        For Each c As Char In strChqNoOut
                            If Char.IsLetter(c) Then
                                strChqNoOut = strChqNoOut.Remove(k, 1)
                                k = k - 1
                            End If
                            k = k + 1
                        Next
                    End If     ' Remove Chars

                    ' Only "0" characters are trimmed, so "000" becomes empty. The fill step still
                    ' runs on the empty value.
                    If objField.IsRemoveLeadingZeros Then strChqNoOut = strChqNoOut.TrimStart(New Char() {"0"c})

                    ' Fill adds exactly FillLength copies of the character whose code is FillChar,
                    ' whatever the current length; it does not pad to a width. With FillLength 3,
                    ' FillChar 48 and left fill, "123" becomes "000123", and left-and-right gives
                    ' "000123000".
                    If objField.IsFill Then
                        strFillChar = ""
                        For m = 0 To objField.FillLength - 1
                            strFillChar = strFillChar & Chr(objField.FillChar)
                        Next
                        If objField.FillDirection = FillDirection.fsLeft Then
                            strChqNoOut = strFillChar & strChqNoOut
                        ElseIf objField.FillDirection = FillDirection.fsRight Then
                            strChqNoOut = strChqNoOut & strFillChar
                        ElseIf objField.FillDirection = FillDirection.fsLeftandRight Then
                            strChqNoOut = strFillChar & strChqNoOut & strFillChar
                        End If
                    End If

                    ' Replaces every occurrence of the character with code OldChar by the
                    ' character with code NewChar. This runs last, so it also affects fill
                    ' characters.
                    If objField.IsReplace Then strChqNoOut = strChqNoOut.Replace(Chr(objField.OldChar), Chr(objField.NewChar))
                    End If    'Cheque No

                ' The BSB gets the same sequence of rules as the cheque number, driven by its own
                ' "<bsb>" entry.
                If (objField.Name.ToLower.Equals("<bsb>")) AndAlso strBsbOut.Length > 0 Then

                    If objField.MaxLength <> 999 Then
                        If strBsbOut.Length > objField.MaxLength Then
                            strBsbOut = strBsbOut.Substring(0, objField.MaxLength)
                        End If
                    End If

                    If objField.IsRemoveDashes Then strBsbOut = strBsbOut.Replace("-", "")
                    If objField.IsRemoveSpaces Then strBsbOut = strBsbOut.Replace(" ", "")

                    If objField.IsRemoveChars Then
                        ' j is reused as the position in the shrinking BSB copy, in the same way k
                        ' was used for the cheque number.
                        j = 0
                        For Each c As Char In strBsbOut
                            If Char.IsLetter(c) Then
                                strBsbOut = strBsbOut.Remove(j, 1)
                                j = j - 1
                            End If
                            j = j + 1
                        Next
                    End If     ' Remove Chars

                    If objField.IsRemoveLeadingZeros Then strBsbOut = strBsbOut.TrimStart(New Char() {"0"c})

                    If objField.IsFill Then
                        strFillChar = ""
                        For n = 0 To objField.FillLength - 1
                            strFillChar = strFillChar & Chr(objField.FillChar)
                        Next
                        If objField.FillDirection = FillDirection.fsLeft Then
                            strBsbOut = strFillChar & strBsbOut
                        ElseIf objField.FillDirection = FillDirection.fsRight Then
                            strBsbOut = strBsbOut & strFillChar
                        ElseIf objField.FillDirection = FillDirection.fsLeftandRight Then
                            strBsbOut = strFillChar & strBsbOut & strFillChar
                        End If
                    End If

                    If objField.IsReplace Then strBsbOut = strBsbOut.Replace(Chr(objField.OldChar), Chr(objField.NewChar))
                    End If    'BSB

                ' The account number gets the same sequence of rules, driven by the "<accno>"
                ' entry, with p as the removal index.
                If (objField.Name.ToLower.Equals("<accno>")) AndAlso strAccNoOut.Length > 0 Then

                    If objField.MaxLength <> 999 Then
                        If strAccNoOut.Length > objField.MaxLength Then
                            strAccNoOut = strAccNoOut.Substring(0, objField.MaxLength)
                        End If
                    End If

                    If objField.IsRemoveDashes Then strAccNoOut = strAccNoOut.Replace("-", "")
                    If objField.IsRemoveSpaces Then strAccNoOut = strAccNoOut.Replace(" ", "")

                    If objField.IsRemoveChars Then
                        p = 0
                        For Each c As Char In strAccNoOut
                            If Char.IsLetter(c) Then
                                strAccNoOut = strAccNoOut.Remove(p, 1)
                                p = p - 1
                            End If
                            p = p + 1
                        Next
                    End If     ' Remove Chars

                    If objField.IsRemoveLeadingZeros Then strAccNoOut = strAccNoOut.TrimStart(New Char() {"0"c})

                    If objField.IsFill Then
                        strFillChar = ""
                        For m = 0 To objField.FillLength - 1
                            strFillChar = strFillChar & Chr(objField.FillChar)
                        Next
                        If objField.FillDirection = FillDirection.fsLeft Then
                            strAccNoOut = strFillChar & strAccNoOut
                        ElseIf objField.FillDirection = FillDirection.fsRight Then
                            strAccNoOut = strAccNoOut & strFillChar
                        ElseIf objField.FillDirection = FillDirection.fsLeftandRight Then
                            strAccNoOut = strFillChar & strAccNoOut & strFillChar
                        End If
                    End If

                    If objField.IsReplace Then strAccNoOut = strAccNoOut.Replace(Chr(objField.OldChar), Chr(objField.NewChar))
                    End If    'Account No

            Next objField


            ' The success path returns True directly; blnRetValue is used only on the exception
            ' path.
            Return True

        Catch tae As ThreadAbortException
            Throw
        Catch ex As Exception
            blnRetValue = False
            ' The logged name differs from the function name, so search the log for
            ' "GetProcessScanData".
            clsGeneral.WriteToLogFile("GetProcessScanData", ex.Message)
        End Try

        Return blnRetValue
    End Function                                        'GetProcessCheckScanData

    ''' <summary>
    ''' Types the MSR output in one of two layouts chosen by IsReadCardNumOnly. Every value is
    ''' upper-cased before sending. There is no Try block, so an exception from SendKeys reaches the
    ''' caller.
    ''' </summary>
    Public Sub SendScannedMSRDataToKeyboard(ByVal strPanCardNum As String, ByVal strTrack1 As String, ByVal strTrack2 As String, ByVal strTrack3 As String)
        '******************************************************************************
        'DESCRIPTION: This function sends the MSR scanned data
        'MODIFICATION HISTORY:
        ' Date      Reason
        ' 04 JUN 13  46-Initial Create
        '******************************************************************************
        If (clsGlobal.g_objMSR.IsReadCardNumOnly) Then
            ' In card-number-only mode the sequence is optional STX, the card number, optional
            ' ETX, then optional CR.
            If (clsGlobal.g_objMSR.IsAddSTX) Then
                SendSTXKey()
            End If
            MySendKeys(strPanCardNum.ToUpper())
            If (clsGlobal.g_objMSR.IsAddETX) Then
                SendETXKey()
            End If
            'If Add CR 
            If clsGlobal.g_objMSR.IsAddCR Then
                MySendKeys(vbCr)
            End If
        Else
            ' Each enabled track is preceded by its own STX. Its ETX and CR follow it only when
            ' IsMsgSingle is off. With tracks 1 and 2 enabled and STX and ETX on, the result is
            ' STX T1 ETX STX T2 ETX.
            If clsGlobal.g_objMSR.IsTrack1 Then
                If (clsGlobal.g_objMSR.IsAddSTX) Then
                    SendSTXKey()
                End If
                MySendKeys(strTrack1.ToUpper())
                If Not (clsGlobal.g_objMSR.IsMsgSingle) Then
                    If (clsGlobal.g_objMSR.IsAddETX) Then
                        SendETXKey()
                    End If
                    'If Add CR 
                    If clsGlobal.g_objMSR.IsAddCR Then
                        MySendKeys(vbCr)
                    End If
                End If
            End If                         ' Send Track 1
            If clsGlobal.g_objMSR.IsTrack2 Then
                If (clsGlobal.g_objMSR.IsAddSTX) Then
                    SendSTXKey()
                End If
                MySendKeys(strTrack2.ToUpper())
                If Not (clsGlobal.g_objMSR.IsMsgSingle) Then
                    If (clsGlobal.g_objMSR.IsAddETX) Then
                        SendETXKey()
                    End If
                    'If Add CR 
                    If clsGlobal.g_objMSR.IsAddCR Then
                        MySendKeys(vbCr)
                    End If
                End If
            End If                         ' Send Track 2
            If clsGlobal.g_objMSR.IsTrack3 Then
                If (clsGlobal.g_objMSR.IsAddSTX) Then
                    SendSTXKey()
                End If
                MySendKeys(strTrack3.ToUpper())
                If Not (clsGlobal.g_objMSR.IsMsgSingle) Then
                    If (clsGlobal.g_objMSR.IsAddETX) Then
                        SendETXKey()
                    End If
                    'If Add CR 
                    If clsGlobal.g_objMSR.IsAddCR Then
                        MySendKeys(vbCr)
                    End If
                End If
            End If                         ' Send Track 3
            ' When IsMsgSingle is on, one ETX and CR close all the tracks together. The same setup
            ' then gives STX T1 STX T2 ETX.
            If clsGlobal.g_objMSR.IsMsgSingle Then
                If (clsGlobal.g_objMSR.IsAddETX) Then
                    SendETXKey()
                End If
                'If Add CR 
                If clsGlobal.g_objMSR.IsAddCR Then
                    MySendKeys(vbCr)
                End If
            End If                        ' Send Multi-Fmt Separately
        End If
    End Sub                                    'SendScannedMSRDataToKeyboard

    ''' <summary>
    ''' Types the cheque output as laid out by g_strFinalFormat. With no field formats, the string
    ''' is read as a flat list of tokens. Otherwise it is read as space-separated groups that can
    ''' name fields, which are optionally split and joined by their own separator tokens.
    ''' </summary>
    Public Sub SendScannedCheckDataToKeyboard(ByVal strRawData As String, ByVal strChqNo As String, ByVal strBsb As String, ByVal strAccNo As String)
        Dim fv As clsField
        Dim strFinalFormatArr() As String
        Dim strFinalFormat() As String
        Dim strSplitDeli As String
        Dim i As Integer, j As Integer
        Dim k As Integer, p As Integer
        Dim m As Integer, n As Integer
        Dim q As Integer, r As Integer
        Dim strSplitDeliString() As String

        Try
            'Send the Fields in the Formats as the choosen format structure
            If clsGlobal.g_strFieldsFormatArr.Count = 0 Then
                If clsGlobal.g_strFinalFormat.Length > 0 Then

                    ' Splitting on ">" leaves each token with its leading "<" and an empty last
                    ' piece. For example, "<everything><13,10>" gives "<everything", "<13,10" and
                    ' "".
                    strFinalFormatArr = clsGlobal.g_strFinalFormat.Split(New Char() {Chr(62)})

                    If strFinalFormatArr IsNot Nothing AndAlso strFinalFormatArr.Length > 1 Then

                        ' The loop stops before the last piece, which holds any text after the
                        ' final ">". Substring(1) drops the "<".
                        For i = 0 To strFinalFormatArr.Length - 2
                            strFinalFormatArr(i) = strFinalFormatArr(i).Substring(1)
                            ' "everything" is matched as a substring, ignoring case, and sends the
                            ' whole raw line in upper case.
                            If strFinalFormatArr(i).ToLower.Contains("everything") Then
                                MySendKeys(strRawData.ToUpper())
                            ElseIf strFinalFormatArr(i).Equals("13,10") Then
                                MySendKeys(vbCr)
                                MySendKeys(vbLf)
                            ElseIf strFinalFormatArr(i).Equals("2") Then
                                SendSTXKey()
                            ElseIf strFinalFormatArr(i).Equals("3") Then
                                SendETXKey()
                            Else

                                ' Any other token is read as a character code and that single
                                ' character is typed. A non-numeric token throws in CInt and is
                                ' logged by the catch, while the keys already typed stay sent.
                                MySendKeys(Chr(CInt(strFinalFormatArr(i))))
                            End If
                        Next
                    End If
                End If
                Exit Sub
            End If

            'Send the Fields in the Formats as the choosen format structure
            If clsGlobal.g_strFinalFormat.Length > 0 Then
                ' Space-separated groups are handled in order, and each group is split on ">" as
                ' in the flat mode. For example, "<cheqno><9> <bsb><13,10>" types the cheque
                ' number, a tab, the BSB, then CR LF.
                strFinalFormatArr = clsGlobal.g_strFinalFormat.Split(New Char() {Chr(32)})
                If strFinalFormatArr.Length > 0 Then
                    For i = 0 To strFinalFormatArr.Length - 1
                        strFinalFormat = strFinalFormatArr(i).Split(New Char() {Chr(62)})
                        If strFinalFormat IsNot Nothing AndAlso strFinalFormat.Length > 1 Then
                            For j = 0 To strFinalFormat.Length - 2
                                strFinalFormat(j) = strFinalFormat(j).Substring(1)
                                If strFinalFormat(j).ToLower.Equals("cheqno") Then
                                    ' Every entry named "<cheqno>" sends the value, so a
                                    ' duplicated entry sends it twice, and a missing entry sends
                                    ' nothing.
                                    For Each fv In clsGlobal.g_strFieldsFormatArr
                                        If (fv.Name.ToLower.Equals("<cheqno>")) Then
                                            If fv.IsSplit Then

                                                ' The value is split on the character whose code is
                                                ' SplitDelimeter. If that character is absent, the
                                                ' split yields one piece, so the value is typed once
                                                ' with no separators.
                                                Dim strSplitDeliStringArr() As String = strChqNo.Split(New Char() {Chr(fv.SplitDelimeter).ToString()})
                                                'If delimter is present then
                                                If strSplitDeliStringArr IsNot Nothing AndAlso strSplitDeliStringArr.Length > 0 Then
                                                    'Applays the corresponding split formats and sends thesplit strings
                                                    strSplitDeli = fv.FormatsBetweenSplits.Replace(" ", "")
                                                    ' The separator tokens from FormatsBetweenSplits,
                                                    ' with spaces removed, are typed between pieces but
                                                    ' not after the last one. The pieces are typed as
                                                    ' they are, without the upper-casing used for the
                                                    ' unsplit value.
                                                    For k = 0 To strSplitDeliStringArr.Length - 1
                                                        MySendKeys(strSplitDeliStringArr(k))
                                                        If k <> strSplitDeliStringArr.Length - 1 Then
                                                            ' The separator string is split again for each gap,
                                                            ' so every gap gets the same token sequence.
                                                            strSplitDeliString = strSplitDeli.Split(New Char() {Chr(62)})
                                                            If strSplitDeliString.Length > 1 Then
                                                                For p = 0 To strSplitDeliString.Length - 2
                                                                    ' Separator tokens follow the same rules as the
                                                                    ' final format: "13,10" is CR LF, "2" is STX, "3" is
                                                                    ' ETX, and any other value is a character code.
                                                                    If strSplitDeliString(p).Substring(1).Equals("13,10") Then
                                                                        MySendKeys(vbCr)
                                                                        MySendKeys(vbLf)
                                                                    ElseIf strSplitDeliString(p).Substring(1).Equals("2") Then
                                                                        SendSTXKey()
                                                                    ElseIf strSplitDeliString(p).Substring(1).Equals("3") Then
                                                                        SendETXKey()
                                                                    Else
                                                                        MySendKeys(Chr(CInt(strSplitDeliString(p).Substring(1))))
                                                                    End If
                                                                Next
                                                            End If
                                                        End If
                                                    Next
                                                End If


                                            Else

                                                ' Without splitting, the whole cheque number is
                                                ' typed in upper case.
                                                MySendKeys(strChqNo.ToUpper())
                                            End If
                                        End If
                                    Next
                                    ' Send Cheque No
                                ElseIf strFinalFormat(j).ToLower.Equals("bsb") Then
                                    ' The BSB follows the same split-or-send rules as the cheque
                                    ' number, using its own "<bsb>" entry.
                                    For Each fv In clsGlobal.g_strFieldsFormatArr
                                        If (fv.Name.ToLower.Equals("<bsb>")) Then
                                            If fv.IsSplit Then

                                                Dim strSplitDeliStringArr() As String = strBsb.Split(New Char() {Chr(fv.SplitDelimeter).ToString()})
                                                'If delimter is present then
                                                If strSplitDeliStringArr IsNot Nothing AndAlso strSplitDeliStringArr.Length > 0 Then
                                                    'Applays the corresponding split formats and sends thesplit strings
                                                    strSplitDeli = fv.FormatsBetweenSplits.Replace(" ", "")
                                                    For m = 0 To strSplitDeliStringArr.Length - 1
                                                        MySendKeys(strSplitDeliStringArr(m))
                                                        If m <> strSplitDeliStringArr.Length - 1 Then
                                                            strSplitDeliString = strSplitDeli.Split(New Char() {Chr(62)})
                                                            If strSplitDeliString.Length > 1 Then
                                                                For n = 0 To strSplitDeliString.Length - 2
                                                                    If strSplitDeliString(n).Substring(1).Equals("13,10") Then
                                                                        MySendKeys(vbCr)
                                                                        MySendKeys(vbLf)
                                                                    ElseIf strSplitDeliString(n).Substring(1).Equals("2") Then
                                                                        SendSTXKey()
                                                                    ElseIf strSplitDeliString(n).Substring(1).Equals("3") Then
                                                                        SendETXKey()
                                                                    Else
                                                                        MySendKeys(Chr(CInt(strSplitDeliString(n).Substring(1))))
                                                                    End If
                                                                Next
                                                            End If
                                                        End If
                                                    Next
                                                End If

                                            Else
                                                'end of split
                                                MySendKeys(strBsb.ToUpper())
                                            End If
                                        End If
                                    Next
                                    ' Send BSB
                                ElseIf strFinalFormat(j).ToLower.Equals("accno") Then
                                    ' The account number follows the same split-or-send rules,
                                    ' using its own "<accno>" entry.
                                    For Each fv In clsGlobal.g_strFieldsFormatArr
                                        If (fv.Name.ToLower.Equals("<accno>")) Then
                                            If fv.IsSplit Then

                                                Dim strSplitDeliStringArr() As String = strAccNo.Split(New Char() {Chr(fv.SplitDelimeter).ToString()})
                                                'If delimter is present then
                                                If strSplitDeliStringArr IsNot Nothing AndAlso strSplitDeliStringArr.Length > 0 Then
                                                    'Applays the corresponding split formats and sends thesplit strings
                                                    strSplitDeli = fv.FormatsBetweenSplits.Replace(" ", "")
                                                    For q = 0 To strSplitDeliStringArr.Length - 1
                                                        MySendKeys(strSplitDeliStringArr(q))
                                                        If q <> strSplitDeliStringArr.Length - 1 Then
                                                            strSplitDeliString = strSplitDeli.Split(New Char() {Chr(62)})
                                                            If strSplitDeliString.Length > 1 Then
                                                                For r = 0 To strSplitDeliString.Length - 2
                                                                    If strSplitDeliString(r).Substring(1).Equals("13,10") Then
                                                                        MySendKeys(vbCr)
                                                                        MySendKeys(vbLf)
                                                                    ElseIf strSplitDeliString(r).Substring(1).Equals("2") Then
                                                                        SendSTXKey()
                                                                    ElseIf strSplitDeliString(r).Substring(1).Equals("3") Then
                                                                        SendETXKey()
                                                                    Else
                                                                        MySendKeys(Chr(CInt(strSplitDeliString(r).Substring(1))))
                                                                    End If
                                                                Next
                                                            End If
                                                        End If
                                                    Next
                                                End If

                                            Else

                                                MySendKeys(strAccNo.ToUpper())
                                            End If
                                        End If
                                    Next
                                    ' Send Account No
                                ElseIf strFinalFormat(j).Equals("13,10") Then
                                    ' Outside the field names, the same control tokens as in the
                                    ' flat mode apply, and any other token goes to CInt as a
                                    ' character code.
                                    MySendKeys(vbCr)
                                    MySendKeys(vbLf)
                                ElseIf strFinalFormat(j).Equals("2") Then
                                    SendSTXKey()
                                ElseIf strFinalFormat(j).Equals("3") Then
                                    SendETXKey()
                                Else
                                    'Applay send format for special char as Ascii then send Ascii char
                                    MySendKeys(Chr(CInt(strFinalFormat(j))))
                                End If
                            Next
                        End If
                    Next
                End If
            End If
        Catch tae As ThreadAbortException
            ' Rethrown so that a thread abort stops sending at once instead of being logged as an
            ' ordinary error.
            Throw
        Catch ex As Exception
            ' Any keys sent before the failure have already been typed and cannot be withdrawn, so
            ' the target can receive partial output.
            clsGeneral.WriteToLogFile("SendScannedDataToKeyboard", ex.Message)
        End Try
    End Sub                                    'SendScannedCheckDataToKeyboard

#End Region

#Region " Keystrokes "

    ''' <summary>
    ''' Types the text into the active application. The characters SendKeys reads as commands are
    ''' put in braces, so that they are typed as they are.
    ''' </summary>
    Public Sub MySendKeys(ByVal strText As String)
        ' Each special character is wrapped in braces, so "a+b(1)" is sent as "a{+}b{(}1{)}".
        ' SendWait does not return until the target has processed the keys, which keeps successive
        ' calls in order.
        SendKeys.SendWait(Text.RegularExpressions.Regex.Replace(strText, "[+^%~(){}\[\]]", "{$0}"))
    End Sub

    ''' <summary>
    ''' Types the STX (start of text, code 2) control character.
    ''' </summary>
    Public Sub SendSTXKey()
        ' Code 2 is not in the escape set, so it passes through MySendKeys unchanged.
        MySendKeys(Chr(2))
    End Sub

    ''' <summary>
    ''' Types the ETX (end of text, code 3) control character.
    ''' </summary>
    Public Sub SendETXKey()
        MySendKeys(Chr(3))
    End Sub

#End Region
End Module
