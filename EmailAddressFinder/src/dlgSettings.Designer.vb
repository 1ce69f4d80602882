<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSettings))
        Me.xtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.xtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.checkEditEnablWebPageVisitDelay = New DevExpress.XtraEditors.CheckEdit
        Me.groupBoxTimeOut = New System.Windows.Forms.GroupBox
        Me.label8 = New System.Windows.Forms.Label
        Me.label7 = New System.Windows.Forms.Label
        Me.txtCustomDelay = New DevExpress.XtraEditors.TextEdit
        Me.checkEditUseProxyServer = New DevExpress.XtraEditors.CheckEdit
        Me.groupBoxProxy = New System.Windows.Forms.GroupBox
        Me.label6 = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit
        Me.txtConnection = New DevExpress.XtraEditors.TextEdit
        Me.txtProxyUserName = New DevExpress.XtraEditors.TextEdit
        Me.txtProxyPort = New DevExpress.XtraEditors.TextEdit
        Me.txtProxyServer = New DevExpress.XtraEditors.TextEdit
        Me.xtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.btnEditWordorPhrase = New DevExpress.XtraEditors.SimpleButton
        Me.checkEditUsePhrase = New DevExpress.XtraEditors.CheckEdit
        Me.btnRemovePhrase = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddPhrase = New DevExpress.XtraEditors.SimpleButton
        Me.groupBoxPhrase = New System.Windows.Forms.GroupBox
        Me.listEmailPhrase = New DevExpress.XtraEditors.ListBoxControl
        Me.xtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.checkEditURLFilter = New DevExpress.XtraEditors.CheckEdit
        Me.groupBoxURLFilter = New System.Windows.Forms.GroupBox
        Me.listBoxControlDoNotUSeURL = New DevExpress.XtraEditors.ListBoxControl
        Me.listBoxControlUseURL = New DevExpress.XtraEditors.ListBoxControl
        Me.btnEditDotContainURL = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveDoNotContainURL = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddNotContainURL = New DevExpress.XtraEditors.SimpleButton
        Me.btnEditContainLink = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveContainLink = New DevExpress.XtraEditors.SimpleButton
        Me.brnContainLink = New DevExpress.XtraEditors.SimpleButton
        Me.radioGroupSearchOptions = New DevExpress.XtraEditors.RadioGroup
        Me.xtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.spinEditMaximunURLs = New DevExpress.XtraEditors.SpinEdit
        Me.txtSearchDuration = New DevExpress.XtraEditors.TextEdit
        Me.spinEditMaxThreads = New DevExpress.XtraEditors.SpinEdit
        Me.label12 = New System.Windows.Forms.Label
        Me.linkLabelUpgrade = New System.Windows.Forms.LinkLabel
        Me.lblProUpgradeMSG = New System.Windows.Forms.Label
        Me.label9 = New System.Windows.Forms.Label
        Me.label11 = New System.Windows.Forms.Label
        Me.label10 = New System.Windows.Forms.Label
        Me.xtraTabPage5 = New DevExpress.XtraTab.XtraTabPage
        Me.label14 = New System.Windows.Forms.Label
        Me.checkEditEnableAutoSave = New DevExpress.XtraEditors.CheckEdit
        Me.radioGroupAutoSaveFrequency = New DevExpress.XtraEditors.RadioGroup
        Me.label13 = New System.Windows.Forms.Label
        Me.xtraTabPage6 = New DevExpress.XtraTab.XtraTabPage
        Me.label16 = New System.Windows.Forms.Label
        Me.btnEditFindReplaceHTML = New DevExpress.XtraEditors.SimpleButton
        Me.btnDeleteFindReplaceHTML = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddFindReplaceHTML = New DevExpress.XtraEditors.SimpleButton
        Me.listView1 = New System.Windows.Forms.ListView
        Me.columnHeaderHTMLSource = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.columnHeaderReplaceBy = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.checkEditCombineStrings = New DevExpress.XtraEditors.CheckEdit
        Me.checkEditTranslate64bit = New DevExpress.XtraEditors.CheckEdit
        Me.label15 = New System.Windows.Forms.Label
        Me.btnButton = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        CType(Me.xtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtraTabControl1.SuspendLayout()
        Me.xtraTabPage1.SuspendLayout()
        CType(Me.checkEditEnablWebPageVisitDelay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxTimeOut.SuspendLayout()
        CType(Me.txtCustomDelay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkEditUseProxyServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxProxy.SuspendLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConnection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxyUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxyPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProxyServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtraTabPage2.SuspendLayout()
        CType(Me.checkEditUsePhrase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxPhrase.SuspendLayout()
        CType(Me.listEmailPhrase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtraTabPage3.SuspendLayout()
        CType(Me.checkEditURLFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBoxURLFilter.SuspendLayout()
        CType(Me.listBoxControlDoNotUSeURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listBoxControlUseURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioGroupSearchOptions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtraTabPage4.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        CType(Me.spinEditMaximunURLs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearchDuration.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinEditMaxThreads.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtraTabPage5.SuspendLayout()
        CType(Me.checkEditEnableAutoSave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioGroupAutoSaveFrequency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtraTabPage6.SuspendLayout()
        CType(Me.checkEditCombineStrings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkEditTranslate64bit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xtraTabControl1
        '
        resources.ApplyResources(Me.xtraTabControl1, "xtraTabControl1")
        Me.xtraTabControl1.Name = "xtraTabControl1"
        Me.xtraTabControl1.SelectedTabPage = Me.xtraTabPage1
        Me.xtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtraTabPage1, Me.xtraTabPage2, Me.xtraTabPage3, Me.xtraTabPage4, Me.xtraTabPage5, Me.xtraTabPage6})
        '
        'xtraTabPage1
        '
        Me.xtraTabPage1.Appearance.PageClient.BackColor = CType(resources.GetObject("xtraTabPage1.Appearance.PageClient.BackColor"), System.Drawing.Color)
        Me.xtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.xtraTabPage1.Controls.Add(Me.checkEditEnablWebPageVisitDelay)
        Me.xtraTabPage1.Controls.Add(Me.groupBoxTimeOut)
        Me.xtraTabPage1.Controls.Add(Me.checkEditUseProxyServer)
        Me.xtraTabPage1.Controls.Add(Me.groupBoxProxy)
        Me.xtraTabPage1.Name = "xtraTabPage1"
        resources.ApplyResources(Me.xtraTabPage1, "xtraTabPage1")
        '
        'checkEditEnablWebPageVisitDelay
        '
        resources.ApplyResources(Me.checkEditEnablWebPageVisitDelay, "checkEditEnablWebPageVisitDelay")
        Me.checkEditEnablWebPageVisitDelay.Name = "checkEditEnablWebPageVisitDelay"
        Me.checkEditEnablWebPageVisitDelay.Properties.Caption = resources.GetString("checkEditEnablWebPageVisitDelay.Properties.Caption")
        '
        'groupBoxTimeOut
        '
        Me.groupBoxTimeOut.Controls.Add(Me.label8)
        Me.groupBoxTimeOut.Controls.Add(Me.label7)
        Me.groupBoxTimeOut.Controls.Add(Me.txtCustomDelay)
        resources.ApplyResources(Me.groupBoxTimeOut, "groupBoxTimeOut")
        Me.groupBoxTimeOut.Name = "groupBoxTimeOut"
        Me.groupBoxTimeOut.TabStop = False
        '
        'label8
        '
        resources.ApplyResources(Me.label8, "label8")
        Me.label8.Name = "label8"
        '
        'label7
        '
        resources.ApplyResources(Me.label7, "label7")
        Me.label7.Name = "label7"
        '
        'txtCustomDelay
        '
        resources.ApplyResources(Me.txtCustomDelay, "txtCustomDelay")
        Me.txtCustomDelay.Name = "txtCustomDelay"
        Me.txtCustomDelay.Properties.Mask.EditMask = resources.GetString("txtCustomDelay.Properties.Mask.EditMask")
        Me.txtCustomDelay.Properties.Mask.MaskType = CType(resources.GetObject("txtCustomDelay.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        '
        'checkEditUseProxyServer
        '
        resources.ApplyResources(Me.checkEditUseProxyServer, "checkEditUseProxyServer")
        Me.checkEditUseProxyServer.Name = "checkEditUseProxyServer"
        Me.checkEditUseProxyServer.Properties.Caption = resources.GetString("checkEditUseProxyServer.Properties.Caption")
        '
        'groupBoxProxy
        '
        Me.groupBoxProxy.Controls.Add(Me.label6)
        Me.groupBoxProxy.Controls.Add(Me.label5)
        Me.groupBoxProxy.Controls.Add(Me.label4)
        Me.groupBoxProxy.Controls.Add(Me.label3)
        Me.groupBoxProxy.Controls.Add(Me.label2)
        Me.groupBoxProxy.Controls.Add(Me.label1)
        Me.groupBoxProxy.Controls.Add(Me.txtPassword)
        Me.groupBoxProxy.Controls.Add(Me.txtConnection)
        Me.groupBoxProxy.Controls.Add(Me.txtProxyUserName)
        Me.groupBoxProxy.Controls.Add(Me.txtProxyPort)
        Me.groupBoxProxy.Controls.Add(Me.txtProxyServer)
        resources.ApplyResources(Me.groupBoxProxy, "groupBoxProxy")
        Me.groupBoxProxy.Name = "groupBoxProxy"
        Me.groupBoxProxy.TabStop = False
        '
        'label6
        '
        resources.ApplyResources(Me.label6, "label6")
        Me.label6.Name = "label6"
        '
        'label5
        '
        resources.ApplyResources(Me.label5, "label5")
        Me.label5.Name = "label5"
        '
        'label4
        '
        resources.ApplyResources(Me.label4, "label4")
        Me.label4.Name = "label4"
        '
        'label3
        '
        resources.ApplyResources(Me.label3, "label3")
        Me.label3.Name = "label3"
        '
        'label2
        '
        resources.ApplyResources(Me.label2, "label2")
        Me.label2.Name = "label2"
        '
        'label1
        '
        resources.ApplyResources(Me.label1, "label1")
        Me.label1.Name = "label1"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'txtConnection
        '
        resources.ApplyResources(Me.txtConnection, "txtConnection")
        Me.txtConnection.Name = "txtConnection"
        Me.txtConnection.Properties.Mask.EditMask = resources.GetString("txtConnection.Properties.Mask.EditMask")
        Me.txtConnection.Properties.Mask.MaskType = CType(resources.GetObject("txtConnection.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        '
        'txtProxyUserName
        '
        resources.ApplyResources(Me.txtProxyUserName, "txtProxyUserName")
        Me.txtProxyUserName.Name = "txtProxyUserName"
        '
        'txtProxyPort
        '
        resources.ApplyResources(Me.txtProxyPort, "txtProxyPort")
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Properties.Mask.EditMask = resources.GetString("txtProxyPort.Properties.Mask.EditMask")
        Me.txtProxyPort.Properties.Mask.MaskType = CType(resources.GetObject("txtProxyPort.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        '
        'txtProxyServer
        '
        resources.ApplyResources(Me.txtProxyServer, "txtProxyServer")
        Me.txtProxyServer.Name = "txtProxyServer"
        '
        'xtraTabPage2
        '
        Me.xtraTabPage2.Controls.Add(Me.btnEditWordorPhrase)
        Me.xtraTabPage2.Controls.Add(Me.checkEditUsePhrase)
        Me.xtraTabPage2.Controls.Add(Me.btnRemovePhrase)
        Me.xtraTabPage2.Controls.Add(Me.btnAddPhrase)
        Me.xtraTabPage2.Controls.Add(Me.groupBoxPhrase)
        Me.xtraTabPage2.Name = "xtraTabPage2"
        resources.ApplyResources(Me.xtraTabPage2, "xtraTabPage2")
        '
        'btnEditWordorPhrase
        '
        resources.ApplyResources(Me.btnEditWordorPhrase, "btnEditWordorPhrase")
        Me.btnEditWordorPhrase.Name = "btnEditWordorPhrase"
        '
        'checkEditUsePhrase
        '
        resources.ApplyResources(Me.checkEditUsePhrase, "checkEditUsePhrase")
        Me.checkEditUsePhrase.Name = "checkEditUsePhrase"
        Me.checkEditUsePhrase.Properties.Caption = resources.GetString("checkEditUsePhrase.Properties.Caption")
        '
        'btnRemovePhrase
        '
        resources.ApplyResources(Me.btnRemovePhrase, "btnRemovePhrase")
        Me.btnRemovePhrase.Name = "btnRemovePhrase"
        '
        'btnAddPhrase
        '
        resources.ApplyResources(Me.btnAddPhrase, "btnAddPhrase")
        Me.btnAddPhrase.Name = "btnAddPhrase"
        '
        'groupBoxPhrase
        '
        Me.groupBoxPhrase.Controls.Add(Me.listEmailPhrase)
        resources.ApplyResources(Me.groupBoxPhrase, "groupBoxPhrase")
        Me.groupBoxPhrase.Name = "groupBoxPhrase"
        Me.groupBoxPhrase.TabStop = False
        '
        'listEmailPhrase
        '
        resources.ApplyResources(Me.listEmailPhrase, "listEmailPhrase")
        Me.listEmailPhrase.Name = "listEmailPhrase"
        Me.listEmailPhrase.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        '
        'xtraTabPage3
        '
        Me.xtraTabPage3.Controls.Add(Me.checkEditURLFilter)
        Me.xtraTabPage3.Controls.Add(Me.groupBoxURLFilter)
        Me.xtraTabPage3.Name = "xtraTabPage3"
        resources.ApplyResources(Me.xtraTabPage3, "xtraTabPage3")
        '
        'checkEditURLFilter
        '
        resources.ApplyResources(Me.checkEditURLFilter, "checkEditURLFilter")
        Me.checkEditURLFilter.Name = "checkEditURLFilter"
        Me.checkEditURLFilter.Properties.Caption = resources.GetString("checkEditURLFilter.Properties.Caption")
        '
        'groupBoxURLFilter
        '
        Me.groupBoxURLFilter.Controls.Add(Me.listBoxControlDoNotUSeURL)
        Me.groupBoxURLFilter.Controls.Add(Me.listBoxControlUseURL)
        Me.groupBoxURLFilter.Controls.Add(Me.btnEditDotContainURL)
        Me.groupBoxURLFilter.Controls.Add(Me.btnRemoveDoNotContainURL)
        Me.groupBoxURLFilter.Controls.Add(Me.btnAddNotContainURL)
        Me.groupBoxURLFilter.Controls.Add(Me.btnEditContainLink)
        Me.groupBoxURLFilter.Controls.Add(Me.btnRemoveContainLink)
        Me.groupBoxURLFilter.Controls.Add(Me.brnContainLink)
        Me.groupBoxURLFilter.Controls.Add(Me.radioGroupSearchOptions)
        resources.ApplyResources(Me.groupBoxURLFilter, "groupBoxURLFilter")
        Me.groupBoxURLFilter.Name = "groupBoxURLFilter"
        Me.groupBoxURLFilter.TabStop = False
        '
        'listBoxControlDoNotUSeURL
        '
        resources.ApplyResources(Me.listBoxControlDoNotUSeURL, "listBoxControlDoNotUSeURL")
        Me.listBoxControlDoNotUSeURL.Name = "listBoxControlDoNotUSeURL"
        '
        'listBoxControlUseURL
        '
        resources.ApplyResources(Me.listBoxControlUseURL, "listBoxControlUseURL")
        Me.listBoxControlUseURL.Name = "listBoxControlUseURL"
        '
        'btnEditDotContainURL
        '
        resources.ApplyResources(Me.btnEditDotContainURL, "btnEditDotContainURL")
        Me.btnEditDotContainURL.Name = "btnEditDotContainURL"
        '
        'btnRemoveDoNotContainURL
        '
        resources.ApplyResources(Me.btnRemoveDoNotContainURL, "btnRemoveDoNotContainURL")
        Me.btnRemoveDoNotContainURL.Name = "btnRemoveDoNotContainURL"
        '
        'btnAddNotContainURL
        '
        resources.ApplyResources(Me.btnAddNotContainURL, "btnAddNotContainURL")
        Me.btnAddNotContainURL.Name = "btnAddNotContainURL"
        '
        'btnEditContainLink
        '
        resources.ApplyResources(Me.btnEditContainLink, "btnEditContainLink")
        Me.btnEditContainLink.Name = "btnEditContainLink"
        '
        'btnRemoveContainLink
        '
        resources.ApplyResources(Me.btnRemoveContainLink, "btnRemoveContainLink")
        Me.btnRemoveContainLink.Name = "btnRemoveContainLink"
        '
        'brnContainLink
        '
        resources.ApplyResources(Me.brnContainLink, "brnContainLink")
        Me.brnContainLink.Name = "brnContainLink"
        '
        'radioGroupSearchOptions
        '
        resources.ApplyResources(Me.radioGroupSearchOptions, "radioGroupSearchOptions")
        Me.radioGroupSearchOptions.Name = "radioGroupSearchOptions"
        Me.radioGroupSearchOptions.Properties.Appearance.BackColor = CType(resources.GetObject("radioGroupSearchOptions.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.radioGroupSearchOptions.Properties.Appearance.Options.UseBackColor = True
        Me.radioGroupSearchOptions.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.radioGroupSearchOptions.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("radioGroupSearchOptions.Properties.Items"), resources.GetString("radioGroupSearchOptions.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("radioGroupSearchOptions.Properties.Items2"), resources.GetString("radioGroupSearchOptions.Properties.Items3"))})
        '
        'xtraTabPage4
        '
        Me.xtraTabPage4.Controls.Add(Me.groupBox1)
        Me.xtraTabPage4.Name = "xtraTabPage4"
        resources.ApplyResources(Me.xtraTabPage4, "xtraTabPage4")
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.spinEditMaximunURLs)
        Me.groupBox1.Controls.Add(Me.txtSearchDuration)
        Me.groupBox1.Controls.Add(Me.spinEditMaxThreads)
        Me.groupBox1.Controls.Add(Me.label12)
        Me.groupBox1.Controls.Add(Me.linkLabelUpgrade)
        Me.groupBox1.Controls.Add(Me.lblProUpgradeMSG)
        Me.groupBox1.Controls.Add(Me.label9)
        Me.groupBox1.Controls.Add(Me.label11)
        Me.groupBox1.Controls.Add(Me.label10)
        resources.ApplyResources(Me.groupBox1, "groupBox1")
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.TabStop = False
        '
        'spinEditMaximunURLs
        '
        resources.ApplyResources(Me.spinEditMaximunURLs, "spinEditMaximunURLs")
        Me.spinEditMaximunURLs.Name = "spinEditMaximunURLs"
        Me.spinEditMaximunURLs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinEditMaximunURLs.Properties.Mask.EditMask = resources.GetString("spinEditMaximunURLs.Properties.Mask.EditMask")
        Me.spinEditMaximunURLs.Properties.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.spinEditMaximunURLs.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtSearchDuration
        '
        resources.ApplyResources(Me.txtSearchDuration, "txtSearchDuration")
        Me.txtSearchDuration.Name = "txtSearchDuration"
        Me.txtSearchDuration.Properties.Mask.EditMask = resources.GetString("txtSearchDuration.Properties.Mask.EditMask")
        Me.txtSearchDuration.Properties.Mask.MaskType = CType(resources.GetObject("txtSearchDuration.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        '
        'spinEditMaxThreads
        '
        resources.ApplyResources(Me.spinEditMaxThreads, "spinEditMaxThreads")
        Me.spinEditMaxThreads.Name = "spinEditMaxThreads"
        Me.spinEditMaxThreads.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinEditMaxThreads.Properties.Mask.EditMask = resources.GetString("spinEditMaxThreads.Properties.Mask.EditMask")
        Me.spinEditMaxThreads.Properties.MaxValue = New Decimal(New Integer() {512, 0, 0, 0})
        Me.spinEditMaxThreads.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label12
        '
        resources.ApplyResources(Me.label12, "label12")
        Me.label12.Name = "label12"
        '
        'linkLabelUpgrade
        '
        resources.ApplyResources(Me.linkLabelUpgrade, "linkLabelUpgrade")
        Me.linkLabelUpgrade.Name = "linkLabelUpgrade"
        Me.linkLabelUpgrade.TabStop = True
        '
        'lblProUpgradeMSG
        '
        resources.ApplyResources(Me.lblProUpgradeMSG, "lblProUpgradeMSG")
        Me.lblProUpgradeMSG.Name = "lblProUpgradeMSG"
        '
        'label9
        '
        resources.ApplyResources(Me.label9, "label9")
        Me.label9.Name = "label9"
        '
        'label11
        '
        resources.ApplyResources(Me.label11, "label11")
        Me.label11.Name = "label11"
        '
        'label10
        '
        resources.ApplyResources(Me.label10, "label10")
        Me.label10.Name = "label10"
        '
        'xtraTabPage5
        '
        Me.xtraTabPage5.Controls.Add(Me.label14)
        Me.xtraTabPage5.Controls.Add(Me.checkEditEnableAutoSave)
        Me.xtraTabPage5.Controls.Add(Me.radioGroupAutoSaveFrequency)
        Me.xtraTabPage5.Controls.Add(Me.label13)
        Me.xtraTabPage5.Name = "xtraTabPage5"
        resources.ApplyResources(Me.xtraTabPage5, "xtraTabPage5")
        '
        'label14
        '
        resources.ApplyResources(Me.label14, "label14")
        Me.label14.Name = "label14"
        '
        'checkEditEnableAutoSave
        '
        resources.ApplyResources(Me.checkEditEnableAutoSave, "checkEditEnableAutoSave")
        Me.checkEditEnableAutoSave.Name = "checkEditEnableAutoSave"
        Me.checkEditEnableAutoSave.Properties.Caption = resources.GetString("checkEditEnableAutoSave.Properties.Caption")
        '
        'radioGroupAutoSaveFrequency
        '
        resources.ApplyResources(Me.radioGroupAutoSaveFrequency, "radioGroupAutoSaveFrequency")
        Me.radioGroupAutoSaveFrequency.Name = "radioGroupAutoSaveFrequency"
        Me.radioGroupAutoSaveFrequency.Properties.Appearance.BackColor = CType(resources.GetObject("radioGroupAutoSaveFrequency.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.radioGroupAutoSaveFrequency.Properties.Appearance.Options.UseBackColor = True
        Me.radioGroupAutoSaveFrequency.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.radioGroupAutoSaveFrequency.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("radioGroupAutoSaveFrequency.Properties.Items"), resources.GetString("radioGroupAutoSaveFrequency.Properties.Items1")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("radioGroupAutoSaveFrequency.Properties.Items2"), resources.GetString("radioGroupAutoSaveFrequency.Properties.Items3")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("radioGroupAutoSaveFrequency.Properties.Items4"), resources.GetString("radioGroupAutoSaveFrequency.Properties.Items5")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("radioGroupAutoSaveFrequency.Properties.Items6"), resources.GetString("radioGroupAutoSaveFrequency.Properties.Items7")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("radioGroupAutoSaveFrequency.Properties.Items8"), resources.GetString("radioGroupAutoSaveFrequency.Properties.Items9")), New DevExpress.XtraEditors.Controls.RadioGroupItem(resources.GetObject("radioGroupAutoSaveFrequency.Properties.Items10"), resources.GetString("radioGroupAutoSaveFrequency.Properties.Items11"))})
        '
        'label13
        '
        resources.ApplyResources(Me.label13, "label13")
        Me.label13.Name = "label13"
        '
        'xtraTabPage6
        '
        Me.xtraTabPage6.Controls.Add(Me.label16)
        Me.xtraTabPage6.Controls.Add(Me.btnEditFindReplaceHTML)
        Me.xtraTabPage6.Controls.Add(Me.btnDeleteFindReplaceHTML)
        Me.xtraTabPage6.Controls.Add(Me.btnAddFindReplaceHTML)
        Me.xtraTabPage6.Controls.Add(Me.listView1)
        Me.xtraTabPage6.Controls.Add(Me.checkEditCombineStrings)
        Me.xtraTabPage6.Controls.Add(Me.checkEditTranslate64bit)
        Me.xtraTabPage6.Controls.Add(Me.label15)
        Me.xtraTabPage6.Name = "xtraTabPage6"
        resources.ApplyResources(Me.xtraTabPage6, "xtraTabPage6")
        '
        'label16
        '
        resources.ApplyResources(Me.label16, "label16")
        Me.label16.Name = "label16"
        '
        'btnEditFindReplaceHTML
        '
        resources.ApplyResources(Me.btnEditFindReplaceHTML, "btnEditFindReplaceHTML")
        Me.btnEditFindReplaceHTML.Name = "btnEditFindReplaceHTML"
        '
        'btnDeleteFindReplaceHTML
        '
        resources.ApplyResources(Me.btnDeleteFindReplaceHTML, "btnDeleteFindReplaceHTML")
        Me.btnDeleteFindReplaceHTML.Name = "btnDeleteFindReplaceHTML"
        '
        'btnAddFindReplaceHTML
        '
        resources.ApplyResources(Me.btnAddFindReplaceHTML, "btnAddFindReplaceHTML")
        Me.btnAddFindReplaceHTML.Name = "btnAddFindReplaceHTML"
        '
        'listView1
        '
        Me.listView1.CheckBoxes = True
        Me.listView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeaderHTMLSource, Me.columnHeaderReplaceBy})
        Me.listView1.GridLines = True
        resources.ApplyResources(Me.listView1, "listView1")
        Me.listView1.Name = "listView1"
        Me.listView1.UseCompatibleStateImageBehavior = False
        Me.listView1.View = System.Windows.Forms.View.Details
        '
        'columnHeaderHTMLSource
        '
        resources.ApplyResources(Me.columnHeaderHTMLSource, "columnHeaderHTMLSource")
        '
        'columnHeaderReplaceBy
        '
        resources.ApplyResources(Me.columnHeaderReplaceBy, "columnHeaderReplaceBy")
        '
        'checkEditCombineStrings
        '
        resources.ApplyResources(Me.checkEditCombineStrings, "checkEditCombineStrings")
        Me.checkEditCombineStrings.Name = "checkEditCombineStrings"
        Me.checkEditCombineStrings.Properties.Caption = resources.GetString("checkEditCombineStrings.Properties.Caption")
        '
        'checkEditTranslate64bit
        '
        resources.ApplyResources(Me.checkEditTranslate64bit, "checkEditTranslate64bit")
        Me.checkEditTranslate64bit.Name = "checkEditTranslate64bit"
        Me.checkEditTranslate64bit.Properties.Caption = resources.GetString("checkEditTranslate64bit.Properties.Caption")
        '
        'label15
        '
        resources.ApplyResources(Me.label15, "label15")
        Me.label15.Name = "label15"
        '
        'btnButton
        '
        resources.ApplyResources(Me.btnButton, "btnButton")
        Me.btnButton.Name = "btnButton"
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        '
        'dlgSettings
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnButton)
        Me.Controls.Add(Me.xtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.xtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtraTabControl1.ResumeLayout(False)
        Me.xtraTabPage1.ResumeLayout(False)
        CType(Me.checkEditEnablWebPageVisitDelay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxTimeOut.ResumeLayout(False)
        Me.groupBoxTimeOut.PerformLayout()
        CType(Me.txtCustomDelay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkEditUseProxyServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxProxy.ResumeLayout(False)
        Me.groupBoxProxy.PerformLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConnection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProxyUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProxyPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProxyServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtraTabPage2.ResumeLayout(False)
        CType(Me.checkEditUsePhrase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxPhrase.ResumeLayout(False)
        CType(Me.listEmailPhrase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtraTabPage3.ResumeLayout(False)
        CType(Me.checkEditURLFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBoxURLFilter.ResumeLayout(False)
        CType(Me.listBoxControlDoNotUSeURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listBoxControlUseURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioGroupSearchOptions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtraTabPage4.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.spinEditMaximunURLs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearchDuration.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinEditMaxThreads.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtraTabPage5.ResumeLayout(False)
        CType(Me.checkEditEnableAutoSave.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioGroupAutoSaveFrequency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtraTabPage6.ResumeLayout(False)
        CType(Me.checkEditCombineStrings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkEditTranslate64bit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents xtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Private WithEvents xtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents xtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents btnButton As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Private WithEvents checkEditUseProxyServer As DevExpress.XtraEditors.CheckEdit
    Private WithEvents groupBoxProxy As System.Windows.Forms.GroupBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtConnection As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtProxyUserName As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtProxyPort As DevExpress.XtraEditors.TextEdit
    Private WithEvents txtProxyServer As DevExpress.XtraEditors.TextEdit
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents groupBoxPhrase As System.Windows.Forms.GroupBox
    Private WithEvents btnRemovePhrase As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnAddPhrase As DevExpress.XtraEditors.SimpleButton
    Private WithEvents checkEditUsePhrase As DevExpress.XtraEditors.CheckEdit
    Private WithEvents listEmailPhrase As DevExpress.XtraEditors.ListBoxControl
    Private WithEvents btnEditWordorPhrase As DevExpress.XtraEditors.SimpleButton
    Private WithEvents xtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents radioGroupSearchOptions As DevExpress.XtraEditors.RadioGroup
    Private WithEvents groupBoxURLFilter As System.Windows.Forms.GroupBox
    Private WithEvents checkEditURLFilter As DevExpress.XtraEditors.CheckEdit
    Private WithEvents btnEditContainLink As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnRemoveContainLink As DevExpress.XtraEditors.SimpleButton
    Private WithEvents brnContainLink As DevExpress.XtraEditors.SimpleButton
    Private WithEvents listBoxControlDoNotUSeURL As DevExpress.XtraEditors.ListBoxControl
    Private WithEvents listBoxControlUseURL As DevExpress.XtraEditors.ListBoxControl
    Private WithEvents btnEditDotContainURL As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnRemoveDoNotContainURL As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnAddNotContainURL As DevExpress.XtraEditors.SimpleButton
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents txtCustomDelay As DevExpress.XtraEditors.TextEdit
    Private WithEvents checkEditEnablWebPageVisitDelay As DevExpress.XtraEditors.CheckEdit
    Private WithEvents groupBoxTimeOut As System.Windows.Forms.GroupBox
    Private WithEvents xtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents txtSearchDuration As DevExpress.XtraEditors.TextEdit
    Private WithEvents spinEditMaximunURLs As DevExpress.XtraEditors.SpinEdit
    Private WithEvents spinEditMaxThreads As DevExpress.XtraEditors.SpinEdit
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents linkLabelUpgrade As System.Windows.Forms.LinkLabel
    Private WithEvents lblProUpgradeMSG As System.Windows.Forms.Label
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents xtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents label13 As System.Windows.Forms.Label
    Private WithEvents radioGroupAutoSaveFrequency As DevExpress.XtraEditors.RadioGroup
    Private WithEvents label14 As System.Windows.Forms.Label
    Private WithEvents checkEditEnableAutoSave As DevExpress.XtraEditors.CheckEdit
    Private WithEvents xtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Private WithEvents listView1 As System.Windows.Forms.ListView
    Private WithEvents columnHeaderHTMLSource As System.Windows.Forms.ColumnHeader
    Private WithEvents columnHeaderReplaceBy As System.Windows.Forms.ColumnHeader
    Private WithEvents checkEditCombineStrings As DevExpress.XtraEditors.CheckEdit
    Private WithEvents checkEditTranslate64bit As DevExpress.XtraEditors.CheckEdit
    Private WithEvents label15 As System.Windows.Forms.Label
    Private WithEvents btnEditFindReplaceHTML As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnDeleteFindReplaceHTML As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnAddFindReplaceHTML As DevExpress.XtraEditors.SimpleButton
    Private WithEvents label16 As System.Windows.Forms.Label
End Class
