' Drives the scanner through one pass of its feeders and turns each successful result into
' keyboard output and saved image files. GetScanData is the entry point: it either runs one
' combined scan or serves the manual feeder, the auto feeder until it is empty, the ID feeder and
' the stripe reader, in that order. The cheque, ID and combined routines follow the same pattern.
' Each picks a document preset from the image type and the colour support, adds endorsement
' settings where they apply, and raises and saves the scan number on success. Each then hands off
' to ProcessScannedImage, which parses cheque or stripe data into the module fields and then
' downloads, converts, overlays and saves the images.
Option Strict On
Option Explicit On
Option Infer On

Imports ValtatiaExcellaDriver

Module modScanning
    ''' <summary>
    ''' Results of the last parse, shared by the data step of ProcessScannedImage and its file
    ''' naming. Because they are module fields, each value stays until a later parse writes it.
    ''' </summary>
    Private m_strRawData As String = ""
    Private m_strCheqNo As String = ""
    Private m_strBSB As String = ""
    Private m_strAccNo As String = ""
    Private m_strTrack1 As String = ""
    Private m_strTrack2 As String = ""
    Private m_strTrack3 As String = ""
    Private m_strPanCardNum As String = ""

    ''' <summary>
    ''' Scans one cheque from the manual feeder. Unlike the auto and combined scans, it also sets
    ''' the font and style of both endorsements from the settings. The scan time is read once, so
    ''' the printed text, the image overlay and the file name all share it.
    ''' </summary>
    Private Sub PerformChequeManualScan()
        Dim dtScanTime As Date = Now
        Dim devCaps As DeviceCapabilities = g_dDevice.GetDeviceCapabilities()

        Dim dpProcess As DocumentProcess
        ' The TIF image type gives the mono TIFF preset. Otherwise the bitmap preset is colour
        ' when the device can scan in colour, and grey when it cannot.
        If clsGlobal.g_strImageType.Equals("TIF") Then
            dpProcess = DocumentProcess.MonoCheckTiffFrontAndBack
        ElseIf g_dDevice.DeviceSupportsColorScan Then
            dpProcess = DocumentProcess.ColorCheckBitmapFrontAndBack
        Else
            dpProcess = DocumentProcess.GrayCheckBitmapFrontAndBack
        End If
        dpProcess.Printing.Front.Message = GetChequePrintTextFront(dtScanTime)
        ' A false setting indexes 0 (Normal) and a true one indexes 1 (Large).
        dpProcess.Printing.Front.Font = (New PrintFont() {PrintFont.Normal, PrintFont.Large})(CType(IIf(Settings.ChequePrintingFrontLarge, 1, 0), Integer))
        ' The style setting must be exactly one of the three names, case included. Its position in
        ' the name list picks the enum at the same position, so "Bold" gives index 1 and
        ' PrintStyle.Bold.
        dpProcess.Printing.Front.Style = (New PrintStyle() {PrintStyle.Normal, PrintStyle.Bold, PrintStyle.Wide})(Array.IndexOf(New String() {"Normal", "Bold", "Wide"}, Settings.ChequePrintingFrontStyle))
        dpProcess.Printing.Back.Message = GetChequePrintTextBack(dtScanTime)
        dpProcess.Printing.Back.Font = (New PrintFont() {PrintFont.Normal, PrintFont.Large})(CType(IIf(Settings.ChequePrintingBackLarge, 1, 0), Integer))
        dpProcess.Printing.Back.Style = (New PrintStyle() {PrintStyle.Normal, PrintStyle.Bold, PrintStyle.Wide})(Array.IndexOf(New String() {"Normal", "Bold", "Wide"}, Settings.ChequePrintingBackStyle))

        ' A side is endorsed only when its setting is on and the device can print that side. The
        ' flags are OR-ed, so both sides can be requested together.
        If (Settings.ChequePrintingFrontOnCheque AndAlso (devCaps.Endorse = FrontBackCaps.FrontOnly Or devCaps.Endorse = FrontBackCaps.FrontAndBack)) Then
            dpProcess.Process.Endorse = dpProcess.Process.Endorse Or ProcessEndorse.Front
        End If

        If (Settings.ChequePrintingBackOnCheque AndAlso (devCaps.Endorse = FrontBackCaps.BackOnly Or devCaps.Endorse = FrontBackCaps.FrontAndBack)) Then
            dpProcess.Process.Endorse = dpProcess.Process.Endorse Or ProcessEndorse.Back
        End If

        dpProcess.Process.DocumentFeed = ProcessDocumentFeed.Manual
        ' Only a Success return counts the scan. The number is saved at once so it lasts past a
        ' restart, and it is raised before ProcessScannedImage so that file names built there see
        ' the new value.
        Dim prScanResult As ProcessResult = g_dDevice.ProcessDocument(dpProcess)
        If prScanResult.CommandStatus.ReturnCode = DeviceReturnCode.Success Then
            Settings.ScanNumber += 1
            Settings.SaveSettings()
            ProcessScannedImage(dpProcess, prScanResult, "CHECK", dtScanTime)
        End If
    End Sub

    ''' <summary>
    ''' Follows the manual scan's flow but takes the document from the auto feeder, and the
    ''' endorsements keep the preset's own font and style. GetScanData calls this repeatedly while
    ''' the auto feeder reports a document.
    ''' </summary>
    Private Sub PerformChequeAutoScan()
        Dim dtScanTime As Date = Now
        Dim devCaps As DeviceCapabilities = g_dDevice.GetDeviceCapabilities()

        Dim dpProcess As DocumentProcess
        If clsGlobal.g_strImageType.Equals("TIF") Then
            dpProcess = DocumentProcess.MonoCheckTiffFrontAndBack
        ElseIf g_dDevice.DeviceSupportsColorScan Then
            dpProcess = DocumentProcess.ColorCheckBitmapFrontAndBack
        Else
            dpProcess = DocumentProcess.GrayCheckBitmapFrontAndBack
        End If

        dpProcess.Printing.Front.Message = GetChequePrintTextFront(dtScanTime)
        dpProcess.Printing.Back.Message = GetChequePrintTextBack(dtScanTime)

        If (Settings.ChequePrintingFrontOnCheque AndAlso (devCaps.Endorse = FrontBackCaps.FrontOnly Or devCaps.Endorse = FrontBackCaps.FrontAndBack)) Then
            dpProcess.Process.Endorse = dpProcess.Process.Endorse Or ProcessEndorse.Front
        End If

        If (Settings.ChequePrintingBackOnCheque AndAlso (devCaps.Endorse = FrontBackCaps.BackOnly Or devCaps.Endorse = FrontBackCaps.FrontAndBack)) Then
            dpProcess.Process.Endorse = dpProcess.Process.Endorse Or ProcessEndorse.Back
        End If

        dpProcess.Process.DocumentFeed = ProcessDocumentFeed.Auto

        Dim prScanResult As ProcessResult = g_dDevice.ProcessDocument(dpProcess)
        If prScanResult.CommandStatus.ReturnCode = DeviceReturnCode.Success Then
            Settings.ScanNumber += 1
            Settings.SaveSettings()
            ProcessScannedImage(dpProcess, prScanResult, "CHECK", dtScanTime)
        End If
    End Sub

    ''' <summary>
    ''' Scans an ID card through the ID feeder, with no endorsement. Its image is named from the ID
    ''' card settings.
    ''' </summary>
    Private Sub PerformIDCardScan()
        Dim dtScanTime As Date = Now

        Dim dpProcess As DocumentProcess
        If clsGlobal.g_strImageType.Equals("TIF") Then
            dpProcess = DocumentProcess.MonoIDTiff
        ElseIf g_dDevice.DeviceSupportsColorScan Then
            dpProcess = DocumentProcess.ColorIDBitmap
        Else
            dpProcess = DocumentProcess.GrayIDBitmap
        End If

        dpProcess.Process.DocumentFeed = ProcessDocumentFeed.IDCard2

        Dim prScanResult As ProcessResult = g_dDevice.ProcessDocument(dpProcess)
        If prScanResult.CommandStatus.ReturnCode = DeviceReturnCode.Success Then
            Settings.ScanNumber += 1
            Settings.SaveSettings()
            ProcessScannedImage(dpProcess, prScanResult, "IDCARD", dtScanTime)
        End If
    End Sub

    ''' <summary>
    ''' Reads the magnetic stripe with a feed timeout of 2000. It records no scan time of its own
    ''' and leaves the scan number unchanged.
    ''' </summary>
    Private Sub PerformMSRScan()
        Dim dpProcess As DocumentProcess = DocumentProcess.MagStripe
        dpProcess.Process.DocumentFeedTimeout = 2000
        Dim prScanResult As ProcessResult = g_dDevice.ProcessDocument(dpProcess)
        If prScanResult.CommandStatus.ReturnCode = DeviceReturnCode.Success Then
            ProcessScannedImage(dpProcess, prScanResult, "MSR", Now)
        End If
    End Sub

    ''' <summary>
    ''' Scans whatever is presented in one combined pass, with cheque endorsements set as in the
    ''' auto scan. The response type reported by the device, not a fixed string, decides how
    ''' ProcessScannedImage treats the result.
    ''' </summary>
    Private Sub PerformAllScan()
        Dim dtScanTime As Date = Now
        Dim devCaps As DeviceCapabilities = g_dDevice.GetDeviceCapabilities()

        Dim dpProcess As DocumentProcess
        If clsGlobal.g_strImageType.Equals("TIF") Then
            dpProcess = DocumentProcess.MonoAllTiffFrontAndBack
        ElseIf g_dDevice.DeviceSupportsColorScan Then
            dpProcess = DocumentProcess.ColorAllBitmapFrontAndBack
        Else
            dpProcess = DocumentProcess.GreyAllBitmapFrontAndBack
        End If

        dpProcess.Printing.Front.Message = GetChequePrintTextFront(dtScanTime)
        dpProcess.Printing.Back.Message = GetChequePrintTextBack(dtScanTime)

        If (Settings.ChequePrintingFrontOnCheque AndAlso (devCaps.Endorse = FrontBackCaps.FrontOnly Or devCaps.Endorse = FrontBackCaps.FrontAndBack)) Then
            dpProcess.Process.Endorse = dpProcess.Process.Endorse Or ProcessEndorse.Front
        End If

        If (Settings.ChequePrintingBackOnCheque AndAlso (devCaps.Endorse = FrontBackCaps.BackOnly Or devCaps.Endorse = FrontBackCaps.FrontAndBack)) Then
            dpProcess.Process.Endorse = dpProcess.Process.Endorse Or ProcessEndorse.Back
        End If

        Dim prScanResult As ProcessResult = g_dDevice.ProcessDocument(dpProcess)
        If prScanResult.CommandStatus.ReturnCode = DeviceReturnCode.Success Then
            Settings.ScanNumber += 1
            Settings.SaveSettings()
            ProcessScannedImage(dpProcess, prScanResult, prScanResult.CommandStatus.ResponseType, dtScanTime)
        End If
    End Sub

    ''' <summary>
    ''' The data step runs first, then the image step. Only the "CHECK" and "MSR" types produce
    ''' keyboard output, and other types go straight to the images. Images are handled only when an
    ''' image path is set.
    ''' </summary>
    Private Sub ProcessScannedImage(ByVal dpProcess As DocumentProcess, ByVal prResult As ProcessResult, ByVal strResponseType As String, ByVal dDateTime As Date)
        If strResponseType = "CHECK" Then
            ' The cheque number, BSB and account number are trimmed for the keyboard output only.
            ' The untrimmed fields are used in the file name.
            If GetProcessedCheckScanData(prResult.DocInfo.MICRRaw, m_strRawData, m_strCheqNo, m_strBSB, m_strAccNo) Then
                SendScannedCheckDataToKeyboard(m_strRawData, m_strCheqNo.TrimEnd(), m_strBSB.TrimEnd(), m_strAccNo.TrimEnd())
            End If
        ElseIf strResponseType = "MSR" Then
            If GetProcessedMSRScanData(prResult.MSRInfo.TrackData1, prResult.MSRInfo.TrackData2, prResult.MSRInfo.TrackData3,
                    m_strPanCardNum, m_strTrack1, m_strTrack2, m_strTrack3) Then
                SendScannedMSRDataToKeyboard(m_strPanCardNum, m_strTrack1, m_strTrack2, m_strTrack3)
            End If
        End If

        If Not String.IsNullOrEmpty(clsGlobal.g_strImagePath) Then
            If prResult.ImagesInfo.NumImages > 0 Then
                ' A cheque saves every image it returned, so 2 images give indexes 0 and 1. Any
                ' other type saves only image 0.
                For imageIndex As Integer = 0 To CType(IIf(strResponseType = "CHECK", prResult.ImagesInfo.NumImages - 1, 0), Integer)
                    ' Images with no data are skipped.
                    If (prResult.ImagesInfo.Images(imageIndex).ImageSize > 0) Then

                        Dim strFileName As String = Nothing
                        ' Cheques are named from the image settings and everything else from the
                        ' ID card settings. When the needed path is empty the name stays Nothing
                        ' and that image is not saved.
                        If strResponseType = "CHECK" Then
                            If Not String.IsNullOrEmpty(clsGlobal.g_strImagePath) Then
                                strFileName = GetChequeFileName(dpProcess.Images.Images(imageIndex).Side, dDateTime, m_strCheqNo, m_strBSB, m_strAccNo)
                            End If
                        Else
                            If Not String.IsNullOrEmpty(Settings.IDCardSavePath) Then
                                strFileName = GetIDCardFileName(dpProcess.Images.Images(imageIndex).Side, dDateTime)
                            End If
                        End If

                        If (strFileName IsNot Nothing) Then
                            ' The downloaded bytes are decoded and then redrawn onto a new 24-bit
                            ' RGB bitmap of the same size. GDI+ cannot create a Graphics on an
                            ' indexed pixel format such as 1-bit mono, so this copy is what makes
                            ' the text overlay possible. It also fixes the pixel format of the
                            ' saved file.
                            Using imageStream As New IO.MemoryStream(g_dDevice.DownloadImage(imageIndex, prResult))
                                Dim dScannedImage As New Drawing.Bitmap(imageStream)
                                Dim dConvertedImage As New Drawing.Bitmap(dScannedImage.Width, dScannedImage.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)

                                Using dGraphicsImage As Drawing.Graphics = Drawing.Graphics.FromImage(dConvertedImage)
                                    dGraphicsImage.DrawImageUnscaledAndClipped(dScannedImage, New Drawing.Rectangle(0, 0, dScannedImage.Width, dScannedImage.Height))

                                    If strResponseType = "CHECK" Then
                                        ' The overlays on the saved image mirror the text endorsed
                                        ' on paper, and each side is gated by its own on-image
                                        ' setting.
                                        Select Case dpProcess.Images.Images(imageIndex).Side
                                            Case ImageSide.Front
                                                If Settings.ChequePrintingFrontOnImage Then
                                                    ' Wide style is imitated by stretching the x axis by
                                                    ' 2, so x positions are divided by the same scale to
                                                    ' land at the intended pixel. Normal font draws at
                                                    ' size 17 and Large at 27.
                                                    Dim intScale As Integer = CType(IIf(dpProcess.Printing.Front.Style = PrintStyle.Wide, 2, 1), Integer) 'Wide length of 50mm and max double width
                                                    Dim objFont As New Drawing.Font(Drawing.FontFamily.GenericMonospace, CType(IIf(dpProcess.Printing.Front.Font = PrintFont.Normal, 17, 27), Single), DirectCast(IIf(dpProcess.Printing.Front.Style = PrintStyle.Bold, Drawing.FontStyle.Bold, Drawing.FontStyle.Regular), System.Drawing.FontStyle))
                                                    dGraphicsImage.Transform = New Drawing.Drawing2D.Matrix(intScale, 0, 0, 1, 0, 0)
                                                    ' The front text is laid out right to left from a
                                                    ' point 50 pixels in from the right edge, at a
                                                    ' quarter of the free height. For a 1200-pixel-wide
                                                    ' image in Wide style, x is (1200 - 50) / 2 = 575,
                                                    ' which the transform maps back to pixel 1150.
                                                    dGraphicsImage.DrawString(dpProcess.Printing.Front.Message, objFont, Drawing.Brushes.Black, CType((((dScannedImage.Width - 50) / intScale)), Single), CType(((dScannedImage.Height - objFont.Height) / 4), Single), New Drawing.StringFormat(Drawing.StringFormatFlags.DirectionRightToLeft Or Drawing.StringFormatFlags.NoWrap Or Drawing.StringFormatFlags.NoClip))
                                                End If
                                            Case ImageSide.Back
                                                If Settings.ChequePrintingBackOnImage Then
                                                    Dim intScale As Integer = CType(IIf(dpProcess.Printing.Back.Style = PrintStyle.Wide, 2, 1), Integer) 'Wide length of 50mm and max double width
                                                    Dim objFont As New Drawing.Font(Drawing.FontFamily.GenericMonospace, CType(IIf(dpProcess.Printing.Back.Font = PrintFont.Normal, 17, 27), Single), DirectCast(IIf(dpProcess.Printing.Back.Style = PrintStyle.Bold, Drawing.FontStyle.Bold, Drawing.FontStyle.Regular), System.Drawing.FontStyle))
                                                    dGraphicsImage.Transform = New Drawing.Drawing2D.Matrix(intScale, 0, 0, 1, 0, 0)
                                                    ' The back text starts 50 pixels from the left edge.
                                                    ' It is vertically centred, because (Height - font
                                                    ' height) / 2 is the top of a centred line.
                                                    dGraphicsImage.DrawString(dpProcess.Printing.Back.Message, objFont, Drawing.Brushes.Black, CType((50 / intScale), Single), CType(((dScannedImage.Height - objFont.Height) / 2), Single), New Drawing.StringFormat(Drawing.StringFormatFlags.NoWrap Or Drawing.StringFormatFlags.NoClip))
                                                End If
                                        End Select
                                    End If
                                End Using

                                ' The preset's file type picks both the extension and the encoder.
                                ' A type outside these three is not saved.
                                Select Case dpProcess.Images.Images(imageIndex).FileType
                                    Case ImageFileType.Bmp
                                        dConvertedImage.Save(String.Format("{0}.bmp", strFileName), System.Drawing.Imaging.ImageFormat.Bmp)
                                    Case ImageFileType.Jpg
                                        dConvertedImage.Save(String.Format("{0}.jpg", strFileName), System.Drawing.Imaging.ImageFormat.Jpeg)
                                    Case ImageFileType.Tif
                                        dConvertedImage.Save(String.Format("{0}.tif", strFileName), System.Drawing.Imaging.ImageFormat.Tiff)
                                End Select
                                dConvertedImage.Dispose()
                                dScannedImage.Dispose()
                            End Using
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' The endorsement text of each side, with the variables of the cheque printing settings filled
    ''' in. %n is the number this cheque gets once it is scanned.
    ''' </summary>
    Private Function GetChequePrintTextFront(ByVal dtScanTime As Date) As String
        ' The number is ScanNumber + 1 because the text is built before the scan and the counter
        ' rises only after the scan succeeds. For example, with 41 saved the cheque prints 42, and
        ' ScanNumber then becomes 42.
        Return ReplaceVariables(Settings.ChequePrintingFrontText, dtScanTime, Settings.ChequePrintingDateFormat, Settings.ChequePrintingTimeFormat, Settings.ScanNumber + 1)
    End Function

    Private Function GetChequePrintTextBack(ByVal dtScanTime As Date) As String
        Return ReplaceVariables(Settings.ChequePrintingBackText, dtScanTime, Settings.ChequePrintingDateFormat, Settings.ChequePrintingTimeFormat, Settings.ScanNumber + 1)
    End Function

    ''' <summary>
    ''' %d and %t become the date and time in the given formats, %n the number and %% a single %.
    ''' </summary>
    Private Function ReplaceVariables(ByVal strText As String, ByVal dDateTime As Date, ByVal strDateFormat As String, ByVal strTimeFormat As String, ByVal intNumber As Integer) As String
        ' One regex pass replaces each two-character token from left to right, so "%%d" gives a
        ' literal "%d" rather than a date. Tokens outside the set, such as "%x", are not matched
        ' and stay as they are. For example, "No %n" with 42 gives "No 42".
        Dim dicValues As New Dictionary(Of String, String) From {{"%d", dDateTime.ToString(strDateFormat)}, {"%t", dDateTime.ToString(strTimeFormat)}, {"%n", intNumber.ToString()}, {"%%", "%"}}
        Return Text.RegularExpressions.Regex.Replace(strText, "%[dtn%]", Function(m As Text.RegularExpressions.Match) dicValues(m.Value))
    End Function

    ''' <summary>
    ''' The image file name without its extension, as the image settings give it: folder and name,
    ''' then the date, time, cheque no, BSB and account no where those are added, then the suffix of
    ''' the side. Path.Combine is used because the image is saved by GDI+, which takes the path as
    ''' it is.
    ''' </summary>
    Private Function GetChequeFileName(ByVal isSide As ImageSide, ByVal dDateTime As Date, ByVal strCheqNo As String, ByVal strBSB As String, ByVal strAccNo As String) As String
        ' Date and time are added only when the display name mentions them, always in the fixed
        ' yyyyMMdd and HHmmss forms. Each number part is added only when its flag is exactly 1.
        ' For example, base "scan" with the cheque and account flags set, cheque "123" and account
        ' "456", gives "scan_123_456" followed by the side suffix.
        Dim strFileName As String = clsGlobal.g_strImageFileName
        If clsGlobal.g_strImageFileNameForDisplay.Contains("[Date") Then strFileName &= "_" & dDateTime.ToString("yyyyMMdd")
        If clsGlobal.g_strImageFileNameForDisplay.Contains("[Time") Then strFileName &= "_" & dDateTime.ToString("HHmmss")
        If clsGlobal.g_intImageAddChequeNo = 1 Then strFileName &= "_" & strCheqNo
        If clsGlobal.g_intImageAddBsbNo = 1 Then strFileName &= "_" & strBSB
        If clsGlobal.g_intImageAddAccNo = 1 Then strFileName &= "_" & strAccNo
        If isSide = ImageSide.Front Then
            strFileName &= clsGlobal.g_strFrontImageSuffix
        Else
            strFileName &= clsGlobal.g_strBackImageSuffix
        End If
        Return IO.Path.Combine(clsGlobal.g_strImagePath, strFileName)
    End Function

    ''' <summary>
    ''' The ID card image file name without its extension: IDCardSavePath and IDCardFileName with
    ''' its variables filled in. An ID card has one side, so the side does not change the name.
    ''' </summary>
    Private Function GetIDCardFileName(ByVal isSide As ImageSide, ByVal dDateTime As Date) As String
        ' ScanNumber is read without + 1 because the successful scan has already raised it by the
        ' time images are saved. %n is therefore the number of this scan.
        Return IO.Path.Combine(Settings.IDCardSavePath, ReplaceVariables(Settings.IDCardFileName, dDateTime, Settings.IDCardDateFormat, Settings.IDCardTimeFormat, Settings.ScanNumber))
    End Function

    ''' <summary>
    ''' Public entry point for one scan pass. A device with a combined mode gets a single
    ''' PerformAllScan. Otherwise the feeders are served in a fixed order: the manual feeder once,
    ''' the auto feeder in a loop, then the ID feeder and the stripe reader.
    ''' </summary>
    Public Sub GetScanData()
        If (g_dDevice.DeviceSupportsAllMode()) Then
            PerformAllScan()
        Else
            Dim dStatus As DeviceStatus = g_dDevice.GetDeviceStatus()

            If dStatus.ManualFeeder = FeederState.DocumentAvailable Then
                PerformChequeManualScan()
            End If
            ' The status is read again after each auto scan, so the loop ends once the feeder is
            ' empty. The ID check below reuses the last status that was read.
            While dStatus.AutoFeeder = FeederState.DocumentAvailable
                PerformChequeAutoScan()
                dStatus = g_dDevice.GetDeviceStatus()
            End While
            If dStatus.IDFeeder = FeederState.DocumentAvailable Then
                PerformIDCardScan()
            End If
            ' The stripe reader is tried on every pass where the device supports it, whether or
            ' not a card is present. Only a Success result is processed.
            If g_dDevice.DeviceSupportsMSR Then
                PerformMSRScan()
            End If
        End If
    End Sub
End Module
