Option Strict On
Option Explicit On

Imports System.IO

''' <summary>
''' The log file, and the loading of the format files that the settings dialog saves. Each loader
''' creates its default file where none exists.
''' </summary>
Module clsGeneral
    Private ReadOnly m_objLogLock As New Object

    ''' <summary>
    ''' Appends a time-stamped line to ExcellaWedge.log in the application folder. A failure to
    ''' write is ignored, since this is called from error handlers.
    ''' </summary>
    Public Sub WriteToLogFile(ByVal strSource As String, ByVal strMessage As String)
        Try
            SyncLock m_objLogLock
                File.AppendAllText(g_strApplicationPath & "\ExcellaWedge.log", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strSource & ": " & strMessage & vbCrLf)
            End SyncLock
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the name of the cheque format in use from FormatInUse.imagesafe into
    ''' g_strFormatFilePath. Without that file, the custom design is recorded as in use.
    ''' </summary>
    Public Sub GetFormatFilePathInUse()
        g_strFormatFilePath = GetFilePathInUse(g_strPredefinedFormatPath, g_strFormatFilePathInUse)
    End Sub

    ''' <summary>
    ''' Same as GetFormatFilePathInUse, for the card reader format in g_strMSRFormatFilePath.
    ''' </summary>
    Public Sub GetMSRFormatFilePathInUse()
        g_strMSRFormatFilePath = GetFilePathInUse(g_strPredefinedMSRFormatPath, g_strMSRFormatFilePathInUse)
    End Sub

    Private Function GetFilePathInUse(ByVal strFolder As String, ByVal strInUseFile As String) As String
        Directory.CreateDirectory(strFolder)
        If Not File.Exists(strInUseFile) Then
            File.WriteAllText(strInUseFile, "Format.imagesafe" & vbCrLf)
        End If
        Return strFolder & "\" & File.ReadAllLines(strInUseFile)(0).Trim()
    End Function

    ''' <summary>
    ''' Loads a cheque format file as SaveFormatToFile writes it: the final format on the first
    ''' line, then one field a line with its 16 comma-separated values. The last value, the formats
    ''' between splits, may itself hold commas, as in &lt;13,10&gt;.
    ''' </summary>
    Public Sub LoadFormat(ByVal strFormatFilePath As String)
        If Not File.Exists(strFormatFilePath) Then
            ' The default layout types each field followed by a tab, and a carriage return at
            ' the end; the MICR markers and spaces are removed from each field.
            File.WriteAllLines(strFormatFilePath, New String() {"<CHEQNO><9> <BSB><9> <ACCNO><13>",
                "<CHEQNO>,999,False,0,32,0,False,True,False,True,False,32,32,False,45,<9>",
                "<BSB>,999,False,0,32,0,False,True,False,True,False,32,32,False,45,<9>",
                "<ACCNO>,999,False,0,32,0,False,True,False,True,False,32,32,False,45,<9>"})
        End If

        Dim strLines() As String = File.ReadAllLines(strFormatFilePath)
        g_strFinalFormat = ""
        g_strFieldsFormatArr.Clear()
        If strLines.Length > 0 Then g_strFinalFormat = strLines(0)

        For i As Integer = 1 To strLines.Length - 1
            Dim v() As String = strLines(i).Split(","c)
            If v.Length >= 16 Then
                g_strFieldsFormatArr.Add(New clsField(v(0), CInt(v(1)), CBool(v(2)), CInt(v(3)), CShort(v(4)), CInt(v(5)),
                    CBool(v(6)), CBool(v(7)), CBool(v(8)), CBool(v(9)), CBool(v(10)), CShort(v(11)), CShort(v(12)),
                    CBool(v(13)), CShort(v(14)), String.Join(",", v, 15, v.Length - 15), False))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes from the final format the space-separated group holding each field, or "" for a
    ''' field that is not in it.
    ''' </summary>
    Public Sub GetIndividualFormats()
        g_strChequeNoFormat = ""
        g_strBSBFormat = ""
        g_strAccNoFormat = ""
        For Each strGroup As String In g_strFinalFormat.Split(" "c)
            If strGroup.ToUpper.Contains("<CHEQNO>") Then g_strChequeNoFormat = strGroup
            If strGroup.ToUpper.Contains("<BSB>") Then g_strBSBFormat = strGroup
            If strGroup.ToUpper.Contains("<ACCNO>") Then g_strAccNoFormat = strGroup
        Next
    End Sub

    ''' <summary>
    ''' Loads the image settings as SaveImageSettingToFile writes them: path, file name, add date,
    ''' add time, type, add cheque no, add BSB, add account no, front suffix, back suffix. By
    ''' default no image folder is set, so no cheque image is saved until one is chosen.
    ''' </summary>
    Public Sub LoadImageFileSetting()
        If Not File.Exists(g_strImageSettingFilePath) Then
            File.WriteAllText(g_strImageSettingFilePath, "|Cheque|True|True|JPG|0|0|0|_Front|_Back" & vbCrLf)
        End If

        Dim v() As String = File.ReadAllLines(g_strImageSettingFilePath)(0).Split("|"c)
        g_strImagePath = v(0)
        g_strImageFileName = v(1)
        g_strImageFileNameForDisplay = ImageFileNameForDisplay(v(1), CBool(v(2)), CBool(v(3)))
        g_strImageType = v(4)
        g_intImageAddChequeNo = CInt(v(5))
        g_intImageAddBsbNo = CInt(v(6))
        g_intImageAddAccNo = CInt(v(7))
        g_strFrontImageSuffix = v(8)
        g_strBackImageSuffix = v(9)
    End Sub

    ''' <summary>
    ''' The image file name for display: the name, with [Date] and [Time] where those are added.
    ''' </summary>
    Public Function ImageFileNameForDisplay(ByVal strName As String, ByVal blnAddDate As Boolean, ByVal blnAddTime As Boolean) As String
        Return strName & CStr(IIf(blnAddDate, "[Date]", "")) & CStr(IIf(blnAddTime, "[Time]", ""))
    End Function

    ''' <summary>
    ''' Loads a card reader format: one line of eleven True/False values in the order of the
    ''' clsMSR constructor. The default file holds the clsMSR defaults.
    ''' </summary>
    Public Sub LoadMSRFormat(ByVal strMSRFormatFilePath As String)
        If Not File.Exists(strMSRFormatFilePath) Then
            SaveMSRFormat(New clsMSR, strMSRFormatFilePath)
        End If

        Dim v() As Boolean = Array.ConvertAll(File.ReadAllLines(strMSRFormatFilePath)(0).Split("|"c), AddressOf Boolean.Parse)
        g_objMSR = New clsMSR(v(0), v(1), v(2), v(3), v(4), v(5), v(6), v(7), v(8), v(9), v(10))
    End Sub

    Public Sub SaveMSRFormat(ByVal objMSR As clsMSR, ByVal strMSRFormatFilePath As String)
        File.WriteAllText(strMSRFormatFilePath, String.Join("|", New Boolean() {objMSR.IsTrack1, objMSR.IsTrack2, objMSR.IsTrack3,
            objMSR.IsAddCR, objMSR.IsRemoveLeadSen, objMSR.IsRemoveEndSen, objMSR.IsReadCardNumOnly, objMSR.IsRemoveBIN,
            objMSR.IsAddSTX, objMSR.IsAddETX, objMSR.IsMsgSingle}) & vbCrLf)
    End Sub

    ''' <summary>
    ''' Converts the text of a settings box to a number, or -1 when it is not a whole number, so
    ''' that the range checks refuse it.
    ''' </summary>
    Public Function ConvertToInteger(ByVal strValue As String) As Integer
        Dim intValue As Integer
        If Integer.TryParse(strValue, intValue) Then Return intValue
        Return -1
    End Function

End Module
