Option Strict On
Option Explicit On

''' <summary>
''' Application-wide state shared by the start-up code, the main form's device thread and the
''' settings dialog.
''' </summary>
Module m_modExcellaDemo
    ''' <summary>
    ''' The settings loaded by Main from the settings file beside the executable.
    ''' </summary>
    Public Settings As clsSettings

    ''' <summary>
    ''' Requests for the device thread: open a device on its next pass, or close the open one.
    ''' </summary>
    Public g_blnOpenDevice As Boolean
    Public g_blnCloseDevice As Boolean

    ''' <summary>
    ''' A demo build sets the flag and its expiry date; Main refuses to start after that date.
    ''' </summary>
    Public g_blnAppIsDemo As Boolean
    Public g_dDemoExpiryDate As Date

    ''' <summary>
    ''' The device the thread has opened, its name, and whether it is open.
    ''' </summary>
    Public g_dDevice As ValtatiaExcellaDriver.Device
    Public g_strExcellaDeviceName As String = ""
    Public g_blnDeviceIsOpen As Boolean

    ''' <summary>
    ''' The folder of the running executable, where the settings, log and format files are kept.
    ''' </summary>
    Public g_strApplicationPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
End Module
