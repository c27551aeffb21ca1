<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHotelMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHotelMenu))
        Me.butSave = New System.Windows.Forms.Button()
        Me.chkHotelModeOperation = New System.Windows.Forms.CheckBox()
        Me.nudHotelModePin = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkSetupMenuDisplay = New System.Windows.Forms.CheckBox()
        Me.chkProgramChange = New System.Windows.Forms.CheckBox()
        Me.chkInputSourceChange = New System.Windows.Forms.CheckBox()
        Me.chkMenuDisplay = New System.Windows.Forms.CheckBox()
        Me.chkOSDDisplay = New System.Windows.Forms.CheckBox()
        Me.chkLGIROperation = New System.Windows.Forms.CheckBox()
        Me.nudMaxVolume = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudVolume = New System.Windows.Forms.NumericUpDown()
        Me.chkVolume = New System.Windows.Forms.CheckBox()
        Me.cmbPowerOnStatus = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkLocalKeyOperation = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbDTVChannelUpdate = New System.Windows.Forms.ComboBox()
        Me.chkPowerOnDefault = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbInputSource = New System.Windows.Forms.ComboBox()
        Me.chkAVSetting = New System.Windows.Forms.CheckBox()
        Me.chkRadioVideoBlank = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudStartPrNo = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nudNoOfPr = New System.Windows.Forms.NumericUpDown()
        Me.chkRadioNameDisplay = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbProgramme = New System.Windows.Forms.ComboBox()
        Me.lblHotelModePin = New System.Windows.Forms.Label()
        CType(Me.nudHotelModePin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMaxVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStartPrNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNoOfPr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butSave
        '
        Me.butSave.Image = Global.welraDex.My.Resources.Resources.imgOk16
        resources.ApplyResources(Me.butSave, "butSave")
        Me.butSave.Name = "butSave"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'chkHotelModeOperation
        '
        resources.ApplyResources(Me.chkHotelModeOperation, "chkHotelModeOperation")
        Me.chkHotelModeOperation.Name = "chkHotelModeOperation"
        Me.chkHotelModeOperation.UseVisualStyleBackColor = True
        '
        'nudHotelModePin
        '
        resources.ApplyResources(Me.nudHotelModePin, "nudHotelModePin")
        Me.nudHotelModePin.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudHotelModePin.Name = "nudHotelModePin"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'chkSetupMenuDisplay
        '
        resources.ApplyResources(Me.chkSetupMenuDisplay, "chkSetupMenuDisplay")
        Me.chkSetupMenuDisplay.Name = "chkSetupMenuDisplay"
        Me.chkSetupMenuDisplay.UseVisualStyleBackColor = True
        '
        'chkProgramChange
        '
        resources.ApplyResources(Me.chkProgramChange, "chkProgramChange")
        Me.chkProgramChange.Name = "chkProgramChange"
        Me.chkProgramChange.UseVisualStyleBackColor = True
        '
        'chkInputSourceChange
        '
        resources.ApplyResources(Me.chkInputSourceChange, "chkInputSourceChange")
        Me.chkInputSourceChange.Name = "chkInputSourceChange"
        Me.chkInputSourceChange.UseVisualStyleBackColor = True
        '
        'chkMenuDisplay
        '
        resources.ApplyResources(Me.chkMenuDisplay, "chkMenuDisplay")
        Me.chkMenuDisplay.Name = "chkMenuDisplay"
        Me.chkMenuDisplay.UseVisualStyleBackColor = True
        '
        'chkOSDDisplay
        '
        resources.ApplyResources(Me.chkOSDDisplay, "chkOSDDisplay")
        Me.chkOSDDisplay.Name = "chkOSDDisplay"
        Me.chkOSDDisplay.UseVisualStyleBackColor = True
        '
        'chkLGIROperation
        '
        resources.ApplyResources(Me.chkLGIROperation, "chkLGIROperation")
        Me.chkLGIROperation.Name = "chkLGIROperation"
        Me.chkLGIROperation.UseVisualStyleBackColor = True
        '
        'nudMaxVolume
        '
        resources.ApplyResources(Me.nudMaxVolume, "nudMaxVolume")
        Me.nudMaxVolume.Name = "nudMaxVolume"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'nudVolume
        '
        resources.ApplyResources(Me.nudVolume, "nudVolume")
        Me.nudVolume.Name = "nudVolume"
        '
        'chkVolume
        '
        resources.ApplyResources(Me.chkVolume, "chkVolume")
        Me.chkVolume.Name = "chkVolume"
        Me.chkVolume.UseVisualStyleBackColor = True
        '
        'cmbPowerOnStatus
        '
        Me.cmbPowerOnStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPowerOnStatus.FormattingEnabled = True
        resources.ApplyResources(Me.cmbPowerOnStatus, "cmbPowerOnStatus")
        Me.cmbPowerOnStatus.Name = "cmbPowerOnStatus"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'chkLocalKeyOperation
        '
        resources.ApplyResources(Me.chkLocalKeyOperation, "chkLocalKeyOperation")
        Me.chkLocalKeyOperation.Name = "chkLocalKeyOperation"
        Me.chkLocalKeyOperation.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbDTVChannelUpdate
        '
        Me.cmbDTVChannelUpdate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDTVChannelUpdate.FormattingEnabled = True
        resources.ApplyResources(Me.cmbDTVChannelUpdate, "cmbDTVChannelUpdate")
        Me.cmbDTVChannelUpdate.Name = "cmbDTVChannelUpdate"
        '
        'chkPowerOnDefault
        '
        resources.ApplyResources(Me.chkPowerOnDefault, "chkPowerOnDefault")
        Me.chkPowerOnDefault.Name = "chkPowerOnDefault"
        Me.chkPowerOnDefault.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Name = "Label5"
        '
        'cmbInputSource
        '
        Me.cmbInputSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInputSource.FormattingEnabled = True
        resources.ApplyResources(Me.cmbInputSource, "cmbInputSource")
        Me.cmbInputSource.Name = "cmbInputSource"
        '
        'chkAVSetting
        '
        resources.ApplyResources(Me.chkAVSetting, "chkAVSetting")
        Me.chkAVSetting.Name = "chkAVSetting"
        Me.chkAVSetting.UseVisualStyleBackColor = True
        '
        'chkRadioVideoBlank
        '
        resources.ApplyResources(Me.chkRadioVideoBlank, "chkRadioVideoBlank")
        Me.chkRadioVideoBlank.Name = "chkRadioVideoBlank"
        Me.chkRadioVideoBlank.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Name = "Label6"
        '
        'nudStartPrNo
        '
        resources.ApplyResources(Me.nudStartPrNo, "nudStartPrNo")
        Me.nudStartPrNo.Name = "nudStartPrNo"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Name = "Label7"
        '
        'nudNoOfPr
        '
        resources.ApplyResources(Me.nudNoOfPr, "nudNoOfPr")
        Me.nudNoOfPr.Name = "nudNoOfPr"
        '
        'chkRadioNameDisplay
        '
        resources.ApplyResources(Me.chkRadioNameDisplay, "chkRadioNameDisplay")
        Me.chkRadioNameDisplay.Name = "chkRadioNameDisplay"
        Me.chkRadioNameDisplay.UseVisualStyleBackColor = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Name = "Label9"
        '
        'cmbProgramme
        '
        Me.cmbProgramme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProgramme.FormattingEnabled = True
        resources.ApplyResources(Me.cmbProgramme, "cmbProgramme")
        Me.cmbProgramme.Name = "cmbProgramme"
        '
        'lblHotelModePin
        '
        resources.ApplyResources(Me.lblHotelModePin, "lblHotelModePin")
        Me.lblHotelModePin.Name = "lblHotelModePin"
        '
        'frmHotelMenu
        '
        Me.AcceptButton = Me.butSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbPowerOnStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkHotelModeOperation)
        Me.Controls.Add(Me.chkSetupMenuDisplay)
        Me.Controls.Add(Me.chkProgramChange)
        Me.Controls.Add(Me.chkInputSourceChange)
        Me.Controls.Add(Me.chkMenuDisplay)
        Me.Controls.Add(Me.chkOSDDisplay)
        Me.Controls.Add(Me.chkLGIROperation)
        Me.Controls.Add(Me.chkLocalKeyOperation)
        Me.Controls.Add(Me.nudMaxVolume)
        Me.Controls.Add(Me.nudVolume)
        Me.Controls.Add(Me.cmbDTVChannelUpdate)
        Me.Controls.Add(Me.chkPowerOnDefault)
        Me.Controls.Add(Me.cmbInputSource)
        Me.Controls.Add(Me.cmbProgramme)
        Me.Controls.Add(Me.chkAVSetting)
        Me.Controls.Add(Me.chkVolume)
        Me.Controls.Add(Me.chkRadioVideoBlank)
        Me.Controls.Add(Me.nudStartPrNo)
        Me.Controls.Add(Me.nudNoOfPr)
        Me.Controls.Add(Me.chkRadioNameDisplay)
        Me.Controls.Add(Me.nudHotelModePin)
        Me.Controls.Add(Me.lblHotelModePin)
        Me.Controls.Add(Me.butSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmHotelMenu"
        CType(Me.nudHotelModePin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMaxVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStartPrNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNoOfPr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents chkHotelModeOperation As System.Windows.Forms.CheckBox
    Friend WithEvents nudHotelModePin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkSetupMenuDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents chkProgramChange As System.Windows.Forms.CheckBox
    Friend WithEvents chkInputSourceChange As System.Windows.Forms.CheckBox
    Friend WithEvents chkMenuDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents chkOSDDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents chkLGIROperation As System.Windows.Forms.CheckBox
    Friend WithEvents nudMaxVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkVolume As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPowerOnStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkLocalKeyOperation As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbDTVChannelUpdate As System.Windows.Forms.ComboBox
    Friend WithEvents chkPowerOnDefault As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbInputSource As System.Windows.Forms.ComboBox
    Friend WithEvents chkAVSetting As System.Windows.Forms.CheckBox
    Friend WithEvents chkRadioVideoBlank As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudStartPrNo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudNoOfPr As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRadioNameDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbProgramme As System.Windows.Forms.ComboBox
    Friend WithEvents lblHotelModePin As System.Windows.Forms.Label
End Class
