' Runs the settings form's load sequence and copies cheque-image and format settings from
' clsGlobal fields into the form's controls. After the password prompt, the steps run in a fixed
' order: MSR format lookup and load, then the cheque format file load, then control population.
' Each later step reads globals that the earlier steps leave in clsGlobal. m_blnLoadFinished is
' set only after every control has been filled. SaveFormatFilePathInUse records which format file
' is current.
Imports System.IO

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Form Functions"
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Cancelling the password dialog closes the form and returns before any settings are read
        ' or shown.
        Using frmAcceptPassword As New frmAcceptPassword()
            If frmAcceptPassword.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Me.Close()
                Return
            End If
        End Using

        If m_modExcellaDemo.g_blnAppIsDemo = True Then
            ' DateDiff counts whole days from now to the expiry date, so an expiry five days ahead
            ' gives " - DEMO 5 day(s) remaining".
            Me.Text = Me.Text & " - DEMO " & DateDiff(DateInterval.Day, Now(), m_modExcellaDemo.g_dDemoExpiryDate) & " day(s) remaining"
        End If

        Me.Activate()

        LoadSettings()

        ' LoadMSRFormat below is given clsGlobal.g_strMSRFormatFilePath as it stands after this
        ' in-use lookup, so the two calls keep this order.
        clsGeneral.GetMSRFormatFilePathInUse()

        GetPredefinedMSRFormats()

        clsGeneral.LoadMSRFormat(clsGlobal.g_strMSRFormatFilePath)

        InitializeForm()

        InitializeCheckSettings()

    End Sub

    Private Sub InitializeCheckSettings()

        '>>>>>>>> Cheque Printing Format <<<
        GetPredefinedFormats()

        'Load the image settings such as Dimension, Image Size, etc..
        clsGeneral.LoadImageFileSetting()

        'Load the format file (.imagesafe) containing cheque layout and formats
        clsGeneral.LoadFormat(clsGlobal.g_strFormatFilePath)
        ' InitializeFieldsInUse and PopulateSeparatedFormats read g_strChequeNoFormat,
        ' g_strBSBFormat and g_strAccNoFormat, so they run only after the format file is loaded
        ' here.
        clsGeneral.GetIndividualFormats()

        InitializeFieldsInUse()

        txtOutput.Text = clsGlobal.g_strFinalFormat

        txtImageFileName.Text = clsGlobal.g_strImageFileName

        ' Contains is case-sensitive, so "[Date" is matched exactly and "[date" leaves the box
        ' unticked.
        If clsGlobal.g_strImageFileNameForDisplay.Contains("[Date") Then
            chkAddDateToFileName.Checked = True
        Else
            chkAddDateToFileName.Checked = False
        End If

        If clsGlobal.g_strImageFileNameForDisplay.Contains("[Time") Then
            chkAddTimeToFileName.Checked = True
        Else
            chkAddTimeToFileName.Checked = False
        End If

        txtImagePath.Text = clsGlobal.g_strImagePath

        ' Only the exact string "TIF" selects TIFF; any other value, including "tif", selects
        ' JPEG.
        If clsGlobal.g_strImageType.Equals("TIF") Then
            radTIFF.Checked = True
            radJPEG.Checked = False
        Else
            radTIFF.Checked = False
            radJPEG.Checked = True
        End If

        ' These flags are integers; only 1 ticks a box and every other value unticks it.
        If clsGlobal.g_intImageAddChequeNo = 1 Then
            chkAddChequeNo.Checked = True
        Else
            chkAddChequeNo.Checked = False
        End If

        If clsGlobal.g_intImageAddBsbNo = 1 Then
            chkAddBsbNo.Checked = True
        Else
            chkAddBsbNo.Checked = False
        End If

        If clsGlobal.g_intImageAddAccNo = 1 Then
            chkAddAccNo.Checked = True
        Else
            chkAddAccNo.Checked = False
        End If

        'See if there is separation defined for the cheque no, BSB and Acc No
        PopulateSeparatedFormats()

        ' Set last so the flag is true only once every control above holds its loaded value.
        m_blnLoadFinished = True

        Exit Sub
    End Sub

    ''' <summary>
    ''' Fills the predefined-format combo with "Use my custom design" at index 0, followed by the
    ''' format files in the predefined folder. It then selects the entry matching the format in use.
    ''' Any exception is swallowed, which can leave the combo partly filled.
    ''' </summary>
    Private Sub GetPredefinedFormats()

        Dim objFolderInfo As DirectoryInfo = Nothing
        Dim arrFiles() As FileInfo
        Dim objSortedList As ArrayList
        Dim objFileInfo As FileInfo
        Dim strPredefinedFormatName As String

        Try
            cboPredefinedFormats.Items.Clear()

            objFolderInfo = New DirectoryInfo((clsGlobal.g_strPredefinedFormatPath))
            arrFiles = objFolderInfo.GetFiles()
            objSortedList = New ArrayList(arrFiles.Length)

            For Each objFileInfo In arrFiles
                ' Exact, case-sensitive names are excluded. Replace strips ".imagesafe", so "Bank
                ' A.imagesafe" is listed as "Bank A".
                If objFileInfo.Name.Equals("Format.imagesafe") = False And objFileInfo.Name.Equals("FormatInUse.imagesafe") = False Then
                    If objFileInfo.Name.ToLower.Equals("indue-lynx.imagesafe") Then
                        objSortedList.Add("INDUE/LYNX")
                    Else
                        objSortedList.Add(objFileInfo.Name.Replace(".imagesafe", ""))
                    End If
                End If
            Next

            ' Reverse only flips the order GetFiles returned; it does no sorting.
            objSortedList.Reverse()
            cboPredefinedFormats.Items.Add("Use my custom design")

            For Each strPredefinedFormatName In objSortedList
                cboPredefinedFormats.Items.Add(strPredefinedFormatName)
            Next

            ' Custom design is chosen only when the path string equals the folder plus
            ' "\Format.imagesafe" exactly.
            If clsGlobal.g_strFormatFilePath.Equals(clsGlobal.g_strPredefinedFormatPath & "\Format.imagesafe") = True Then
                'Set Combobox to "Use my custom design" if the user was using Custom Format for printing
                cboPredefinedFormats.SelectedIndex = 0
            Else
                'Set Pre-defined format in use to display in the cboPredefinedFormats Combobox
                If System.IO.Path.GetFileName(clsGlobal.g_strFormatFilePath).ToLower.Equals("indue-lynx.imagesafe") Then
                    cboPredefinedFormats.Text = "INDUE/LYNX"
                Else
                    cboPredefinedFormats.Text = System.IO.Path.GetFileName(clsGlobal.g_strFormatFilePath).Replace(".imagesafe", "")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A field's box is ticked exactly when its format string is non-empty, so "" gives unticked.
    ''' </summary>
    Private Sub InitializeFieldsInUse()

        'Search for the [CheqNo] string.  If not found then default to No
        If clsGlobal.g_strChequeNoFormat.Length = 0 Then
            chkCheqNo.Checked = False
        Else
            chkCheqNo.Checked = True
        End If

        'Search for the [Bsb] string.  If not found then default to No
        If clsGlobal.g_strBSBFormat.Length = 0 Then
            chkBSB.Checked = False
        Else
            chkBSB.Checked = True
        End If

        'Search for the [AccNo] string.  If not found then default to No
        If clsGlobal.g_strAccNoFormat.Length = 0 Then
            chkAccNo.Checked = False
        Else
            chkAccNo.Checked = True
        End If

        Exit Sub

    End Sub

    Private Sub PopulateSeparatedFormats()

        txtChequeNoFormat.Text = clsGlobal.g_strChequeNoFormat
        txtBSBFormat.Text = clsGlobal.g_strBSBFormat
        txtAccountNoFormat.Text = clsGlobal.g_strAccNoFormat

    End Sub

    ''' <summary>
    ''' Replaces the in-use file with a single line holding only the current format's file name,
    ''' without its folder. For example, "C:\F\Bank A.imagesafe" writes "Bank A.imagesafe". It
    ''' returns False after logging any exception.
    ''' </summary>
    Private Function SaveFormatFilePathInUse() As Boolean

        Dim blnSuccess As Boolean = True
        Dim swFormatInUse As StreamWriter = Nothing

        Try
            If File.Exists(clsGlobal.g_strFormatFilePathInUse) = True Then
                File.Delete(clsGlobal.g_strFormatFilePathInUse)
            End If

            'Open a new file
            swFormatInUse = New StreamWriter(clsGlobal.g_strFormatFilePathInUse)

            'Write the name of the format file to the FormatInUse.imagesafe file
            swFormatInUse.WriteLine(Path.GetFileName(clsGlobal.g_strFormatFilePath))

            'Close FormatInUse.imagesafe
            swFormatInUse.Close()

        Catch ex As Exception
            clsGeneral.WriteToLogFile("SaveFormatFilePathInUse", ex.Message)
            ' Closes a writer that was opened before the failure so the file handle is released.
            If (swFormatInUse Is Nothing) = False Then
                swFormatInUse.Close()
                swFormatInUse.Dispose()
            End If
            blnSuccess = False
        End Try

        Return blnSuccess

    End Function

#End Region

End Class
