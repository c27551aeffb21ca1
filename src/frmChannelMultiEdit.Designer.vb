<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChannelMultiEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChannelMultiEdit))
        Me.chkFavA = New System.Windows.Forms.CheckBox()
        Me.chkFavB = New System.Windows.Forms.CheckBox()
        Me.chkFavC = New System.Windows.Forms.CheckBox()
        Me.chkFavD = New System.Windows.Forms.CheckBox()
        Me.chkSkip = New System.Windows.Forms.CheckBox()
        Me.chkLock = New System.Windows.Forms.CheckBox()
        Me.butSave = New System.Windows.Forms.Button()
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Label1, "Label1")
        Label1.Name = "Label1"
        '
        'chkFavA
        '
        resources.ApplyResources(Me.chkFavA, "chkFavA")
        Me.chkFavA.Name = "chkFavA"
        Me.chkFavA.ThreeState = True
        Me.chkFavA.UseVisualStyleBackColor = True
        '
        'chkFavB
        '
        resources.ApplyResources(Me.chkFavB, "chkFavB")
        Me.chkFavB.Name = "chkFavB"
        Me.chkFavB.ThreeState = True
        Me.chkFavB.UseVisualStyleBackColor = True
        '
        'chkFavC
        '
        resources.ApplyResources(Me.chkFavC, "chkFavC")
        Me.chkFavC.Name = "chkFavC"
        Me.chkFavC.ThreeState = True
        Me.chkFavC.UseVisualStyleBackColor = True
        '
        'chkFavD
        '
        resources.ApplyResources(Me.chkFavD, "chkFavD")
        Me.chkFavD.Name = "chkFavD"
        Me.chkFavD.ThreeState = True
        Me.chkFavD.UseVisualStyleBackColor = True
        '
        'chkSkip
        '
        resources.ApplyResources(Me.chkSkip, "chkSkip")
        Me.chkSkip.Name = "chkSkip"
        Me.chkSkip.ThreeState = True
        Me.chkSkip.UseVisualStyleBackColor = True
        '
        'chkLock
        '
        resources.ApplyResources(Me.chkLock, "chkLock")
        Me.chkLock.Name = "chkLock"
        Me.chkLock.ThreeState = True
        Me.chkLock.UseVisualStyleBackColor = True
        '
        'butSave
        '
        Me.butSave.Image = My.Resources.Resources.imgOk16
        resources.ApplyResources(Me.butSave, "butSave")
        Me.butSave.Name = "butSave"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'frmChannelMultiEdit
        '
        Me.AcceptButton = Me.butSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.chkLock)
        Me.Controls.Add(Me.chkSkip)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.chkFavD)
        Me.Controls.Add(Me.chkFavC)
        Me.Controls.Add(Me.chkFavB)
        Me.Controls.Add(Me.chkFavA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmChannelMultiEdit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkFavA As System.Windows.Forms.CheckBox
    Friend WithEvents chkFavB As System.Windows.Forms.CheckBox
    Friend WithEvents chkFavC As System.Windows.Forms.CheckBox
    Friend WithEvents chkFavD As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkip As System.Windows.Forms.CheckBox
    Friend WithEvents chkLock As System.Windows.Forms.CheckBox
    Friend WithEvents butSave As System.Windows.Forms.Button
End Class
