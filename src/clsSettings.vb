Option Explicit On
Option Strict On
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports System.IO

''' <summary>
''' Class containing items for settings, to be serialised
''' </summary>
''' <remarks>Should always have a parameterless constructor, as this will be serialised as a main class
''' Only public variables/properties will be saved.</remarks>
<Serializable()> _
Public Class clsSettings
    'Default properties
    Public ScanNumber As Integer = 0
    Public IDCardSavePath As String = "C:\Excella Documents"
    Public IDCardFileName As String = "IDCard_%d_%t"
    Public IDCardDateFormat As String = "yyyyMMdd"
    Public IDCardTimeFormat As String = "HHmmss"
    Public ChequePrintingFrontText As String = ""
    Public ChequePrintingFrontOnCheque As Boolean = False
    Public ChequePrintingFrontOnImage As Boolean = False
    Public ChequePrintingFrontLarge As Boolean = False
    Public ChequePrintingFrontStyle As String = "Normal"
    Public ChequePrintingBackText As String = ""
    Public ChequePrintingBackOnCheque As Boolean = False
    Public ChequePrintingBackOnImage As Boolean = False
    Public ChequePrintingBackLarge As Boolean = False
    Public ChequePrintingBackStyle As String = "Normal"
    Public ChequePrintingDateFormat As String = "yyyyMMdd"
    Public ChequePrintingTimeFormat As String = "HHmmss"
    Public ConnectionType As String = "USB"
    Public ConnectionNetworkName As String = ""
    Public DriverTimeout As Long = 10000

    Public SettingsPassword As String = "W1BkaLi1EmSlY7uxV6OuxK=="

    ''' <summary>
    ''' Created here so a new settings object starts with an empty device list rather than Nothing.
    ''' </summary>
    Public RegisteredDevices As New clsRegistrationCollection

    'Methods

    ''' <summary>
    ''' Saves the current settings
    ''' </summary>
    ''' <remarks>Saves the settings in the same directory of the running assembly</remarks>
    Public Sub SaveSettings()
        ' FileMode.Create overwrites any existing file. The path is the assembly's full path plus
        ' ".settings", so C:\Tools\Wedge.exe saves to C:\Tools\Wedge.exe.settings. Save errors are
        ' not caught here and reach the caller.
        Using objFS As New FileStream(System.Reflection.Assembly.GetExecutingAssembly().Location & ".settings", FileMode.Create)
            Dim objSettingsData As New XmlSerializer(GetType(clsSettings))
            objSettingsData.Serialize(objFS, Me)
            objFS.Flush()
            objFS.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Saves a settings File
    ''' </summary>
    ''' <param name="objSettings">The settings class to save</param>
    ''' <remarks>Saves the settings in the same directory of the running assembly</remarks>
    Public Shared Sub SaveSettings(ByVal objSettings As clsSettings)
        ' Writes to the same file as the instance overload, so any settings object can be saved
        ' without calling through it.
        Using objFS As New FileStream(System.Reflection.Assembly.GetExecutingAssembly().Location & ".settings", FileMode.Create)
            Dim objSettingsData As New XmlSerializer(GetType(clsSettings))
            objSettingsData.Serialize(objFS, objSettings)
            objFS.Flush()
            objFS.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Saves a settings File
    ''' </summary>
    ''' <param name="strPath">The path and filename of the settings file</param>
    Public Sub SaveSettings(ByVal strPath As String)
        ' strPath is used as given. Its directory must already exist, and any file already there
        ' is overwritten.
        Using objFS As New FileStream(strPath, FileMode.Create)
            Dim objSettingsData As New XmlSerializer(GetType(clsSettings))
            objSettingsData.Serialize(objFS, Me)
            objFS.Flush()
            objFS.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Saves a settings File
    ''' </summary>
    ''' <param name="objSettings">The settings class to save</param>
    ''' <param name="strPath">The path and filename of the settings file</param>
    Public Shared Sub SaveSettings(ByVal objSettings As clsSettings, ByVal strPath As String)
        Using objFS As New FileStream(strPath, FileMode.Create)
            Dim objSettingsData As New XmlSerializer(GetType(clsSettings))
            objSettingsData.Serialize(objFS, objSettings)
            objFS.Flush()
            objFS.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Loads the settings from default location and returns a new settings file with any defaults changed
    ''' </summary>
    ''' <returns>The new settings file</returns>
    ''' <remarks>If the file is not found, or an error in serialisation (most likely due to a setting not implementd) occurs, return new settings file</remarks>
    Public Shared Function LoadSettings() As clsSettings
        ' Any failure is swallowed and yields defaults, so a caller cannot tell a first run from a
        ' missing, locked or mismatched file. Such failures include a duplicate device serial.
        Try
            Using objFS As New FileStream(System.Reflection.Assembly.GetExecutingAssembly().Location & ".settings", FileMode.Open)
                Dim objSettingsData As New XmlSerializer(GetType(clsSettings))
                ' XmlSerializer builds the object with the parameterless constructor first, so any
                ' field absent from the file keeps its initialiser default.
                Dim objSettings As clsSettings = CType(objSettingsData.Deserialize(objFS), clsSettings)
                objFS.Close()
                Return objSettings
            End Using
        Catch ex As Exception
            Return New clsSettings()
        End Try
    End Function

    ''' <summary>
    ''' Loads the settings from a location and returns a new settings file with any defaults changed
    ''' </summary>
    ''' <returns>The new settings file</returns>
    ''' <remarks>If the file is not found, or an error in serialisation (most likely due to a setting not implementd) occurs, return new settings file</remarks>
    Public Shared Function LoadSettings(ByVal strPath As String) As clsSettings
        ' Has the same fallback as the default-location overload: any error returns a fresh
        ' default object.
        Try
            Using objFS As New FileStream(strPath, FileMode.Open)
                Dim objSettingsData As New XmlSerializer(GetType(clsSettings))
                Dim objSettings As clsSettings = CType(objSettingsData.Deserialize(objFS), clsSettings)
                objFS.Close()
                Return objSettings
            End Using
        Catch
            Return New clsSettings()
        End Try
    End Function
End Class
