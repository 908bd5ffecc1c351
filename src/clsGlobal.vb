Option Strict On
Option Explicit On

''' <summary>
''' The formats in use: the cheque output format and its field rules, the image file settings and
''' the card reader options, with the files they are kept in.
''' </summary>
Module clsGlobal
    Public g_blnIsDebugMode As Boolean

    ''' <summary>
    ''' The card reader options in use.
    ''' </summary>
    Public g_objMSR As New clsMSR

    ''' <summary>
    ''' The cheque output format: groups separated by spaces, such as "&lt;CHEQNO&gt;&lt;9&gt;
    ''' &lt;BSB&gt;&lt;9&gt; &lt;ACCNO&gt;&lt;13&gt;", and the group of each field in it.
    ''' </summary>
    Public g_strFinalFormat As String = ""
    Public g_strChequeNoFormat As String = ""
    Public g_strBSBFormat As String = ""
    Public g_strAccNoFormat As String = ""
    Public g_strFieldsFormatArr As New List(Of clsField)

    ''' <summary>
    ''' The predefined formats folder holds each cheque format file, the custom design
    ''' (Format.imagesafe) and the name of the one in use (FormatInUse.imagesafe).
    ''' </summary>
    Public g_strPredefinedFormatPath As String = g_strApplicationPath & "\Formats"
    Public g_strFormatFilePathInUse As String = g_strPredefinedFormatPath & "\FormatInUse.imagesafe"
    Public g_strFormatFilePath As String = g_strPredefinedFormatPath & "\Format.imagesafe"

    ''' <summary>
    ''' The card reader formats are kept the same way in their own folder.
    ''' </summary>
    Public g_strPredefinedMSRFormatPath As String = g_strApplicationPath & "\MSRFormats"
    Public g_strMSRFormatFilePathInUse As String = g_strPredefinedMSRFormatPath & "\FormatInUse.imagesafe"
    Public g_strMSRFormatFilePath As String = g_strPredefinedMSRFormatPath & "\Format.imagesafe"

    ''' <summary>
    ''' The cheque image settings. The name for display carries [Date] and [Time] when those are
    ''' added to the file name.
    ''' </summary>
    Public g_strImageSettingFilePath As String = g_strApplicationPath & "\ImageSetting.imagesafe"
    Public g_strImagePath As String = ""
    Public g_strImageFileName As String = ""
    Public g_strImageFileNameForDisplay As String = ""
    Public g_strImageType As String = "JPG"
    Public g_intImageAddChequeNo As Integer
    Public g_intImageAddBsbNo As Integer
    Public g_intImageAddAccNo As Integer
    Public g_strFrontImageSuffix As String = ""
    Public g_strBackImageSuffix As String = ""

    ''' <summary>
    ''' Fill direction codes, as the settings dialog stores them.
    ''' </summary>
    Public Enum FillDirection
        fsLeft = 0
        fsRight = 1
        fsLeftandRight = 2
    End Enum
End Module
