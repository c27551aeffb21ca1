<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDVBSEdit
  Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
  <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
    MyBase.New()
    'This call is required by the Windows Form Designer.
    InitializeComponent()
  End Sub
  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
    Try
      If Disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(Disposing)
    End Try
  End Sub
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer
  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim Label1 As System.Windows.Forms.Label
    Dim Label2 As System.Windows.Forms.Label
    Dim Label3 As System.Windows.Forms.Label
    Dim Label4 As System.Windows.Forms.Label
    Dim Label7 As System.Windows.Forms.Label
    Dim Label8 As System.Windows.Forms.Label
    Dim Label11 As System.Windows.Forms.Label
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDVBSEdit))
    Me.chkFavA = New System.Windows.Forms.CheckBox()
    Me.chkFavB = New System.Windows.Forms.CheckBox()
    Me.chkFavC = New System.Windows.Forms.CheckBox()
    Me.chkFavD = New System.Windows.Forms.CheckBox()
    Me.chkSkip = New System.Windows.Forms.CheckBox()
    Me.chkLock = New System.Windows.Forms.CheckBox()
    Me.txtName = New System.Windows.Forms.TextBox()
    Me.nudNr = New System.Windows.Forms.NumericUpDown()
    Me.txtShortName = New System.Windows.Forms.TextBox()
    Me.butInsertShortNameStart = New System.Windows.Forms.Button()
    Me.butInsertShortNameEnd = New System.Windows.Forms.Button()
    Me.butSave = New System.Windows.Forms.Button()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.txtServiceID = New System.Windows.Forms.TextBox()
    Me.txtVideoPid = New System.Windows.Forms.TextBox()
    Me.txtAudioPid = New System.Windows.Forms.TextBox()
    Label1 = New System.Windows.Forms.Label()
    Label2 = New System.Windows.Forms.Label()
    Label3 = New System.Windows.Forms.Label()
    Label4 = New System.Windows.Forms.Label()
    Label7 = New System.Windows.Forms.Label()
    Label8 = New System.Windows.Forms.Label()
    Label11 = New System.Windows.Forms.Label()
    CType(Me.nudNr, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Label1
    '
    resources.ApplyResources(Label1, "Label1")
    Label1.Name = "Label1"
    '
    'Label2
    '
    resources.ApplyResources(Label2, "Label2")
    Label2.Name = "Label2"
    '
    'Label3
    '
    resources.ApplyResources(Label3, "Label3")
    Label3.Name = "Label3"
    '
    'Label4
    '
    resources.ApplyResources(Label4, "Label4")
    Label4.Name = "Label4"
    '
    'Label7
    '
    resources.ApplyResources(Label7, "Label7")
    Label7.Name = "Label7"
    '
    'Label8
    '
    resources.ApplyResources(Label8, "Label8")
    Label8.Name = "Label8"
    '
    'Label11
    '
    resources.ApplyResources(Label11, "Label11")
    Label11.Name = "Label11"
    '
    'chkFavA
    '
    resources.ApplyResources(Me.chkFavA, "chkFavA")
    Me.chkFavA.Name = "chkFavA"
    Me.chkFavA.UseVisualStyleBackColor = True
    '
    'chkFavB
    '
    resources.ApplyResources(Me.chkFavB, "chkFavB")
    Me.chkFavB.Name = "chkFavB"
    Me.chkFavB.UseVisualStyleBackColor = True
    '
    'chkFavC
    '
    resources.ApplyResources(Me.chkFavC, "chkFavC")
    Me.chkFavC.Name = "chkFavC"
    Me.chkFavC.UseVisualStyleBackColor = True
    '
    'chkFavD
    '
    resources.ApplyResources(Me.chkFavD, "chkFavD")
    Me.chkFavD.Name = "chkFavD"
    Me.chkFavD.UseVisualStyleBackColor = True
    '
    'chkSkip
    '
    resources.ApplyResources(Me.chkSkip, "chkSkip")
    Me.chkSkip.Name = "chkSkip"
    Me.chkSkip.UseVisualStyleBackColor = True
    '
    'chkLock
    '
    resources.ApplyResources(Me.chkLock, "chkLock")
    Me.chkLock.Name = "chkLock"
    Me.chkLock.UseVisualStyleBackColor = True
    '
    'txtName
    '
    resources.ApplyResources(Me.txtName, "txtName")
    Me.txtName.Name = "txtName"
    '
    'nudNr
    '
    resources.ApplyResources(Me.nudNr, "nudNr")
    Me.nudNr.Maximum = New Decimal(New Integer() {16382, 0, 0, 0})
    Me.nudNr.Name = "nudNr"
    '
    'txtShortName
    '
    resources.ApplyResources(Me.txtShortName, "txtShortName")
    Me.txtShortName.Name = "txtShortName"
    Me.txtShortName.ReadOnly = True
    '
    'butInsertShortNameStart
    '
    resources.ApplyResources(Me.butInsertShortNameStart, "butInsertShortNameStart")
    Me.butInsertShortNameStart.Name = "butInsertShortNameStart"
    Me.butInsertShortNameStart.UseVisualStyleBackColor = True
    '
    'butInsertShortNameEnd
    '
    resources.ApplyResources(Me.butInsertShortNameEnd, "butInsertShortNameEnd")
    Me.butInsertShortNameEnd.Name = "butInsertShortNameEnd"
    Me.butInsertShortNameEnd.UseVisualStyleBackColor = True
    '
    'butSave
    '
    Me.butSave.Image = Global.welraDex.My.Resources.Resources.imgOk16
    resources.ApplyResources(Me.butSave, "butSave")
    Me.butSave.Name = "butSave"
    Me.butSave.UseVisualStyleBackColor = True
    '
    'Label5
    '
    resources.ApplyResources(Me.Label5, "Label5")
    Me.Label5.Name = "Label5"
    '
    'Label6
    '
    resources.ApplyResources(Me.Label6, "Label6")
    Me.Label6.Name = "Label6"
    '
    'txtServiceID
    '
    resources.ApplyResources(Me.txtServiceID, "txtServiceID")
    Me.txtServiceID.Name = "txtServiceID"
    Me.txtServiceID.ReadOnly = True
    '
    'txtVideoPid
    '
    resources.ApplyResources(Me.txtVideoPid, "txtVideoPid")
    Me.txtVideoPid.Name = "txtVideoPid"
    Me.txtVideoPid.ReadOnly = True
    '
    'txtAudioPid
    '
    resources.ApplyResources(Me.txtAudioPid, "txtAudioPid")
    Me.txtAudioPid.Name = "txtAudioPid"
    Me.txtAudioPid.ReadOnly = True
    '
    'frmDVBSEdit
    '
    Me.AcceptButton = Me.butSave
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.txtAudioPid)
    Me.Controls.Add(Label11)
    Me.Controls.Add(Me.txtVideoPid)
    Me.Controls.Add(Label8)
    Me.Controls.Add(Label7)
    Me.Controls.Add(Me.txtServiceID)
    Me.Controls.Add(Me.butSave)
    Me.Controls.Add(Me.butInsertShortNameEnd)
    Me.Controls.Add(Me.butInsertShortNameStart)
    Me.Controls.Add(Label4)
    Me.Controls.Add(Me.txtShortName)
    Me.Controls.Add(Label3)
    Me.Controls.Add(Me.nudNr)
    Me.Controls.Add(Label2)
    Me.Controls.Add(Me.txtName)
    Me.Controls.Add(Me.chkLock)
    Me.Controls.Add(Me.chkSkip)
    Me.Controls.Add(Label1)
    Me.Controls.Add(Me.chkFavD)
    Me.Controls.Add(Me.chkFavC)
    Me.Controls.Add(Me.chkFavB)
    Me.Controls.Add(Me.chkFavA)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label6)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "frmDVBSEdit"
    CType(Me.nudNr, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents chkFavA As System.Windows.Forms.CheckBox
  Friend WithEvents chkFavB As System.Windows.Forms.CheckBox
  Friend WithEvents chkFavC As System.Windows.Forms.CheckBox
  Friend WithEvents chkFavD As System.Windows.Forms.CheckBox
  Friend WithEvents chkSkip As System.Windows.Forms.CheckBox
  Friend WithEvents chkLock As System.Windows.Forms.CheckBox
  Friend WithEvents txtName As System.Windows.Forms.TextBox
  Friend WithEvents nudNr As System.Windows.Forms.NumericUpDown
  Friend WithEvents txtShortName As System.Windows.Forms.TextBox
  Friend WithEvents butInsertShortNameStart As System.Windows.Forms.Button
  Friend WithEvents butInsertShortNameEnd As System.Windows.Forms.Button
  Friend WithEvents butSave As System.Windows.Forms.Button
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents txtServiceID As System.Windows.Forms.TextBox
  Friend WithEvents txtVideoPid As System.Windows.Forms.TextBox
  Friend WithEvents txtAudioPid As System.Windows.Forms.TextBox
#End Region
End Class
