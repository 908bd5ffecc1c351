Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.tcSettings = New System.Windows.Forms.TabControl()
        Me.tpConnection = New System.Windows.Forms.TabPage()
        Me.gbConnectionType = New System.Windows.Forms.GroupBox()
        Me.txtConnectionHost = New System.Windows.Forms.TextBox()
        Me.lblConnectionNetworkHost = New System.Windows.Forms.Label()
        Me.rbConnectionTypeNetwork = New System.Windows.Forms.RadioButton()
        Me.rbConnectionTypeUsb = New System.Windows.Forms.RadioButton()
        Me.tpChequeSettings = New System.Windows.Forms.TabPage()
        Me.grpImage = New System.Windows.Forms.GroupBox()
        Me.txtBackImageSuffix = New System.Windows.Forms.TextBox()
        Me.UltraLabel30 = New System.Windows.Forms.Label()
        Me.txtFrontImageSuffix = New System.Windows.Forms.TextBox()
        Me.UltraLabel29 = New System.Windows.Forms.Label()
        Me.chkAddTimeToFileName = New System.Windows.Forms.CheckBox()
        Me.chkAddDateToFileName = New System.Windows.Forms.CheckBox()
        Me.chkAddAccNo = New System.Windows.Forms.CheckBox()
        Me.chkAddBsbNo = New System.Windows.Forms.CheckBox()
        Me.chkAddChequeNo = New System.Windows.Forms.CheckBox()
        Me.radJPEG = New System.Windows.Forms.RadioButton()
        Me.radTIFF = New System.Windows.Forms.RadioButton()
        Me.UltraLabel14 = New System.Windows.Forms.Label()
        Me.txtImageFileName = New System.Windows.Forms.TextBox()
        Me.UltraLabel9 = New System.Windows.Forms.Label()
        Me.btnImagePath = New System.Windows.Forms.Button()
        Me.txtImagePath = New System.Windows.Forms.TextBox()
        Me.UltraLabel8 = New System.Windows.Forms.Label()
        Me.txtOutput = New System.Windows.Forms.TextBox()
        Me.grpFinalPreSuf = New System.Windows.Forms.GroupBox()
        Me.radPrefixFinal = New System.Windows.Forms.RadioButton()
        Me.radSuffixFinal = New System.Windows.Forms.RadioButton()
        Me.grpAsciiTable = New System.Windows.Forms.GroupBox()
        Me.btnExtendedAscii = New System.Windows.Forms.Button()
        Me.btnAscii = New System.Windows.Forms.Button()
        Me.grpBuiltInSetting = New System.Windows.Forms.GroupBox()
        Me.btnRemoveETX = New System.Windows.Forms.Button()
        Me.btnAddETX = New System.Windows.Forms.Button()
        Me.btnRemoveSTX = New System.Windows.Forms.Button()
        Me.btnAddSTX = New System.Windows.Forms.Button()
        Me.btnRemoveSpace = New System.Windows.Forms.Button()
        Me.btnAddSpace = New System.Windows.Forms.Button()
        Me.btnRemoveCRLF = New System.Windows.Forms.Button()
        Me.btnAddCRLF = New System.Windows.Forms.Button()
        Me.btnRemoveCR = New System.Windows.Forms.Button()
        Me.btnAddCR = New System.Windows.Forms.Button()
        Me.btnRemoveTAB = New System.Windows.Forms.Button()
        Me.btnAddTAB = New System.Windows.Forms.Button()
        Me.txtChequeNoFormat = New System.Windows.Forms.TextBox()
        Me.chkChequeNoEdit = New System.Windows.Forms.CheckBox()
        Me.grpFieldSelection = New System.Windows.Forms.GroupBox()
        Me.chkCheqNo = New System.Windows.Forms.CheckBox()
        Me.chkAccNo = New System.Windows.Forms.CheckBox()
        Me.chkNewField = New System.Windows.Forms.CheckBox()
        Me.chkBSB = New System.Windows.Forms.CheckBox()
        Me.grpDelimeter = New System.Windows.Forms.GroupBox()
        Me.btnRemoveDelimeter = New System.Windows.Forms.Button()
        Me.txtDelimeter = New System.Windows.Forms.TextBox()
        Me.btnAddDelimeter = New System.Windows.Forms.Button()
        Me.btnUpAccNo = New System.Windows.Forms.Button()
        Me.grpPredefinedFormat = New System.Windows.Forms.GroupBox()
        Me.btnAddChequeCustomDesign = New System.Windows.Forms.Button()
        Me.cboPredefinedFormats = New System.Windows.Forms.ComboBox()
        Me.txtAccountNoFormat = New System.Windows.Forms.TextBox()
        Me.chkAccNoEdit = New System.Windows.Forms.CheckBox()
        Me.lblAccNoFormat = New System.Windows.Forms.Label()
        Me.btnDownAccNo = New System.Windows.Forms.Button()
        Me.grpAccNoPreSuf = New System.Windows.Forms.GroupBox()
        Me.radPrefixAccNo = New System.Windows.Forms.RadioButton()
        Me.radSuffixAccNo = New System.Windows.Forms.RadioButton()
        Me.lblFormatOutput = New System.Windows.Forms.Label()
        Me.grpBSBPreSuf = New System.Windows.Forms.GroupBox()
        Me.radPrefixBSB = New System.Windows.Forms.RadioButton()
        Me.radSuffixBSB = New System.Windows.Forms.RadioButton()
        Me.btnUpBSB = New System.Windows.Forms.Button()
        Me.btnDownBSB = New System.Windows.Forms.Button()
        Me.grpCheqNoPreSuf = New System.Windows.Forms.GroupBox()
        Me.radPrefixChqNo = New System.Windows.Forms.RadioButton()
        Me.radSuffixChqNo = New System.Windows.Forms.RadioButton()
        Me.btnUpChqNo = New System.Windows.Forms.Button()
        Me.btnDownChqNo = New System.Windows.Forms.Button()
        Me.txtBSBFormat = New System.Windows.Forms.TextBox()
        Me.chkBSBEdit = New System.Windows.Forms.CheckBox()
        Me.lblChequeNoEdit = New System.Windows.Forms.Label()
        Me.lblBSB = New System.Windows.Forms.Label()
        Me.grpFieldSettings = New System.Windows.Forms.GroupBox()
        Me.txtFormatsBetweenSplits = New System.Windows.Forms.TextBox()
        Me.UltraLabel2 = New System.Windows.Forms.Label()
        Me.txtSplitChar = New System.Windows.Forms.TextBox()
        Me.txtNewChar = New System.Windows.Forms.TextBox()
        Me.lblSplitChar = New System.Windows.Forms.Label()
        Me.UltraLabel5 = New System.Windows.Forms.Label()
        Me.chkSplit = New System.Windows.Forms.CheckBox()
        Me.txtOldChar = New System.Windows.Forms.TextBox()
        Me.UltraLabel7 = New System.Windows.Forms.Label()
        Me.chkReplace = New System.Windows.Forms.CheckBox()
        Me.chkRemoveChar = New System.Windows.Forms.CheckBox()
        Me.UltraGroupBox3 = New System.Windows.Forms.GroupBox()
        Me.radFillLeft = New System.Windows.Forms.RadioButton()
        Me.radFillRight = New System.Windows.Forms.RadioButton()
        Me.radFillBoth = New System.Windows.Forms.RadioButton()
        Me.chkRemoveLeadingZero = New System.Windows.Forms.CheckBox()
        Me.chkRemoveSpace = New System.Windows.Forms.CheckBox()
        Me.chkRemoveDash = New System.Windows.Forms.CheckBox()
        Me.txtFillChar = New System.Windows.Forms.TextBox()
        Me.lblFillChar = New System.Windows.Forms.Label()
        Me.txtFillLength = New System.Windows.Forms.TextBox()
        Me.lblFillLength = New System.Windows.Forms.Label()
        Me.chkFill = New System.Windows.Forms.CheckBox()
        Me.txtMaxLength = New System.Windows.Forms.TextBox()
        Me.UltraLabel6 = New System.Windows.Forms.Label()
        Me.tpChequePrinting = New System.Windows.Forms.TabPage()
        Me.gbChequePrintingVariables = New System.Windows.Forms.GroupBox()
        Me.lblChequePrintingFormatRefLabel = New System.Windows.Forms.Label()
        Me.lblChequePrintingFormatRef2 = New System.Windows.Forms.Label()
        Me.lblChequePrintingFormatRef1 = New System.Windows.Forms.Label()
        Me.cmbChequePrintingTimeFormat = New System.Windows.Forms.ComboBox()
        Me.lblChequePrintingTimeFormatLabel = New System.Windows.Forms.Label()
        Me.cmbChequePrintingDateFormat = New System.Windows.Forms.ComboBox()
        Me.lblChequePrintingDateFormatLabel = New System.Windows.Forms.Label()
        Me.lblVariables = New System.Windows.Forms.Label()
        Me.lblChequePrintingVariableListLabel = New System.Windows.Forms.Label()
        Me.gbChequePrintingBack = New System.Windows.Forms.GroupBox()
        Me.cmbChequePrintingBackFont = New System.Windows.Forms.ComboBox()
        Me.lblChequePrintingBackFontLabel = New System.Windows.Forms.Label()
        Me.txtChequePrintingBackText = New System.Windows.Forms.TextBox()
        Me.lblChequePrintingBackTextLabel = New System.Windows.Forms.Label()
        Me.chkChequePrintingBackImage = New System.Windows.Forms.CheckBox()
        Me.chkChequePrintingBackCheque = New System.Windows.Forms.CheckBox()
        Me.gbChequePrintingFront = New System.Windows.Forms.GroupBox()
        Me.cmbChequePrintingFrontFont = New System.Windows.Forms.ComboBox()
        Me.lblChequePrintingFrontFontLabel = New System.Windows.Forms.Label()
        Me.txtChequePrintingFrontText = New System.Windows.Forms.TextBox()
        Me.lblChequePrintingFrontTextLabel = New System.Windows.Forms.Label()
        Me.chkChequePrintingFrontImage = New System.Windows.Forms.CheckBox()
        Me.chkChequePrintingFrontCheque = New System.Windows.Forms.CheckBox()
        Me.tpMsrSettings = New System.Windows.Forms.TabPage()
        Me.grpPredefinedMSRFormat = New System.Windows.Forms.GroupBox()
        Me.btnAddMSRCustomDesign = New System.Windows.Forms.Button()
        Me.cboPredefinedMSRFormats = New System.Windows.Forms.ComboBox()
        Me.gprMSRFormat = New System.Windows.Forms.GroupBox()
        Me.chkMsgSingle = New System.Windows.Forms.CheckBox()
        Me.chkETX = New System.Windows.Forms.CheckBox()
        Me.chkSTX = New System.Windows.Forms.CheckBox()
        Me.chkReadCardOnly = New System.Windows.Forms.CheckBox()
        Me.chkRemoveBin = New System.Windows.Forms.CheckBox()
        Me.chkRemoveEndSen = New System.Windows.Forms.CheckBox()
        Me.chkRemoveLeadingSen = New System.Windows.Forms.CheckBox()
        Me.chkCR = New System.Windows.Forms.CheckBox()
        Me.grpMSRFieldSelection = New System.Windows.Forms.GroupBox()
        Me.chkTrack3 = New System.Windows.Forms.CheckBox()
        Me.chkTrack2 = New System.Windows.Forms.CheckBox()
        Me.chkTrack1 = New System.Windows.Forms.CheckBox()
        Me.tpIDCard = New System.Windows.Forms.TabPage()
        Me.gbIDCardFileSettings = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butIDCardSavePathBrowse = New System.Windows.Forms.Button()
        Me.lblIDCardFormatRefLabel = New System.Windows.Forms.Label()
        Me.lblIDCardFormatRef2 = New System.Windows.Forms.Label()
        Me.lblIDCardFormatRef1 = New System.Windows.Forms.Label()
        Me.cmbIDCardTimeFormat = New System.Windows.Forms.ComboBox()
        Me.lblIDCardTimeFormat = New System.Windows.Forms.Label()
        Me.cmbIDCardDateFormat = New System.Windows.Forms.ComboBox()
        Me.lblIDCardDateFormatLabel = New System.Windows.Forms.Label()
        Me.txtIDCardSavePath = New System.Windows.Forms.TextBox()
        Me.txtIDCardFileName = New System.Windows.Forms.TextBox()
        Me.lblIDCardFileNameLabel = New System.Windows.Forms.Label()
        Me.lblIDCardSavePathLabel = New System.Windows.Forms.Label()
        Me.lblIDCardVariables = New System.Windows.Forms.Label()
        Me.tpTimeOutSettings = New System.Windows.Forms.TabPage()
        Me.gbTimeout = New System.Windows.Forms.GroupBox()
        Me.txtTimeout = New System.Windows.Forms.TextBox()
        Me.lblTimeoutMsLabel = New System.Windows.Forms.Label()
        Me.lblTimeoutLabel = New System.Windows.Forms.Label()
        Me.tpSecuritySettings = New System.Windows.Forms.TabPage()
        Me.gbPassword = New System.Windows.Forms.GroupBox()
        Me.txtConfirmPass = New System.Windows.Forms.TextBox()
        Me.txtNewPass = New System.Windows.Forms.TextBox()
        Me.txtOldPass = New System.Windows.Forms.TextBox()
        Me.UltraLabel13 = New System.Windows.Forms.Label()
        Me.UltraLabel10 = New System.Windows.Forms.Label()
        Me.UltraLabel12 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.fbdBrowse = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.UltraCheckEditor1 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor2 = New System.Windows.Forms.CheckBox()
        Me.RichTextBox1 = New System.Windows.Forms.TextBox()
        Me.UltraLabel1 = New System.Windows.Forms.Label()
        Me.UltraButton1 = New System.Windows.Forms.Button()
        Me.RichTextBox2 = New System.Windows.Forms.TextBox()
        Me.UltraLabel3 = New System.Windows.Forms.Label()
        Me.UltraGroupBox4 = New System.Windows.Forms.GroupBox()
        Me.UltraCheckEditor3 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor4 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor5 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor6 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor7 = New System.Windows.Forms.CheckBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.UltraLabel15 = New System.Windows.Forms.Label()
        Me.RichTextBox3 = New System.Windows.Forms.TextBox()
        Me.UltraLabel16 = New System.Windows.Forms.Label()
        Me.UltraButton2 = New System.Windows.Forms.Button()
        Me.RichTextBox4 = New System.Windows.Forms.TextBox()
        Me.UltraLabel17 = New System.Windows.Forms.Label()
        Me.RichTextBox5 = New System.Windows.Forms.TextBox()
        Me.UltraGroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.UltraGroupBox6 = New System.Windows.Forms.GroupBox()
        Me.UltraButton3 = New System.Windows.Forms.Button()
        Me.UltraButton4 = New System.Windows.Forms.Button()
        Me.UltraGroupBox7 = New System.Windows.Forms.GroupBox()
        Me.UltraButton5 = New System.Windows.Forms.Button()
        Me.UltraButton6 = New System.Windows.Forms.Button()
        Me.UltraButton7 = New System.Windows.Forms.Button()
        Me.UltraButton8 = New System.Windows.Forms.Button()
        Me.UltraButton9 = New System.Windows.Forms.Button()
        Me.UltraButton10 = New System.Windows.Forms.Button()
        Me.UltraButton11 = New System.Windows.Forms.Button()
        Me.UltraButton12 = New System.Windows.Forms.Button()
        Me.UltraButton13 = New System.Windows.Forms.Button()
        Me.UltraButton14 = New System.Windows.Forms.Button()
        Me.UltraButton15 = New System.Windows.Forms.Button()
        Me.UltraButton16 = New System.Windows.Forms.Button()
        Me.RichTextBox6 = New System.Windows.Forms.TextBox()
        Me.UltraCheckEditor8 = New System.Windows.Forms.CheckBox()
        Me.UltraGroupBox8 = New System.Windows.Forms.GroupBox()
        Me.UltraCheckEditor9 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor10 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor11 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor12 = New System.Windows.Forms.CheckBox()
        Me.UltraGroupBox9 = New System.Windows.Forms.GroupBox()
        Me.UltraButton17 = New System.Windows.Forms.Button()
        Me.UltraTextEditor1 = New System.Windows.Forms.TextBox()
        Me.UltraButton18 = New System.Windows.Forms.Button()
        Me.UltraButton19 = New System.Windows.Forms.Button()
        Me.UltraGroupBox10 = New System.Windows.Forms.GroupBox()
        Me.UltraButton20 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.RichTextBox7 = New System.Windows.Forms.TextBox()
        Me.UltraCheckEditor13 = New System.Windows.Forms.CheckBox()
        Me.UltraLabel18 = New System.Windows.Forms.Label()
        Me.UltraButton21 = New System.Windows.Forms.Button()
        Me.UltraGroupBox11 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.UltraLabel19 = New System.Windows.Forms.Label()
        Me.UltraGroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.UltraButton22 = New System.Windows.Forms.Button()
        Me.UltraButton23 = New System.Windows.Forms.Button()
        Me.UltraGroupBox13 = New System.Windows.Forms.GroupBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.UltraButton24 = New System.Windows.Forms.Button()
        Me.UltraButton25 = New System.Windows.Forms.Button()
        Me.RichTextBox8 = New System.Windows.Forms.TextBox()
        Me.UltraCheckEditor14 = New System.Windows.Forms.CheckBox()
        Me.UltraLabel20 = New System.Windows.Forms.Label()
        Me.UltraLabel21 = New System.Windows.Forms.Label()
        Me.UltraGroupBox14 = New System.Windows.Forms.GroupBox()
        Me.UltraTextEditor2 = New System.Windows.Forms.TextBox()
        Me.UltraLabel22 = New System.Windows.Forms.Label()
        Me.UltraTextEditor3 = New System.Windows.Forms.TextBox()
        Me.UltraTextEditor4 = New System.Windows.Forms.TextBox()
        Me.UltraLabel23 = New System.Windows.Forms.Label()
        Me.UltraLabel24 = New System.Windows.Forms.Label()
        Me.UltraCheckEditor15 = New System.Windows.Forms.CheckBox()
        Me.UltraTextEditor5 = New System.Windows.Forms.TextBox()
        Me.UltraLabel25 = New System.Windows.Forms.Label()
        Me.UltraCheckEditor16 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor17 = New System.Windows.Forms.CheckBox()
        Me.UltraGroupBox15 = New System.Windows.Forms.GroupBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.UltraCheckEditor18 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor19 = New System.Windows.Forms.CheckBox()
        Me.UltraCheckEditor20 = New System.Windows.Forms.CheckBox()
        Me.UltraTextEditor6 = New System.Windows.Forms.TextBox()
        Me.UltraLabel26 = New System.Windows.Forms.Label()
        Me.UltraTextEditor7 = New System.Windows.Forms.TextBox()
        Me.UltraLabel27 = New System.Windows.Forms.Label()
        Me.UltraCheckEditor21 = New System.Windows.Forms.CheckBox()
        Me.UltraTextEditor8 = New System.Windows.Forms.TextBox()
        Me.UltraLabel28 = New System.Windows.Forms.Label()
        Me.tcSettings.SuspendLayout()
        Me.tpConnection.SuspendLayout()
        Me.gbConnectionType.SuspendLayout()
        Me.tpChequeSettings.SuspendLayout()
        Me.grpImage.SuspendLayout()
        Me.grpFinalPreSuf.SuspendLayout()
        Me.grpAsciiTable.SuspendLayout()
        Me.grpBuiltInSetting.SuspendLayout()
        Me.grpFieldSelection.SuspendLayout()
        Me.grpDelimeter.SuspendLayout()
        Me.grpPredefinedFormat.SuspendLayout()
        Me.grpAccNoPreSuf.SuspendLayout()
        Me.grpBSBPreSuf.SuspendLayout()
        Me.grpCheqNoPreSuf.SuspendLayout()
        Me.grpFieldSettings.SuspendLayout()
        Me.UltraGroupBox3.SuspendLayout()
        Me.tpChequePrinting.SuspendLayout()
        Me.gbChequePrintingVariables.SuspendLayout()
        Me.gbChequePrintingBack.SuspendLayout()
        Me.gbChequePrintingFront.SuspendLayout()
        Me.tpMsrSettings.SuspendLayout()
        Me.grpPredefinedMSRFormat.SuspendLayout()
        Me.gprMSRFormat.SuspendLayout()
        Me.grpMSRFieldSelection.SuspendLayout()
        Me.tpIDCard.SuspendLayout()
        Me.gbIDCardFileSettings.SuspendLayout()
        Me.tpTimeOutSettings.SuspendLayout()
        Me.gbTimeout.SuspendLayout()
        Me.tpSecuritySettings.SuspendLayout()
        Me.gbPassword.SuspendLayout()
        Me.UltraGroupBox4.SuspendLayout()
        Me.UltraGroupBox5.SuspendLayout()
        Me.UltraGroupBox6.SuspendLayout()
        Me.UltraGroupBox7.SuspendLayout()
        Me.UltraGroupBox8.SuspendLayout()
        Me.UltraGroupBox9.SuspendLayout()
        Me.UltraGroupBox10.SuspendLayout()
        Me.UltraGroupBox11.SuspendLayout()
        Me.UltraGroupBox12.SuspendLayout()
        Me.UltraGroupBox13.SuspendLayout()
        Me.UltraGroupBox14.SuspendLayout()
        Me.UltraGroupBox15.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcSettings
        '
        Me.tcSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcSettings.Controls.Add(Me.tpConnection)
        Me.tcSettings.Controls.Add(Me.tpChequeSettings)
        Me.tcSettings.Controls.Add(Me.tpChequePrinting)
        Me.tcSettings.Controls.Add(Me.tpMsrSettings)
        Me.tcSettings.Controls.Add(Me.tpIDCard)
        Me.tcSettings.Controls.Add(Me.tpTimeOutSettings)
        Me.tcSettings.Controls.Add(Me.tpSecuritySettings)
        Me.tcSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcSettings.Location = New System.Drawing.Point(3, 0)
        Me.tcSettings.Name = "tcSettings"
        Me.tcSettings.SelectedIndex = 0
        Me.tcSettings.Size = New System.Drawing.Size(870, 623)
        Me.tcSettings.TabIndex = 0
        '
        'tpConnection
        '
        Me.tpConnection.BackColor = System.Drawing.Color.White
        Me.tpConnection.Controls.Add(Me.gbConnectionType)
        Me.tpConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tpConnection.Location = New System.Drawing.Point(4, 25)
        Me.tpConnection.Name = "tpConnection"
        Me.tpConnection.Padding = New System.Windows.Forms.Padding(3)
        Me.tpConnection.Size = New System.Drawing.Size(862, 594)
        Me.tpConnection.TabIndex = 6
        Me.tpConnection.Text = "Connection"
        '
        'gbConnectionType
        '
        Me.gbConnectionType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbConnectionType.Controls.Add(Me.txtConnectionHost)
        Me.gbConnectionType.Controls.Add(Me.lblConnectionNetworkHost)
        Me.gbConnectionType.Controls.Add(Me.rbConnectionTypeNetwork)
        Me.gbConnectionType.Controls.Add(Me.rbConnectionTypeUsb)
        Me.gbConnectionType.Location = New System.Drawing.Point(6, 6)
        Me.gbConnectionType.Name = "gbConnectionType"
        Me.gbConnectionType.Size = New System.Drawing.Size(850, 90)
        Me.gbConnectionType.TabIndex = 0
        Me.gbConnectionType.TabStop = False
        Me.gbConnectionType.Text = "Connection Type"
        '
        'txtConnectionHost
        '
        Me.txtConnectionHost.Enabled = False
        Me.txtConnectionHost.Location = New System.Drawing.Point(104, 60)
        Me.txtConnectionHost.Name = "txtConnectionHost"
        Me.txtConnectionHost.ReadOnly = True
        Me.txtConnectionHost.Size = New System.Drawing.Size(252, 20)
        Me.txtConnectionHost.TabIndex = 4
        '
        'lblConnectionNetworkHost
        '
        Me.lblConnectionNetworkHost.AutoSize = True
        Me.lblConnectionNetworkHost.Location = New System.Drawing.Point(51, 63)
        Me.lblConnectionNetworkHost.Name = "lblConnectionNetworkHost"
        Me.lblConnectionNetworkHost.Size = New System.Drawing.Size(47, 13)
        Me.lblConnectionNetworkHost.TabIndex = 3
        Me.lblConnectionNetworkHost.Text = "Host/IP:"
        '
        'rbConnectionTypeNetwork
        '
        Me.rbConnectionTypeNetwork.AutoSize = True
        Me.rbConnectionTypeNetwork.Location = New System.Drawing.Point(33, 42)
        Me.rbConnectionTypeNetwork.Name = "rbConnectionTypeNetwork"
        Me.rbConnectionTypeNetwork.Size = New System.Drawing.Size(65, 17)
        Me.rbConnectionTypeNetwork.TabIndex = 2
        Me.rbConnectionTypeNetwork.Text = "Network"
        Me.rbConnectionTypeNetwork.UseVisualStyleBackColor = True
        '
        'rbConnectionTypeUsb
        '
        Me.rbConnectionTypeUsb.AutoSize = True
        Me.rbConnectionTypeUsb.Checked = True
        Me.rbConnectionTypeUsb.Location = New System.Drawing.Point(33, 19)
        Me.rbConnectionTypeUsb.Name = "rbConnectionTypeUsb"
        Me.rbConnectionTypeUsb.Size = New System.Drawing.Size(47, 17)
        Me.rbConnectionTypeUsb.TabIndex = 0
        Me.rbConnectionTypeUsb.TabStop = True
        Me.rbConnectionTypeUsb.Text = "USB"
        Me.rbConnectionTypeUsb.UseVisualStyleBackColor = True
        '
        'tpChequeSettings
        '
        Me.tpChequeSettings.BackColor = System.Drawing.Color.White
        Me.tpChequeSettings.Controls.Add(Me.grpImage)
        Me.tpChequeSettings.Controls.Add(Me.txtOutput)
        Me.tpChequeSettings.Controls.Add(Me.grpFinalPreSuf)
        Me.tpChequeSettings.Controls.Add(Me.grpAsciiTable)
        Me.tpChequeSettings.Controls.Add(Me.grpBuiltInSetting)
        Me.tpChequeSettings.Controls.Add(Me.txtChequeNoFormat)
        Me.tpChequeSettings.Controls.Add(Me.chkChequeNoEdit)
        Me.tpChequeSettings.Controls.Add(Me.grpFieldSelection)
        Me.tpChequeSettings.Controls.Add(Me.grpDelimeter)
        Me.tpChequeSettings.Controls.Add(Me.btnUpAccNo)
        Me.tpChequeSettings.Controls.Add(Me.grpPredefinedFormat)
        Me.tpChequeSettings.Controls.Add(Me.txtAccountNoFormat)
        Me.tpChequeSettings.Controls.Add(Me.chkAccNoEdit)
        Me.tpChequeSettings.Controls.Add(Me.lblAccNoFormat)
        Me.tpChequeSettings.Controls.Add(Me.btnDownAccNo)
        Me.tpChequeSettings.Controls.Add(Me.grpAccNoPreSuf)
        Me.tpChequeSettings.Controls.Add(Me.lblFormatOutput)
        Me.tpChequeSettings.Controls.Add(Me.grpBSBPreSuf)
        Me.tpChequeSettings.Controls.Add(Me.btnUpBSB)
        Me.tpChequeSettings.Controls.Add(Me.btnDownBSB)
        Me.tpChequeSettings.Controls.Add(Me.grpCheqNoPreSuf)
        Me.tpChequeSettings.Controls.Add(Me.btnUpChqNo)
        Me.tpChequeSettings.Controls.Add(Me.btnDownChqNo)
        Me.tpChequeSettings.Controls.Add(Me.txtBSBFormat)
        Me.tpChequeSettings.Controls.Add(Me.chkBSBEdit)
        Me.tpChequeSettings.Controls.Add(Me.lblChequeNoEdit)
        Me.tpChequeSettings.Controls.Add(Me.lblBSB)
        Me.tpChequeSettings.Controls.Add(Me.grpFieldSettings)
        Me.tpChequeSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpChequeSettings.Location = New System.Drawing.Point(4, 25)
        Me.tpChequeSettings.Name = "tpChequeSettings"
        Me.tpChequeSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tpChequeSettings.Size = New System.Drawing.Size(862, 594)
        Me.tpChequeSettings.TabIndex = 0
        Me.tpChequeSettings.Text = "Cheque Settings"
        Me.tpChequeSettings.UseVisualStyleBackColor = True
        '
        'grpImage
        '
        Me.grpImage.Controls.Add(Me.txtBackImageSuffix)
        Me.grpImage.Controls.Add(Me.UltraLabel30)
        Me.grpImage.Controls.Add(Me.txtFrontImageSuffix)
        Me.grpImage.Controls.Add(Me.UltraLabel29)
        Me.grpImage.Controls.Add(Me.chkAddTimeToFileName)
        Me.grpImage.Controls.Add(Me.chkAddDateToFileName)
        Me.grpImage.Controls.Add(Me.chkAddAccNo)
        Me.grpImage.Controls.Add(Me.chkAddBsbNo)
        Me.grpImage.Controls.Add(Me.chkAddChequeNo)
        Me.grpImage.Controls.Add(Me.radJPEG)
        Me.grpImage.Controls.Add(Me.radTIFF)
        Me.grpImage.Controls.Add(Me.UltraLabel14)
        Me.grpImage.Controls.Add(Me.txtImageFileName)
        Me.grpImage.Controls.Add(Me.UltraLabel9)
        Me.grpImage.Controls.Add(Me.btnImagePath)
        Me.grpImage.Controls.Add(Me.txtImagePath)
        Me.grpImage.Controls.Add(Me.UltraLabel8)
        Me.grpImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpImage.Location = New System.Drawing.Point(13, 250)
        Me.grpImage.Name = "grpImage"
        Me.grpImage.Size = New System.Drawing.Size(582, 160)
        Me.grpImage.TabIndex = 79
        Me.grpImage.Text = "Scanned Image Settings"
        '
        'txtBackImageSuffix
        '
        Me.txtBackImageSuffix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBackImageSuffix.Location = New System.Drawing.Point(190, 101)
        Me.txtBackImageSuffix.Name = "txtBackImageSuffix"
        Me.txtBackImageSuffix.Size = New System.Drawing.Size(94, 21)
        Me.txtBackImageSuffix.TabIndex = 67
        Me.txtBackImageSuffix.Text = "_BACK"
        '
        'UltraLabel30
        '
        Me.UltraLabel30.Location = New System.Drawing.Point(188, 82)
        Me.UltraLabel30.Name = "UltraLabel30"
        Me.UltraLabel30.Size = New System.Drawing.Size(108, 19)
        Me.UltraLabel30.TabIndex = 66
        Me.UltraLabel30.Text = "Back Image Suffix"
        '
        'txtFrontImageSuffix
        '
        Me.txtFrontImageSuffix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrontImageSuffix.Location = New System.Drawing.Point(59, 101)
        Me.txtFrontImageSuffix.Name = "txtFrontImageSuffix"
        Me.txtFrontImageSuffix.Size = New System.Drawing.Size(94, 21)
        Me.txtFrontImageSuffix.TabIndex = 65
        Me.txtFrontImageSuffix.Text = "_FRONT"
        '
        'UltraLabel29
        '
        Me.UltraLabel29.Location = New System.Drawing.Point(56, 82)
        Me.UltraLabel29.Name = "UltraLabel29"
        Me.UltraLabel29.Size = New System.Drawing.Size(108, 19)
        Me.UltraLabel29.TabIndex = 64
        Me.UltraLabel29.Text = "Front Image Suffix"
        '
        'chkAddTimeToFileName
        '
        Me.chkAddTimeToFileName.Checked = True
        Me.chkAddTimeToFileName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddTimeToFileName.Location = New System.Drawing.Point(403, 132)
        Me.chkAddTimeToFileName.Name = "chkAddTimeToFileName"
        Me.chkAddTimeToFileName.Size = New System.Drawing.Size(52, 25)
        Me.chkAddTimeToFileName.TabIndex = 63
        Me.chkAddTimeToFileName.Text = "Time"
        '
        'chkAddDateToFileName
        '
        Me.chkAddDateToFileName.Checked = True
        Me.chkAddDateToFileName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddDateToFileName.Location = New System.Drawing.Point(340, 132)
        Me.chkAddDateToFileName.Name = "chkAddDateToFileName"
        Me.chkAddDateToFileName.Size = New System.Drawing.Size(52, 25)
        Me.chkAddDateToFileName.TabIndex = 62
        Me.chkAddDateToFileName.Text = "Date"
        '
        'chkAddAccNo
        '
        Me.chkAddAccNo.Checked = True
        Me.chkAddAccNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddAccNo.Location = New System.Drawing.Point(239, 132)
        Me.chkAddAccNo.Name = "chkAddAccNo"
        Me.chkAddAccNo.Size = New System.Drawing.Size(90, 25)
        Me.chkAddAccNo.TabIndex = 61
        Me.chkAddAccNo.Text = "Account No"
        '
        'chkAddBsbNo
        '
        Me.chkAddBsbNo.Checked = True
        Me.chkAddBsbNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddBsbNo.Location = New System.Drawing.Point(159, 132)
        Me.chkAddBsbNo.Name = "chkAddBsbNo"
        Me.chkAddBsbNo.Size = New System.Drawing.Size(76, 25)
        Me.chkAddBsbNo.TabIndex = 60
        Me.chkAddBsbNo.Text = "BSB No"
        '
        'chkAddChequeNo
        '
        Me.chkAddChequeNo.Checked = True
        Me.chkAddChequeNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddChequeNo.Location = New System.Drawing.Point(59, 131)
        Me.chkAddChequeNo.Name = "chkAddChequeNo"
        Me.chkAddChequeNo.Size = New System.Drawing.Size(94, 25)
        Me.chkAddChequeNo.TabIndex = 59
        Me.chkAddChequeNo.Text = "Cheque No"
        '
        'radJPEG
        '
        Me.radJPEG.AutoSize = True
        Me.radJPEG.Location = New System.Drawing.Point(376, 102)
        Me.radJPEG.Name = "radJPEG"
        Me.radJPEG.Size = New System.Drawing.Size(56, 19)
        Me.radJPEG.TabIndex = 57
        Me.radJPEG.Text = "JPEG"
        Me.radJPEG.UseVisualStyleBackColor = True
        '
        'radTIFF
        '
        Me.radTIFF.AutoSize = True
        Me.radTIFF.Checked = True
        Me.radTIFF.Location = New System.Drawing.Point(319, 102)
        Me.radTIFF.Name = "radTIFF"
        Me.radTIFF.Size = New System.Drawing.Size(49, 19)
        Me.radTIFF.TabIndex = 58
        Me.radTIFF.TabStop = True
        Me.radTIFF.Text = "TIFF"
        Me.radTIFF.UseVisualStyleBackColor = True
        '
        'UltraLabel14
        '
        Me.UltraLabel14.Location = New System.Drawing.Point(319, 82)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(76, 23)
        Me.UltraLabel14.TabIndex = 56
        Me.UltraLabel14.Text = "Image Type"
        '
        'txtImageFileName
        '
        Me.txtImageFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImageFileName.Location = New System.Drawing.Point(59, 53)
        Me.txtImageFileName.Name = "txtImageFileName"
        Me.txtImageFileName.Size = New System.Drawing.Size(480, 21)
        Me.txtImageFileName.TabIndex = 53
        '
        'UltraLabel9
        '
        Me.UltraLabel9.Location = New System.Drawing.Point(12, 54)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(41, 23)
        Me.UltraLabel9.TabIndex = 52
        Me.UltraLabel9.Text = "Name"
        '
        'btnImagePath
        '
        Me.btnImagePath.Location = New System.Drawing.Point(541, 20)
        Me.btnImagePath.Name = "btnImagePath"
        Me.btnImagePath.Size = New System.Drawing.Size(28, 27)
        Me.btnImagePath.TabIndex = 51
        Me.btnImagePath.Text = "..."
        Me.btnImagePath.UseVisualStyleBackColor = True
        '
        'txtImagePath
        '
        Me.txtImagePath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImagePath.Location = New System.Drawing.Point(59, 21)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Size = New System.Drawing.Size(480, 21)
        Me.txtImagePath.TabIndex = 50
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Location = New System.Drawing.Point(12, 23)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(31, 23)
        Me.UltraLabel8.TabIndex = 0
        Me.UltraLabel8.Text = "Path"
        '
        'txtOutput
        '
        Me.txtOutput.BackColor = System.Drawing.Color.White
        Me.txtOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutput.Location = New System.Drawing.Point(15, 213)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.ReadOnly = True
        Me.txtOutput.Size = New System.Drawing.Size(578, 21)
        Me.txtOutput.TabIndex = 59
        '
        'grpFinalPreSuf
        '
        Me.grpFinalPreSuf.Controls.Add(Me.radPrefixFinal)
        Me.grpFinalPreSuf.Controls.Add(Me.radSuffixFinal)
        Me.grpFinalPreSuf.Location = New System.Drawing.Point(150, 188)
        Me.grpFinalPreSuf.Name = "grpFinalPreSuf"
        Me.grpFinalPreSuf.Size = New System.Drawing.Size(112, 23)
        Me.grpFinalPreSuf.TabIndex = 88
        Me.grpFinalPreSuf.Visible = False
        '
        'radPrefixFinal
        '
        Me.radPrefixFinal.AutoSize = True
        Me.radPrefixFinal.Location = New System.Drawing.Point(6, 2)
        Me.radPrefixFinal.Name = "radPrefixFinal"
        Me.radPrefixFinal.Size = New System.Drawing.Size(51, 17)
        Me.radPrefixFinal.TabIndex = 19
        Me.radPrefixFinal.Text = "Prefix"
        Me.radPrefixFinal.UseVisualStyleBackColor = True
        '
        'radSuffixFinal
        '
        Me.radSuffixFinal.AutoSize = True
        Me.radSuffixFinal.Checked = True
        Me.radSuffixFinal.Location = New System.Drawing.Point(57, 2)
        Me.radSuffixFinal.Name = "radSuffixFinal"
        Me.radSuffixFinal.Size = New System.Drawing.Size(51, 17)
        Me.radSuffixFinal.TabIndex = 20
        Me.radSuffixFinal.TabStop = True
        Me.radSuffixFinal.Text = "Suffix"
        Me.radSuffixFinal.UseVisualStyleBackColor = True
        '
        'grpAsciiTable
        '
        Me.grpAsciiTable.Controls.Add(Me.btnExtendedAscii)
        Me.grpAsciiTable.Controls.Add(Me.btnAscii)
        Me.grpAsciiTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAsciiTable.Location = New System.Drawing.Point(613, 49)
        Me.grpAsciiTable.Name = "grpAsciiTable"
        Me.grpAsciiTable.Size = New System.Drawing.Size(236, 50)
        Me.grpAsciiTable.TabIndex = 76
        Me.grpAsciiTable.Text = "Display ASCII Tables"
        '
        'btnExtendedAscii
        '
        Me.btnExtendedAscii.Location = New System.Drawing.Point(113, 17)
        Me.btnExtendedAscii.Name = "btnExtendedAscii"
        Me.btnExtendedAscii.Size = New System.Drawing.Size(106, 27)
        Me.btnExtendedAscii.TabIndex = 2
        Me.btnExtendedAscii.Text = "Extended"
        Me.btnExtendedAscii.UseVisualStyleBackColor = True
        '
        'btnAscii
        '
        Me.btnAscii.Location = New System.Drawing.Point(16, 17)
        Me.btnAscii.Name = "btnAscii"
        Me.btnAscii.Size = New System.Drawing.Size(90, 27)
        Me.btnAscii.TabIndex = 0
        Me.btnAscii.Text = "Standard"
        Me.btnAscii.UseVisualStyleBackColor = True
        '
        'grpBuiltInSetting
        '
        Me.grpBuiltInSetting.Controls.Add(Me.btnRemoveETX)
        Me.grpBuiltInSetting.Controls.Add(Me.btnAddETX)
        Me.grpBuiltInSetting.Controls.Add(Me.btnRemoveSTX)
        Me.grpBuiltInSetting.Controls.Add(Me.btnAddSTX)
        Me.grpBuiltInSetting.Controls.Add(Me.btnRemoveSpace)
        Me.grpBuiltInSetting.Controls.Add(Me.btnAddSpace)
        Me.grpBuiltInSetting.Controls.Add(Me.btnRemoveCRLF)
        Me.grpBuiltInSetting.Controls.Add(Me.btnAddCRLF)
        Me.grpBuiltInSetting.Controls.Add(Me.btnRemoveCR)
        Me.grpBuiltInSetting.Controls.Add(Me.btnAddCR)
        Me.grpBuiltInSetting.Controls.Add(Me.btnRemoveTAB)
        Me.grpBuiltInSetting.Controls.Add(Me.btnAddTAB)
        Me.grpBuiltInSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBuiltInSetting.Location = New System.Drawing.Point(613, 97)
        Me.grpBuiltInSetting.Name = "grpBuiltInSetting"
        Me.grpBuiltInSetting.Size = New System.Drawing.Size(236, 222)
        Me.grpBuiltInSetting.TabIndex = 78
        Me.grpBuiltInSetting.Text = "Built-in Formats"
        '
        'btnRemoveETX
        '
        Me.btnRemoveETX.Location = New System.Drawing.Point(113, 184)
        Me.btnRemoveETX.Name = "btnRemoveETX"
        Me.btnRemoveETX.Size = New System.Drawing.Size(107, 27)
        Me.btnRemoveETX.TabIndex = 13
        Me.btnRemoveETX.Text = "Remove ETX"
        Me.btnRemoveETX.UseVisualStyleBackColor = True
        '
        'btnAddETX
        '
        Me.btnAddETX.Location = New System.Drawing.Point(16, 184)
        Me.btnAddETX.Name = "btnAddETX"
        Me.btnAddETX.Size = New System.Drawing.Size(90, 27)
        Me.btnAddETX.TabIndex = 12
        Me.btnAddETX.Text = "Add ETX"
        Me.btnAddETX.UseVisualStyleBackColor = True
        '
        'btnRemoveSTX
        '
        Me.btnRemoveSTX.Location = New System.Drawing.Point(113, 151)
        Me.btnRemoveSTX.Name = "btnRemoveSTX"
        Me.btnRemoveSTX.Size = New System.Drawing.Size(107, 27)
        Me.btnRemoveSTX.TabIndex = 11
        Me.btnRemoveSTX.Text = "Remove STX"
        Me.btnRemoveSTX.UseVisualStyleBackColor = True
        '
        'btnAddSTX
        '
        Me.btnAddSTX.Location = New System.Drawing.Point(16, 151)
        Me.btnAddSTX.Name = "btnAddSTX"
        Me.btnAddSTX.Size = New System.Drawing.Size(90, 27)
        Me.btnAddSTX.TabIndex = 10
        Me.btnAddSTX.Text = "Add STX"
        Me.btnAddSTX.UseVisualStyleBackColor = True
        '
        'btnRemoveSpace
        '
        Me.btnRemoveSpace.Location = New System.Drawing.Point(113, 118)
        Me.btnRemoveSpace.Name = "btnRemoveSpace"
        Me.btnRemoveSpace.Size = New System.Drawing.Size(106, 27)
        Me.btnRemoveSpace.TabIndex = 7
        Me.btnRemoveSpace.Text = "Remove SPACE"
        Me.btnRemoveSpace.UseVisualStyleBackColor = True
        '
        'btnAddSpace
        '
        Me.btnAddSpace.Location = New System.Drawing.Point(16, 118)
        Me.btnAddSpace.Name = "btnAddSpace"
        Me.btnAddSpace.Size = New System.Drawing.Size(90, 27)
        Me.btnAddSpace.TabIndex = 6
        Me.btnAddSpace.Text = "Add SPACE"
        Me.btnAddSpace.UseVisualStyleBackColor = True
        '
        'btnRemoveCRLF
        '
        Me.btnRemoveCRLF.Location = New System.Drawing.Point(113, 85)
        Me.btnRemoveCRLF.Name = "btnRemoveCRLF"
        Me.btnRemoveCRLF.Size = New System.Drawing.Size(106, 27)
        Me.btnRemoveCRLF.TabIndex = 5
        Me.btnRemoveCRLF.Text = "Remove CRLF"
        Me.btnRemoveCRLF.UseVisualStyleBackColor = True
        '
        'btnAddCRLF
        '
        Me.btnAddCRLF.Location = New System.Drawing.Point(16, 85)
        Me.btnAddCRLF.Name = "btnAddCRLF"
        Me.btnAddCRLF.Size = New System.Drawing.Size(90, 27)
        Me.btnAddCRLF.TabIndex = 4
        Me.btnAddCRLF.Text = "Add CRLF"
        Me.btnAddCRLF.UseVisualStyleBackColor = True
        '
        'btnRemoveCR
        '
        Me.btnRemoveCR.Location = New System.Drawing.Point(113, 52)
        Me.btnRemoveCR.Name = "btnRemoveCR"
        Me.btnRemoveCR.Size = New System.Drawing.Size(106, 27)
        Me.btnRemoveCR.TabIndex = 3
        Me.btnRemoveCR.Text = "Remove CR"
        Me.btnRemoveCR.UseVisualStyleBackColor = True
        '
        'btnAddCR
        '
        Me.btnAddCR.Location = New System.Drawing.Point(16, 52)
        Me.btnAddCR.Name = "btnAddCR"
        Me.btnAddCR.Size = New System.Drawing.Size(90, 27)
        Me.btnAddCR.TabIndex = 2
        Me.btnAddCR.Text = "Add CR"
        Me.btnAddCR.UseVisualStyleBackColor = True
        '
        'btnRemoveTAB
        '
        Me.btnRemoveTAB.Location = New System.Drawing.Point(113, 20)
        Me.btnRemoveTAB.Name = "btnRemoveTAB"
        Me.btnRemoveTAB.Size = New System.Drawing.Size(106, 27)
        Me.btnRemoveTAB.TabIndex = 1
        Me.btnRemoveTAB.Text = "Remove TAB"
        Me.btnRemoveTAB.UseVisualStyleBackColor = True
        '
        'btnAddTAB
        '
        Me.btnAddTAB.Location = New System.Drawing.Point(16, 20)
        Me.btnAddTAB.Name = "btnAddTAB"
        Me.btnAddTAB.Size = New System.Drawing.Size(90, 27)
        Me.btnAddTAB.TabIndex = 0
        Me.btnAddTAB.Tag = ""
        Me.btnAddTAB.Text = "Add TAB"
        Me.btnAddTAB.UseVisualStyleBackColor = True
        '
        'txtChequeNoFormat
        '
        Me.txtChequeNoFormat.Enabled = False
        Me.txtChequeNoFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChequeNoFormat.Location = New System.Drawing.Point(15, 31)
        Me.txtChequeNoFormat.Name = "txtChequeNoFormat"
        Me.txtChequeNoFormat.Size = New System.Drawing.Size(576, 21)
        Me.txtChequeNoFormat.TabIndex = 63
        '
        'chkChequeNoEdit
        '
        Me.chkChequeNoEdit.Location = New System.Drawing.Point(130, 8)
        Me.chkChequeNoEdit.Name = "chkChequeNoEdit"
        Me.chkChequeNoEdit.Size = New System.Drawing.Size(19, 25)
        Me.chkChequeNoEdit.TabIndex = 58
        '
        'grpFieldSelection
        '
        Me.grpFieldSelection.Controls.Add(Me.chkCheqNo)
        Me.grpFieldSelection.Controls.Add(Me.chkAccNo)
        Me.grpFieldSelection.Controls.Add(Me.chkNewField)
        Me.grpFieldSelection.Controls.Add(Me.chkBSB)
        Me.grpFieldSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFieldSelection.Location = New System.Drawing.Point(13, 412)
        Me.grpFieldSelection.Name = "grpFieldSelection"
        Me.grpFieldSelection.Size = New System.Drawing.Size(102, 173)
        Me.grpFieldSelection.TabIndex = 74
        Me.grpFieldSelection.Text = "Fields in-use"
        '
        'chkCheqNo
        '
        Me.chkCheqNo.Checked = True
        Me.chkCheqNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCheqNo.Location = New System.Drawing.Point(11, 23)
        Me.chkCheqNo.Name = "chkCheqNo"
        Me.chkCheqNo.Size = New System.Drawing.Size(84, 25)
        Me.chkCheqNo.TabIndex = 3
        Me.chkCheqNo.Text = "Cheque No"
        '
        'chkAccNo
        '
        Me.chkAccNo.Checked = True
        Me.chkAccNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAccNo.Location = New System.Drawing.Point(10, 84)
        Me.chkAccNo.Name = "chkAccNo"
        Me.chkAccNo.Size = New System.Drawing.Size(85, 25)
        Me.chkAccNo.TabIndex = 2
        Me.chkAccNo.Text = "Account No"
        '
        'chkNewField
        '
        Me.chkNewField.Checked = True
        Me.chkNewField.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNewField.Location = New System.Drawing.Point(10, 115)
        Me.chkNewField.Name = "chkNewField"
        Me.chkNewField.Size = New System.Drawing.Size(78, 25)
        Me.chkNewField.TabIndex = 1
        Me.chkNewField.Text = "New Field"
        Me.chkNewField.Visible = False
        '
        'chkBSB
        '
        Me.chkBSB.Checked = True
        Me.chkBSB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBSB.Location = New System.Drawing.Point(11, 54)
        Me.chkBSB.Name = "chkBSB"
        Me.chkBSB.Size = New System.Drawing.Size(78, 25)
        Me.chkBSB.TabIndex = 0
        Me.chkBSB.Text = "BSB"
        '
        'grpDelimeter
        '
        Me.grpDelimeter.Controls.Add(Me.btnRemoveDelimeter)
        Me.grpDelimeter.Controls.Add(Me.txtDelimeter)
        Me.grpDelimeter.Controls.Add(Me.btnAddDelimeter)
        Me.grpDelimeter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDelimeter.Location = New System.Drawing.Point(613, 320)
        Me.grpDelimeter.Name = "grpDelimeter"
        Me.grpDelimeter.Size = New System.Drawing.Size(236, 91)
        Me.grpDelimeter.TabIndex = 75
        Me.grpDelimeter.Text = "Delimiter Settings"
        '
        'btnRemoveDelimeter
        '
        Me.btnRemoveDelimeter.Location = New System.Drawing.Point(113, 53)
        Me.btnRemoveDelimeter.Name = "btnRemoveDelimeter"
        Me.btnRemoveDelimeter.Size = New System.Drawing.Size(107, 27)
        Me.btnRemoveDelimeter.TabIndex = 2
        Me.btnRemoveDelimeter.Text = "Remove"
        Me.btnRemoveDelimeter.UseVisualStyleBackColor = True
        '
        'txtDelimeter
        '
        Me.txtDelimeter.Location = New System.Drawing.Point(16, 23)
        Me.txtDelimeter.MaxLength = 3
        Me.txtDelimeter.Name = "txtDelimeter"
        Me.txtDelimeter.Size = New System.Drawing.Size(203, 23)
        Me.txtDelimeter.TabIndex = 1
        '
        'btnAddDelimeter
        '
        Me.btnAddDelimeter.Location = New System.Drawing.Point(16, 53)
        Me.btnAddDelimeter.Name = "btnAddDelimeter"
        Me.btnAddDelimeter.Size = New System.Drawing.Size(90, 27)
        Me.btnAddDelimeter.TabIndex = 0
        Me.btnAddDelimeter.Text = "ADD"
        Me.btnAddDelimeter.UseVisualStyleBackColor = True
        '
        'btnUpAccNo
        '
        Me.btnUpAccNo.Enabled = False
        Me.btnUpAccNo.Location = New System.Drawing.Point(502, 127)
        Me.btnUpAccNo.Name = "btnUpAccNo"
        Me.btnUpAccNo.Size = New System.Drawing.Size(45, 22)
        Me.btnUpAccNo.TabIndex = 85
        Me.btnUpAccNo.Text = "Up"
        Me.btnUpAccNo.UseVisualStyleBackColor = True
        '
        'grpPredefinedFormat
        '
        Me.grpPredefinedFormat.Controls.Add(Me.btnAddChequeCustomDesign)
        Me.grpPredefinedFormat.Controls.Add(Me.cboPredefinedFormats)
        Me.grpPredefinedFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPredefinedFormat.Location = New System.Drawing.Point(613, 3)
        Me.grpPredefinedFormat.Name = "grpPredefinedFormat"
        Me.grpPredefinedFormat.Size = New System.Drawing.Size(236, 47)
        Me.grpPredefinedFormat.TabIndex = 87
        Me.grpPredefinedFormat.Text = "Predefined Formats"
        '
        'btnAddChequeCustomDesign
        '
        Me.btnAddChequeCustomDesign.Location = New System.Drawing.Point(176, 15)
        Me.btnAddChequeCustomDesign.Name = "btnAddChequeCustomDesign"
        Me.btnAddChequeCustomDesign.Size = New System.Drawing.Size(43, 27)
        Me.btnAddChequeCustomDesign.TabIndex = 3
        Me.btnAddChequeCustomDesign.Text = "Add"
        Me.btnAddChequeCustomDesign.UseVisualStyleBackColor = True
        '
        'cboPredefinedFormats
        '
        Me.cboPredefinedFormats.FormattingEnabled = True
        Me.cboPredefinedFormats.Location = New System.Drawing.Point(16, 17)
        Me.cboPredefinedFormats.Name = "cboPredefinedFormats"
        Me.cboPredefinedFormats.Size = New System.Drawing.Size(154, 23)
        Me.cboPredefinedFormats.TabIndex = 0
        '
        'txtAccountNoFormat
        '
        Me.txtAccountNoFormat.Enabled = False
        Me.txtAccountNoFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountNoFormat.Location = New System.Drawing.Point(15, 151)
        Me.txtAccountNoFormat.Name = "txtAccountNoFormat"
        Me.txtAccountNoFormat.Size = New System.Drawing.Size(578, 21)
        Me.txtAccountNoFormat.TabIndex = 80
        '
        'chkAccNoEdit
        '
        Me.chkAccNoEdit.Location = New System.Drawing.Point(127, 126)
        Me.chkAccNoEdit.Name = "chkAccNoEdit"
        Me.chkAccNoEdit.Size = New System.Drawing.Size(24, 25)
        Me.chkAccNoEdit.TabIndex = 82
        '
        'lblAccNoFormat
        '
        Me.lblAccNoFormat.Enabled = False
        Me.lblAccNoFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccNoFormat.Location = New System.Drawing.Point(15, 132)
        Me.lblAccNoFormat.Name = "lblAccNoFormat"
        Me.lblAccNoFormat.Size = New System.Drawing.Size(118, 20)
        Me.lblAccNoFormat.TabIndex = 81
        Me.lblAccNoFormat.Text = "AccountNo Format"
        '
        'btnDownAccNo
        '
        Me.btnDownAccNo.Enabled = False
        Me.btnDownAccNo.Location = New System.Drawing.Point(548, 127)
        Me.btnDownAccNo.Name = "btnDownAccNo"
        Me.btnDownAccNo.Size = New System.Drawing.Size(45, 22)
        Me.btnDownAccNo.TabIndex = 84
        Me.btnDownAccNo.Text = "Down"
        Me.btnDownAccNo.UseVisualStyleBackColor = True
        '
        'grpAccNoPreSuf
        '
        Me.grpAccNoPreSuf.Controls.Add(Me.radPrefixAccNo)
        Me.grpAccNoPreSuf.Controls.Add(Me.radSuffixAccNo)
        Me.grpAccNoPreSuf.Enabled = False
        Me.grpAccNoPreSuf.Location = New System.Drawing.Point(150, 126)
        Me.grpAccNoPreSuf.Name = "grpAccNoPreSuf"
        Me.grpAccNoPreSuf.Size = New System.Drawing.Size(112, 23)
        Me.grpAccNoPreSuf.TabIndex = 83
        '
        'radPrefixAccNo
        '
        Me.radPrefixAccNo.AutoSize = True
        Me.radPrefixAccNo.Location = New System.Drawing.Point(6, 2)
        Me.radPrefixAccNo.Name = "radPrefixAccNo"
        Me.radPrefixAccNo.Size = New System.Drawing.Size(51, 17)
        Me.radPrefixAccNo.TabIndex = 19
        Me.radPrefixAccNo.Text = "Prefix"
        Me.radPrefixAccNo.UseVisualStyleBackColor = True
        '
        'radSuffixAccNo
        '
        Me.radSuffixAccNo.AutoSize = True
        Me.radSuffixAccNo.Checked = True
        Me.radSuffixAccNo.Location = New System.Drawing.Point(57, 2)
        Me.radSuffixAccNo.Name = "radSuffixAccNo"
        Me.radSuffixAccNo.Size = New System.Drawing.Size(51, 17)
        Me.radSuffixAccNo.TabIndex = 20
        Me.radSuffixAccNo.TabStop = True
        Me.radSuffixAccNo.Text = "Suffix"
        Me.radSuffixAccNo.UseVisualStyleBackColor = True
        '
        'lblFormatOutput
        '
        Me.lblFormatOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatOutput.Location = New System.Drawing.Point(15, 190)
        Me.lblFormatOutput.Name = "lblFormatOutput"
        Me.lblFormatOutput.Size = New System.Drawing.Size(118, 20)
        Me.lblFormatOutput.TabIndex = 60
        Me.lblFormatOutput.Text = "Final Format Output"
        '
        'grpBSBPreSuf
        '
        Me.grpBSBPreSuf.Controls.Add(Me.radPrefixBSB)
        Me.grpBSBPreSuf.Controls.Add(Me.radSuffixBSB)
        Me.grpBSBPreSuf.Enabled = False
        Me.grpBSBPreSuf.Location = New System.Drawing.Point(152, 66)
        Me.grpBSBPreSuf.Name = "grpBSBPreSuf"
        Me.grpBSBPreSuf.Size = New System.Drawing.Size(113, 23)
        Me.grpBSBPreSuf.TabIndex = 67
        '
        'radPrefixBSB
        '
        Me.radPrefixBSB.AutoSize = True
        Me.radPrefixBSB.Location = New System.Drawing.Point(4, 2)
        Me.radPrefixBSB.Name = "radPrefixBSB"
        Me.radPrefixBSB.Size = New System.Drawing.Size(51, 17)
        Me.radPrefixBSB.TabIndex = 19
        Me.radPrefixBSB.Text = "Prefix"
        Me.radPrefixBSB.UseVisualStyleBackColor = True
        '
        'radSuffixBSB
        '
        Me.radSuffixBSB.AutoSize = True
        Me.radSuffixBSB.Checked = True
        Me.radSuffixBSB.Location = New System.Drawing.Point(59, 2)
        Me.radSuffixBSB.Name = "radSuffixBSB"
        Me.radSuffixBSB.Size = New System.Drawing.Size(51, 17)
        Me.radSuffixBSB.TabIndex = 20
        Me.radSuffixBSB.TabStop = True
        Me.radSuffixBSB.Text = "Suffix"
        Me.radSuffixBSB.UseVisualStyleBackColor = True
        '
        'btnUpBSB
        '
        Me.btnUpBSB.Enabled = False
        Me.btnUpBSB.Location = New System.Drawing.Point(502, 66)
        Me.btnUpBSB.Name = "btnUpBSB"
        Me.btnUpBSB.Size = New System.Drawing.Size(45, 22)
        Me.btnUpBSB.TabIndex = 71
        Me.btnUpBSB.Text = "Up"
        Me.btnUpBSB.UseVisualStyleBackColor = True
        '
        'btnDownBSB
        '
        Me.btnDownBSB.Enabled = False
        Me.btnDownBSB.Location = New System.Drawing.Point(548, 66)
        Me.btnDownBSB.Name = "btnDownBSB"
        Me.btnDownBSB.Size = New System.Drawing.Size(45, 22)
        Me.btnDownBSB.TabIndex = 70
        Me.btnDownBSB.Text = "Down"
        Me.btnDownBSB.UseVisualStyleBackColor = True
        '
        'grpCheqNoPreSuf
        '
        Me.grpCheqNoPreSuf.Controls.Add(Me.radPrefixChqNo)
        Me.grpCheqNoPreSuf.Controls.Add(Me.radSuffixChqNo)
        Me.grpCheqNoPreSuf.Enabled = False
        Me.grpCheqNoPreSuf.Location = New System.Drawing.Point(152, 7)
        Me.grpCheqNoPreSuf.Name = "grpCheqNoPreSuf"
        Me.grpCheqNoPreSuf.Size = New System.Drawing.Size(113, 23)
        Me.grpCheqNoPreSuf.TabIndex = 66
        '
        'radPrefixChqNo
        '
        Me.radPrefixChqNo.AutoSize = True
        Me.radPrefixChqNo.Location = New System.Drawing.Point(6, 2)
        Me.radPrefixChqNo.Name = "radPrefixChqNo"
        Me.radPrefixChqNo.Size = New System.Drawing.Size(51, 17)
        Me.radPrefixChqNo.TabIndex = 19
        Me.radPrefixChqNo.Text = "Prefix"
        Me.radPrefixChqNo.UseVisualStyleBackColor = True
        '
        'radSuffixChqNo
        '
        Me.radSuffixChqNo.AutoSize = True
        Me.radSuffixChqNo.Checked = True
        Me.radSuffixChqNo.Location = New System.Drawing.Point(59, 2)
        Me.radSuffixChqNo.Name = "radSuffixChqNo"
        Me.radSuffixChqNo.Size = New System.Drawing.Size(51, 17)
        Me.radSuffixChqNo.TabIndex = 20
        Me.radSuffixChqNo.TabStop = True
        Me.radSuffixChqNo.Text = "Suffix"
        Me.radSuffixChqNo.UseVisualStyleBackColor = True
        '
        'btnUpChqNo
        '
        Me.btnUpChqNo.Enabled = False
        Me.btnUpChqNo.Location = New System.Drawing.Point(502, 7)
        Me.btnUpChqNo.Name = "btnUpChqNo"
        Me.btnUpChqNo.Size = New System.Drawing.Size(45, 22)
        Me.btnUpChqNo.TabIndex = 69
        Me.btnUpChqNo.Text = "Up"
        Me.btnUpChqNo.UseVisualStyleBackColor = True
        '
        'btnDownChqNo
        '
        Me.btnDownChqNo.Enabled = False
        Me.btnDownChqNo.Location = New System.Drawing.Point(548, 7)
        Me.btnDownChqNo.Name = "btnDownChqNo"
        Me.btnDownChqNo.Size = New System.Drawing.Size(45, 22)
        Me.btnDownChqNo.TabIndex = 68
        Me.btnDownChqNo.Text = "Down"
        Me.btnDownChqNo.UseVisualStyleBackColor = True
        '
        'txtBSBFormat
        '
        Me.txtBSBFormat.Enabled = False
        Me.txtBSBFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBSBFormat.Location = New System.Drawing.Point(15, 90)
        Me.txtBSBFormat.Name = "txtBSBFormat"
        Me.txtBSBFormat.Size = New System.Drawing.Size(576, 21)
        Me.txtBSBFormat.TabIndex = 61
        '
        'chkBSBEdit
        '
        Me.chkBSBEdit.Location = New System.Drawing.Point(129, 67)
        Me.chkBSBEdit.Name = "chkBSBEdit"
        Me.chkBSBEdit.Size = New System.Drawing.Size(26, 25)
        Me.chkBSBEdit.TabIndex = 65
        '
        'lblChequeNoEdit
        '
        Me.lblChequeNoEdit.Enabled = False
        Me.lblChequeNoEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChequeNoEdit.Location = New System.Drawing.Point(15, 12)
        Me.lblChequeNoEdit.Name = "lblChequeNoEdit"
        Me.lblChequeNoEdit.Size = New System.Drawing.Size(118, 20)
        Me.lblChequeNoEdit.TabIndex = 64
        Me.lblChequeNoEdit.Text = "ChequeNo Format"
        '
        'lblBSB
        '
        Me.lblBSB.Enabled = False
        Me.lblBSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBSB.Location = New System.Drawing.Point(15, 72)
        Me.lblBSB.Name = "lblBSB"
        Me.lblBSB.Size = New System.Drawing.Size(93, 20)
        Me.lblBSB.TabIndex = 62
        Me.lblBSB.Text = "BSB Format"
        '
        'grpFieldSettings
        '
        Me.grpFieldSettings.Controls.Add(Me.txtFormatsBetweenSplits)
        Me.grpFieldSettings.Controls.Add(Me.UltraLabel2)
        Me.grpFieldSettings.Controls.Add(Me.txtSplitChar)
        Me.grpFieldSettings.Controls.Add(Me.txtNewChar)
        Me.grpFieldSettings.Controls.Add(Me.lblSplitChar)
        Me.grpFieldSettings.Controls.Add(Me.UltraLabel5)
        Me.grpFieldSettings.Controls.Add(Me.chkSplit)
        Me.grpFieldSettings.Controls.Add(Me.txtOldChar)
        Me.grpFieldSettings.Controls.Add(Me.UltraLabel7)
        Me.grpFieldSettings.Controls.Add(Me.chkReplace)
        Me.grpFieldSettings.Controls.Add(Me.chkRemoveChar)
        Me.grpFieldSettings.Controls.Add(Me.UltraGroupBox3)
        Me.grpFieldSettings.Controls.Add(Me.chkRemoveLeadingZero)
        Me.grpFieldSettings.Controls.Add(Me.chkRemoveSpace)
        Me.grpFieldSettings.Controls.Add(Me.chkRemoveDash)
        Me.grpFieldSettings.Controls.Add(Me.txtFillChar)
        Me.grpFieldSettings.Controls.Add(Me.lblFillChar)
        Me.grpFieldSettings.Controls.Add(Me.txtFillLength)
        Me.grpFieldSettings.Controls.Add(Me.lblFillLength)
        Me.grpFieldSettings.Controls.Add(Me.chkFill)
        Me.grpFieldSettings.Controls.Add(Me.txtMaxLength)
        Me.grpFieldSettings.Controls.Add(Me.UltraLabel6)
        Me.grpFieldSettings.Enabled = False
        Me.grpFieldSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFieldSettings.Location = New System.Drawing.Point(123, 412)
        Me.grpFieldSettings.Name = "grpFieldSettings"
        Me.grpFieldSettings.Size = New System.Drawing.Size(726, 173)
        Me.grpFieldSettings.TabIndex = 77
        Me.grpFieldSettings.Text = "Field Formats"
        '
        'txtFormatsBetweenSplits
        '
        Me.txtFormatsBetweenSplits.Location = New System.Drawing.Point(490, 91)
        Me.txtFormatsBetweenSplits.MaxLength = 256
        Me.txtFormatsBetweenSplits.Name = "txtFormatsBetweenSplits"
        Me.txtFormatsBetweenSplits.Size = New System.Drawing.Size(219, 23)
        Me.txtFormatsBetweenSplits.TabIndex = 64
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(490, 75)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(220, 18)
        Me.UltraLabel2.TabIndex = 63
        Me.UltraLabel2.Text = "Formats between (<Format> i.e <9>)"
        '
        'txtSplitChar
        '
        Me.txtSplitChar.Location = New System.Drawing.Point(490, 51)
        Me.txtSplitChar.MaxLength = 3
        Me.txtSplitChar.Name = "txtSplitChar"
        Me.txtSplitChar.Size = New System.Drawing.Size(68, 23)
        Me.txtSplitChar.TabIndex = 62
        '
        'txtNewChar
        '
        Me.txtNewChar.Location = New System.Drawing.Point(379, 91)
        Me.txtNewChar.MaxLength = 3
        Me.txtNewChar.Name = "txtNewChar"
        Me.txtNewChar.Size = New System.Drawing.Size(68, 23)
        Me.txtNewChar.TabIndex = 60
        '
        'lblSplitChar
        '
        Me.lblSplitChar.Location = New System.Drawing.Point(490, 35)
        Me.lblSplitChar.Name = "lblSplitChar"
        Me.lblSplitChar.Size = New System.Drawing.Size(73, 18)
        Me.lblSplitChar.TabIndex = 61
        Me.lblSplitChar.Text = "Split Char"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(377, 75)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(60, 18)
        Me.UltraLabel5.TabIndex = 59
        Me.UltraLabel5.Text = "New Char"
        '
        'chkSplit
        '
        Me.chkSplit.Location = New System.Drawing.Point(490, 19)
        Me.chkSplit.Name = "chkSplit"
        Me.chkSplit.Size = New System.Drawing.Size(54, 15)
        Me.chkSplit.TabIndex = 56
        Me.chkSplit.Text = "Split"
        '
        'txtOldChar
        '
        Me.txtOldChar.Location = New System.Drawing.Point(379, 51)
        Me.txtOldChar.MaxLength = 3
        Me.txtOldChar.Name = "txtOldChar"
        Me.txtOldChar.Size = New System.Drawing.Size(68, 23)
        Me.txtOldChar.TabIndex = 58
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Location = New System.Drawing.Point(377, 35)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(86, 18)
        Me.UltraLabel7.TabIndex = 57
        Me.UltraLabel7.Text = "Old Char"
        '
        'chkReplace
        '
        Me.chkReplace.Location = New System.Drawing.Point(379, 12)
        Me.chkReplace.Name = "chkReplace"
        Me.chkReplace.Size = New System.Drawing.Size(73, 29)
        Me.chkReplace.TabIndex = 56
        Me.chkReplace.Text = "Replace"
        '
        'chkRemoveChar
        '
        Me.chkRemoveChar.Location = New System.Drawing.Point(12, 138)
        Me.chkRemoveChar.Name = "chkRemoveChar"
        Me.chkRemoveChar.Size = New System.Drawing.Size(163, 22)
        Me.chkRemoveChar.TabIndex = 55
        Me.chkRemoveChar.Text = "Removes Chars"
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.radFillLeft)
        Me.UltraGroupBox3.Controls.Add(Me.radFillRight)
        Me.UltraGroupBox3.Controls.Add(Me.radFillBoth)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(186, 74)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(149, 85)
        Me.UltraGroupBox3.TabIndex = 54
        Me.UltraGroupBox3.Text = "Fill Direction"
        '
        'radFillLeft
        '
        Me.radFillLeft.AutoSize = True
        Me.radFillLeft.Location = New System.Drawing.Point(6, 41)
        Me.radFillLeft.Name = "radFillLeft"
        Me.radFillLeft.Size = New System.Drawing.Size(64, 19)
        Me.radFillLeft.TabIndex = 44
        Me.radFillLeft.Text = "Fill Left"
        Me.radFillLeft.UseVisualStyleBackColor = True
        '
        'radFillRight
        '
        Me.radFillRight.AutoSize = True
        Me.radFillRight.Location = New System.Drawing.Point(76, 41)
        Me.radFillRight.Name = "radFillRight"
        Me.radFillRight.Size = New System.Drawing.Size(70, 19)
        Me.radFillRight.TabIndex = 45
        Me.radFillRight.Text = "Or Right"
        Me.radFillRight.UseVisualStyleBackColor = True
        '
        'radFillBoth
        '
        Me.radFillBoth.AutoSize = True
        Me.radFillBoth.Location = New System.Drawing.Point(6, 69)
        Me.radFillBoth.Name = "radFillBoth"
        Me.radFillBoth.Size = New System.Drawing.Size(66, 19)
        Me.radFillBoth.TabIndex = 46
        Me.radFillBoth.Text = "Or Both"
        Me.radFillBoth.UseVisualStyleBackColor = True
        '
        'chkRemoveLeadingZero
        '
        Me.chkRemoveLeadingZero.Location = New System.Drawing.Point(12, 111)
        Me.chkRemoveLeadingZero.Name = "chkRemoveLeadingZero"
        Me.chkRemoveLeadingZero.Size = New System.Drawing.Size(163, 22)
        Me.chkRemoveLeadingZero.TabIndex = 52
        Me.chkRemoveLeadingZero.Text = "Removes Leading Zeros"
        '
        'chkRemoveSpace
        '
        Me.chkRemoveSpace.Location = New System.Drawing.Point(12, 84)
        Me.chkRemoveSpace.Name = "chkRemoveSpace"
        Me.chkRemoveSpace.Size = New System.Drawing.Size(126, 22)
        Me.chkRemoveSpace.TabIndex = 51
        Me.chkRemoveSpace.Text = "Removes Spaces"
        '
        'chkRemoveDash
        '
        Me.chkRemoveDash.Location = New System.Drawing.Point(12, 55)
        Me.chkRemoveDash.Name = "chkRemoveDash"
        Me.chkRemoveDash.Size = New System.Drawing.Size(126, 25)
        Me.chkRemoveDash.TabIndex = 50
        Me.chkRemoveDash.Text = "Removes Dashes"
        '
        'txtFillChar
        '
        Me.txtFillChar.Location = New System.Drawing.Point(267, 51)
        Me.txtFillChar.MaxLength = 3
        Me.txtFillChar.Name = "txtFillChar"
        Me.txtFillChar.Size = New System.Drawing.Size(68, 23)
        Me.txtFillChar.TabIndex = 43
        '
        'lblFillChar
        '
        Me.lblFillChar.Location = New System.Drawing.Point(264, 35)
        Me.lblFillChar.Name = "lblFillChar"
        Me.lblFillChar.Size = New System.Drawing.Size(60, 18)
        Me.lblFillChar.TabIndex = 42
        Me.lblFillChar.Text = "Fill Char"
        '
        'txtFillLength
        '
        Me.txtFillLength.Location = New System.Drawing.Point(188, 51)
        Me.txtFillLength.MaxLength = 5
        Me.txtFillLength.Name = "txtFillLength"
        Me.txtFillLength.Size = New System.Drawing.Size(68, 23)
        Me.txtFillLength.TabIndex = 41
        '
        'lblFillLength
        '
        Me.lblFillLength.Location = New System.Drawing.Point(186, 35)
        Me.lblFillLength.Name = "lblFillLength"
        Me.lblFillLength.Size = New System.Drawing.Size(74, 18)
        Me.lblFillLength.TabIndex = 40
        Me.lblFillLength.Text = "Fill Length"
        '
        'chkFill
        '
        Me.chkFill.Location = New System.Drawing.Point(188, 12)
        Me.chkFill.Name = "chkFill"
        Me.chkFill.Size = New System.Drawing.Size(47, 29)
        Me.chkFill.TabIndex = 39
        Me.chkFill.Text = "Fill"
        '
        'txtMaxLength
        '
        Me.txtMaxLength.Location = New System.Drawing.Point(12, 32)
        Me.txtMaxLength.MaxLength = 5
        Me.txtMaxLength.Name = "txtMaxLength"
        Me.txtMaxLength.Size = New System.Drawing.Size(68, 23)
        Me.txtMaxLength.TabIndex = 38
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Location = New System.Drawing.Point(10, 16)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(74, 18)
        Me.UltraLabel6.TabIndex = 37
        Me.UltraLabel6.Text = "Max Length"
        '
        'tpChequePrinting
        '
        Me.tpChequePrinting.BackColor = System.Drawing.Color.White
        Me.tpChequePrinting.Controls.Add(Me.gbChequePrintingVariables)
        Me.tpChequePrinting.Controls.Add(Me.gbChequePrintingBack)
        Me.tpChequePrinting.Controls.Add(Me.gbChequePrintingFront)
        Me.tpChequePrinting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tpChequePrinting.Location = New System.Drawing.Point(4, 25)
        Me.tpChequePrinting.Name = "tpChequePrinting"
        Me.tpChequePrinting.Padding = New System.Windows.Forms.Padding(3)
        Me.tpChequePrinting.Size = New System.Drawing.Size(862, 594)
        Me.tpChequePrinting.TabIndex = 4
        Me.tpChequePrinting.Text = "Cheque Printing"
        Me.tpChequePrinting.UseVisualStyleBackColor = True
        '
        'gbChequePrintingVariables
        '
        Me.gbChequePrintingVariables.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbChequePrintingVariables.Controls.Add(Me.lblChequePrintingFormatRefLabel)
        Me.gbChequePrintingVariables.Controls.Add(Me.lblChequePrintingFormatRef2)
        Me.gbChequePrintingVariables.Controls.Add(Me.lblChequePrintingFormatRef1)
        Me.gbChequePrintingVariables.Controls.Add(Me.cmbChequePrintingTimeFormat)
        Me.gbChequePrintingVariables.Controls.Add(Me.lblChequePrintingTimeFormatLabel)
        Me.gbChequePrintingVariables.Controls.Add(Me.cmbChequePrintingDateFormat)
        Me.gbChequePrintingVariables.Controls.Add(Me.lblChequePrintingDateFormatLabel)
        Me.gbChequePrintingVariables.Controls.Add(Me.lblVariables)
        Me.gbChequePrintingVariables.Controls.Add(Me.lblChequePrintingVariableListLabel)
        Me.gbChequePrintingVariables.Location = New System.Drawing.Point(6, 220)
        Me.gbChequePrintingVariables.Name = "gbChequePrintingVariables"
        Me.gbChequePrintingVariables.Size = New System.Drawing.Size(850, 250)
        Me.gbChequePrintingVariables.TabIndex = 2
        Me.gbChequePrintingVariables.TabStop = False
        Me.gbChequePrintingVariables.Text = "Variables"
        '
        'lblChequePrintingFormatRefLabel
        '
        Me.lblChequePrintingFormatRefLabel.AutoSize = True
        Me.lblChequePrintingFormatRefLabel.Location = New System.Drawing.Point(6, 82)
        Me.lblChequePrintingFormatRefLabel.Name = "lblChequePrintingFormatRefLabel"
        Me.lblChequePrintingFormatRefLabel.Size = New System.Drawing.Size(57, 13)
        Me.lblChequePrintingFormatRefLabel.TabIndex = 102
        Me.lblChequePrintingFormatRefLabel.Text = "Format ref:"
        '
        'lblChequePrintingFormatRef2
        '
        Me.lblChequePrintingFormatRef2.Location = New System.Drawing.Point(405, 82)
        Me.lblChequePrintingFormatRef2.Name = "lblChequePrintingFormatRef2"
        Me.lblChequePrintingFormatRef2.Size = New System.Drawing.Size(305, 161)
        Me.lblChequePrintingFormatRef2.TabIndex = 101
        Me.lblChequePrintingFormatRef2.Text = resources.GetString("lblChequePrintingFormatRef2.Text")
        '
        'lblChequePrintingFormatRef1
        '
        Me.lblChequePrintingFormatRef1.Location = New System.Drawing.Point(94, 82)
        Me.lblChequePrintingFormatRef1.Name = "lblChequePrintingFormatRef1"
        Me.lblChequePrintingFormatRef1.Size = New System.Drawing.Size(305, 161)
        Me.lblChequePrintingFormatRef1.TabIndex = 100
        Me.lblChequePrintingFormatRef1.Text = resources.GetString("lblChequePrintingFormatRef1.Text")
        '
        'cmbChequePrintingTimeFormat
        '
        Me.cmbChequePrintingTimeFormat.FormattingEnabled = True
        Me.cmbChequePrintingTimeFormat.Items.AddRange(New Object() {"hh:mm aa", "hh:mm:ss aa", "HH:mm", "HH:mm:ss"})
        Me.cmbChequePrintingTimeFormat.Location = New System.Drawing.Point(97, 51)
        Me.cmbChequePrintingTimeFormat.Name = "cmbChequePrintingTimeFormat"
        Me.cmbChequePrintingTimeFormat.Size = New System.Drawing.Size(255, 21)
        Me.cmbChequePrintingTimeFormat.TabIndex = 9
        '
        'lblChequePrintingTimeFormatLabel
        '
        Me.lblChequePrintingTimeFormatLabel.AutoSize = True
        Me.lblChequePrintingTimeFormatLabel.Location = New System.Drawing.Point(6, 54)
        Me.lblChequePrintingTimeFormatLabel.Name = "lblChequePrintingTimeFormatLabel"
        Me.lblChequePrintingTimeFormatLabel.Size = New System.Drawing.Size(65, 13)
        Me.lblChequePrintingTimeFormatLabel.TabIndex = 8
        Me.lblChequePrintingTimeFormatLabel.Text = "Time format:"
        '
        'cmbChequePrintingDateFormat
        '
        Me.cmbChequePrintingDateFormat.FormattingEnabled = True
        Me.cmbChequePrintingDateFormat.Items.AddRange(New Object() {"dd/MM/yy", "dd/MM/yyyy", "dd MMM yyyy", "ddd, dd MMM, yyyy", "dddd, dd MMMM, yyyy", "MM/dd/yy", "MM/dd/yyyy", "yyyy/MM/dd"})
        Me.cmbChequePrintingDateFormat.Location = New System.Drawing.Point(97, 21)
        Me.cmbChequePrintingDateFormat.Name = "cmbChequePrintingDateFormat"
        Me.cmbChequePrintingDateFormat.Size = New System.Drawing.Size(255, 21)
        Me.cmbChequePrintingDateFormat.TabIndex = 7
        '
        'lblChequePrintingDateFormatLabel
        '
        Me.lblChequePrintingDateFormatLabel.AutoSize = True
        Me.lblChequePrintingDateFormatLabel.Location = New System.Drawing.Point(6, 24)
        Me.lblChequePrintingDateFormatLabel.Name = "lblChequePrintingDateFormatLabel"
        Me.lblChequePrintingDateFormatLabel.Size = New System.Drawing.Size(65, 13)
        Me.lblChequePrintingDateFormatLabel.TabIndex = 6
        Me.lblChequePrintingDateFormatLabel.Text = "Date format:"
        '
        'lblVariables
        '
        Me.lblVariables.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVariables.Location = New System.Drawing.Point(461, 18)
        Me.lblVariables.Name = "lblVariables"
        Me.lblVariables.Size = New System.Drawing.Size(156, 56)
        Me.lblVariables.TabIndex = 5
        Me.lblVariables.Text = "%d = Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%t = Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%n = Sequence number" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%% = ""%"" literal"
        '
        'lblChequePrintingVariableListLabel
        '
        Me.lblChequePrintingVariableListLabel.AutoSize = True
        Me.lblChequePrintingVariableListLabel.Location = New System.Drawing.Point(374, 18)
        Me.lblChequePrintingVariableListLabel.Name = "lblChequePrintingVariableListLabel"
        Me.lblChequePrintingVariableListLabel.Size = New System.Drawing.Size(63, 13)
        Me.lblChequePrintingVariableListLabel.TabIndex = 4
        Me.lblChequePrintingVariableListLabel.Text = "Variable list:"
        '
        'gbChequePrintingBack
        '
        Me.gbChequePrintingBack.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbChequePrintingBack.Controls.Add(Me.cmbChequePrintingBackFont)
        Me.gbChequePrintingBack.Controls.Add(Me.lblChequePrintingBackFontLabel)
        Me.gbChequePrintingBack.Controls.Add(Me.txtChequePrintingBackText)
        Me.gbChequePrintingBack.Controls.Add(Me.lblChequePrintingBackTextLabel)
        Me.gbChequePrintingBack.Controls.Add(Me.chkChequePrintingBackImage)
        Me.gbChequePrintingBack.Controls.Add(Me.chkChequePrintingBackCheque)
        Me.gbChequePrintingBack.Location = New System.Drawing.Point(6, 113)
        Me.gbChequePrintingBack.Name = "gbChequePrintingBack"
        Me.gbChequePrintingBack.Size = New System.Drawing.Size(850, 101)
        Me.gbChequePrintingBack.TabIndex = 1
        Me.gbChequePrintingBack.TabStop = False
        Me.gbChequePrintingBack.Text = "Back Printing"
        '
        'cmbChequePrintingBackFont
        '
        Me.cmbChequePrintingBackFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChequePrintingBackFont.FormattingEnabled = True
        Me.cmbChequePrintingBackFont.Items.AddRange(New Object() {"Small text, Normal", "Small text, Bold", "Small text, Wide", "Large text, Normal", "Large text, Bold", "Large text, Wide"})
        Me.cmbChequePrintingBackFont.Location = New System.Drawing.Point(72, 72)
        Me.cmbChequePrintingBackFont.Name = "cmbChequePrintingBackFont"
        Me.cmbChequePrintingBackFont.Size = New System.Drawing.Size(255, 21)
        Me.cmbChequePrintingBackFont.TabIndex = 8
        '
        'lblChequePrintingBackFontLabel
        '
        Me.lblChequePrintingBackFontLabel.AutoSize = True
        Me.lblChequePrintingBackFontLabel.Location = New System.Drawing.Point(6, 75)
        Me.lblChequePrintingBackFontLabel.Name = "lblChequePrintingBackFontLabel"
        Me.lblChequePrintingBackFontLabel.Size = New System.Drawing.Size(31, 13)
        Me.lblChequePrintingBackFontLabel.TabIndex = 4
        Me.lblChequePrintingBackFontLabel.Text = "Font:"
        '
        'txtChequePrintingBackText
        '
        Me.txtChequePrintingBackText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChequePrintingBackText.Location = New System.Drawing.Point(72, 21)
        Me.txtChequePrintingBackText.Name = "txtChequePrintingBackText"
        Me.txtChequePrintingBackText.Size = New System.Drawing.Size(772, 20)
        Me.txtChequePrintingBackText.TabIndex = 3
        '
        'lblChequePrintingBackTextLabel
        '
        Me.lblChequePrintingBackTextLabel.AutoSize = True
        Me.lblChequePrintingBackTextLabel.Location = New System.Drawing.Point(6, 24)
        Me.lblChequePrintingBackTextLabel.Name = "lblChequePrintingBackTextLabel"
        Me.lblChequePrintingBackTextLabel.Size = New System.Drawing.Size(51, 13)
        Me.lblChequePrintingBackTextLabel.TabIndex = 2
        Me.lblChequePrintingBackTextLabel.Text = "Print text:"
        '
        'chkChequePrintingBackImage
        '
        Me.chkChequePrintingBackImage.AutoSize = True
        Me.chkChequePrintingBackImage.Location = New System.Drawing.Point(209, 49)
        Me.chkChequePrintingBackImage.Name = "chkChequePrintingBackImage"
        Me.chkChequePrintingBackImage.Size = New System.Drawing.Size(125, 17)
        Me.chkChequePrintingBackImage.TabIndex = 1
        Me.chkChequePrintingBackImage.Text = "Print on saved image"
        Me.chkChequePrintingBackImage.UseVisualStyleBackColor = True
        '
        'chkChequePrintingBackCheque
        '
        Me.chkChequePrintingBackCheque.AutoSize = True
        Me.chkChequePrintingBackCheque.Location = New System.Drawing.Point(72, 49)
        Me.chkChequePrintingBackCheque.Name = "chkChequePrintingBackCheque"
        Me.chkChequePrintingBackCheque.Size = New System.Drawing.Size(101, 17)
        Me.chkChequePrintingBackCheque.TabIndex = 0
        Me.chkChequePrintingBackCheque.Text = "Print on cheque"
        Me.chkChequePrintingBackCheque.UseVisualStyleBackColor = True
        '
        'gbChequePrintingFront
        '
        Me.gbChequePrintingFront.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbChequePrintingFront.Controls.Add(Me.cmbChequePrintingFrontFont)
        Me.gbChequePrintingFront.Controls.Add(Me.lblChequePrintingFrontFontLabel)
        Me.gbChequePrintingFront.Controls.Add(Me.txtChequePrintingFrontText)
        Me.gbChequePrintingFront.Controls.Add(Me.lblChequePrintingFrontTextLabel)
        Me.gbChequePrintingFront.Controls.Add(Me.chkChequePrintingFrontImage)
        Me.gbChequePrintingFront.Controls.Add(Me.chkChequePrintingFrontCheque)
        Me.gbChequePrintingFront.Location = New System.Drawing.Point(6, 6)
        Me.gbChequePrintingFront.Name = "gbChequePrintingFront"
        Me.gbChequePrintingFront.Size = New System.Drawing.Size(850, 101)
        Me.gbChequePrintingFront.TabIndex = 0
        Me.gbChequePrintingFront.TabStop = False
        Me.gbChequePrintingFront.Text = "Front Printing"
        '
        'cmbChequePrintingFrontFont
        '
        Me.cmbChequePrintingFrontFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChequePrintingFrontFont.FormattingEnabled = True
        Me.cmbChequePrintingFrontFont.Items.AddRange(New Object() {"Small text, normal", "Small text, bold", "Small text, wide", "Large text, normal", "Large text, bold", "Large text, wide"})
        Me.cmbChequePrintingFrontFont.Location = New System.Drawing.Point(72, 72)
        Me.cmbChequePrintingFrontFont.Name = "cmbChequePrintingFrontFont"
        Me.cmbChequePrintingFrontFont.Size = New System.Drawing.Size(255, 21)
        Me.cmbChequePrintingFrontFont.TabIndex = 10
        '
        'lblChequePrintingFrontFontLabel
        '
        Me.lblChequePrintingFrontFontLabel.AutoSize = True
        Me.lblChequePrintingFrontFontLabel.Location = New System.Drawing.Point(6, 75)
        Me.lblChequePrintingFrontFontLabel.Name = "lblChequePrintingFrontFontLabel"
        Me.lblChequePrintingFrontFontLabel.Size = New System.Drawing.Size(31, 13)
        Me.lblChequePrintingFrontFontLabel.TabIndex = 9
        Me.lblChequePrintingFrontFontLabel.Text = "Font:"
        '
        'txtChequePrintingFrontText
        '
        Me.txtChequePrintingFrontText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChequePrintingFrontText.Location = New System.Drawing.Point(72, 21)
        Me.txtChequePrintingFrontText.Name = "txtChequePrintingFrontText"
        Me.txtChequePrintingFrontText.Size = New System.Drawing.Size(772, 20)
        Me.txtChequePrintingFrontText.TabIndex = 3
        '
        'lblChequePrintingFrontTextLabel
        '
        Me.lblChequePrintingFrontTextLabel.AutoSize = True
        Me.lblChequePrintingFrontTextLabel.Location = New System.Drawing.Point(6, 24)
        Me.lblChequePrintingFrontTextLabel.Name = "lblChequePrintingFrontTextLabel"
        Me.lblChequePrintingFrontTextLabel.Size = New System.Drawing.Size(51, 13)
        Me.lblChequePrintingFrontTextLabel.TabIndex = 2
        Me.lblChequePrintingFrontTextLabel.Text = "Print text:"
        '
        'chkChequePrintingFrontImage
        '
        Me.chkChequePrintingFrontImage.AutoSize = True
        Me.chkChequePrintingFrontImage.Location = New System.Drawing.Point(209, 49)
        Me.chkChequePrintingFrontImage.Name = "chkChequePrintingFrontImage"
        Me.chkChequePrintingFrontImage.Size = New System.Drawing.Size(125, 17)
        Me.chkChequePrintingFrontImage.TabIndex = 1
        Me.chkChequePrintingFrontImage.Text = "Print on saved image"
        Me.chkChequePrintingFrontImage.UseVisualStyleBackColor = True
        '
        'chkChequePrintingFrontCheque
        '
        Me.chkChequePrintingFrontCheque.AutoSize = True
        Me.chkChequePrintingFrontCheque.Location = New System.Drawing.Point(72, 49)
        Me.chkChequePrintingFrontCheque.Name = "chkChequePrintingFrontCheque"
        Me.chkChequePrintingFrontCheque.Size = New System.Drawing.Size(101, 17)
        Me.chkChequePrintingFrontCheque.TabIndex = 0
        Me.chkChequePrintingFrontCheque.Text = "Print on cheque"
        Me.chkChequePrintingFrontCheque.UseVisualStyleBackColor = True
        '
        'tpMsrSettings
        '
        Me.tpMsrSettings.BackColor = System.Drawing.Color.White
        Me.tpMsrSettings.Controls.Add(Me.grpPredefinedMSRFormat)
        Me.tpMsrSettings.Controls.Add(Me.gprMSRFormat)
        Me.tpMsrSettings.Controls.Add(Me.grpMSRFieldSelection)
        Me.tpMsrSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpMsrSettings.Location = New System.Drawing.Point(4, 25)
        Me.tpMsrSettings.Name = "tpMsrSettings"
        Me.tpMsrSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMsrSettings.Size = New System.Drawing.Size(862, 594)
        Me.tpMsrSettings.TabIndex = 1
        Me.tpMsrSettings.Text = "MagStripe Reader"
        Me.tpMsrSettings.UseVisualStyleBackColor = True
        '
        'grpPredefinedMSRFormat
        '
        Me.grpPredefinedMSRFormat.Controls.Add(Me.btnAddMSRCustomDesign)
        Me.grpPredefinedMSRFormat.Controls.Add(Me.cboPredefinedMSRFormats)
        Me.grpPredefinedMSRFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPredefinedMSRFormat.Location = New System.Drawing.Point(16, 3)
        Me.grpPredefinedMSRFormat.Name = "grpPredefinedMSRFormat"
        Me.grpPredefinedMSRFormat.Size = New System.Drawing.Size(410, 56)
        Me.grpPredefinedMSRFormat.TabIndex = 66
        Me.grpPredefinedMSRFormat.Text = "Predefined Formats"
        '
        'btnAddMSRCustomDesign
        '
        Me.btnAddMSRCustomDesign.Location = New System.Drawing.Point(361, 15)
        Me.btnAddMSRCustomDesign.Name = "btnAddMSRCustomDesign"
        Me.btnAddMSRCustomDesign.Size = New System.Drawing.Size(43, 27)
        Me.btnAddMSRCustomDesign.TabIndex = 4
        Me.btnAddMSRCustomDesign.Text = "Add"
        Me.btnAddMSRCustomDesign.UseVisualStyleBackColor = True
        '
        'cboPredefinedMSRFormats
        '
        Me.cboPredefinedMSRFormats.FormattingEnabled = True
        Me.cboPredefinedMSRFormats.Location = New System.Drawing.Point(6, 17)
        Me.cboPredefinedMSRFormats.Name = "cboPredefinedMSRFormats"
        Me.cboPredefinedMSRFormats.Size = New System.Drawing.Size(349, 23)
        Me.cboPredefinedMSRFormats.TabIndex = 0
        '
        'gprMSRFormat
        '
        Me.gprMSRFormat.Controls.Add(Me.chkMsgSingle)
        Me.gprMSRFormat.Controls.Add(Me.chkETX)
        Me.gprMSRFormat.Controls.Add(Me.chkSTX)
        Me.gprMSRFormat.Controls.Add(Me.chkReadCardOnly)
        Me.gprMSRFormat.Controls.Add(Me.chkRemoveBin)
        Me.gprMSRFormat.Controls.Add(Me.chkRemoveEndSen)
        Me.gprMSRFormat.Controls.Add(Me.chkRemoveLeadingSen)
        Me.gprMSRFormat.Controls.Add(Me.chkCR)
        Me.gprMSRFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gprMSRFormat.Location = New System.Drawing.Point(16, 174)
        Me.gprMSRFormat.Name = "gprMSRFormat"
        Me.gprMSRFormat.Size = New System.Drawing.Size(835, 351)
        Me.gprMSRFormat.TabIndex = 65
        Me.gprMSRFormat.Text = "MSR Data Formats"
        '
        'chkMsgSingle
        '
        Me.chkMsgSingle.Location = New System.Drawing.Point(6, 190)
        Me.chkMsgSingle.Name = "chkMsgSingle"
        Me.chkMsgSingle.Size = New System.Drawing.Size(153, 25)
        Me.chkMsgSingle.TabIndex = 57
        Me.chkMsgSingle.Text = "Card Data Msg Single"
        '
        'chkETX
        '
        Me.chkETX.Location = New System.Drawing.Point(6, 165)
        Me.chkETX.Name = "chkETX"
        Me.chkETX.Size = New System.Drawing.Size(72, 25)
        Me.chkETX.TabIndex = 56
        Me.chkETX.Text = "ETX"
        '
        'chkSTX
        '
        Me.chkSTX.Location = New System.Drawing.Point(6, 140)
        Me.chkSTX.Name = "chkSTX"
        Me.chkSTX.Size = New System.Drawing.Size(72, 25)
        Me.chkSTX.TabIndex = 55
        Me.chkSTX.Text = "STX"
        '
        'chkReadCardOnly
        '
        Me.chkReadCardOnly.Location = New System.Drawing.Point(7, 17)
        Me.chkReadCardOnly.Name = "chkReadCardOnly"
        Me.chkReadCardOnly.Size = New System.Drawing.Size(175, 22)
        Me.chkReadCardOnly.TabIndex = 54
        Me.chkReadCardOnly.Text = "ONLY Read Card Number"
        '
        'chkRemoveBin
        '
        Me.chkRemoveBin.Location = New System.Drawing.Point(7, 65)
        Me.chkRemoveBin.Name = "chkRemoveBin"
        Me.chkRemoveBin.Size = New System.Drawing.Size(124, 22)
        Me.chkRemoveBin.TabIndex = 53
        Me.chkRemoveBin.Text = "Remove BIN"
        '
        'chkRemoveEndSen
        '
        Me.chkRemoveEndSen.Location = New System.Drawing.Point(6, 115)
        Me.chkRemoveEndSen.Name = "chkRemoveEndSen"
        Me.chkRemoveEndSen.Size = New System.Drawing.Size(176, 22)
        Me.chkRemoveEndSen.TabIndex = 52
        Me.chkRemoveEndSen.Text = "Remove End Sentinels"
        '
        'chkRemoveLeadingSen
        '
        Me.chkRemoveLeadingSen.Location = New System.Drawing.Point(6, 90)
        Me.chkRemoveLeadingSen.Name = "chkRemoveLeadingSen"
        Me.chkRemoveLeadingSen.Size = New System.Drawing.Size(176, 22)
        Me.chkRemoveLeadingSen.TabIndex = 51
        Me.chkRemoveLeadingSen.Text = "Remove Leading Sentinels"
        '
        'chkCR
        '
        Me.chkCR.Location = New System.Drawing.Point(7, 39)
        Me.chkCR.Name = "chkCR"
        Me.chkCR.Size = New System.Drawing.Size(72, 25)
        Me.chkCR.TabIndex = 50
        Me.chkCR.Text = "<CR>"
        '
        'grpMSRFieldSelection
        '
        Me.grpMSRFieldSelection.Controls.Add(Me.chkTrack3)
        Me.grpMSRFieldSelection.Controls.Add(Me.chkTrack2)
        Me.grpMSRFieldSelection.Controls.Add(Me.chkTrack1)
        Me.grpMSRFieldSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMSRFieldSelection.Location = New System.Drawing.Point(16, 69)
        Me.grpMSRFieldSelection.Name = "grpMSRFieldSelection"
        Me.grpMSRFieldSelection.Size = New System.Drawing.Size(835, 95)
        Me.grpMSRFieldSelection.TabIndex = 64
        Me.grpMSRFieldSelection.Text = "MSR Data Selections"
        '
        'chkTrack3
        '
        Me.chkTrack3.Location = New System.Drawing.Point(7, 62)
        Me.chkTrack3.Name = "chkTrack3"
        Me.chkTrack3.Size = New System.Drawing.Size(72, 22)
        Me.chkTrack3.TabIndex = 52
        Me.chkTrack3.Text = "Track 3"
        '
        'chkTrack2
        '
        Me.chkTrack2.Location = New System.Drawing.Point(7, 39)
        Me.chkTrack2.Name = "chkTrack2"
        Me.chkTrack2.Size = New System.Drawing.Size(72, 22)
        Me.chkTrack2.TabIndex = 51
        Me.chkTrack2.Text = "Track 2"
        '
        'chkTrack1
        '
        Me.chkTrack1.Location = New System.Drawing.Point(7, 16)
        Me.chkTrack1.Name = "chkTrack1"
        Me.chkTrack1.Size = New System.Drawing.Size(72, 25)
        Me.chkTrack1.TabIndex = 50
        Me.chkTrack1.Text = "Track 1"
        '
        'tpIDCard
        '
        Me.tpIDCard.BackColor = System.Drawing.Color.White
        Me.tpIDCard.Controls.Add(Me.gbIDCardFileSettings)
        Me.tpIDCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tpIDCard.Location = New System.Drawing.Point(4, 25)
        Me.tpIDCard.Name = "tpIDCard"
        Me.tpIDCard.Size = New System.Drawing.Size(862, 594)
        Me.tpIDCard.TabIndex = 5
        Me.tpIDCard.Text = "ID Card"
        Me.tpIDCard.UseVisualStyleBackColor = True
        '
        'gbIDCardFileSettings
        '
        Me.gbIDCardFileSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbIDCardFileSettings.Controls.Add(Me.Label1)
        Me.gbIDCardFileSettings.Controls.Add(Me.butIDCardSavePathBrowse)
        Me.gbIDCardFileSettings.Controls.Add(Me.lblIDCardFormatRefLabel)
        Me.gbIDCardFileSettings.Controls.Add(Me.lblIDCardFormatRef2)
        Me.gbIDCardFileSettings.Controls.Add(Me.lblIDCardFormatRef1)
        Me.gbIDCardFileSettings.Controls.Add(Me.cmbIDCardTimeFormat)
        Me.gbIDCardFileSettings.Controls.Add(Me.lblIDCardTimeFormat)
        Me.gbIDCardFileSettings.Controls.Add(Me.cmbIDCardDateFormat)
        Me.gbIDCardFileSettings.Controls.Add(Me.lblIDCardDateFormatLabel)
        Me.gbIDCardFileSettings.Controls.Add(Me.txtIDCardSavePath)
        Me.gbIDCardFileSettings.Controls.Add(Me.txtIDCardFileName)
        Me.gbIDCardFileSettings.Controls.Add(Me.lblIDCardFileNameLabel)
        Me.gbIDCardFileSettings.Controls.Add(Me.lblIDCardSavePathLabel)
        Me.gbIDCardFileSettings.Controls.Add(Me.lblIDCardVariables)
        Me.gbIDCardFileSettings.Location = New System.Drawing.Point(10, 10)
        Me.gbIDCardFileSettings.Name = "gbIDCardFileSettings"
        Me.gbIDCardFileSettings.Size = New System.Drawing.Size(841, 353)
        Me.gbIDCardFileSettings.TabIndex = 93
        Me.gbIDCardFileSettings.TabStop = False
        Me.gbIDCardFileSettings.Text = "File Settings"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(385, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Variable list:"
        '
        'butIDCardSavePathBrowse
        '
        Me.butIDCardSavePathBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butIDCardSavePathBrowse.Location = New System.Drawing.Point(808, 19)
        Me.butIDCardSavePathBrowse.Name = "butIDCardSavePathBrowse"
        Me.butIDCardSavePathBrowse.Size = New System.Drawing.Size(27, 20)
        Me.butIDCardSavePathBrowse.TabIndex = 100
        Me.butIDCardSavePathBrowse.Text = "..."
        Me.butIDCardSavePathBrowse.UseVisualStyleBackColor = True
        '
        'lblIDCardFormatRefLabel
        '
        Me.lblIDCardFormatRefLabel.AutoSize = True
        Me.lblIDCardFormatRefLabel.Location = New System.Drawing.Point(103, 168)
        Me.lblIDCardFormatRefLabel.Name = "lblIDCardFormatRefLabel"
        Me.lblIDCardFormatRefLabel.Size = New System.Drawing.Size(139, 13)
        Me.lblIDCardFormatRefLabel.TabIndex = 99
        Me.lblIDCardFormatRefLabel.Text = "Time/date format reference:"
        '
        'lblIDCardFormatRef2
        '
        Me.lblIDCardFormatRef2.Location = New System.Drawing.Point(414, 181)
        Me.lblIDCardFormatRef2.Name = "lblIDCardFormatRef2"
        Me.lblIDCardFormatRef2.Size = New System.Drawing.Size(305, 161)
        Me.lblIDCardFormatRef2.TabIndex = 98
        Me.lblIDCardFormatRef2.Text = resources.GetString("lblIDCardFormatRef2.Text")
        '
        'lblIDCardFormatRef1
        '
        Me.lblIDCardFormatRef1.Location = New System.Drawing.Point(103, 181)
        Me.lblIDCardFormatRef1.Name = "lblIDCardFormatRef1"
        Me.lblIDCardFormatRef1.Size = New System.Drawing.Size(305, 161)
        Me.lblIDCardFormatRef1.TabIndex = 97
        Me.lblIDCardFormatRef1.Text = resources.GetString("lblIDCardFormatRef1.Text")
        '
        'cmbIDCardTimeFormat
        '
        Me.cmbIDCardTimeFormat.FormattingEnabled = True
        Me.cmbIDCardTimeFormat.Items.AddRange(New Object() {"hh:mm aa", "hh:mm:ss aa", "HH:mm", "HH:mm:ss"})
        Me.cmbIDCardTimeFormat.Location = New System.Drawing.Point(106, 98)
        Me.cmbIDCardTimeFormat.Name = "cmbIDCardTimeFormat"
        Me.cmbIDCardTimeFormat.Size = New System.Drawing.Size(255, 21)
        Me.cmbIDCardTimeFormat.TabIndex = 96
        '
        'lblIDCardTimeFormat
        '
        Me.lblIDCardTimeFormat.AutoSize = True
        Me.lblIDCardTimeFormat.Location = New System.Drawing.Point(6, 101)
        Me.lblIDCardTimeFormat.Name = "lblIDCardTimeFormat"
        Me.lblIDCardTimeFormat.Size = New System.Drawing.Size(65, 13)
        Me.lblIDCardTimeFormat.TabIndex = 95
        Me.lblIDCardTimeFormat.Text = "Time format:"
        '
        'cmbIDCardDateFormat
        '
        Me.cmbIDCardDateFormat.FormattingEnabled = True
        Me.cmbIDCardDateFormat.Items.AddRange(New Object() {"dd/MM/yy", "dd/MM/yyyy", "dd MMM yyyy", "ddd, dd MMM, yyyy", "dddd, dd MMMM, yyyy", "MM/dd/yy", "MM/dd/yyyy", "yyyy/MM/dd"})
        Me.cmbIDCardDateFormat.Location = New System.Drawing.Point(106, 71)
        Me.cmbIDCardDateFormat.Name = "cmbIDCardDateFormat"
        Me.cmbIDCardDateFormat.Size = New System.Drawing.Size(255, 21)
        Me.cmbIDCardDateFormat.TabIndex = 94
        '
        'lblIDCardDateFormatLabel
        '
        Me.lblIDCardDateFormatLabel.AutoSize = True
        Me.lblIDCardDateFormatLabel.Location = New System.Drawing.Point(6, 74)
        Me.lblIDCardDateFormatLabel.Name = "lblIDCardDateFormatLabel"
        Me.lblIDCardDateFormatLabel.Size = New System.Drawing.Size(65, 13)
        Me.lblIDCardDateFormatLabel.TabIndex = 93
        Me.lblIDCardDateFormatLabel.Text = "Date format:"
        '
        'txtIDCardSavePath
        '
        Me.txtIDCardSavePath.Location = New System.Drawing.Point(106, 19)
        Me.txtIDCardSavePath.Name = "txtIDCardSavePath"
        Me.txtIDCardSavePath.Size = New System.Drawing.Size(696, 20)
        Me.txtIDCardSavePath.TabIndex = 89
        '
        'txtIDCardFileName
        '
        Me.txtIDCardFileName.Location = New System.Drawing.Point(106, 45)
        Me.txtIDCardFileName.Name = "txtIDCardFileName"
        Me.txtIDCardFileName.Size = New System.Drawing.Size(696, 20)
        Me.txtIDCardFileName.TabIndex = 91
        '
        'lblIDCardFileNameLabel
        '
        Me.lblIDCardFileNameLabel.AutoSize = True
        Me.lblIDCardFileNameLabel.Location = New System.Drawing.Point(6, 48)
        Me.lblIDCardFileNameLabel.Name = "lblIDCardFileNameLabel"
        Me.lblIDCardFileNameLabel.Size = New System.Drawing.Size(52, 13)
        Me.lblIDCardFileNameLabel.TabIndex = 90
        Me.lblIDCardFileNameLabel.Text = "Filename:"
        '
        'lblIDCardSavePathLabel
        '
        Me.lblIDCardSavePathLabel.AutoSize = True
        Me.lblIDCardSavePathLabel.Location = New System.Drawing.Point(6, 22)
        Me.lblIDCardSavePathLabel.Name = "lblIDCardSavePathLabel"
        Me.lblIDCardSavePathLabel.Size = New System.Drawing.Size(60, 13)
        Me.lblIDCardSavePathLabel.TabIndex = 88
        Me.lblIDCardSavePathLabel.Text = "Save Path:"
        '
        'lblIDCardVariables
        '
        Me.lblIDCardVariables.Location = New System.Drawing.Point(468, 74)
        Me.lblIDCardVariables.Name = "lblIDCardVariables"
        Me.lblIDCardVariables.Size = New System.Drawing.Size(137, 60)
        Me.lblIDCardVariables.TabIndex = 69
        Me.lblIDCardVariables.Text = "%d = Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%t = Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%n = Scan number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "%% = ""%"" literal"
        '
        'tpTimeOutSettings
        '
        Me.tpTimeOutSettings.BackColor = System.Drawing.Color.White
        Me.tpTimeOutSettings.Controls.Add(Me.gbTimeout)
        Me.tpTimeOutSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tpTimeOutSettings.Location = New System.Drawing.Point(4, 25)
        Me.tpTimeOutSettings.Name = "tpTimeOutSettings"
        Me.tpTimeOutSettings.Size = New System.Drawing.Size(862, 594)
        Me.tpTimeOutSettings.TabIndex = 2
        Me.tpTimeOutSettings.Text = "Timeout"
        Me.tpTimeOutSettings.UseVisualStyleBackColor = True
        '
        'gbTimeout
        '
        Me.gbTimeout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTimeout.Controls.Add(Me.txtTimeout)
        Me.gbTimeout.Controls.Add(Me.lblTimeoutMsLabel)
        Me.gbTimeout.Controls.Add(Me.lblTimeoutLabel)
        Me.gbTimeout.Location = New System.Drawing.Point(5, 10)
        Me.gbTimeout.Name = "gbTimeout"
        Me.gbTimeout.Size = New System.Drawing.Size(846, 56)
        Me.gbTimeout.TabIndex = 56
        Me.gbTimeout.TabStop = False
        Me.gbTimeout.Text = "Timeout Settings"
        '
        'txtTimeout
        '
        Me.txtTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeout.Location = New System.Drawing.Point(93, 19)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(180, 21)
        Me.txtTimeout.TabIndex = 54
        '
        'lblTimeoutMsLabel
        '
        Me.lblTimeoutMsLabel.AutoSize = True
        Me.lblTimeoutMsLabel.Location = New System.Drawing.Point(279, 24)
        Me.lblTimeoutMsLabel.Name = "lblTimeoutMsLabel"
        Me.lblTimeoutMsLabel.Size = New System.Drawing.Size(63, 13)
        Me.lblTimeoutMsLabel.TabIndex = 1
        Me.lblTimeoutMsLabel.Text = "milliseconds"
        '
        'lblTimeoutLabel
        '
        Me.lblTimeoutLabel.AutoSize = True
        Me.lblTimeoutLabel.Location = New System.Drawing.Point(6, 24)
        Me.lblTimeoutLabel.Name = "lblTimeoutLabel"
        Me.lblTimeoutLabel.Size = New System.Drawing.Size(81, 13)
        Me.lblTimeoutLabel.TabIndex = 0
        Me.lblTimeoutLabel.Text = "Device timeout:"
        '
        'tpSecuritySettings
        '
        Me.tpSecuritySettings.BackColor = System.Drawing.Color.White
        Me.tpSecuritySettings.Controls.Add(Me.gbPassword)
        Me.tpSecuritySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tpSecuritySettings.Location = New System.Drawing.Point(4, 25)
        Me.tpSecuritySettings.Name = "tpSecuritySettings"
        Me.tpSecuritySettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSecuritySettings.Size = New System.Drawing.Size(862, 594)
        Me.tpSecuritySettings.TabIndex = 3
        Me.tpSecuritySettings.Text = "Security"
        '
        'gbPassword
        '
        Me.gbPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPassword.Controls.Add(Me.txtConfirmPass)
        Me.gbPassword.Controls.Add(Me.txtNewPass)
        Me.gbPassword.Controls.Add(Me.txtOldPass)
        Me.gbPassword.Controls.Add(Me.UltraLabel13)
        Me.gbPassword.Controls.Add(Me.UltraLabel10)
        Me.gbPassword.Controls.Add(Me.UltraLabel12)
        Me.gbPassword.Location = New System.Drawing.Point(16, 6)
        Me.gbPassword.Name = "gbPassword"
        Me.gbPassword.Size = New System.Drawing.Size(830, 173)
        Me.gbPassword.TabIndex = 81
        Me.gbPassword.Text = "Password Settings"
        '
        'txtConfirmPass
        '
        Me.txtConfirmPass.Location = New System.Drawing.Point(167, 114)
        Me.txtConfirmPass.Name = "txtConfirmPass"
        Me.txtConfirmPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPass.Size = New System.Drawing.Size(304, 20)
        Me.txtConfirmPass.TabIndex = 60
        '
        'txtNewPass
        '
        Me.txtNewPass.Location = New System.Drawing.Point(167, 74)
        Me.txtNewPass.Name = "txtNewPass"
        Me.txtNewPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPass.Size = New System.Drawing.Size(304, 20)
        Me.txtNewPass.TabIndex = 59
        '
        'txtOldPass
        '
        Me.txtOldPass.Location = New System.Drawing.Point(167, 36)
        Me.txtOldPass.Name = "txtOldPass"
        Me.txtOldPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPass.Size = New System.Drawing.Size(304, 20)
        Me.txtOldPass.TabIndex = 58
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Location = New System.Drawing.Point(15, 115)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(140, 23)
        Me.UltraLabel13.TabIndex = 57
        Me.UltraLabel13.Text = "Confirm New Password"
        '
        'UltraLabel10
        '
        Me.UltraLabel10.Location = New System.Drawing.Point(15, 75)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(92, 23)
        Me.UltraLabel10.TabIndex = 55
        Me.UltraLabel10.Text = "New Password"
        '
        'UltraLabel12
        '
        Me.UltraLabel12.Location = New System.Drawing.Point(15, 37)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(92, 23)
        Me.UltraLabel12.TabIndex = 52
        Me.UltraLabel12.Text = "Old Password"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(752, 629)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(117, 44)
        Me.btnExit.TabIndex = 67
        Me.btnExit.Text = "Close"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(630, 629)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(117, 44)
        Me.btnSave.TabIndex = 64
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'fbdBrowse
        '
        Me.fbdBrowse.Description = "Please select folder where you want to stored Scanned Images"
        Me.fbdBrowse.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.fbdBrowse.SelectedPath = "C:\"
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResult.ForeColor = System.Drawing.Color.SeaGreen
        Me.lblResult.Location = New System.Drawing.Point(3, 625)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(621, 27)
        Me.lblResult.TabIndex = 87
        '
        'UltraCheckEditor1
        '
        Me.UltraCheckEditor1.Location = New System.Drawing.Point(488, 20)
        Me.UltraCheckEditor1.Name = "UltraCheckEditor1"
        Me.UltraCheckEditor1.Size = New System.Drawing.Size(81, 25)
        Me.UltraCheckEditor1.TabIndex = 55
        Me.UltraCheckEditor1.Text = "Add Time"
        '
        'UltraCheckEditor2
        '
        Me.UltraCheckEditor2.Location = New System.Drawing.Point(488, 51)
        Me.UltraCheckEditor2.Name = "UltraCheckEditor2"
        Me.UltraCheckEditor2.Size = New System.Drawing.Size(81, 25)
        Me.UltraCheckEditor2.TabIndex = 54
        Me.UltraCheckEditor2.Text = "Add Date"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(53, 53)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(380, 21)
        Me.RichTextBox1.TabIndex = 53
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 54)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(41, 23)
        Me.UltraLabel1.TabIndex = 52
        Me.UltraLabel1.Text = "Name"
        '
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(439, 21)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(28, 27)
        Me.UltraButton1.TabIndex = 51
        Me.UltraButton1.Text = "..."
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox2.Location = New System.Drawing.Point(53, 21)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.Size = New System.Drawing.Size(380, 21)
        Me.RichTextBox2.TabIndex = 50
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 23)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(31, 23)
        Me.UltraLabel3.TabIndex = 0
        Me.UltraLabel3.Text = "Path"
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Controls.Add(Me.UltraCheckEditor3)
        Me.UltraGroupBox4.Controls.Add(Me.UltraCheckEditor4)
        Me.UltraGroupBox4.Controls.Add(Me.UltraCheckEditor5)
        Me.UltraGroupBox4.Controls.Add(Me.UltraCheckEditor6)
        Me.UltraGroupBox4.Controls.Add(Me.UltraCheckEditor7)
        Me.UltraGroupBox4.Controls.Add(Me.RadioButton1)
        Me.UltraGroupBox4.Controls.Add(Me.RadioButton2)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel15)
        Me.UltraGroupBox4.Controls.Add(Me.RichTextBox3)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel16)
        Me.UltraGroupBox4.Controls.Add(Me.UltraButton2)
        Me.UltraGroupBox4.Controls.Add(Me.RichTextBox4)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel17)
        Me.UltraGroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox4.Location = New System.Drawing.Point(13, 250)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(582, 163)
        Me.UltraGroupBox4.TabIndex = 79
        Me.UltraGroupBox4.Text = "Scanned Image Settings"
        '
        'UltraCheckEditor3
        '
        Me.UltraCheckEditor3.Checked = True
        Me.UltraCheckEditor3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor3.Location = New System.Drawing.Point(403, 132)
        Me.UltraCheckEditor3.Name = "UltraCheckEditor3"
        Me.UltraCheckEditor3.Size = New System.Drawing.Size(52, 25)
        Me.UltraCheckEditor3.TabIndex = 63
        Me.UltraCheckEditor3.Text = "Time"
        '
        'UltraCheckEditor4
        '
        Me.UltraCheckEditor4.Checked = True
        Me.UltraCheckEditor4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor4.Location = New System.Drawing.Point(340, 132)
        Me.UltraCheckEditor4.Name = "UltraCheckEditor4"
        Me.UltraCheckEditor4.Size = New System.Drawing.Size(52, 25)
        Me.UltraCheckEditor4.TabIndex = 62
        Me.UltraCheckEditor4.Text = "Date"
        '
        'UltraCheckEditor5
        '
        Me.UltraCheckEditor5.Checked = True
        Me.UltraCheckEditor5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor5.Location = New System.Drawing.Point(239, 132)
        Me.UltraCheckEditor5.Name = "UltraCheckEditor5"
        Me.UltraCheckEditor5.Size = New System.Drawing.Size(90, 25)
        Me.UltraCheckEditor5.TabIndex = 61
        Me.UltraCheckEditor5.Text = "Account No"
        '
        'UltraCheckEditor6
        '
        Me.UltraCheckEditor6.Checked = True
        Me.UltraCheckEditor6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor6.Location = New System.Drawing.Point(159, 132)
        Me.UltraCheckEditor6.Name = "UltraCheckEditor6"
        Me.UltraCheckEditor6.Size = New System.Drawing.Size(76, 25)
        Me.UltraCheckEditor6.TabIndex = 60
        Me.UltraCheckEditor6.Text = "BSB No"
        '
        'UltraCheckEditor7
        '
        Me.UltraCheckEditor7.Checked = True
        Me.UltraCheckEditor7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor7.Location = New System.Drawing.Point(59, 131)
        Me.UltraCheckEditor7.Name = "UltraCheckEditor7"
        Me.UltraCheckEditor7.Size = New System.Drawing.Size(94, 25)
        Me.UltraCheckEditor7.TabIndex = 59
        Me.UltraCheckEditor7.Text = "Cheque No"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(497, 61)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(56, 19)
        Me.RadioButton1.TabIndex = 57
        Me.RadioButton1.Text = "JPEG"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(498, 38)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(49, 19)
        Me.RadioButton2.TabIndex = 58
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "TIFF"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'UltraLabel15
        '
        Me.UltraLabel15.Location = New System.Drawing.Point(497, 19)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(76, 23)
        Me.UltraLabel15.TabIndex = 56
        Me.UltraLabel15.Text = "Image Type"
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox3.Location = New System.Drawing.Point(59, 53)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(392, 21)
        Me.RichTextBox3.TabIndex = 53
        '
        'UltraLabel16
        '
        Me.UltraLabel16.Location = New System.Drawing.Point(12, 54)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(41, 23)
        Me.UltraLabel16.TabIndex = 52
        Me.UltraLabel16.Text = "Name"
        '
        'UltraButton2
        '
        Me.UltraButton2.Location = New System.Drawing.Point(453, 21)
        Me.UltraButton2.Name = "UltraButton2"
        Me.UltraButton2.Size = New System.Drawing.Size(28, 27)
        Me.UltraButton2.TabIndex = 51
        Me.UltraButton2.Text = "..."
        '
        'RichTextBox4
        '
        Me.RichTextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox4.Location = New System.Drawing.Point(59, 21)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(392, 21)
        Me.RichTextBox4.TabIndex = 50
        '
        'UltraLabel17
        '
        Me.UltraLabel17.Location = New System.Drawing.Point(12, 23)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(31, 23)
        Me.UltraLabel17.TabIndex = 0
        Me.UltraLabel17.Text = "Path"
        '
        'RichTextBox5
        '
        Me.RichTextBox5.BackColor = System.Drawing.Color.White
        Me.RichTextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox5.Location = New System.Drawing.Point(15, 213)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.ReadOnly = True
        Me.RichTextBox5.Size = New System.Drawing.Size(578, 21)
        Me.RichTextBox5.TabIndex = 59
        '
        'UltraGroupBox5
        '
        Me.UltraGroupBox5.Controls.Add(Me.RadioButton3)
        Me.UltraGroupBox5.Controls.Add(Me.RadioButton4)
        Me.UltraGroupBox5.Location = New System.Drawing.Point(150, 188)
        Me.UltraGroupBox5.Name = "UltraGroupBox5"
        Me.UltraGroupBox5.Size = New System.Drawing.Size(112, 23)
        Me.UltraGroupBox5.TabIndex = 88
        Me.UltraGroupBox5.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 2)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton3.TabIndex = 19
        Me.RadioButton3.Text = "Prefix"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(57, 2)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton4.TabIndex = 20
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Suffix"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'UltraGroupBox6
        '
        Me.UltraGroupBox6.Controls.Add(Me.UltraButton3)
        Me.UltraGroupBox6.Controls.Add(Me.UltraButton4)
        Me.UltraGroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox6.Location = New System.Drawing.Point(613, 49)
        Me.UltraGroupBox6.Name = "UltraGroupBox6"
        Me.UltraGroupBox6.Size = New System.Drawing.Size(236, 50)
        Me.UltraGroupBox6.TabIndex = 76
        Me.UltraGroupBox6.Text = "Display ASCII Tables"
        '
        'UltraButton3
        '
        Me.UltraButton3.Location = New System.Drawing.Point(113, 17)
        Me.UltraButton3.Name = "UltraButton3"
        Me.UltraButton3.Size = New System.Drawing.Size(106, 27)
        Me.UltraButton3.TabIndex = 2
        Me.UltraButton3.Text = "Extended"
        '
        'UltraButton4
        '
        Me.UltraButton4.Location = New System.Drawing.Point(16, 17)
        Me.UltraButton4.Name = "UltraButton4"
        Me.UltraButton4.Size = New System.Drawing.Size(90, 27)
        Me.UltraButton4.TabIndex = 0
        Me.UltraButton4.Text = "Standard"
        '
        'UltraGroupBox7
        '
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton5)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton6)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton7)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton8)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton9)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton10)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton11)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton12)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton13)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton14)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton15)
        Me.UltraGroupBox7.Controls.Add(Me.UltraButton16)
        Me.UltraGroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox7.Location = New System.Drawing.Point(613, 97)
        Me.UltraGroupBox7.Name = "UltraGroupBox7"
        Me.UltraGroupBox7.Size = New System.Drawing.Size(236, 178)
        Me.UltraGroupBox7.TabIndex = 78
        Me.UltraGroupBox7.Text = "Built-in Formats"
        '
        'UltraButton5
        '
        Me.UltraButton5.Location = New System.Drawing.Point(113, 146)
        Me.UltraButton5.Name = "UltraButton5"
        Me.UltraButton5.Size = New System.Drawing.Size(107, 27)
        Me.UltraButton5.TabIndex = 13
        Me.UltraButton5.Text = "Remove ETX"
        '
        'UltraButton6
        '
        Me.UltraButton6.Location = New System.Drawing.Point(16, 146)
        Me.UltraButton6.Name = "UltraButton6"
        Me.UltraButton6.Size = New System.Drawing.Size(90, 27)
        Me.UltraButton6.TabIndex = 12
        Me.UltraButton6.Text = "Add ETX"
        '
        'UltraButton7
        '
        Me.UltraButton7.Location = New System.Drawing.Point(113, 120)
        Me.UltraButton7.Name = "UltraButton7"
        Me.UltraButton7.Size = New System.Drawing.Size(107, 27)
        Me.UltraButton7.TabIndex = 11
        Me.UltraButton7.Text = "Remove STX"
        '
        'UltraButton8
        '
        Me.UltraButton8.Location = New System.Drawing.Point(16, 120)
        Me.UltraButton8.Name = "UltraButton8"
        Me.UltraButton8.Size = New System.Drawing.Size(90, 27)
        Me.UltraButton8.TabIndex = 10
        Me.UltraButton8.Text = "Add STX"
        '
        'UltraButton9
        '
        Me.UltraButton9.Location = New System.Drawing.Point(113, 94)
        Me.UltraButton9.Name = "UltraButton9"
        Me.UltraButton9.Size = New System.Drawing.Size(106, 27)
        Me.UltraButton9.TabIndex = 7
        Me.UltraButton9.Text = "Remove SPACE"
        '
        'UltraButton10
        '
        Me.UltraButton10.Location = New System.Drawing.Point(16, 94)
        Me.UltraButton10.Name = "UltraButton10"
        Me.UltraButton10.Size = New System.Drawing.Size(90, 27)
        Me.UltraButton10.TabIndex = 6
        Me.UltraButton10.Text = "Add SPACE"
        '
        'UltraButton11
        '
        Me.UltraButton11.Location = New System.Drawing.Point(113, 68)
        Me.UltraButton11.Name = "UltraButton11"
        Me.UltraButton11.Size = New System.Drawing.Size(106, 27)
        Me.UltraButton11.TabIndex = 5
        Me.UltraButton11.Text = "Remove CRLF"
        '
        'UltraButton12
        '
        Me.UltraButton12.Location = New System.Drawing.Point(16, 68)
        Me.UltraButton12.Name = "UltraButton12"
        Me.UltraButton12.Size = New System.Drawing.Size(90, 27)
        Me.UltraButton12.TabIndex = 4
        Me.UltraButton12.Text = "Add CRLF"
        '
        'UltraButton13
        '
        Me.UltraButton13.Location = New System.Drawing.Point(113, 42)
        Me.UltraButton13.Name = "UltraButton13"
        Me.UltraButton13.Size = New System.Drawing.Size(106, 27)
        Me.UltraButton13.TabIndex = 3
        Me.UltraButton13.Text = "Remove CR"
        '
        'UltraButton14
        '
        Me.UltraButton14.Location = New System.Drawing.Point(16, 42)
        Me.UltraButton14.Name = "UltraButton14"
        Me.UltraButton14.Size = New System.Drawing.Size(90, 27)
        Me.UltraButton14.TabIndex = 2
        Me.UltraButton14.Text = "Add CR"
        '
        'UltraButton15
        '
        Me.UltraButton15.Location = New System.Drawing.Point(113, 16)
        Me.UltraButton15.Name = "UltraButton15"
        Me.UltraButton15.Size = New System.Drawing.Size(106, 27)
        Me.UltraButton15.TabIndex = 1
        Me.UltraButton15.Text = "Remove TAB"
        '
        'UltraButton16
        '
        Me.UltraButton16.Location = New System.Drawing.Point(16, 16)
        Me.UltraButton16.Name = "UltraButton16"
        Me.UltraButton16.Size = New System.Drawing.Size(90, 27)
        Me.UltraButton16.TabIndex = 0
        Me.UltraButton16.Tag = ""
        Me.UltraButton16.Text = "Add TAB"
        '
        'RichTextBox6
        '
        Me.RichTextBox6.Enabled = False
        Me.RichTextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox6.Location = New System.Drawing.Point(15, 31)
        Me.RichTextBox6.Name = "RichTextBox6"
        Me.RichTextBox6.Size = New System.Drawing.Size(576, 21)
        Me.RichTextBox6.TabIndex = 63
        '
        'UltraCheckEditor8
        '
        Me.UltraCheckEditor8.Location = New System.Drawing.Point(130, 8)
        Me.UltraCheckEditor8.Name = "UltraCheckEditor8"
        Me.UltraCheckEditor8.Size = New System.Drawing.Size(19, 25)
        Me.UltraCheckEditor8.TabIndex = 58
        '
        'UltraGroupBox8
        '
        Me.UltraGroupBox8.Controls.Add(Me.UltraCheckEditor9)
        Me.UltraGroupBox8.Controls.Add(Me.UltraCheckEditor10)
        Me.UltraGroupBox8.Controls.Add(Me.UltraCheckEditor11)
        Me.UltraGroupBox8.Controls.Add(Me.UltraCheckEditor12)
        Me.UltraGroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox8.Location = New System.Drawing.Point(13, 419)
        Me.UltraGroupBox8.Name = "UltraGroupBox8"
        Me.UltraGroupBox8.Size = New System.Drawing.Size(102, 166)
        Me.UltraGroupBox8.TabIndex = 74
        Me.UltraGroupBox8.Text = "Fields in-use"
        '
        'UltraCheckEditor9
        '
        Me.UltraCheckEditor9.Checked = True
        Me.UltraCheckEditor9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor9.Location = New System.Drawing.Point(11, 23)
        Me.UltraCheckEditor9.Name = "UltraCheckEditor9"
        Me.UltraCheckEditor9.Size = New System.Drawing.Size(84, 25)
        Me.UltraCheckEditor9.TabIndex = 3
        Me.UltraCheckEditor9.Text = "Cheque No"
        '
        'UltraCheckEditor10
        '
        Me.UltraCheckEditor10.Checked = True
        Me.UltraCheckEditor10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor10.Location = New System.Drawing.Point(10, 84)
        Me.UltraCheckEditor10.Name = "UltraCheckEditor10"
        Me.UltraCheckEditor10.Size = New System.Drawing.Size(85, 25)
        Me.UltraCheckEditor10.TabIndex = 2
        Me.UltraCheckEditor10.Text = "Account No"
        '
        'UltraCheckEditor11
        '
        Me.UltraCheckEditor11.Checked = True
        Me.UltraCheckEditor11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor11.Location = New System.Drawing.Point(10, 115)
        Me.UltraCheckEditor11.Name = "UltraCheckEditor11"
        Me.UltraCheckEditor11.Size = New System.Drawing.Size(78, 25)
        Me.UltraCheckEditor11.TabIndex = 1
        Me.UltraCheckEditor11.Text = "New Field"
        Me.UltraCheckEditor11.Visible = False
        '
        'UltraCheckEditor12
        '
        Me.UltraCheckEditor12.Checked = True
        Me.UltraCheckEditor12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraCheckEditor12.Location = New System.Drawing.Point(11, 54)
        Me.UltraCheckEditor12.Name = "UltraCheckEditor12"
        Me.UltraCheckEditor12.Size = New System.Drawing.Size(78, 25)
        Me.UltraCheckEditor12.TabIndex = 0
        Me.UltraCheckEditor12.Text = "BSB"
        '
        'UltraGroupBox9
        '
        Me.UltraGroupBox9.Controls.Add(Me.UltraButton17)
        Me.UltraGroupBox9.Controls.Add(Me.UltraTextEditor1)
        Me.UltraGroupBox9.Controls.Add(Me.UltraButton18)
        Me.UltraGroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox9.Location = New System.Drawing.Point(613, 275)
        Me.UltraGroupBox9.Name = "UltraGroupBox9"
        Me.UltraGroupBox9.Size = New System.Drawing.Size(236, 91)
        Me.UltraGroupBox9.TabIndex = 75
        Me.UltraGroupBox9.Text = "Delimiter Settings"
        '
        'UltraButton17
        '
        Me.UltraButton17.Location = New System.Drawing.Point(113, 53)
        Me.UltraButton17.Name = "UltraButton17"
        Me.UltraButton17.Size = New System.Drawing.Size(107, 27)
        Me.UltraButton17.TabIndex = 2
        Me.UltraButton17.Text = "Remove"
        '
        'UltraTextEditor1
        '
        Me.UltraTextEditor1.Location = New System.Drawing.Point(16, 23)
        Me.UltraTextEditor1.MaxLength = 3
        Me.UltraTextEditor1.Name = "UltraTextEditor1"
        Me.UltraTextEditor1.Size = New System.Drawing.Size(203, 23)
        Me.UltraTextEditor1.TabIndex = 1
        '
        'UltraButton18
        '
        Me.UltraButton18.Location = New System.Drawing.Point(16, 53)
        Me.UltraButton18.Name = "UltraButton18"
        Me.UltraButton18.Size = New System.Drawing.Size(90, 27)
        Me.UltraButton18.TabIndex = 0
        Me.UltraButton18.Text = "ADD"
        '
        'UltraButton19
        '
        Me.UltraButton19.Enabled = False
        Me.UltraButton19.Location = New System.Drawing.Point(502, 127)
        Me.UltraButton19.Name = "UltraButton19"
        Me.UltraButton19.Size = New System.Drawing.Size(45, 22)
        Me.UltraButton19.TabIndex = 85
        Me.UltraButton19.Text = "Up"
        '
        'UltraGroupBox10
        '
        Me.UltraGroupBox10.Controls.Add(Me.UltraButton20)
        Me.UltraGroupBox10.Controls.Add(Me.ComboBox1)
        Me.UltraGroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox10.Location = New System.Drawing.Point(613, 3)
        Me.UltraGroupBox10.Name = "UltraGroupBox10"
        Me.UltraGroupBox10.Size = New System.Drawing.Size(236, 47)
        Me.UltraGroupBox10.TabIndex = 87
        Me.UltraGroupBox10.Text = "Predefined Formats"
        '
        'UltraButton20
        '
        Me.UltraButton20.Location = New System.Drawing.Point(176, 15)
        Me.UltraButton20.Name = "UltraButton20"
        Me.UltraButton20.Size = New System.Drawing.Size(43, 27)
        Me.UltraButton20.TabIndex = 3
        Me.UltraButton20.Text = "Add"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(16, 17)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(154, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'RichTextBox7
        '
        Me.RichTextBox7.Enabled = False
        Me.RichTextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox7.Location = New System.Drawing.Point(15, 151)
        Me.RichTextBox7.Name = "RichTextBox7"
        Me.RichTextBox7.Size = New System.Drawing.Size(578, 21)
        Me.RichTextBox7.TabIndex = 80
        '
        'UltraCheckEditor13
        '
        Me.UltraCheckEditor13.Location = New System.Drawing.Point(127, 126)
        Me.UltraCheckEditor13.Name = "UltraCheckEditor13"
        Me.UltraCheckEditor13.Size = New System.Drawing.Size(24, 25)
        Me.UltraCheckEditor13.TabIndex = 82
        '
        'UltraLabel18
        '
        Me.UltraLabel18.Enabled = False
        Me.UltraLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel18.Location = New System.Drawing.Point(15, 132)
        Me.UltraLabel18.Name = "UltraLabel18"
        Me.UltraLabel18.Size = New System.Drawing.Size(118, 20)
        Me.UltraLabel18.TabIndex = 81
        Me.UltraLabel18.Text = "AccountNo Format"
        '
        'UltraButton21
        '
        Me.UltraButton21.Enabled = False
        Me.UltraButton21.Location = New System.Drawing.Point(548, 127)
        Me.UltraButton21.Name = "UltraButton21"
        Me.UltraButton21.Size = New System.Drawing.Size(45, 22)
        Me.UltraButton21.TabIndex = 84
        Me.UltraButton21.Text = "Down"
        '
        'UltraGroupBox11
        '
        Me.UltraGroupBox11.Controls.Add(Me.RadioButton5)
        Me.UltraGroupBox11.Controls.Add(Me.RadioButton6)
        Me.UltraGroupBox11.Enabled = False
        Me.UltraGroupBox11.Location = New System.Drawing.Point(150, 126)
        Me.UltraGroupBox11.Name = "UltraGroupBox11"
        Me.UltraGroupBox11.Size = New System.Drawing.Size(112, 23)
        Me.UltraGroupBox11.TabIndex = 83
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(6, 2)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton5.TabIndex = 19
        Me.RadioButton5.Text = "Prefix"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(57, 2)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton6.TabIndex = 20
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Suffix"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'UltraLabel19
        '
        Me.UltraLabel19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel19.Location = New System.Drawing.Point(15, 190)
        Me.UltraLabel19.Name = "UltraLabel19"
        Me.UltraLabel19.Size = New System.Drawing.Size(118, 20)
        Me.UltraLabel19.TabIndex = 60
        Me.UltraLabel19.Text = "Final Format Output"
        '
        'UltraGroupBox12
        '
        Me.UltraGroupBox12.Controls.Add(Me.RadioButton7)
        Me.UltraGroupBox12.Controls.Add(Me.RadioButton8)
        Me.UltraGroupBox12.Enabled = False
        Me.UltraGroupBox12.Location = New System.Drawing.Point(152, 66)
        Me.UltraGroupBox12.Name = "UltraGroupBox12"
        Me.UltraGroupBox12.Size = New System.Drawing.Size(113, 23)
        Me.UltraGroupBox12.TabIndex = 67
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(4, 2)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton7.TabIndex = 19
        Me.RadioButton7.Text = "Prefix"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Location = New System.Drawing.Point(59, 2)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton8.TabIndex = 20
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Suffix"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'UltraButton22
        '
        Me.UltraButton22.Enabled = False
        Me.UltraButton22.Location = New System.Drawing.Point(502, 66)
        Me.UltraButton22.Name = "UltraButton22"
        Me.UltraButton22.Size = New System.Drawing.Size(45, 22)
        Me.UltraButton22.TabIndex = 71
        Me.UltraButton22.Text = "Up"
        '
        'UltraButton23
        '
        Me.UltraButton23.Enabled = False
        Me.UltraButton23.Location = New System.Drawing.Point(548, 66)
        Me.UltraButton23.Name = "UltraButton23"
        Me.UltraButton23.Size = New System.Drawing.Size(45, 22)
        Me.UltraButton23.TabIndex = 70
        Me.UltraButton23.Text = "Down"
        '
        'UltraGroupBox13
        '
        Me.UltraGroupBox13.Controls.Add(Me.RadioButton9)
        Me.UltraGroupBox13.Controls.Add(Me.RadioButton10)
        Me.UltraGroupBox13.Enabled = False
        Me.UltraGroupBox13.Location = New System.Drawing.Point(152, 7)
        Me.UltraGroupBox13.Name = "UltraGroupBox13"
        Me.UltraGroupBox13.Size = New System.Drawing.Size(113, 23)
        Me.UltraGroupBox13.TabIndex = 66
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(6, 2)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton9.TabIndex = 19
        Me.RadioButton9.Text = "Prefix"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Checked = True
        Me.RadioButton10.Location = New System.Drawing.Point(59, 2)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton10.TabIndex = 20
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "Suffix"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'UltraButton24
        '
        Me.UltraButton24.Enabled = False
        Me.UltraButton24.Location = New System.Drawing.Point(502, 7)
        Me.UltraButton24.Name = "UltraButton24"
        Me.UltraButton24.Size = New System.Drawing.Size(45, 22)
        Me.UltraButton24.TabIndex = 69
        Me.UltraButton24.Text = "Up"
        '
        'UltraButton25
        '
        Me.UltraButton25.Enabled = False
        Me.UltraButton25.Location = New System.Drawing.Point(548, 7)
        Me.UltraButton25.Name = "UltraButton25"
        Me.UltraButton25.Size = New System.Drawing.Size(45, 22)
        Me.UltraButton25.TabIndex = 68
        Me.UltraButton25.Text = "Down"
        '
        'RichTextBox8
        '
        Me.RichTextBox8.Enabled = False
        Me.RichTextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox8.Location = New System.Drawing.Point(15, 90)
        Me.RichTextBox8.Name = "RichTextBox8"
        Me.RichTextBox8.Size = New System.Drawing.Size(576, 21)
        Me.RichTextBox8.TabIndex = 61
        '
        'UltraCheckEditor14
        '
        Me.UltraCheckEditor14.Location = New System.Drawing.Point(129, 67)
        Me.UltraCheckEditor14.Name = "UltraCheckEditor14"
        Me.UltraCheckEditor14.Size = New System.Drawing.Size(26, 25)
        Me.UltraCheckEditor14.TabIndex = 65
        '
        'UltraLabel20
        '
        Me.UltraLabel20.Enabled = False
        Me.UltraLabel20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel20.Location = New System.Drawing.Point(15, 12)
        Me.UltraLabel20.Name = "UltraLabel20"
        Me.UltraLabel20.Size = New System.Drawing.Size(118, 20)
        Me.UltraLabel20.TabIndex = 64
        Me.UltraLabel20.Text = "ChequeNo Format"
        '
        'UltraLabel21
        '
        Me.UltraLabel21.Enabled = False
        Me.UltraLabel21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel21.Location = New System.Drawing.Point(15, 72)
        Me.UltraLabel21.Name = "UltraLabel21"
        Me.UltraLabel21.Size = New System.Drawing.Size(93, 20)
        Me.UltraLabel21.TabIndex = 62
        Me.UltraLabel21.Text = "BSB Format"
        '
        'UltraGroupBox14
        '
        Me.UltraGroupBox14.Controls.Add(Me.UltraTextEditor2)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel22)
        Me.UltraGroupBox14.Controls.Add(Me.UltraTextEditor3)
        Me.UltraGroupBox14.Controls.Add(Me.UltraTextEditor4)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel23)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel24)
        Me.UltraGroupBox14.Controls.Add(Me.UltraCheckEditor15)
        Me.UltraGroupBox14.Controls.Add(Me.UltraTextEditor5)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel25)
        Me.UltraGroupBox14.Controls.Add(Me.UltraCheckEditor16)
        Me.UltraGroupBox14.Controls.Add(Me.UltraCheckEditor17)
        Me.UltraGroupBox14.Controls.Add(Me.UltraGroupBox15)
        Me.UltraGroupBox14.Controls.Add(Me.UltraCheckEditor18)
        Me.UltraGroupBox14.Controls.Add(Me.UltraCheckEditor19)
        Me.UltraGroupBox14.Controls.Add(Me.UltraCheckEditor20)
        Me.UltraGroupBox14.Controls.Add(Me.UltraTextEditor6)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel26)
        Me.UltraGroupBox14.Controls.Add(Me.UltraTextEditor7)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel27)
        Me.UltraGroupBox14.Controls.Add(Me.UltraCheckEditor21)
        Me.UltraGroupBox14.Controls.Add(Me.UltraTextEditor8)
        Me.UltraGroupBox14.Controls.Add(Me.UltraLabel28)
        Me.UltraGroupBox14.Enabled = False
        Me.UltraGroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraGroupBox14.Location = New System.Drawing.Point(123, 419)
        Me.UltraGroupBox14.Name = "UltraGroupBox14"
        Me.UltraGroupBox14.Size = New System.Drawing.Size(726, 166)
        Me.UltraGroupBox14.TabIndex = 77
        Me.UltraGroupBox14.Text = "Field Formats"
        '
        'UltraTextEditor2
        '
        Me.UltraTextEditor2.Location = New System.Drawing.Point(490, 91)
        Me.UltraTextEditor2.MaxLength = 256
        Me.UltraTextEditor2.Name = "UltraTextEditor2"
        Me.UltraTextEditor2.Size = New System.Drawing.Size(219, 23)
        Me.UltraTextEditor2.TabIndex = 64
        '
        'UltraLabel22
        '
        Me.UltraLabel22.Location = New System.Drawing.Point(490, 75)
        Me.UltraLabel22.Name = "UltraLabel22"
        Me.UltraLabel22.Size = New System.Drawing.Size(220, 18)
        Me.UltraLabel22.TabIndex = 63
        Me.UltraLabel22.Text = "Formats between (<Format> i.e <9>)"
        '
        'UltraTextEditor3
        '
        Me.UltraTextEditor3.Location = New System.Drawing.Point(490, 51)
        Me.UltraTextEditor3.MaxLength = 3
        Me.UltraTextEditor3.Name = "UltraTextEditor3"
        Me.UltraTextEditor3.Size = New System.Drawing.Size(68, 23)
        Me.UltraTextEditor3.TabIndex = 62
        '
        'UltraTextEditor4
        '
        Me.UltraTextEditor4.Location = New System.Drawing.Point(379, 91)
        Me.UltraTextEditor4.MaxLength = 3
        Me.UltraTextEditor4.Name = "UltraTextEditor4"
        Me.UltraTextEditor4.Size = New System.Drawing.Size(68, 23)
        Me.UltraTextEditor4.TabIndex = 60
        '
        'UltraLabel23
        '
        Me.UltraLabel23.Location = New System.Drawing.Point(490, 35)
        Me.UltraLabel23.Name = "UltraLabel23"
        Me.UltraLabel23.Size = New System.Drawing.Size(73, 18)
        Me.UltraLabel23.TabIndex = 61
        Me.UltraLabel23.Text = "Split Char"
        '
        'UltraLabel24
        '
        Me.UltraLabel24.Location = New System.Drawing.Point(377, 75)
        Me.UltraLabel24.Name = "UltraLabel24"
        Me.UltraLabel24.Size = New System.Drawing.Size(60, 18)
        Me.UltraLabel24.TabIndex = 59
        Me.UltraLabel24.Text = "New Char"
        '
        'UltraCheckEditor15
        '
        Me.UltraCheckEditor15.Location = New System.Drawing.Point(490, 19)
        Me.UltraCheckEditor15.Name = "UltraCheckEditor15"
        Me.UltraCheckEditor15.Size = New System.Drawing.Size(54, 15)
        Me.UltraCheckEditor15.TabIndex = 56
        Me.UltraCheckEditor15.Text = "Split"
        '
        'UltraTextEditor5
        '
        Me.UltraTextEditor5.Location = New System.Drawing.Point(379, 51)
        Me.UltraTextEditor5.MaxLength = 3
        Me.UltraTextEditor5.Name = "UltraTextEditor5"
        Me.UltraTextEditor5.Size = New System.Drawing.Size(68, 23)
        Me.UltraTextEditor5.TabIndex = 58
        '
        'UltraLabel25
        '
        Me.UltraLabel25.Location = New System.Drawing.Point(377, 35)
        Me.UltraLabel25.Name = "UltraLabel25"
        Me.UltraLabel25.Size = New System.Drawing.Size(86, 18)
        Me.UltraLabel25.TabIndex = 57
        Me.UltraLabel25.Text = "Old Char"
        '
        'UltraCheckEditor16
        '
        Me.UltraCheckEditor16.Location = New System.Drawing.Point(379, 12)
        Me.UltraCheckEditor16.Name = "UltraCheckEditor16"
        Me.UltraCheckEditor16.Size = New System.Drawing.Size(73, 29)
        Me.UltraCheckEditor16.TabIndex = 56
        Me.UltraCheckEditor16.Text = "Replace"
        '
        'UltraCheckEditor17
        '
        Me.UltraCheckEditor17.Location = New System.Drawing.Point(12, 138)
        Me.UltraCheckEditor17.Name = "UltraCheckEditor17"
        Me.UltraCheckEditor17.Size = New System.Drawing.Size(163, 22)
        Me.UltraCheckEditor17.TabIndex = 55
        Me.UltraCheckEditor17.Text = "Removes Chars"
        '
        'UltraGroupBox15
        '
        Me.UltraGroupBox15.Controls.Add(Me.RadioButton11)
        Me.UltraGroupBox15.Controls.Add(Me.RadioButton12)
        Me.UltraGroupBox15.Controls.Add(Me.RadioButton13)
        Me.UltraGroupBox15.Location = New System.Drawing.Point(186, 74)
        Me.UltraGroupBox15.Name = "UltraGroupBox15"
        Me.UltraGroupBox15.Size = New System.Drawing.Size(149, 85)
        Me.UltraGroupBox15.TabIndex = 54
        Me.UltraGroupBox15.Text = "Fill Direction"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(6, 73)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(64, 19)
        Me.RadioButton11.TabIndex = 44
        Me.RadioButton11.Text = "Fill Left"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(76, 73)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(70, 19)
        Me.RadioButton12.TabIndex = 45
        Me.RadioButton12.Text = "Or Right"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(6, 101)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(66, 19)
        Me.RadioButton13.TabIndex = 46
        Me.RadioButton13.Text = "Or Both"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'UltraCheckEditor18
        '
        Me.UltraCheckEditor18.Location = New System.Drawing.Point(12, 111)
        Me.UltraCheckEditor18.Name = "UltraCheckEditor18"
        Me.UltraCheckEditor18.Size = New System.Drawing.Size(163, 22)
        Me.UltraCheckEditor18.TabIndex = 52
        Me.UltraCheckEditor18.Text = "Removes Leading Zeros"
        '
        'UltraCheckEditor19
        '
        Me.UltraCheckEditor19.Location = New System.Drawing.Point(12, 84)
        Me.UltraCheckEditor19.Name = "UltraCheckEditor19"
        Me.UltraCheckEditor19.Size = New System.Drawing.Size(126, 22)
        Me.UltraCheckEditor19.TabIndex = 51
        Me.UltraCheckEditor19.Text = "Removes Spaces"
        '
        'UltraCheckEditor20
        '
        Me.UltraCheckEditor20.Location = New System.Drawing.Point(12, 55)
        Me.UltraCheckEditor20.Name = "UltraCheckEditor20"
        Me.UltraCheckEditor20.Size = New System.Drawing.Size(126, 25)
        Me.UltraCheckEditor20.TabIndex = 50
        Me.UltraCheckEditor20.Text = "Removes Dashes"
        '
        'UltraTextEditor6
        '
        Me.UltraTextEditor6.Location = New System.Drawing.Point(267, 51)
        Me.UltraTextEditor6.MaxLength = 3
        Me.UltraTextEditor6.Name = "UltraTextEditor6"
        Me.UltraTextEditor6.Size = New System.Drawing.Size(68, 23)
        Me.UltraTextEditor6.TabIndex = 43
        '
        'UltraLabel26
        '
        Me.UltraLabel26.Location = New System.Drawing.Point(264, 35)
        Me.UltraLabel26.Name = "UltraLabel26"
        Me.UltraLabel26.Size = New System.Drawing.Size(60, 18)
        Me.UltraLabel26.TabIndex = 42
        Me.UltraLabel26.Text = "Fill Char"
        '
        'UltraTextEditor7
        '
        Me.UltraTextEditor7.Location = New System.Drawing.Point(188, 51)
        Me.UltraTextEditor7.MaxLength = 5
        Me.UltraTextEditor7.Name = "UltraTextEditor7"
        Me.UltraTextEditor7.Size = New System.Drawing.Size(68, 23)
        Me.UltraTextEditor7.TabIndex = 41
        '
        'UltraLabel27
        '
        Me.UltraLabel27.Location = New System.Drawing.Point(186, 35)
        Me.UltraLabel27.Name = "UltraLabel27"
        Me.UltraLabel27.Size = New System.Drawing.Size(74, 18)
        Me.UltraLabel27.TabIndex = 40
        Me.UltraLabel27.Text = "Fill Length"
        '
        'UltraCheckEditor21
        '
        Me.UltraCheckEditor21.Location = New System.Drawing.Point(188, 12)
        Me.UltraCheckEditor21.Name = "UltraCheckEditor21"
        Me.UltraCheckEditor21.Size = New System.Drawing.Size(47, 29)
        Me.UltraCheckEditor21.TabIndex = 39
        Me.UltraCheckEditor21.Text = "Fill"
        '
        'UltraTextEditor8
        '
        Me.UltraTextEditor8.Location = New System.Drawing.Point(12, 32)
        Me.UltraTextEditor8.MaxLength = 5
        Me.UltraTextEditor8.Name = "UltraTextEditor8"
        Me.UltraTextEditor8.Size = New System.Drawing.Size(68, 23)
        Me.UltraTextEditor8.TabIndex = 38
        '
        'UltraLabel28
        '
        Me.UltraLabel28.Location = New System.Drawing.Point(10, 16)
        Me.UltraLabel28.Name = "UltraLabel28"
        Me.UltraLabel28.Size = New System.Drawing.Size(74, 18)
        Me.UltraLabel28.TabIndex = 37
        Me.UltraLabel28.Text = "Max Length"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(870, 685)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.tcSettings)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valtatia Magtek Excella Wedge Utility Settings"
        Me.tcSettings.ResumeLayout(False)
        Me.tpConnection.ResumeLayout(False)
        Me.gbConnectionType.ResumeLayout(False)
        Me.gbConnectionType.PerformLayout()
        Me.tpChequeSettings.ResumeLayout(False)
        Me.tpChequeSettings.PerformLayout()
        Me.grpImage.ResumeLayout(False)
        Me.grpImage.PerformLayout()
        Me.grpFinalPreSuf.ResumeLayout(False)
        Me.grpFinalPreSuf.PerformLayout()
        Me.grpAsciiTable.ResumeLayout(False)
        Me.grpBuiltInSetting.ResumeLayout(False)
        Me.grpFieldSelection.ResumeLayout(False)
        Me.grpDelimeter.ResumeLayout(False)
        Me.grpDelimeter.PerformLayout()
        Me.grpPredefinedFormat.ResumeLayout(False)
        Me.grpAccNoPreSuf.ResumeLayout(False)
        Me.grpAccNoPreSuf.PerformLayout()
        Me.grpBSBPreSuf.ResumeLayout(False)
        Me.grpBSBPreSuf.PerformLayout()
        Me.grpCheqNoPreSuf.ResumeLayout(False)
        Me.grpCheqNoPreSuf.PerformLayout()
        Me.grpFieldSettings.ResumeLayout(False)
        Me.grpFieldSettings.PerformLayout()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        Me.tpChequePrinting.ResumeLayout(False)
        Me.gbChequePrintingVariables.ResumeLayout(False)
        Me.gbChequePrintingVariables.PerformLayout()
        Me.gbChequePrintingBack.ResumeLayout(False)
        Me.gbChequePrintingBack.PerformLayout()
        Me.gbChequePrintingFront.ResumeLayout(False)
        Me.gbChequePrintingFront.PerformLayout()
        Me.tpMsrSettings.ResumeLayout(False)
        Me.grpPredefinedMSRFormat.ResumeLayout(False)
        Me.gprMSRFormat.ResumeLayout(False)
        Me.grpMSRFieldSelection.ResumeLayout(False)
        Me.tpIDCard.ResumeLayout(False)
        Me.gbIDCardFileSettings.ResumeLayout(False)
        Me.gbIDCardFileSettings.PerformLayout()
        Me.tpTimeOutSettings.ResumeLayout(False)
        Me.gbTimeout.ResumeLayout(False)
        Me.gbTimeout.PerformLayout()
        Me.tpSecuritySettings.ResumeLayout(False)
        Me.gbPassword.ResumeLayout(False)
        Me.gbPassword.PerformLayout()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.UltraGroupBox4.PerformLayout()
        Me.UltraGroupBox5.ResumeLayout(False)
        Me.UltraGroupBox5.PerformLayout()
        Me.UltraGroupBox6.ResumeLayout(False)
        Me.UltraGroupBox7.ResumeLayout(False)
        Me.UltraGroupBox8.ResumeLayout(False)
        Me.UltraGroupBox9.ResumeLayout(False)
        Me.UltraGroupBox9.PerformLayout()
        Me.UltraGroupBox10.ResumeLayout(False)
        Me.UltraGroupBox11.ResumeLayout(False)
        Me.UltraGroupBox11.PerformLayout()
        Me.UltraGroupBox12.ResumeLayout(False)
        Me.UltraGroupBox12.PerformLayout()
        Me.UltraGroupBox13.ResumeLayout(False)
        Me.UltraGroupBox13.PerformLayout()
        Me.UltraGroupBox14.ResumeLayout(False)
        Me.UltraGroupBox14.PerformLayout()
        Me.UltraGroupBox15.ResumeLayout(False)
        Me.UltraGroupBox15.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
