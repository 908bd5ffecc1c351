Imports System.Drawing
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Puts the program back to a first run before each test, feeds the scanner stand-in, and reads
''' what the program types and the message boxes it shows.
''' </summary>
Module TestSupport
    Public ReadOnly DevicesFolder As String = Path.Combine(Path.GetTempPath(), "excella-tests", "devices")
    Public ReadOnly OutputFolder As String = Path.Combine(Path.GetTempPath(), "excella-tests", "output")

    Public Sub FirstRun()
        Environment.SetEnvironmentVariable("EXCELLA_DEVICES", DevicesFolder)
        For Each strFolder As String In {DevicesFolder, OutputFolder, g_strPredefinedMSRFormatPath}
            If Directory.Exists(strFolder) Then Directory.Delete(strFolder, True)
        Next
        Directory.CreateDirectory(DevicesFolder)
        Directory.CreateDirectory(OutputFolder)
        For Each strFile As String In {"ExcellaWedge.exe.settings", "ExcellaWedge.log", "ImageSetting.imagesafe", "Formats\Format.imagesafe", "Formats\FormatInUse.imagesafe"}
            File.Delete(Path.Combine(g_strApplicationPath, strFile))
        Next
        Settings = New clsSettings
        g_blnIsDebugMode = False
        g_dDevice = Nothing
    End Sub

    ''' <summary>
    ''' Loads the formats in use as frmMain_Load does.
    ''' </summary>
    Public Sub LoadFormats()
        clsGeneral.GetFormatFilePathInUse()
        clsGeneral.LoadImageFileSetting()
        clsGeneral.LoadFormat(g_strFormatFilePath)
        clsGeneral.GetIndividualFormats()
        clsGeneral.GetMSRFormatFilePathInUse()
        clsGeneral.LoadMSRFormat(g_strMSRFormatFilePath)
    End Sub

    Public Function AddDevice(ByVal strName As String, ByVal strCapabilities As String) As String
        Dim strFolder As String = Path.Combine(DevicesFolder, strName)
        Directory.CreateDirectory(strFolder)
        File.WriteAllText(Path.Combine(strFolder, "capabilities"), strCapabilities)
        Return strFolder
    End Function

    ''' <summary>
    ''' Opens the device as frmMain's thread does, for the scanning tests that begin behind the
    ''' licence check.
    ''' </summary>
    Public Sub OpenDevice(ByVal strName As String)
        g_dDevice = Device.GetDevice(strName)
        g_dDevice.OpenDevice()
    End Sub

    Public Sub AddDocument(ByVal strDevice As String, ByVal strFeeder As String, ByVal strName As String, ByVal strText As String, ParamArray strImages() As String)
        Dim strFolder As String = Path.Combine(DevicesFolder, strDevice, strFeeder)
        Directory.CreateDirectory(strFolder)
        If strText IsNot Nothing Then File.WriteAllText(Path.Combine(strFolder, strName & ".txt"), strText)
        For Each strImage As String In strImages
            Using bmpImage As New Bitmap(60, 30)
                bmpImage.Save(Path.Combine(strFolder, strImage), Imaging.ImageFormat.Png)
            End Using
        Next
    End Sub

    Public Sub Pump()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>
    ''' What the action types into a focused text box. A new line reads as LF alone, whichever way
    ''' the text box stores it.
    ''' </summary>
    Public Function Typed(ByVal actTyping As Action) As String
        Using frmTarget As New Form, txtTarget As New TextBox With {.Multiline = True, .AcceptsTab = True, .AcceptsReturn = True, .Dock = DockStyle.Fill}
            frmTarget.Controls.Add(txtTarget)
            frmTarget.Show()
            frmTarget.Activate()
            txtTarget.Focus()
            Pump()
            actTyping()
            Pump()
            Pump()
            Return txtTarget.Text.Replace(vbCr, "")
        End Using
    End Function

    ''' <summary>
    ''' Runs the action while a timer on this thread answers its dialogs: each message box is closed
    ''' and its caption kept; while none is open, the other forms of this thread are handed to
    ''' fnAnswer, after the tick, since a timer does not tick again inside its own handler.
    ''' </summary>
    Public Function Answering(ByVal actRun As Action, Optional ByVal fnAnswer As Action(Of Form) = Nothing) As List(Of String)
        Dim lstCaptions As New List(Of String)
        Using tmrAnswer As New Windows.Forms.Timer With {.Interval = 200}
            AddHandler tmrAnswer.Tick, Sub()
                                           Dim lstForms As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) Not f.InvokeRequired AndAlso f.Visible).ToList()
                                           Dim lstBoxes As List(Of Form) = lstForms.Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                           For Each frmBox As Form In lstBoxes
                                               lstCaptions.Add(frmBox.Text)
                                               frmBox.Close()
                                           Next
                                           If lstBoxes.Count = 0 AndAlso fnAnswer IsNot Nothing Then lstForms.ForEach(Sub(f) f.BeginInvoke(fnAnswer, f))
                                       End Sub
            tmrAnswer.Start()
            actRun()
        End Using
        Return lstCaptions
    End Function
End Module
