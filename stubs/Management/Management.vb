Option Strict On
Option Explicit On

' STAND-IN for WMI (System.Management), built where Windows' own is not there: Mono's throws
' NotImplementedException. It holds only what ExcellaWedge's USB watcher uses. A started watcher
' looks at the folder named by the environment variable EXCELLA_DEVICES (see the scanner
' driver's stand-in) every WithinInterval, and raises EventArrived with __InstanceCreationEvent
' or __InstanceDeletionEvent when a device folder appears or disappears. The event's
' TargetInstance names the device in its Dependent property as Windows does:
' \\HOST\root\cimv2:Win32_PnPEntity.DeviceID="USB\\VID_0801&PID_0011\\SERIAL".

Namespace System.Management

    Public Class ConnectionOptions
        Public Property EnablePrivileges As Boolean
    End Class

    Public Class ManagementScope
        Public ReadOnly Property Options As New ConnectionOptions

        ''' <summary>
        ''' The path is ignored in this stub, unlike System.Management, where it becomes the scope's
        ''' Path that a watcher connects through.
        ''' </summary>
        Public Sub New(ByVal strPath As String)
        End Sub
    End Class

    Public Class WqlEventQuery
        Public Property EventClassName As String
        Public Property WithinInterval As TimeSpan
        Public Property Condition As String
    End Class

    Public Class ManagementPath
        Public Property ClassName As String
    End Class

    Public Class PropertyData
        Public Property Value As Object
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly m_dicProperties As New Dictionary(Of String, PropertyData)

        Default Public ReadOnly Property Item(ByVal strName As String) As PropertyData
            Get
                Return m_dicProperties(strName)
            End Get
        End Property

        Friend Sub Add(ByVal strName As String, ByVal objValue As Object)
            m_dicProperties(strName) = New PropertyData With {.Value = objValue}
        End Sub
    End Class

    Public Class ManagementBaseObject
        Public ReadOnly Property Properties As New PropertyDataCollection
        Public ReadOnly Property ClassPath As New ManagementPath
    End Class

    Public Class EventArrivedEventArgs
        Inherits EventArgs

        Public Property NewEvent As ManagementBaseObject
    End Class

    Public Delegate Sub EventArrivedEventHandler(ByVal sender As Object, ByVal e As EventArrivedEventArgs)

    Public Class ManagementEventWatcher
        Private ReadOnly m_wqlQuery As WqlEventQuery
        Private m_tmrPoll As Threading.Timer
        Private m_dicDevices As Dictionary(Of String, String)

        Public Event EventArrived As EventArrivedEventHandler

        ''' <summary>
        ''' Only the query's WithinInterval is used here. The scope is ignored, and the event class
        ''' name and condition filter nothing, so every device folder that appears or vanishes
        ''' raises an event. Real WMI delivers only the events that match the query.
        ''' </summary>
        Public Sub New(ByVal msScope As ManagementScope, ByVal wqlQuery As WqlEventQuery)
            m_wqlQuery = wqlQuery
        End Sub

        ''' <summary>
        ''' The connected devices: each folder with its serial.
        ''' </summary>
        Private Shared Function Devices() As Dictionary(Of String, String)
            Dim strFolder As String = If(Environment.GetEnvironmentVariable("EXCELLA_DEVICES"), "")
            Dim dicDevices As New Dictionary(Of String, String)
            If strFolder <> "" AndAlso Directory.Exists(strFolder) Then
                For Each strDevice As String In Directory.GetDirectories(strFolder)
                    Dim strSerial As String = Path.Combine(strDevice, "serial")
                    dicDevices(strDevice) = If(File.Exists(strSerial), File.ReadAllText(strSerial).Trim(), Path.GetFileName(strDevice))
                Next
            End If
            Return dicDevices
        End Function

        Public Sub Start()
            m_dicDevices = Devices()
            m_tmrPoll = New Threading.Timer(AddressOf Poll, Nothing, m_wqlQuery.WithinInterval, m_wqlQuery.WithinInterval)
        End Sub

        Public Sub [Stop]()
            If m_tmrPoll IsNot Nothing Then m_tmrPoll.Dispose()
            m_tmrPoll = Nothing
        End Sub

        Private Sub Poll(ByVal objState As Object)
            If Not Threading.Monitor.TryEnter(Me) Then Exit Sub
            Try
                Dim dicNow As Dictionary(Of String, String) = Devices()
                For Each kvDevice In m_dicDevices.Where(Function(d) Not dicNow.ContainsKey(d.Key))
                    Raise("__InstanceDeletionEvent", kvDevice.Value)
                Next
                For Each kvDevice In dicNow.Where(Function(d) Not m_dicDevices.ContainsKey(d.Key))
                    Raise("__InstanceCreationEvent", kvDevice.Value)
                Next
                m_dicDevices = dicNow
            Finally
                Threading.Monitor.Exit(Me)
            End Try
        End Sub

        Private Sub Raise(ByVal strClassName As String, ByVal strSerial As String)
            Dim mboTarget As New ManagementBaseObject
            mboTarget.ClassPath.ClassName = "Win32_USBControllerDevice"
            mboTarget.Properties.Add("Dependent", "\\" & Environment.MachineName & "\root\cimv2:Win32_PnPEntity.DeviceID=""USB\\VID_0801&PID_0011\\" & strSerial & """")
            Dim mboEvent As New ManagementBaseObject
            mboEvent.ClassPath.ClassName = strClassName
            mboEvent.Properties.Add("TargetInstance", mboTarget)
            RaiseEvent EventArrived(Me, New EventArrivedEventArgs With {.NewEvent = mboEvent})
        End Sub
    End Class

End Namespace
