Imports System.Diagnostics
Imports System.Threading

''' <summary>
''' The program as its start command runs it, in a process of its own (ProgramRunner), watched
''' through what its main form shows; the process ends with each test.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' The program's process, set by StartProgram; until then it is Nothing, which Dispose allows
    ''' for.
    ''' </summary>
    Private m_prcProgram As Process
    ''' <summary>
    ''' Every line the program has written to standard output. Lines are added on the process's
    ''' output thread, so each access locks the list.
    ''' </summary>
    Private ReadOnly m_lstLines As New List(Of String)

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts from FirstRun, and Dispose
    ''' kills its process afterwards.
    ''' </summary>
    Public Sub New()
        FirstRun()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If m_prcProgram IsNot Nothing AndAlso Not m_prcProgram.HasExited Then m_prcProgram.Kill()
    End Sub

    ''' <summary>
    ''' Mono's Windows Forms at times crashes or hangs a program whose forms live on several
    ''' threads, so a scenario is run again, from a first run, before it counts as failed.
    ''' </summary>
    Private Sub Scenario(ByVal actScenario As Action)
        ' A failure on the first or second try is caught by the filter. The process is then killed
        ' and the collected lines are cleared, so the next try cannot be satisfied by earlier
        ' output. A failure on the third try reaches the test.
        For intTry As Integer = 1 To 3
            Try
                actScenario()
                Return
            Catch ex As Exception When intTry < 3
                Dispose()
                m_lstLines.Clear()
                FirstRun()
            End Try
        Next
    End Sub

    Private Sub StartProgram(ByVal objSettings As clsSettings)
        objSettings.SaveSettings()
        ' The runner is started under mono with its path in quotes, so a space in the folder does
        ' not split it. Standard input carries the commands the tests write, and standard output
        ' carries the lines that Shows waits for.
        Dim psiProgram As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ProgramRunner.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
        m_prcProgram = Process.Start(psiProgram)
        ' The handler is attached before BeginOutputReadLine starts the asynchronous reads, so no
        ' line is missed. A Nothing Data marks the end of the stream and is not stored.
        AddHandler m_prcProgram.OutputDataReceived, Sub(sender, e)
                                                        SyncLock m_lstLines
                                                            If e.Data IsNot Nothing Then m_lstLines.Add(e.Data)
                                                        End SyncLock
                                                    End Sub
        m_prcProgram.BeginOutputReadLine()
    End Sub

    ''' <summary>
    ''' Waits until the program has shown each line, in any order.
    ''' </summary>
    Private Function Shows(ParamArray strLines() As String) As Boolean
        ' Polls every 100 ms for at most 20 seconds. It stops early once the process has ended,
        ' since no new lines can come after that.
        Dim dtLimit As Date = Now.AddSeconds(20)
        While Not AllShown(strLines) And Now < dtLimit And Not m_prcProgram.HasExited
            Thread.Sleep(100)
        End While
        ' WaitForExit also waits for the last lines of an ended program.
        If m_prcProgram.HasExited Then m_prcProgram.WaitForExit()
        Return AllShown(strLines)
    End Function

    Private Function AllShown(ByVal strLines() As String) As Boolean
        SyncLock m_lstLines
            ' Each expected text is met by any line that starts with it, so "VISIBLE" is met by
            ' "VISIBLE True". One output line may meet several expected texts.
            Return strLines.All(Function(s) m_lstLines.Any(Function(l) l.StartsWith(s)))
        End SyncLock
    End Function

    <Fact>
    Public Sub StartUpDropsTamperedDevicesAndWaitsForADevice()
        Scenario(Sub()
                     Dim objSettings As New clsSettings
                     ' A serial registered with a key that is not its own must be gone from the
                     ' saved settings once the program has started.
                     objSettings.RegisteredDevices.Add("SN-1", "not its key")
                     StartProgram(objSettings)

                     Assert.True(Shows("Waiting for device to become ready..."))
                     Assert.Empty(clsSettings.LoadSettings().RegisteredDevices)
                     ' Each of these files must exist in g_strApplicationPath once start-up has
                     ' reached the waiting line.
                     For Each strFile As String In {"Formats\FormatInUse.imagesafe", "Formats\Format.imagesafe", "ImageSetting.imagesafe", "MSRFormats\Format.imagesafe"}
                         Assert.True(File.Exists(Path.Combine(g_strApplicationPath, strFile)), strFile)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub USBDeviceIsOpenedWithItsDebugLinesAndTheOldHardwareWarning()
        Scenario(Sub()
                     StartProgram(New clsSettings)
                     Assert.True(Shows("Waiting for device to become ready..."))
                     m_prcProgram.StandardInput.WriteLine("debug")
                     ' Waiting for a VISIBLE line before adding the device means the debug command
                     ' has been answered first.
                     Assert.True(Shows("VISIBLE"))
                     AddDevice("SCAN1", "ID MSR")

                     ' With the capabilities "ID MSR", only ID and MSR support are expected to be
                     ' reported as true.
                     Assert.True(Shows("USB device ""SCAN1"" opened.", "DEBUG: Device supports ALL mode: False", "DEBUG: Device supports color scan: False",
                                       "DEBUG: Device supports ID scan: True", "DEBUG: Device supports MSR scan: True", "WARNING: Device is older hardware."))
                 End Sub)
    End Sub

    <Fact>
    Public Sub NetworkDeviceIsOpenedByItsHost()
        Scenario(Sub()
                     StartProgram(New clsSettings With {.ConnectionType = "Network", .ConnectionNetworkName = "127.0.0.1"})
                     Assert.True(Shows("Waiting for device to become ready..."))

                     ' The device answers only after the first try. It comes in whole, with a serial
                     ' that matches no USB device ID, so the watcher's insertion event is ignored.
                     Dim strStaged As String = Path.Combine(OutputFolder, "127.0.0.1")
                     Directory.CreateDirectory(strStaged)
                     File.WriteAllText(Path.Combine(strStaged, "serial"), "NET\1")
                     Directory.Move(strStaged, Path.Combine(DevicesFolder, "127.0.0.1"))
                     Assert.True(Shows("Network device ""http://127.0.0.1/"" opened."))
                 End Sub)
    End Sub

    <Fact>
    Public Sub PluggedDeviceIsOpenedAndUnpluggingIsLogged()
        Scenario(Sub()
                     StartProgram(New clsSettings)
                     Assert.True(Shows("Waiting for device to become ready..."))

                     Dim strDevice As String = AddDevice("SCAN1", "")
                     Assert.True(Shows("Device inserted.", "USB device ""SCAN1"" opened."))
                     Directory.Delete(strDevice, True)
                     Assert.True(Shows("Device removed."))
                 End Sub)
    End Sub

    <Fact>
    Public Sub UnregisteredDeviceAsksForALicenceAndAWrongKeyIsRefused()
        Scenario(Sub()
                     ' The serial is written before the program starts, so the licence request is
                     ' expected to name SN-42.
                     File.WriteAllText(Path.Combine(AddDevice("SCAN1", ""), "serial"), "SN-42")
                     StartProgram(New clsSettings)

                     Assert.True(Shows("LICENCE SN-42"))
                     m_prcProgram.StandardInput.WriteLine("key not a key")
                     Assert.True(Shows("MESSAGE Device Licence"))
                     Assert.Empty(clsSettings.LoadSettings().RegisteredDevices)
                     m_prcProgram.StandardInput.WriteLine("cancel")
                     Assert.True(Shows("ENDED"))
                     ' WaitForExit(20000) returns False if the process is still running after 20
                     ' seconds, which fails the test.
                     Assert.True(m_prcProgram.WaitForExit(20000))
                 End Sub)
    End Sub

    <Fact>
    Public Sub MainWindowOpensFromTheTrayAndExits()
        Scenario(Sub()
                     StartProgram(New clsSettings)
                     Assert.True(Shows("Waiting for device to become ready..."))

                     ' The "open" command is expected to show the main window, which the program
                     ' reports as "VISIBLE True".
                     m_prcProgram.StandardInput.WriteLine("open")
                     Assert.True(Shows("VISIBLE True"))
                     m_prcProgram.StandardInput.WriteLine("exit")
                     Assert.True(Shows("ENDED"))
                     Assert.True(m_prcProgram.WaitForExit(20000))
                 End Sub)
    End Sub
End Class
