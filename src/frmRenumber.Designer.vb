<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenumber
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRenumber))
        Me.butRenumber = New System.Windows.Forms.Button()
        Me.nudStartnumber = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.nudStartnumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butRenumber
        '
        Me.butRenumber.Image = My.Resources.Resources.imgRenumber16
        resources.ApplyResources(Me.butRenumber, "butRenumber")
        Me.butRenumber.Name = "butRenumber"
        Me.butRenumber.UseVisualStyleBackColor = True
        '
        'nudStartnumber
        '
        resources.ApplyResources(Me.nudStartnumber, "nudStartnumber")
        Me.nudStartnumber.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudStartnumber.Name = "nudStartnumber"
        Me.nudStartnumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'frmRenumber
        '
        Me.AcceptButton = Me.butRenumber
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudStartnumber)
        Me.Controls.Add(Me.butRenumber)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRenumber"
        Me.ShowInTaskbar = False
        CType(Me.nudStartnumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butRenumber As System.Windows.Forms.Button
    Friend WithEvents nudStartnumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
