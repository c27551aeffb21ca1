<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmanalogEdit
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmanalogEdit))
        Me.chkFavA = New System.Windows.Forms.CheckBox()
        Me.chkFavB = New System.Windows.Forms.CheckBox()
        Me.chkFavC = New System.Windows.Forms.CheckBox()
        Me.chkFavD = New System.Windows.Forms.CheckBox()
        Me.chkSkip = New System.Windows.Forms.CheckBox()
        Me.chkLock = New System.Windows.Forms.CheckBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.nudNr = New System.Windows.Forms.NumericUpDown()
        Me.txtFrequency = New System.Windows.Forms.TextBox()
        Me.butSave = New System.Windows.Forms.Button()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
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
        'Label7
        '
        resources.ApplyResources(Label7, "Label7")
        Label7.Name = "Label7"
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
        'txtFrequency
        '
        resources.ApplyResources(Me.txtFrequency, "txtFrequency")
        Me.txtFrequency.Name = "txtFrequency"
        Me.txtFrequency.ReadOnly = True
        '
        'butSave
        '
        Me.butSave.Image = My.Resources.imgOk16
        resources.ApplyResources(Me.butSave, "butSave")
        Me.butSave.Name = "butSave"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'frmanalogEdit
        '
        Me.AcceptButton = Me.butSave
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.txtFrequency)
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
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmanalogEdit"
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
    Friend WithEvents txtFrequency As System.Windows.Forms.TextBox
    Friend WithEvents butSave As System.Windows.Forms.Button
End Class
