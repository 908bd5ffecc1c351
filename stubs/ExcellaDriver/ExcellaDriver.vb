' Imitates the scanner driver's device interface by reading and deleting files in a device folder,
' so its code proves nothing about the real driver. GetDevice or GetNetworkDevice builds a Device
' from a folder name, and every call that touches the device checks that the folder still exists.
' OpenDevice must come before ProcessDocument, which otherwise throws ExcellaException. A
' DocumentProcess preset picks the feeder through the position of its DocumentFeed value in the
' feeder table, and the image sides to return. ProcessDocument fills a ProcessResult whose
' ImageData keeps one byte array per requested image, in request order, and DownloadImage returns
' these by index. A side with no file gives an empty array. An empty feeder gives a result still
' marked NoDocument with no images.
Option Strict On
Option Explicit On

' STAND-IN for the scanner's vendor driver (namespace ValtatiaExcellaDriver), which drives a
' device that cannot be had here. It holds only the members that ExcellaWedge calls, and serves
' the devices found in the folder named by the environment variable EXCELLA_DEVICES:
'
'   <EXCELLA_DEVICES>\<name>\        one connected device; a network device's folder is its host
'       serial                        its serial number (else the folder name is the serial)
'       capabilities                  the words it has, of AllMode ColorScan ID MSR EndorseFront EndorseBack
'       manual\  auto\                cheques waiting in that feeder: NAME.txt holds the MICR line,
'                                     NAME.front.* and NAME.back.* are the images of its sides
'       id\                           ID cards waiting: one image file each
'       msr\                          card swipes waiting: NAME.txt with up to three track lines
'       endorsements.txt              written: each endorsement printed, as "Front: text" or "Back: text"
'
' ProcessDocument takes the oldest document of the feeder the process selects (any feeder in
' all-in-one mode) and deletes its files. A device whose folder is gone throws ExcellaException.

Namespace ValtatiaExcellaDriver

    Public Class ExcellaException
        Inherits Exception

        Public Sub New(ByVal strMessage As String)
            MyBase.New(strMessage)
        End Sub
    End Class

    Public Enum DeviceReturnCode
        Success
        NoDocument
    End Enum

    Public Enum FeederState
        Empty
        DocumentAvailable
    End Enum

    Public Enum FrontBackCaps
        None
        FrontOnly
        BackOnly
        FrontAndBack
    End Enum

    <Flags()> Public Enum ProcessEndorse
        None = 0
        Front = 1
        Back = 2
    End Enum

    Public Enum ProcessDocumentFeed
        Manual
        Auto
        IDCard2
        MagStripe
        All
    End Enum

    Public Enum PrintFont
        Normal
        Large
    End Enum

    Public Enum PrintStyle
        Normal
        Bold
        Wide
    End Enum

    Public Enum ImageSide
        Front
        Back
    End Enum

    Public Enum ImageFileType
        Bmp
        Jpg
        Tif
    End Enum

    Public Class DeviceCapabilities
        Public Endorse As FrontBackCaps
    End Class

    Public Class DeviceStatus
        Public ManualFeeder As FeederState
        Public AutoFeeder As FeederState
        Public IDFeeder As FeederState
    End Class

    ''' <summary>
    ''' What to do with the next document: its endorsements, the feeder, and the images to return.
    ''' Each preset property gives a new object, so a caller may change it.
    ''' </summary>
    Public Class DocumentProcess
        Public Class PrintSide
            Public Message As String = ""
            Public Font As PrintFont
            Public Style As PrintStyle
        End Class

        Public Class PrintSettings
            Public ReadOnly Front As New PrintSide
            Public ReadOnly Back As New PrintSide
        End Class

        Public Class ProcessSettings
            Public Endorse As ProcessEndorse
            Public DocumentFeed As ProcessDocumentFeed
            Public DocumentFeedTimeout As Integer
        End Class

        Public Class ImageSetting
            Public Side As ImageSide
            Public FileType As ImageFileType
        End Class

        Public Class ImageSettings
            Public Images() As ImageSetting
        End Class

        Public ReadOnly Printing As New PrintSettings
        Public ReadOnly Process As New ProcessSettings
        Public ReadOnly Images As New ImageSettings

        Private Shared Function Preset(ByVal pdfFeed As ProcessDocumentFeed, ByVal iftFileType As ImageFileType, ByVal ParamArray isSides() As ImageSide) As DocumentProcess
            Dim dpProcess As New DocumentProcess
            dpProcess.Process.DocumentFeed = pdfFeed
            dpProcess.Images.Images = Array.ConvertAll(isSides, Function(isSide) New ImageSetting With {.Side = isSide, .FileType = iftFileType})
            Return dpProcess
        End Function

        Public Shared ReadOnly Property MonoCheckTiffFrontAndBack As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.Manual, ImageFileType.Tif, ImageSide.Front, ImageSide.Back)
            End Get
        End Property

        Public Shared ReadOnly Property ColorCheckBitmapFrontAndBack As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.Manual, ImageFileType.Jpg, ImageSide.Front, ImageSide.Back)
            End Get
        End Property

        Public Shared ReadOnly Property GrayCheckBitmapFrontAndBack As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.Manual, ImageFileType.Jpg, ImageSide.Front, ImageSide.Back)
            End Get
        End Property

        Public Shared ReadOnly Property MonoIDTiff As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.IDCard2, ImageFileType.Tif, ImageSide.Front)
            End Get
        End Property

        Public Shared ReadOnly Property ColorIDBitmap As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.IDCard2, ImageFileType.Jpg, ImageSide.Front)
            End Get
        End Property

        Public Shared ReadOnly Property GrayIDBitmap As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.IDCard2, ImageFileType.Jpg, ImageSide.Front)
            End Get
        End Property

        Public Shared ReadOnly Property MagStripe As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.MagStripe, ImageFileType.Jpg)
            End Get
        End Property

        Public Shared ReadOnly Property MonoAllTiffFrontAndBack As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.All, ImageFileType.Tif, ImageSide.Front, ImageSide.Back)
            End Get
        End Property

        Public Shared ReadOnly Property ColorAllBitmapFrontAndBack As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.All, ImageFileType.Jpg, ImageSide.Front, ImageSide.Back)
            End Get
        End Property

        Public Shared ReadOnly Property GreyAllBitmapFrontAndBack As DocumentProcess
            Get
                Return Preset(ProcessDocumentFeed.All, ImageFileType.Jpg, ImageSide.Front, ImageSide.Back)
            End Get
        End Property
    End Class

    Public Class ProcessResult
        Public Class CommandStatusInfo
            Public ReturnCode As DeviceReturnCode = DeviceReturnCode.NoDocument
            Public ResponseType As String = ""
        End Class

        Public Class DocInfoData
            Public MICRRaw As String = ""
        End Class

        Public Class MSRInfoData
            Public TrackData1 As String = ""
            Public TrackData2 As String = ""
            Public TrackData3 As String = ""
        End Class

        Public Class ImageInfo
            Public ImageSize As Integer
        End Class

        Public Class ImagesInfoData
            Public Images() As ImageInfo = {}

            Public ReadOnly Property NumImages As Integer
                Get
                    Return Images.Length
                End Get
            End Property
        End Class

        Public ReadOnly CommandStatus As New CommandStatusInfo
        Public ReadOnly DocInfo As New DocInfoData
        Public ReadOnly MSRInfo As New MSRInfoData
        Public ReadOnly ImagesInfo As New ImagesInfoData
        Friend ImageData As New List(Of Byte())
    End Class

    Public Class Device
        Implements IDisposable

        Private ReadOnly m_strFolder As String
        Private m_blnOpen As Boolean

        Public Shared Property DriverTimeout As UInteger = 10000

        Private Sub New(ByVal strFolder As String)
            m_strFolder = strFolder
        End Sub

        Private Shared ReadOnly Property DevicesFolder As String
            Get
                Return If(Environment.GetEnvironmentVariable("EXCELLA_DEVICES"), "")
            End Get
        End Property

        Public Shared Sub ReloadDriver()
        End Sub

        Public Shared Function EnumDevices() As List(Of String)
            If DevicesFolder = "" OrElse Not Directory.Exists(DevicesFolder) Then Return New List(Of String)
            Return Directory.GetDirectories(DevicesFolder).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s, StringComparer.Ordinal).ToList()
        End Function

        Public Shared Function GetDevice(ByVal strName As String) As Device
            Return New Device(Path.Combine(DevicesFolder, strName))
        End Function

        Public Shared Function GetNetworkDevice(ByVal uriAddress As Uri) As Device
            Return New Device(Path.Combine(DevicesFolder, uriAddress.Host))
        End Function

        Private Sub CheckConnected()
            If Not Directory.Exists(m_strFolder) Then Throw New ExcellaException("Device is not connected.")
        End Sub

        Public Sub OpenDevice()
            CheckConnected()
            m_blnOpen = True
        End Sub

        Public Sub CloseDevice()
            CheckConnected()
            m_blnOpen = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            m_blnOpen = False
        End Sub

        Public ReadOnly Property DeviceSerial As String
            Get
                CheckConnected()
                Dim strFile As String = Path.Combine(m_strFolder, "serial")
                Return If(File.Exists(strFile), File.ReadAllText(strFile).Trim(), Path.GetFileName(m_strFolder))
            End Get
        End Property

        Private Function Has(ByVal strCapability As String) As Boolean
            CheckConnected()
            Dim strFile As String = Path.Combine(m_strFolder, "capabilities")
            If Not File.Exists(strFile) Then Return False
            Return File.ReadAllText(strFile).Split(New Char() {" "c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab, ","c}, StringSplitOptions.RemoveEmptyEntries).Contains(strCapability, StringComparer.OrdinalIgnoreCase)
        End Function

        Public ReadOnly Property DeviceSupportsAllMode As Boolean
            Get
                Return Has("AllMode")
            End Get
        End Property

        Public ReadOnly Property DeviceSupportsColorScan As Boolean
            Get
                Return Has("ColorScan")
            End Get
        End Property

        Public ReadOnly Property DeviceSupportsID As Boolean
            Get
                Return Has("ID")
            End Get
        End Property

        Public ReadOnly Property DeviceSupportsMSR As Boolean
            Get
                Return Has("MSR")
            End Get
        End Property

        Public Function GetDeviceCapabilities() As DeviceCapabilities
            Dim fbcEndorse() As FrontBackCaps = {FrontBackCaps.None, FrontBackCaps.FrontOnly, FrontBackCaps.BackOnly, FrontBackCaps.FrontAndBack}
            Return New DeviceCapabilities With {.Endorse = fbcEndorse(CInt(IIf(Has("EndorseFront"), 1, 0)) + CInt(IIf(Has("EndorseBack"), 2, 0)))}
        End Function

        ''' <summary>
        ''' The documents waiting in the given feeders, oldest first.
        ''' </summary>
        Private Function Waiting(ByVal ParamArray strFeeders() As String) As List(Of FileInfo)
            CheckConnected()
            Dim lstDocuments As New List(Of FileInfo)
            For Each strFeeder As String In strFeeders
                Dim diFeeder As New DirectoryInfo(Path.Combine(m_strFolder, strFeeder))
                If diFeeder.Exists Then lstDocuments.AddRange(diFeeder.GetFiles(If(strFeeder = "id", "*", "*.txt")))
            Next
            Return lstDocuments.OrderBy(Function(f) f.LastWriteTimeUtc).ThenBy(Function(f) f.Name, StringComparer.Ordinal).ToList()
        End Function

        Public Function GetDeviceStatus() As DeviceStatus
            Dim fsState() As FeederState = {FeederState.Empty, FeederState.DocumentAvailable}
            Return New DeviceStatus With {.ManualFeeder = fsState(Math.Min(Waiting("manual").Count, 1)),
                                          .AutoFeeder = fsState(Math.Min(Waiting("auto").Count, 1)),
                                          .IDFeeder = fsState(Math.Min(Waiting("id").Count, 1))}
        End Function

        Public Function ProcessDocument(ByVal dpProcess As DocumentProcess) As ProcessResult
            CheckConnected()
            If Not m_blnOpen Then Throw New ExcellaException("Device is not open.")

            Dim strFeeders()() As String = {New String() {"manual"}, New String() {"auto"}, New String() {"id"}, New String() {"msr"}, New String() {"manual", "auto", "id", "msr"}}
            Dim prResult As New ProcessResult
            Dim fiDocument As FileInfo = Waiting(strFeeders(CInt(dpProcess.Process.DocumentFeed))).FirstOrDefault()
            If fiDocument Is Nothing Then Return prResult

            Dim lstConsumed As New List(Of String) From {fiDocument.FullName}
            Dim strBase As String = Path.GetFileNameWithoutExtension(fiDocument.Name)
            Select Case fiDocument.Directory.Name
                Case "id"
                    prResult.CommandStatus.ResponseType = "IDCARD"
                Case "msr"
                    prResult.CommandStatus.ResponseType = "MSR"
                    Dim strTracks As List(Of String) = File.ReadAllLines(fiDocument.FullName).ToList()
                    strTracks.AddRange({"", "", ""})
                    prResult.MSRInfo.TrackData1 = strTracks(0)
                    prResult.MSRInfo.TrackData2 = strTracks(1)
                    prResult.MSRInfo.TrackData3 = strTracks(2)
                Case Else
                    prResult.CommandStatus.ResponseType = "CHECK"
                    prResult.DocInfo.MICRRaw = File.ReadAllText(fiDocument.FullName).Trim(ControlChars.Cr, ControlChars.Lf)
                    For Each pe As ProcessEndorse In {ProcessEndorse.Front, ProcessEndorse.Back}
                        If (dpProcess.Process.Endorse And pe) = pe Then
                            Dim psSide As DocumentProcess.PrintSide = If(pe = ProcessEndorse.Front, dpProcess.Printing.Front, dpProcess.Printing.Back)
                            File.AppendAllText(Path.Combine(m_strFolder, "endorsements.txt"), pe.ToString() & ": " & psSide.Message & Environment.NewLine)
                        End If
                    Next
            End Select

            ' Each requested image is the file of its side; an ID card is the document itself and
            ' has no back.
            Dim lstImages As New List(Of ProcessResult.ImageInfo)
            For Each isImage As DocumentProcess.ImageSetting In dpProcess.Images.Images
                Dim bytImage As Byte() = {}
                If prResult.CommandStatus.ResponseType = "IDCARD" Then
                    If isImage.Side = ImageSide.Front Then bytImage = File.ReadAllBytes(fiDocument.FullName)
                ElseIf prResult.CommandStatus.ResponseType = "CHECK" Then
                    For Each strImage As String In Directory.GetFiles(fiDocument.DirectoryName, strBase & "." & isImage.Side.ToString().ToLower() & ".*")
                        bytImage = File.ReadAllBytes(strImage)
                        lstConsumed.Add(strImage)
                    Next
                End If
                prResult.ImageData.Add(bytImage)
                lstImages.Add(New ProcessResult.ImageInfo With {.ImageSize = bytImage.Length})
            Next
            prResult.ImagesInfo.Images = lstImages.ToArray()

            lstConsumed.ForEach(AddressOf File.Delete)
            prResult.CommandStatus.ReturnCode = DeviceReturnCode.Success
            Return prResult
        End Function

        Public Function DownloadImage(ByVal intIndex As Integer, ByVal prResult As ProcessResult) As Byte()
            CheckConnected()
            Return prResult.ImageData(intIndex)
        End Function
    End Class

End Namespace
