' Runs a tray-resident window that loads format settings and then starts a worker thread that
' keeps trying to open a scanner over USB or the network and reads scans from it once open. The
' worker and the rest of the program talk through shared global flags: g_blnOpenDevice asks for an
' open and g_blnCloseDevice asks for a close. The WMI USB watcher and the worker's own error
' handlers set these flags, and each loop pass consumes them. Status text from the worker reaches
' the UI thread through Invoke with the delegates below. Clicking the window's close button only
' hides the form; the Exit handlers call Close, which stops the watcher and then aborts and joins
' the worker.
Option Explicit On
Imports ValtatiaExcellaDriver
Imports System.Threading
Imports System.Management
Imports System.Text.RegularExpressions

''' <summary>
''' Owns the polling thread and the USB event watcher for the life of the process. The device itself
''' and its open state live in globals shared with other code.
''' </summary>
Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both delegates let the worker thread run form and textbox updates on the UI thread through
    ''' Invoke.
    ''' </summary>
    Private Delegate Sub DelegateCloseForm()
    Private Delegate Sub DelegateLogStatus(ByVal strText As String)

    ''' <summary>
    ''' Besides holding the worker, a non-Nothing value tells Load that startup has already run.
    ''' </summary>
    Private m_tProcessThread As Thread

    ''' <summary>
    ''' Holds g_blnOpenDevice from the previous pass, so "Waiting for device" is logged once for
    ''' each False-to-True change and not on every 10 ms pass.
    ''' </summary>
    Private m_blnLastOpenDevice As Boolean
    ''' <summary>
    ''' Set from chkEnableStatus. When False, LogStatus drops messages before any UI marshalling.
    ''' </summary>
    Private m_blnEnableStatus As Boolean = True
    ''' <summary>
    ''' Declared WithEvents so the EventArrived handler is wired by Handles. It stays Nothing if the
    ''' watcher could not be created.
    ''' </summary>
    Private WithEvents m_mewUsbEvent As ManagementEventWatcher

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again when the window handle is made anew (ShowInTaskbar below); the
        ' watcher and the device thread are started once.
        If Not m_tProcessThread Is Nothing Then Exit Sub

        Try
            ' DateDiff counts whole days from now to the expiry date. An expiry five days ahead
            ' gives "5 day(s) remaining", and a past date gives a negative count.
            If g_blnAppIsDemo = True Then
                'Update the title to show the time left before the software locks up
                Me.Text = Me.Text & " - DEMO " & DateDiff(DateInterval.Day, Now, g_dDemoExpiryDate) & " day(s) remaining"
            End If

            ' The watcher starts before the worker, so insertion and removal events can set the
            ' shared flags from the first loop pass onward.
            AddUSBHandler()

            'Load/Create Formating files and options
            clsGeneral.GetFormatFilePathInUse()
            ' GetFormatFilePathInUse must run first, because LoadFormat reads the path that it
            ' fills into g_strFormatFilePath.
            clsGeneral.LoadImageFileSetting()
            clsGeneral.LoadFormat(g_strFormatFilePath)
            clsGeneral.GetIndividualFormats()

            ' The form starts hidden and off the taskbar. The tray icon's Open item or a
            ' double-click brings it back.
            Me.Visible = False
            Me.ShowInTaskbar = False

            ' Load MSR formats, if any
            clsGeneral.GetMSRFormatFilePathInUse()
            clsGeneral.LoadMSRFormat(g_strMSRFormatFilePath)

            'Start the form processing thread
            g_blnOpenDevice = True
            ' g_blnOpenDevice is set just before, so the worker's first pass tries an open without
            ' waiting for a USB insertion event.
            m_tProcessThread = New Thread(AddressOf ProcessThreadProc)
            m_tProcessThread.Start()

        Catch ex As Exception
            clsGeneral.WriteToLogFile("MainFormLoads", ex.Message)
            clsGeneral.WriteToLogFile("Details: ", ex.StackTrace)
            MsgBox("Unexpected error has occured. Please contact support", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            ' Kill ends the process at once, so FormClosing and FormClosed do not run after a
            ' startup failure.
            Process.GetCurrentProcess.Kill()
        End Try
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stopping the watcher first means no more USB events set flags while the worker is being
        ' torn down.
        StopHandler()
    End Sub

    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        'Stop the process thread
        If Not m_tProcessThread Is Nothing Then
            ' Each inner catch in the worker rethrows ThreadAbortException, so the per-step
            ' handlers do not swallow the abort. Join then blocks the UI thread until the worker
            ' has ended.
            m_tProcessThread.Abort()
            m_tProcessThread.Join()
            m_tProcessThread = Nothing
        End If
    End Sub

    Private Sub DoLogStatus(ByVal strText As String)
        ' Always runs on the UI thread, either called directly or through Invoke from LogStatus.
        txtStatus.Text = txtStatus.Text & strText & vbNewLine
    End Sub

    Private Sub LogStatus(ByVal strText As String)
        If Not m_blnEnableStatus Then
            Exit Sub
        End If
        If txtStatus.InvokeRequired Then
            ' Invoke is synchronous, so the worker waits until the UI thread has appended the
            ' text.
            txtStatus.Invoke(New DelegateLogStatus(AddressOf DoLogStatus), New Object() {strText})
        Else
            DoLogStatus(strText)
        End If
    End Sub

    Private Sub DoApplicationClose()
        Me.Close()
    End Sub

    Private Sub ApplicationClose()
        If Me.InvokeRequired Then
            ' Lets the worker, for example after a refused license dialog, close the form on the
            ' thread that owns it.
            Invoke(New DelegateCloseForm(AddressOf DoApplicationClose))
        Else
            DoApplicationClose()
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
        txtStatus.Text = "" 'Empties the Status TextBox with no leading space, so everything is left aligned.
    End Sub

    ''' <summary>
    ''' CloseDevice and Dispose are wrapped separately, so Dispose still runs when CloseDevice
    ''' throws. Only a thread abort is passed on. Resetting the globals afterwards lets the next
    ''' pass see that no device is present and reopen one.
    ''' </summary>
    Private Sub CloseDevice()
        If Not g_dDevice Is Nothing Then
            Try
                g_dDevice.CloseDevice()
            Catch ex As ThreadAbortException
                Throw
            Catch ex As Exception

            End Try
            Try
                g_dDevice.Dispose()
            Catch ex As ThreadAbortException
                Throw
            Catch ex As Exception

            End Try
            g_dDevice = Nothing
            g_blnDeviceIsOpen = False
        End If
    End Sub

    Private Sub ProcessThreadProc()

        Dim strDeviceNames As List(Of String)

        Try
            'This thread will continue to work as long as the scanner is open
            'It will try to open the scanner if it is closed

            Do
                ' The 10 ms sleep sets the polling rate for flag checks and for each GetScanData
                ' call.
                Thread.Sleep(10)

                'Close the open device if requested
                Try
                    ' A removal event raises this request. The flag is cleared even when no device
                    ' was open, so a stale request cannot close a later device.
                    If g_blnCloseDevice = True Then
                        If Not g_dDevice Is Nothing Then
                            CloseDevice()
                            LogStatus("Device closed.")
                        End If
                        g_blnCloseDevice = False
                    End If
                Catch ex As ThreadAbortException
                    Throw
                Catch ex As Exception
                End Try

                ' Because the open attempt below sets g_blnOpenDevice back to False, every new
                ' open request makes a fresh False-to-True change and logs the waiting message
                ' once more.
                If (m_blnLastOpenDevice = False) And (g_blnOpenDevice = True) Then
                    LogStatus("Waiting for device to become ready...")
                End If
                m_blnLastOpenDevice = g_blnOpenDevice

                Try

                    ' The request is consumed before the attempt. A failed USB open is therefore
                    ' not retried until another insertion event, or one of the error paths below,
                    ' sets the flag again.
                    If (g_blnOpenDevice = True) And (g_dDevice Is Nothing) Then
                        g_blnOpenDevice = False

                        'Get a list of connected devices, and use the first one

                        If Settings.ConnectionType = "USB" Then
                            Try
                                'Search for USB device
                                g_strExcellaDeviceName = ""
                                ' The driver is reloaded before enumeration and the first name
                                ' found wins. An empty list leaves the name "", so the open below
                                ' is skipped.
                                Device.ReloadDriver()
                                strDeviceNames = Device.EnumDevices()
                                If (strDeviceNames.Count > 0) Then
                                    'Get the first device name
                                    g_strExcellaDeviceName = strDeviceNames.Item(0)
                                End If
                            Catch ex As ThreadAbortException
                                Throw
                            Catch ex As Exception
                            End Try

                            If Not String.IsNullOrEmpty(g_strExcellaDeviceName) Then
                                Try
                                    'Open the USB device
                                    g_dDevice = Device.GetDevice(g_strExcellaDeviceName)
                                    g_dDevice.OpenDevice()

                                    g_blnDeviceIsOpen = True
                                    LogStatus("USB device """ & g_strExcellaDeviceName & """ opened.")

                                    If g_blnIsDebugMode Then
                                        LogStatus("DEBUG: Device supports ALL mode: " & g_dDevice.DeviceSupportsAllMode)
                                        LogStatus("DEBUG: Device supports color scan: " & g_dDevice.DeviceSupportsColorScan)
                                        LogStatus("DEBUG: Device supports ID scan: " & g_dDevice.DeviceSupportsID)
                                        LogStatus("DEBUG: Device supports MSR scan: " & g_dDevice.DeviceSupportsMSR)
                                    End If

                                    ' Warn user if they are using old hardware
                                    If Not g_dDevice.DeviceSupportsAllMode AndAlso (g_dDevice.DeviceSupportsMSR Or g_dDevice.DeviceSupportsID) Then
                                        LogStatus("WARNING: Device is older hardware. Cheque and ID card scanning may be slow to initiate.")
                                    End If
                                Catch ex As ThreadAbortException
                                    Throw
                                Catch ex As Exception
                                    ' Frees any half-opened device. g_blnOpenDevice stays False,
                                    ' so the next try waits for a new insertion event.
                                    CloseDevice()
                                End Try
                            End If
                        ElseIf Settings.ConnectionType = "Network" Then
                            If Not String.IsNullOrEmpty(Settings.ConnectionNetworkName) Then
                                'Open the network device
                                If g_dDevice Is Nothing Then
                                    Try

                                        Dim stringUri As String = Settings.ConnectionNetworkName
                                        If Not stringUri.Contains("://") Then
                                            stringUri = "http://" & stringUri
                                            Dim uri As New Uri(stringUri)
                                            stringUri = uri.AbsoluteUri
                                        End If
                                        g_dDevice = Device.GetNetworkDevice(New Uri(stringUri))

                                        g_dDevice.OpenDevice()
                                        g_blnDeviceIsOpen = True
                                        LogStatus("Network device """ & stringUri & """ opened.")

                                        If g_blnIsDebugMode Then
                                            LogStatus("DEBUG: Device supports ALL mode: " & g_dDevice.DeviceSupportsAllMode)
                                            LogStatus("DEBUG: Device supports color scan: " & g_dDevice.DeviceSupportsColorScan)
                                            LogStatus("DEBUG: Device supports ID scan: " & g_dDevice.DeviceSupportsID)
                                            LogStatus("DEBUG: Device supports MSR scan: " & g_dDevice.DeviceSupportsMSR)
                                        End If
                                        ' Warn user if they are using old hardware
                                        If Not g_dDevice.DeviceSupportsAllMode AndAlso (g_dDevice.DeviceSupportsMSR Or g_dDevice.DeviceSupportsID) Then
                                            LogStatus("WARNING: Device is older hardware. Cheque and ID card scanning may be slow to initiate.")
                                        End If
                                    Catch ex As ThreadAbortException
                                        Throw
                                    Catch ex As Exception
                                        CloseDevice()
                                        ' A network device raises no insertion event, so a failed
                                        ' open is tried again on the next pass.
                                        g_blnOpenDevice = True
                                    End Try
                                End If
                            End If
                        End If
                    End If
                Catch ex As ThreadAbortException
                    Throw
                Catch ex As Exception
                    Try
                        CloseDevice()
                    Catch ex2 As ThreadAbortException
                        Throw
                    Catch ex2 As Exception
                    End Try
                    ' This is the fallback for errors outside the inner handlers: whatever the
                    ' connection type, the device is closed and an open is requested again.
                    g_blnOpenDevice = True
                End Try


                Try
                    If Not g_dDevice Is Nothing Then
                        If g_blnDeviceIsOpen Then

                            ' Scans are read only from devices whose serial is a key in
                            ' RegisteredDevices. Otherwise a modal license dialog is shown from
                            ' this worker thread. OK continues the loop, so the next pass checks
                            ' registration again, and any other result closes the form and ends
                            ' the loop.
                            If Settings.RegisteredDevices.ContainsKey(g_dDevice.DeviceSerial) Then
                                GetScanData()
                            Else
                                Using f As New frmLicense
                                    If f.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                                        ApplicationClose()
                                        Exit Do
                                    End If
                                End Using
                            End If
                        End If
                    End If
                Catch ex As ThreadAbortException
                    Throw
                Catch ex As ExcellaException
                    Try
                        CloseDevice()
                        LogStatus("Device closed.")

                        If Not g_blnCloseDevice Then
                            g_blnOpenDevice = True
                        End If
                        g_blnCloseDevice = False
                    Catch ex2 As ThreadAbortException
                        Throw
                    Catch ex2 As Exception
                    End Try
                Catch ex As Exception
                    ' Any other error closes the device and always requests a reopen. If even that
                    ' cleanup throws, the loop ends and the application exits.
                    LogStatus("Scanner thread caused an error. Thread restarting...")

                    Try
                        CloseDevice()
                        LogStatus("Device closed.")

                        g_blnOpenDevice = True
                        g_blnCloseDevice = False
                    Catch ex2 As ThreadAbortException
                        Throw
                    Catch ex2 As Exception
                        LogStatus("Scanner thread was unable to recover from an error. Please restart application.")
                        Exit Do
                    End Try
                End Try
            Loop
        Catch ex As Exception

        End Try

        Try
            ' Runs after the loop is left by Exit Do, that is after a refused license or an
            ' unrecoverable error, so the device is released before the application exits.
            CloseDevice()
            LogStatus("Device closed.")
        Catch ex As Exception
        End Try

        Application.Exit()
    End Sub


    Private Sub m_mewUsbEvent_EventArrived(ByVal sender As Object, ByVal e As System.Management.EventArrivedEventArgs) Handles m_mewUsbEvent.EventArrived
        Dim vendorProductID As String
        Try
            ' TargetInstance is a USB controller-to-device link. Its Dependent value is the WMI
            ' path of the attached PnP entity.
            vendorProductID = e.NewEvent.Properties("TargetInstance").Value.Properties("Dependent").Value.ToString()
            ' Only PnP entities with the vendor ID written in the pattern and any four-digit
            ' product ID are matched. Events from other USB devices are ignored.
            If Regex.IsMatch(vendorProductID, "^\\\\.*\\root\\cimv2:Win32_PnPEntity\.DeviceID=""USB\\\\VID_0801&PID_(\d{4})\\\\([^\\])*""$") Then
                ' Creation events request an open and deletion events request a close. Any other
                ' event class that the watcher reports is ignored.
                If e.NewEvent.ClassPath.ClassName = "__InstanceCreationEvent" Then
                    LogStatus("Device inserted.")
                    g_blnOpenDevice = True
                ElseIf e.NewEvent.ClassPath.ClassName = "__InstanceDeletionEvent" Then
                    ' When a device was open, the removal message gets the timeout note appended.
                    ' Otherwise it ends at "Device removed."
                    LogStatus("Device removed." & IIf(g_blnDeviceIsOpen, "Waiting for driver timeout...", ""))
                    g_blnCloseDevice = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Sub AddUSBHandler()
        Dim scope As ManagementScope = New ManagementScope("root\CIMV2")
        scope.Options.EnablePrivileges = True
        Dim Query As WqlEventQuery
        Try
            Query = New WqlEventQuery
            ' __InstanceOperationEvent covers creation, deletion and modification events.
            ' WithinInterval makes WMI poll for changes once a second, so insertion and removal
            ' are seen up to about a second late.
            Query.EventClassName = "__InstanceOperationEvent"
            Query.WithinInterval = New TimeSpan(0, 0, 1)
            Query.Condition = "TargetInstance ISA 'Win32_USBControllerdevice'"
            m_mewUsbEvent = New ManagementEventWatcher(scope, Query)
            m_mewUsbEvent.Start()
        Catch ex As Exception
            ' If setup fails, the app carries on without USB events. Opens then come only from the
            ' startup request and the worker's retry paths.
            If (Not m_mewUsbEvent Is Nothing) Then
                m_mewUsbEvent.Stop()
            End If
        End Try
    End Sub

    Sub StopHandler()
        ' Guards the case where AddUSBHandler failed before the watcher was created.
        If Not m_mewUsbEvent Is Nothing Then
            m_mewUsbEvent.Stop()
        End If
    End Sub

    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click, mitTrayAbout.Click
        Using f As New frmAbout
            f.ShowDialog()
        End Using
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click, cmdExit.Click, mitTrayExit.Click
        Me.Close()
    End Sub

    Private Sub mitConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitConfig.Click, mitTrayConfig.Click
        Using f As New frmSettings
            f.ShowDialog()
        End Using
    End Sub

    Private Sub mitShowAppPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitShowAppPath.Click, mitTrayAppPath.Click
        ' InputBox is used only to show the path in a selectable text box. The value it returns is
        ' ignored.
        InputBox("Application Folder Path", "Show Application Path", g_strApplicationPath)
    End Sub

    Private Sub mitTrayOpenApp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mitTrayOpenApp.Click, niTrayIcon.MouseDoubleClick
        ' Undoes the hiding done at startup and by WndProc, then brings the window to the front.
        Me.ShowInTaskbar = True
        Me.Visible = True
        Me.Activate()
    End Sub

    Private Sub chkEnableStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableStatus.CheckedChanged
        If chkEnableStatus.Checked Then
            m_blnEnableStatus = True
        Else
            m_blnEnableStatus = False
        End If
    End Sub
    ''' <summary>
    ''' The worker reads g_blnIsDebugMode after each successful open to decide whether to log the
    ''' device's capabilities.
    ''' </summary>
    Private Sub chkDebug_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDebug.CheckedChanged
        If chkDebug.Checked Then
            g_blnIsDebugMode = True
        Else
            g_blnIsDebugMode = False
        End If
    End Sub
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Swallowing this message keeps the form and its worker thread running in the tray. Close
        ' from the Exit handlers does not arrive as this message, so it still closes the form.
        If m.Msg = &H112 AndAlso m.WParam.ToInt32() = &HF060 Then
            'User has clicked the close button
            Me.Visible = False
            Me.ShowInTaskbar = False
        Else
            MyBase.WndProc(m)
        End If
    End Sub
End Class
