<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.scMain = New System.Windows.Forms.SplitContainer()
        Me.lvwChannels = New System.Windows.Forms.ListView()
        Me.chImage = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chShortName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chFavorites = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSkeep = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chLock = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chServiceID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chVideoPID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chAudioPID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chTransponder = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSatellite = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chFrequency = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSenderTyp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chNotView = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmsChannel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmicEditChannel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmicMoveChannelUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmicMoveChannelDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmicDeleteChannel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmicRestoreChannel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ilDVB = New System.Windows.Forms.ImageList(Me.components)
        Me.rtbChannelInfo = New System.Windows.Forms.RichTextBox()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmis4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmis5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmis6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmis7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditChannel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMoveChannelUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMoveChannelDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmis1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiReNumberChannels = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmis2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiDeleteChannel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRestoreChannel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmis3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiTV_Menus = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHotelMenü = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslblLoadedFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslblChecksum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tss1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEditChannel = New System.Windows.Forms.ToolStripButton()
        Me.tsbMoveChannelUp = New System.Windows.Forms.ToolStripButton()
        Me.tsbMoveChannelDown = New System.Windows.Forms.ToolStripButton()
        Me.tss2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbReNumberChannels = New System.Windows.Forms.ToolStripButton()
        Me.tss3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDeleteChannel = New System.Windows.Forms.ToolStripButton()
        Me.tsbResoreChannel = New System.Windows.Forms.ToolStripButton()
        Me.optDVBS = New System.Windows.Forms.RadioButton()
        Me.optDVBCT = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkDVBS_Deleted = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSearchBox = New welraDex.bribelix.ETextBox()
        Me.optAnalog = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optTV = New System.Windows.Forms.RadioButton()
        Me.optRadio = New System.Windows.Forms.RadioButton()
        Me.chkHelp = New System.Windows.Forms.CheckBox()
        Me.chkHelpExtendet = New System.Windows.Forms.CheckBox()
        Me.gbDVBSFilter = New System.Windows.Forms.GroupBox()
        Me.optNoFilter = New System.Windows.Forms.RadioButton()
        Me.optBitFilter = New System.Windows.Forms.RadioButton()
        Me.optByteFilter = New System.Windows.Forms.RadioButton()
        Me.butShowLNB = New System.Windows.Forms.Button()
        Me.butShowTransponder = New System.Windows.Forms.Button()
        Me.butShowSatelitte = New System.Windows.Forms.Button()
        Me.txtBitFilter = New welraDex.bribelix.ETextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudByteValue = New System.Windows.Forms.NumericUpDown()
        Me.nudByteOffset = New System.Windows.Forms.NumericUpDown()
        Me.prtDoc = New System.Drawing.Printing.PrintDocument()
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        Me.cmsChannel.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbDVBSFilter.SuspendLayout()
        CType(Me.nudByteValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudByteOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'scMain
        '
        resources.ApplyResources(Me.scMain, "scMain")
        Me.scMain.Name = "scMain"
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.lvwChannels)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.rtbChannelInfo)
        '
        'lvwChannels
        '
        Me.lvwChannels.AllowDrop = True
        Me.lvwChannels.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chImage, Me.chNumber, Me.chName, Me.chShortName, Me.chFavorites, Me.chSkeep, Me.chLock, Me.chServiceID, Me.chVideoPID, Me.chAudioPID, Me.chTransponder, Me.chSatellite, Me.chFrequency, Me.chSenderTyp, Me.chNotView})
        Me.lvwChannels.ContextMenuStrip = Me.cmsChannel
        resources.ApplyResources(Me.lvwChannels, "lvwChannels")
        Me.lvwChannels.FullRowSelect = True
        Me.lvwChannels.GridLines = True
        Me.lvwChannels.HideSelection = False
        Me.lvwChannels.Name = "lvwChannels"
        Me.lvwChannels.ShowGroups = False
        Me.lvwChannels.SmallImageList = Me.ilDVB
        Me.lvwChannels.UseCompatibleStateImageBehavior = False
        Me.lvwChannels.View = System.Windows.Forms.View.Details
        '
        'chImage
        '
        resources.ApplyResources(Me.chImage, "chImage")
        '
        'chNumber
        '
        resources.ApplyResources(Me.chNumber, "chNumber")
        '
        'chName
        '
        resources.ApplyResources(Me.chName, "chName")
        '
        'chShortName
        '
        resources.ApplyResources(Me.chShortName, "chShortName")
        '
        'chFavorites
        '
        resources.ApplyResources(Me.chFavorites, "chFavorites")
        '
        'chSkeep
        '
        resources.ApplyResources(Me.chSkeep, "chSkeep")
        '
        'chLock
        '
        resources.ApplyResources(Me.chLock, "chLock")
        '
        'chServiceID
        '
        resources.ApplyResources(Me.chServiceID, "chServiceID")
        '
        'chVideoPID
        '
        resources.ApplyResources(Me.chVideoPID, "chVideoPID")
        '
        'chAudioPID
        '
        resources.ApplyResources(Me.chAudioPID, "chAudioPID")
        '
        'chTransponder
        '
        resources.ApplyResources(Me.chTransponder, "chTransponder")
        '
        'chSatellite
        '
        resources.ApplyResources(Me.chSatellite, "chSatellite")
        '
        'chFrequency
        '
        resources.ApplyResources(Me.chFrequency, "chFrequency")
        '
        'chSenderTyp
        '
        resources.ApplyResources(Me.chSenderTyp, "chSenderTyp")
        '
        'chNotView
        '
        resources.ApplyResources(Me.chNotView, "chNotView")
        '
        'cmsChannel
        '
        Me.cmsChannel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmicEditChannel, Me.tsmicMoveChannelUp, Me.tsmicMoveChannelDown, Me.ToolStripSeparator2, Me.tsmicDeleteChannel, Me.tsmicRestoreChannel})
        Me.cmsChannel.Name = "cmsChannel"
        resources.ApplyResources(Me.cmsChannel, "cmsChannel")
        '
        'tsmicEditChannel
        '
        resources.ApplyResources(Me.tsmicEditChannel, "tsmicEditChannel")
        Me.tsmicEditChannel.Image = Global.welraDex.My.Resources.Resources.imgEdit16
        Me.tsmicEditChannel.Name = "tsmicEditChannel"
        '
        'tsmicMoveChannelUp
        '
        Me.tsmicMoveChannelUp.Image = Global.welraDex.My.Resources.Resources.imgArrowUp16
        Me.tsmicMoveChannelUp.Name = "tsmicMoveChannelUp"
        resources.ApplyResources(Me.tsmicMoveChannelUp, "tsmicMoveChannelUp")
        '
        'tsmicMoveChannelDown
        '
        Me.tsmicMoveChannelDown.Image = Global.welraDex.My.Resources.Resources.imgArrowDown16
        Me.tsmicMoveChannelDown.Name = "tsmicMoveChannelDown"
        resources.ApplyResources(Me.tsmicMoveChannelDown, "tsmicMoveChannelDown")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tsmicDeleteChannel
        '
        Me.tsmicDeleteChannel.Image = Global.welraDex.My.Resources.Resources.imgDelete16
        Me.tsmicDeleteChannel.Name = "tsmicDeleteChannel"
        resources.ApplyResources(Me.tsmicDeleteChannel, "tsmicDeleteChannel")
        '
        'tsmicRestoreChannel
        '
        Me.tsmicRestoreChannel.Image = Global.welraDex.My.Resources.Resources.imgRestore16
        Me.tsmicRestoreChannel.Name = "tsmicRestoreChannel"
        resources.ApplyResources(Me.tsmicRestoreChannel, "tsmicRestoreChannel")
        '
        'ilDVB
        '
        Me.ilDVB.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        resources.ApplyResources(Me.ilDVB, "ilDVB")
        Me.ilDVB.TransparentColor = System.Drawing.Color.Transparent
        '
        'rtbChannelInfo
        '
        Me.rtbChannelInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.rtbChannelInfo, "rtbChannelInfo")
        Me.rtbChannelInfo.Name = "rtbChannelInfo"
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiEdit})
        resources.ApplyResources(Me.mnuMain, "mnuMain")
        Me.mnuMain.Name = "mnuMain"
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpen, Me.tsmis4, Me.tsmiClose, Me.tsmis5, Me.tsmiSave, Me.tsmiSaveAs, Me.tsmis6, Me.tsmiPrint, Me.tsmis7, Me.tsmiExit})
        Me.tsmiFile.Name = "tsmiFile"
        resources.ApplyResources(Me.tsmiFile, "tsmiFile")
        '
        'tsmiOpen
        '
        Me.tsmiOpen.Image = Global.welraDex.My.Resources.Resources.imgOpen16
        Me.tsmiOpen.Name = "tsmiOpen"
        resources.ApplyResources(Me.tsmiOpen, "tsmiOpen")
        '
        'tsmis4
        '
        Me.tsmis4.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.tsmis4.Name = "tsmis4"
        resources.ApplyResources(Me.tsmis4, "tsmis4")
        '
        'tsmiClose
        '
        resources.ApplyResources(Me.tsmiClose, "tsmiClose")
        Me.tsmiClose.Name = "tsmiClose"
        '
        'tsmis5
        '
        Me.tsmis5.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.tsmis5.Name = "tsmis5"
        resources.ApplyResources(Me.tsmis5, "tsmis5")
        '
        'tsmiSave
        '
        Me.tsmiSave.Image = Global.welraDex.My.Resources.Resources.imgSave16
        Me.tsmiSave.Name = "tsmiSave"
        resources.ApplyResources(Me.tsmiSave, "tsmiSave")
        '
        'tsmiSaveAs
        '
        Me.tsmiSaveAs.Image = Global.welraDex.My.Resources.Resources.imgSaveas16
        Me.tsmiSaveAs.Name = "tsmiSaveAs"
        resources.ApplyResources(Me.tsmiSaveAs, "tsmiSaveAs")
        '
        'tsmis6
        '
        Me.tsmis6.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.tsmis6.Name = "tsmis6"
        resources.ApplyResources(Me.tsmis6, "tsmis6")
        '
        'tsmiPrint
        '
        Me.tsmiPrint.Image = Global.welraDex.My.Resources.Resources.imgPrint16
        Me.tsmiPrint.Name = "tsmiPrint"
        resources.ApplyResources(Me.tsmiPrint, "tsmiPrint")
        '
        'tsmis7
        '
        Me.tsmis7.Name = "tsmis7"
        resources.ApplyResources(Me.tsmis7, "tsmis7")
        '
        'tsmiExit
        '
        Me.tsmiExit.Image = Global.welraDex.My.Resources.Resources.imgExit16
        Me.tsmiExit.Name = "tsmiExit"
        resources.ApplyResources(Me.tsmiExit, "tsmiExit")
        '
        'tsmiEdit
        '
        Me.tsmiEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEditChannel, Me.tsmiMoveChannelUp, Me.tsmiMoveChannelDown, Me.tsmis1, Me.tsmiReNumberChannels, Me.tsmis2, Me.tsmiDeleteChannel, Me.tsmiRestoreChannel, Me.tsmis3, Me.tsmiTV_Menus})
        Me.tsmiEdit.Name = "tsmiEdit"
        resources.ApplyResources(Me.tsmiEdit, "tsmiEdit")
        '
        'tsmiEditChannel
        '
        Me.tsmiEditChannel.Image = Global.welraDex.My.Resources.Resources.imgEdit16
        Me.tsmiEditChannel.Name = "tsmiEditChannel"
        resources.ApplyResources(Me.tsmiEditChannel, "tsmiEditChannel")
        '
        'tsmiMoveChannelUp
        '
        Me.tsmiMoveChannelUp.Image = Global.welraDex.My.Resources.Resources.imgArrowUp16
        Me.tsmiMoveChannelUp.Name = "tsmiMoveChannelUp"
        resources.ApplyResources(Me.tsmiMoveChannelUp, "tsmiMoveChannelUp")
        '
        'tsmiMoveChannelDown
        '
        Me.tsmiMoveChannelDown.Image = Global.welraDex.My.Resources.Resources.imgArrowDown16
        Me.tsmiMoveChannelDown.Name = "tsmiMoveChannelDown"
        resources.ApplyResources(Me.tsmiMoveChannelDown, "tsmiMoveChannelDown")
        '
        'tsmis1
        '
        Me.tsmis1.Margin = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.tsmis1.Name = "tsmis1"
        resources.ApplyResources(Me.tsmis1, "tsmis1")
        '
        'tsmiReNumberChannels
        '
        Me.tsmiReNumberChannels.Image = Global.welraDex.My.Resources.Resources.imgRenumber16
        Me.tsmiReNumberChannels.Name = "tsmiReNumberChannels"
        resources.ApplyResources(Me.tsmiReNumberChannels, "tsmiReNumberChannels")
        '
        'tsmis2
        '
        Me.tsmis2.Margin = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.tsmis2.Name = "tsmis2"
        resources.ApplyResources(Me.tsmis2, "tsmis2")
        '
        'tsmiDeleteChannel
        '
        Me.tsmiDeleteChannel.Image = Global.welraDex.My.Resources.Resources.imgDelete16
        Me.tsmiDeleteChannel.Name = "tsmiDeleteChannel"
        resources.ApplyResources(Me.tsmiDeleteChannel, "tsmiDeleteChannel")
        '
        'tsmiRestoreChannel
        '
        Me.tsmiRestoreChannel.Image = Global.welraDex.My.Resources.Resources.imgRestore16
        Me.tsmiRestoreChannel.Name = "tsmiRestoreChannel"
        resources.ApplyResources(Me.tsmiRestoreChannel, "tsmiRestoreChannel")
        '
        'tsmis3
        '
        Me.tsmis3.Margin = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.tsmis3.Name = "tsmis3"
        resources.ApplyResources(Me.tsmis3, "tsmis3")
        '
        'tsmiTV_Menus
        '
        Me.tsmiTV_Menus.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHotelMenü})
        Me.tsmiTV_Menus.Image = Global.welraDex.My.Resources.Resources.imgMenu16
        Me.tsmiTV_Menus.Name = "tsmiTV_Menus"
        resources.ApplyResources(Me.tsmiTV_Menus, "tsmiTV_Menus")
        '
        'tsmiHotelMenü
        '
        Me.tsmiHotelMenü.Image = Global.welraDex.My.Resources.Resources.imgHotel16
        Me.tsmiHotelMenü.Name = "tsmiHotelMenü"
        resources.ApplyResources(Me.tsmiHotelMenü, "tsmiHotelMenü")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslblLoadedFile, Me.tslblChecksum})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'tslblLoadedFile
        '
        Me.tslblLoadedFile.Name = "tslblLoadedFile"
        resources.ApplyResources(Me.tslblLoadedFile, "tslblLoadedFile")
        '
        'tslblChecksum
        '
        Me.tslblChecksum.Margin = New System.Windows.Forms.Padding(50, 3, 0, 2)
        Me.tslblChecksum.Name = "tslblChecksum"
        resources.ApplyResources(Me.tslblChecksum, "tslblChecksum")
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOpen, Me.tsbSave, Me.tsbPrint, Me.tss1, Me.tsbEditChannel, Me.tsbMoveChannelUp, Me.tsbMoveChannelDown, Me.tss2, Me.tsbReNumberChannels, Me.tss3, Me.tsbDeleteChannel, Me.tsbResoreChannel})
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'tsbOpen
        '
        resources.ApplyResources(Me.tsbOpen, "tsbOpen")
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = Global.welraDex.My.Resources.Resources.imgOpen16
        Me.tsbOpen.Name = "tsbOpen"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = Global.welraDex.My.Resources.Resources.imgSave16
        resources.ApplyResources(Me.tsbSave, "tsbSave")
        Me.tsbSave.Name = "tsbSave"
        '
        'tsbPrint
        '
        Me.tsbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrint.Image = Global.welraDex.My.Resources.Resources.imgPrint16
        resources.ApplyResources(Me.tsbPrint, "tsbPrint")
        Me.tsbPrint.Name = "tsbPrint"
        '
        'tss1
        '
        Me.tss1.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tss1.Name = "tss1"
        resources.ApplyResources(Me.tss1, "tss1")
        '
        'tsbEditChannel
        '
        Me.tsbEditChannel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbEditChannel.Image = Global.welraDex.My.Resources.Resources.imgEdit16
        resources.ApplyResources(Me.tsbEditChannel, "tsbEditChannel")
        Me.tsbEditChannel.Name = "tsbEditChannel"
        '
        'tsbMoveChannelUp
        '
        Me.tsbMoveChannelUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMoveChannelUp.Image = Global.welraDex.My.Resources.Resources.imgArrowUp16
        resources.ApplyResources(Me.tsbMoveChannelUp, "tsbMoveChannelUp")
        Me.tsbMoveChannelUp.Name = "tsbMoveChannelUp"
        '
        'tsbMoveChannelDown
        '
        Me.tsbMoveChannelDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMoveChannelDown.Image = Global.welraDex.My.Resources.Resources.imgArrowDown16
        resources.ApplyResources(Me.tsbMoveChannelDown, "tsbMoveChannelDown")
        Me.tsbMoveChannelDown.Name = "tsbMoveChannelDown"
        '
        'tss2
        '
        Me.tss2.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tss2.Name = "tss2"
        resources.ApplyResources(Me.tss2, "tss2")
        '
        'tsbReNumberChannels
        '
        Me.tsbReNumberChannels.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbReNumberChannels.Image = Global.welraDex.My.Resources.Resources.imgRenumber16
        resources.ApplyResources(Me.tsbReNumberChannels, "tsbReNumberChannels")
        Me.tsbReNumberChannels.Name = "tsbReNumberChannels"
        '
        'tss3
        '
        Me.tss3.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.tss3.Name = "tss3"
        resources.ApplyResources(Me.tss3, "tss3")
        '
        'tsbDeleteChannel
        '
        Me.tsbDeleteChannel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDeleteChannel.Image = Global.welraDex.My.Resources.Resources.imgDelete16
        resources.ApplyResources(Me.tsbDeleteChannel, "tsbDeleteChannel")
        Me.tsbDeleteChannel.Name = "tsbDeleteChannel"
        '
        'tsbResoreChannel
        '
        Me.tsbResoreChannel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbResoreChannel.Image = Global.welraDex.My.Resources.Resources.imgRestore16
        resources.ApplyResources(Me.tsbResoreChannel, "tsbResoreChannel")
        Me.tsbResoreChannel.Name = "tsbResoreChannel"
        '
        'optDVBS
        '
        resources.ApplyResources(Me.optDVBS, "optDVBS")
        Me.optDVBS.Name = "optDVBS"
        Me.optDVBS.UseVisualStyleBackColor = True
        '
        'optDVBCT
        '
        resources.ApplyResources(Me.optDVBCT, "optDVBCT")
        Me.optDVBCT.Name = "optDVBCT"
        Me.optDVBCT.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkDVBS_Deleted)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkDVBS_Deleted
        '
        resources.ApplyResources(Me.chkDVBS_Deleted, "chkDVBS_Deleted")
        Me.chkDVBS_Deleted.Name = "chkDVBS_Deleted"
        Me.chkDVBS_Deleted.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSearchBox)
        Me.Panel1.Controls.Add(Me.optAnalog)
        Me.Panel1.Controls.Add(Me.optDVBCT)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.optDVBS)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'txtSearchBox
        '
        resources.ApplyResources(Me.txtSearchBox, "txtSearchBox")
        Me.txtSearchBox.Name = "txtSearchBox"
        Me.txtSearchBox.UseBinary = False
        Me.txtSearchBox.UseDblPoint = False
        Me.txtSearchBox.UseHex = False
        Me.txtSearchBox.UseKomma = False
        Me.txtSearchBox.UseMinus = False
        Me.txtSearchBox.UseOnlyNumbers = False
        Me.txtSearchBox.UsePoint = False
        '
        'optAnalog
        '
        resources.ApplyResources(Me.optAnalog, "optAnalog")
        Me.optAnalog.Checked = True
        Me.optAnalog.Name = "optAnalog"
        Me.optAnalog.TabStop = True
        Me.optAnalog.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optTV)
        Me.Panel2.Controls.Add(Me.optRadio)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'optTV
        '
        resources.ApplyResources(Me.optTV, "optTV")
        Me.optTV.Checked = True
        Me.optTV.Name = "optTV"
        Me.optTV.TabStop = True
        Me.optTV.UseVisualStyleBackColor = True
        '
        'optRadio
        '
        resources.ApplyResources(Me.optRadio, "optRadio")
        Me.optRadio.Name = "optRadio"
        Me.optRadio.UseVisualStyleBackColor = True
        '
        'chkHelp
        '
        resources.ApplyResources(Me.chkHelp, "chkHelp")
        Me.chkHelp.BackColor = System.Drawing.Color.Transparent
        Me.chkHelp.Name = "chkHelp"
        Me.chkHelp.UseVisualStyleBackColor = False
        '
        'chkHelpExtendet
        '
        resources.ApplyResources(Me.chkHelpExtendet, "chkHelpExtendet")
        Me.chkHelpExtendet.BackColor = System.Drawing.Color.Transparent
        Me.chkHelpExtendet.Name = "chkHelpExtendet"
        Me.chkHelpExtendet.UseVisualStyleBackColor = False
        '
        'gbDVBSFilter
        '
        Me.gbDVBSFilter.Controls.Add(Me.optNoFilter)
        Me.gbDVBSFilter.Controls.Add(Me.optBitFilter)
        Me.gbDVBSFilter.Controls.Add(Me.optByteFilter)
        Me.gbDVBSFilter.Controls.Add(Me.butShowLNB)
        Me.gbDVBSFilter.Controls.Add(Me.butShowTransponder)
        Me.gbDVBSFilter.Controls.Add(Me.butShowSatelitte)
        Me.gbDVBSFilter.Controls.Add(Me.txtBitFilter)
        Me.gbDVBSFilter.Controls.Add(Me.Label6)
        Me.gbDVBSFilter.Controls.Add(Me.Label5)
        Me.gbDVBSFilter.Controls.Add(Me.Label4)
        Me.gbDVBSFilter.Controls.Add(Me.nudByteValue)
        Me.gbDVBSFilter.Controls.Add(Me.nudByteOffset)
        resources.ApplyResources(Me.gbDVBSFilter, "gbDVBSFilter")
        Me.gbDVBSFilter.Name = "gbDVBSFilter"
        Me.gbDVBSFilter.TabStop = False
        '
        'optNoFilter
        '
        resources.ApplyResources(Me.optNoFilter, "optNoFilter")
        Me.optNoFilter.Checked = True
        Me.optNoFilter.Name = "optNoFilter"
        Me.optNoFilter.TabStop = True
        Me.optNoFilter.UseVisualStyleBackColor = True
        '
        'optBitFilter
        '
        resources.ApplyResources(Me.optBitFilter, "optBitFilter")
        Me.optBitFilter.Name = "optBitFilter"
        Me.optBitFilter.UseVisualStyleBackColor = True
        '
        'optByteFilter
        '
        resources.ApplyResources(Me.optByteFilter, "optByteFilter")
        Me.optByteFilter.Name = "optByteFilter"
        Me.optByteFilter.UseVisualStyleBackColor = True
        '
        'butShowLNB
        '
        resources.ApplyResources(Me.butShowLNB, "butShowLNB")
        Me.butShowLNB.Name = "butShowLNB"
        Me.butShowLNB.UseVisualStyleBackColor = True
        '
        'butShowTransponder
        '
        resources.ApplyResources(Me.butShowTransponder, "butShowTransponder")
        Me.butShowTransponder.Name = "butShowTransponder"
        Me.butShowTransponder.UseVisualStyleBackColor = True
        '
        'butShowSatelitte
        '
        resources.ApplyResources(Me.butShowSatelitte, "butShowSatelitte")
        Me.butShowSatelitte.Name = "butShowSatelitte"
        Me.butShowSatelitte.UseVisualStyleBackColor = True
        '
        'txtBitFilter
        '
        resources.ApplyResources(Me.txtBitFilter, "txtBitFilter")
        Me.txtBitFilter.Name = "txtBitFilter"
        Me.txtBitFilter.UseBinary = True
        Me.txtBitFilter.UseDblPoint = False
        Me.txtBitFilter.UseHex = False
        Me.txtBitFilter.UseKomma = False
        Me.txtBitFilter.UseMinus = False
        Me.txtBitFilter.UseOnlyNumbers = True
        Me.txtBitFilter.UsePoint = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'nudByteValue
        '
        Me.nudByteValue.Hexadecimal = True
        resources.ApplyResources(Me.nudByteValue, "nudByteValue")
        Me.nudByteValue.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudByteValue.Name = "nudByteValue"
        '
        'nudByteOffset
        '
        Me.nudByteOffset.Hexadecimal = True
        resources.ApplyResources(Me.nudByteOffset, "nudByteOffset")
        Me.nudByteOffset.Maximum = New Decimal(New Integer() {67, 0, 0, 0})
        Me.nudByteOffset.Name = "nudByteOffset"
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.scMain)
        Me.Controls.Add(Me.gbDVBSFilter)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.chkHelpExtendet)
        Me.Controls.Add(Me.chkHelp)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel2.ResumeLayout(False)
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMain.ResumeLayout(False)
        Me.cmsChannel.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbDVBSFilter.ResumeLayout(False)
        Me.gbDVBSFilter.PerformLayout()
        CType(Me.nudByteValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudByteOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lvwChannels As System.Windows.Forms.ListView
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents rtbChannelInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilDVB As System.Windows.Forms.ImageList
    Friend WithEvents chImage As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tslblLoadedFile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents chFavorites As System.Windows.Forms.ColumnHeader
    Friend WithEvents chShortName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSkeep As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLock As System.Windows.Forms.ColumnHeader
    Friend WithEvents tslblChecksum As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMoveChannelUp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMoveChannelDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents tss1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMoveChannelUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMoveChannelDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsChannel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmicMoveChannelUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmicMoveChannelDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents optDVBS As System.Windows.Forms.RadioButton
    Friend WithEvents optDVBCT As System.Windows.Forms.RadioButton
    Friend WithEvents tsmicEditChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbEditChannel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmicDeleteChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmis2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiDeleteChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tss3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDeleteChannel As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optTV As System.Windows.Forms.RadioButton
    Friend WithEvents optRadio As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkHelp As System.Windows.Forms.CheckBox
    Friend WithEvents chkHelpExtendet As System.Windows.Forms.CheckBox
    Friend WithEvents tsmis1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiReNumberChannels As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tss2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbReNumberChannels As System.Windows.Forms.ToolStripButton
    Friend WithEvents optAnalog As System.Windows.Forms.RadioButton
    Friend WithEvents tsmis3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiTV_Menus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHotelMenü As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmis4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmis5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmis6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gbDVBSFilter As System.Windows.Forms.GroupBox
    Friend WithEvents nudByteValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudByteOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBitFilter As welraDex.bribelix.ETextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents butShowSatelitte As System.Windows.Forms.Button
    Friend WithEvents butShowTransponder As System.Windows.Forms.Button
    Friend WithEvents butShowLNB As System.Windows.Forms.Button
    Friend WithEvents optByteFilter As System.Windows.Forms.RadioButton
    Friend WithEvents optBitFilter As System.Windows.Forms.RadioButton
    Friend WithEvents optNoFilter As System.Windows.Forms.RadioButton
    Friend WithEvents prtDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents tsmiPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmis7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents chServiceID As System.Windows.Forms.ColumnHeader
    Friend WithEvents chVideoPID As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAudioPID As System.Windows.Forms.ColumnHeader
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents chTransponder As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSatellite As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkDVBS_Deleted As System.Windows.Forms.CheckBox
    Friend WithEvents tsmiRestoreChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbResoreChannel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmicRestoreChannel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSearchBox As welraDex.bribelix.ETextBox
    Friend WithEvents chFrequency As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSenderTyp As System.Windows.Forms.ColumnHeader
    Friend WithEvents chNotView As System.Windows.Forms.ColumnHeader

End Class
