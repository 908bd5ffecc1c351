' Starts the application. A demo build stops once its expiry date has passed. Otherwise settings
' are loaded, registered devices are checked and the driver timeout is applied, and then the main
' form runs. A failure while loading settings is only logged, so the form still opens.
Option Strict On
Option Explicit On
Option Infer On

Module modStartUp
    <STAThread>
    Public Sub Main()

        Application.EnableVisualStyles()

        If g_blnAppIsDemo Then
            If Now > g_dDemoExpiryDate Then
                MsgBox("Demo version has expired. Please contact TelsaLio for licensing options.{0}{0}Application will now close".Replace("{0}", System.Environment.NewLine), Microsoft.VisualBasic.MsgBoxStyle.Critical, "Valtatia Telsalio Excella Wedge Utility")
                Exit Sub
            End If
        End If

        Try
            Settings = clsSettings.LoadSettings()
            ValidateRegisteredDevices()
            ' Saving straight after validation writes the pruned device list back.
            Settings.SaveSettings()
            ValtatiaExcellaDriver.Device.DriverTimeout = CType(Settings.DriverTimeout, UInteger)
        Catch ex As Exception
            clsGeneral.WriteToLogFile("MainLoadSettings", ex.Message)
        End Try

        Try
            Using MainForm As New frmMain
                Application.Run(MainForm)
            End Using
        Catch ex As Exception
            clsGeneral.WriteToLogFile("StartUp", ex.Message)
            clsGeneral.WriteToLogFile("Details: ", ex.StackTrace)
            ' After logging, End stops the process at once, without any further cleanup.
            MsgBox("Unexpected error has occured. Please contact support.", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "Error")
            End
        End Try
    End Sub

    ''' <summary>
    ''' Keeps only the devices whose stored value equals the DES encryption of their key. The
    ''' devices to drop are collected first, because removing entries from the collection inside its
    ''' own For Each loop would break the enumeration.
    ''' </summary>
    Public Sub ValidateRegisteredDevices()
        Dim lstExpiredDevices As New List(Of String)
        For Each device As KeyValuePair(Of String, String) In Settings.RegisteredDevices
            If Not DESEncryptString(device.Key).Equals(device.Value) Then
                lstExpiredDevices.Add(device.Key)
            End If
        Next
        For Each device As String In lstExpiredDevices
            Settings.RegisteredDevices.Remove(device)
        Next
    End Sub
End Module
