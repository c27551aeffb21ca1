<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransponderEncoding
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
        Me.tvTransponder = New System.Windows.Forms.TreeView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudTransponderOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.butSort = New System.Windows.Forms.Button()
        Me.nudSearchpatternOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudSearchpatternSize = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblByte3 = New System.Windows.Forms.Label()
        Me.lblByte2 = New System.Windows.Forms.Label()
        Me.lblByte1 = New System.Windows.Forms.Label()
        Me.chk24 = New System.Windows.Forms.CheckBox()
        Me.chk23 = New System.Windows.Forms.CheckBox()
        Me.chk22 = New System.Windows.Forms.CheckBox()
        Me.chk21 = New System.Windows.Forms.CheckBox()
        Me.chk20 = New System.Windows.Forms.CheckBox()
        Me.chk19 = New System.Windows.Forms.CheckBox()
        Me.chk18 = New System.Windows.Forms.CheckBox()
        Me.chk17 = New System.Windows.Forms.CheckBox()
        Me.chk16 = New System.Windows.Forms.CheckBox()
        Me.chk15 = New System.Windows.Forms.CheckBox()
        Me.chk14 = New System.Windows.Forms.CheckBox()
        Me.chk13 = New System.Windows.Forms.CheckBox()
        Me.chk12 = New System.Windows.Forms.CheckBox()
        Me.chk11 = New System.Windows.Forms.CheckBox()
        Me.chk10 = New System.Windows.Forms.CheckBox()
        Me.chk09 = New System.Windows.Forms.CheckBox()
        Me.chk08 = New System.Windows.Forms.CheckBox()
        Me.chk07 = New System.Windows.Forms.CheckBox()
        Me.chk06 = New System.Windows.Forms.CheckBox()
        Me.chk05 = New System.Windows.Forms.CheckBox()
        Me.chk04 = New System.Windows.Forms.CheckBox()
        Me.chk03 = New System.Windows.Forms.CheckBox()
        Me.chk02 = New System.Windows.Forms.CheckBox()
        Me.chk01 = New System.Windows.Forms.CheckBox()
        Me.lblScala = New System.Windows.Forms.Label()
        CType(Me.nudTransponderOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudSearchpatternOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSearchpatternSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tvTransponder
        '
        Me.tvTransponder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tvTransponder.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvTransponder.Location = New System.Drawing.Point(12, 150)
        Me.tvTransponder.Name = "tvTransponder"
        Me.tvTransponder.Size = New System.Drawing.Size(991, 371)
        Me.tvTransponder.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Transponders"
        '
        'nudTransponderOffset
        '
        Me.nudTransponderOffset.Hexadecimal = True
        Me.nudTransponderOffset.Location = New System.Drawing.Point(120, 24)
        Me.nudTransponderOffset.Maximum = New Decimal(New Integer() {184, 0, 0, 0})
        Me.nudTransponderOffset.Name = "nudTransponderOffset"
        Me.nudTransponderOffset.Size = New System.Drawing.Size(48, 20)
        Me.nudTransponderOffset.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Transponder Offset"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.butSort)
        Me.GroupBox1.Controls.Add(Me.nudSearchpatternOffset)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.nudSearchpatternSize)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblByte3)
        Me.GroupBox1.Controls.Add(Me.lblByte2)
        Me.GroupBox1.Controls.Add(Me.lblByte1)
        Me.GroupBox1.Controls.Add(Me.chk24)
        Me.GroupBox1.Controls.Add(Me.chk23)
        Me.GroupBox1.Controls.Add(Me.chk22)
        Me.GroupBox1.Controls.Add(Me.chk21)
        Me.GroupBox1.Controls.Add(Me.chk20)
        Me.GroupBox1.Controls.Add(Me.chk19)
        Me.GroupBox1.Controls.Add(Me.chk18)
        Me.GroupBox1.Controls.Add(Me.chk17)
        Me.GroupBox1.Controls.Add(Me.chk16)
        Me.GroupBox1.Controls.Add(Me.chk15)
        Me.GroupBox1.Controls.Add(Me.chk14)
        Me.GroupBox1.Controls.Add(Me.chk13)
        Me.GroupBox1.Controls.Add(Me.chk12)
        Me.GroupBox1.Controls.Add(Me.chk11)
        Me.GroupBox1.Controls.Add(Me.chk10)
        Me.GroupBox1.Controls.Add(Me.chk09)
        Me.GroupBox1.Controls.Add(Me.chk08)
        Me.GroupBox1.Controls.Add(Me.chk07)
        Me.GroupBox1.Controls.Add(Me.chk06)
        Me.GroupBox1.Controls.Add(Me.chk05)
        Me.GroupBox1.Controls.Add(Me.chk04)
        Me.GroupBox1.Controls.Add(Me.chk03)
        Me.GroupBox1.Controls.Add(Me.chk02)
        Me.GroupBox1.Controls.Add(Me.chk01)
        Me.GroupBox1.Controls.Add(Me.nudTransponderOffset)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(991, 112)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "lkjhn  "
        '
        'butSort
        '
        Me.butSort.Location = New System.Drawing.Point(586, 83)
        Me.butSort.Name = "butSort"
        Me.butSort.Size = New System.Drawing.Size(104, 23)
        Me.butSort.TabIndex = 26
        Me.butSort.Text = "Sort"
        Me.butSort.UseVisualStyleBackColor = True
        '
        'nudSearchpatternOffset
        '
        Me.nudSearchpatternOffset.Location = New System.Drawing.Point(120, 80)
        Me.nudSearchpatternOffset.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudSearchpatternOffset.Name = "nudSearchpatternOffset"
        Me.nudSearchpatternOffset.Size = New System.Drawing.Size(48, 20)
        Me.nudSearchpatternOffset.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Search pattern Offset"
        '
        'nudSearchpatternSize
        '
        Me.nudSearchpatternSize.Location = New System.Drawing.Point(120, 50)
        Me.nudSearchpatternSize.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.nudSearchpatternSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSearchpatternSize.Name = "nudSearchpatternSize"
        Me.nudSearchpatternSize.Size = New System.Drawing.Size(48, 20)
        Me.nudSearchpatternSize.TabIndex = 23
        Me.nudSearchpatternSize.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Search pattern Size"
        '
        'lblByte3
        '
        Me.lblByte3.AutoSize = True
        Me.lblByte3.Location = New System.Drawing.Point(421, 55)
        Me.lblByte3.Name = "lblByte3"
        Me.lblByte3.Size = New System.Drawing.Size(28, 13)
        Me.lblByte3.TabIndex = 35
        Me.lblByte3.Text = "Byte"
        '
        'lblByte2
        '
        Me.lblByte2.AutoSize = True
        Me.lblByte2.Location = New System.Drawing.Point(302, 55)
        Me.lblByte2.Name = "lblByte2"
        Me.lblByte2.Size = New System.Drawing.Size(28, 13)
        Me.lblByte2.TabIndex = 21
        Me.lblByte2.Text = "Byte"
        '
        'lblByte1
        '
        Me.lblByte1.AutoSize = True
        Me.lblByte1.Location = New System.Drawing.Point(183, 55)
        Me.lblByte1.Name = "lblByte1"
        Me.lblByte1.Size = New System.Drawing.Size(28, 13)
        Me.lblByte1.TabIndex = 20
        Me.lblByte1.Text = "Byte"
        '
        'chk24
        '
        Me.chk24.AutoSize = True
        Me.chk24.Enabled = False
        Me.chk24.Location = New System.Drawing.Point(522, 71)
        Me.chk24.Name = "chk24"
        Me.chk24.Size = New System.Drawing.Size(15, 14)
        Me.chk24.TabIndex = 34
        Me.chk24.UseVisualStyleBackColor = True
        '
        'chk23
        '
        Me.chk23.AutoSize = True
        Me.chk23.Enabled = False
        Me.chk23.Location = New System.Drawing.Point(508, 71)
        Me.chk23.Name = "chk23"
        Me.chk23.Size = New System.Drawing.Size(15, 14)
        Me.chk23.TabIndex = 33
        Me.chk23.UseVisualStyleBackColor = True
        '
        'chk22
        '
        Me.chk22.AutoSize = True
        Me.chk22.Enabled = False
        Me.chk22.Location = New System.Drawing.Point(494, 71)
        Me.chk22.Name = "chk22"
        Me.chk22.Size = New System.Drawing.Size(15, 14)
        Me.chk22.TabIndex = 32
        Me.chk22.UseVisualStyleBackColor = True
        '
        'chk21
        '
        Me.chk21.AutoSize = True
        Me.chk21.Enabled = False
        Me.chk21.Location = New System.Drawing.Point(480, 71)
        Me.chk21.Name = "chk21"
        Me.chk21.Size = New System.Drawing.Size(15, 14)
        Me.chk21.TabIndex = 31
        Me.chk21.UseVisualStyleBackColor = True
        '
        'chk20
        '
        Me.chk20.AutoSize = True
        Me.chk20.Enabled = False
        Me.chk20.Location = New System.Drawing.Point(466, 71)
        Me.chk20.Name = "chk20"
        Me.chk20.Size = New System.Drawing.Size(15, 14)
        Me.chk20.TabIndex = 30
        Me.chk20.UseVisualStyleBackColor = True
        '
        'chk19
        '
        Me.chk19.AutoSize = True
        Me.chk19.Enabled = False
        Me.chk19.Location = New System.Drawing.Point(452, 71)
        Me.chk19.Name = "chk19"
        Me.chk19.Size = New System.Drawing.Size(15, 14)
        Me.chk19.TabIndex = 29
        Me.chk19.UseVisualStyleBackColor = True
        '
        'chk18
        '
        Me.chk18.AutoSize = True
        Me.chk18.Enabled = False
        Me.chk18.Location = New System.Drawing.Point(438, 71)
        Me.chk18.Name = "chk18"
        Me.chk18.Size = New System.Drawing.Size(15, 14)
        Me.chk18.TabIndex = 28
        Me.chk18.UseVisualStyleBackColor = True
        '
        'chk17
        '
        Me.chk17.AutoSize = True
        Me.chk17.Enabled = False
        Me.chk17.Location = New System.Drawing.Point(424, 71)
        Me.chk17.Name = "chk17"
        Me.chk17.Size = New System.Drawing.Size(15, 14)
        Me.chk17.TabIndex = 27
        Me.chk17.UseVisualStyleBackColor = True
        '
        'chk16
        '
        Me.chk16.AutoSize = True
        Me.chk16.Enabled = False
        Me.chk16.Location = New System.Drawing.Point(403, 71)
        Me.chk16.Name = "chk16"
        Me.chk16.Size = New System.Drawing.Size(15, 14)
        Me.chk16.TabIndex = 19
        Me.chk16.UseVisualStyleBackColor = True
        '
        'chk15
        '
        Me.chk15.AutoSize = True
        Me.chk15.Enabled = False
        Me.chk15.Location = New System.Drawing.Point(389, 71)
        Me.chk15.Name = "chk15"
        Me.chk15.Size = New System.Drawing.Size(15, 14)
        Me.chk15.TabIndex = 18
        Me.chk15.UseVisualStyleBackColor = True
        '
        'chk14
        '
        Me.chk14.AutoSize = True
        Me.chk14.Enabled = False
        Me.chk14.Location = New System.Drawing.Point(375, 71)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(15, 14)
        Me.chk14.TabIndex = 17
        Me.chk14.UseVisualStyleBackColor = True
        '
        'chk13
        '
        Me.chk13.AutoSize = True
        Me.chk13.Enabled = False
        Me.chk13.Location = New System.Drawing.Point(361, 71)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(15, 14)
        Me.chk13.TabIndex = 16
        Me.chk13.UseVisualStyleBackColor = True
        '
        'chk12
        '
        Me.chk12.AutoSize = True
        Me.chk12.Enabled = False
        Me.chk12.Location = New System.Drawing.Point(347, 71)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(15, 14)
        Me.chk12.TabIndex = 15
        Me.chk12.UseVisualStyleBackColor = True
        '
        'chk11
        '
        Me.chk11.AutoSize = True
        Me.chk11.Enabled = False
        Me.chk11.Location = New System.Drawing.Point(333, 71)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(15, 14)
        Me.chk11.TabIndex = 14
        Me.chk11.UseVisualStyleBackColor = True
        '
        'chk10
        '
        Me.chk10.AutoSize = True
        Me.chk10.Enabled = False
        Me.chk10.Location = New System.Drawing.Point(319, 71)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(15, 14)
        Me.chk10.TabIndex = 13
        Me.chk10.UseVisualStyleBackColor = True
        '
        'chk09
        '
        Me.chk09.AutoSize = True
        Me.chk09.Enabled = False
        Me.chk09.Location = New System.Drawing.Point(305, 71)
        Me.chk09.Name = "chk09"
        Me.chk09.Size = New System.Drawing.Size(15, 14)
        Me.chk09.TabIndex = 12
        Me.chk09.UseVisualStyleBackColor = True
        '
        'chk08
        '
        Me.chk08.AutoSize = True
        Me.chk08.Enabled = False
        Me.chk08.Location = New System.Drawing.Point(284, 71)
        Me.chk08.Name = "chk08"
        Me.chk08.Size = New System.Drawing.Size(15, 14)
        Me.chk08.TabIndex = 11
        Me.chk08.UseVisualStyleBackColor = True
        '
        'chk07
        '
        Me.chk07.AutoSize = True
        Me.chk07.Enabled = False
        Me.chk07.Location = New System.Drawing.Point(270, 71)
        Me.chk07.Name = "chk07"
        Me.chk07.Size = New System.Drawing.Size(15, 14)
        Me.chk07.TabIndex = 10
        Me.chk07.UseVisualStyleBackColor = True
        '
        'chk06
        '
        Me.chk06.AutoSize = True
        Me.chk06.Enabled = False
        Me.chk06.Location = New System.Drawing.Point(256, 71)
        Me.chk06.Name = "chk06"
        Me.chk06.Size = New System.Drawing.Size(15, 14)
        Me.chk06.TabIndex = 9
        Me.chk06.UseVisualStyleBackColor = True
        '
        'chk05
        '
        Me.chk05.AutoSize = True
        Me.chk05.Enabled = False
        Me.chk05.Location = New System.Drawing.Point(242, 71)
        Me.chk05.Name = "chk05"
        Me.chk05.Size = New System.Drawing.Size(15, 14)
        Me.chk05.TabIndex = 8
        Me.chk05.UseVisualStyleBackColor = True
        '
        'chk04
        '
        Me.chk04.AutoSize = True
        Me.chk04.Enabled = False
        Me.chk04.Location = New System.Drawing.Point(228, 71)
        Me.chk04.Name = "chk04"
        Me.chk04.Size = New System.Drawing.Size(15, 14)
        Me.chk04.TabIndex = 7
        Me.chk04.UseVisualStyleBackColor = True
        '
        'chk03
        '
        Me.chk03.AutoSize = True
        Me.chk03.Enabled = False
        Me.chk03.Location = New System.Drawing.Point(214, 71)
        Me.chk03.Name = "chk03"
        Me.chk03.Size = New System.Drawing.Size(15, 14)
        Me.chk03.TabIndex = 6
        Me.chk03.UseVisualStyleBackColor = True
        '
        'chk02
        '
        Me.chk02.AutoSize = True
        Me.chk02.Enabled = False
        Me.chk02.Location = New System.Drawing.Point(200, 71)
        Me.chk02.Name = "chk02"
        Me.chk02.Size = New System.Drawing.Size(15, 14)
        Me.chk02.TabIndex = 5
        Me.chk02.UseVisualStyleBackColor = True
        '
        'chk01
        '
        Me.chk01.AutoSize = True
        Me.chk01.Enabled = False
        Me.chk01.Location = New System.Drawing.Point(186, 71)
        Me.chk01.Name = "chk01"
        Me.chk01.Size = New System.Drawing.Size(15, 14)
        Me.chk01.TabIndex = 4
        Me.chk01.UseVisualStyleBackColor = True
        '
        'lblScala
        '
        Me.lblScala.AutoSize = True
        Me.lblScala.Font = New System.Drawing.Font("Consolas", 8.25!)
        Me.lblScala.Location = New System.Drawing.Point(191, 139)
        Me.lblScala.Name = "lblScala"
        Me.lblScala.Size = New System.Drawing.Size(37, 13)
        Me.lblScala.TabIndex = 5
        Me.lblScala.Text = "Scala"
        '
        'frmTransponderEncoding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1015, 533)
        Me.Controls.Add(Me.tvTransponder)
        Me.Controls.Add(Me.lblScala)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmTransponderEncoding"
        Me.Text = "TransponderEncoding"
        Me.TopMost = True
        CType(Me.nudTransponderOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudSearchpatternOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSearchpatternSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvTransponder As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudTransponderOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk16 As System.Windows.Forms.CheckBox
    Friend WithEvents chk15 As System.Windows.Forms.CheckBox
    Friend WithEvents chk14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents chk09 As System.Windows.Forms.CheckBox
    Friend WithEvents chk08 As System.Windows.Forms.CheckBox
    Friend WithEvents chk07 As System.Windows.Forms.CheckBox
    Friend WithEvents chk06 As System.Windows.Forms.CheckBox
    Friend WithEvents chk05 As System.Windows.Forms.CheckBox
    Friend WithEvents chk04 As System.Windows.Forms.CheckBox
    Friend WithEvents chk03 As System.Windows.Forms.CheckBox
    Friend WithEvents chk02 As System.Windows.Forms.CheckBox
    Friend WithEvents chk01 As System.Windows.Forms.CheckBox
    Friend WithEvents lblByte2 As System.Windows.Forms.Label
    Friend WithEvents lblByte1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudSearchpatternSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSearchpatternOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents butSort As System.Windows.Forms.Button
    Friend WithEvents lblScala As System.Windows.Forms.Label
    Friend WithEvents lblByte3 As System.Windows.Forms.Label
    Friend WithEvents chk24 As System.Windows.Forms.CheckBox
    Friend WithEvents chk23 As System.Windows.Forms.CheckBox
    Friend WithEvents chk22 As System.Windows.Forms.CheckBox
    Friend WithEvents chk21 As System.Windows.Forms.CheckBox
    Friend WithEvents chk20 As System.Windows.Forms.CheckBox
    Friend WithEvents chk19 As System.Windows.Forms.CheckBox
    Friend WithEvents chk18 As System.Windows.Forms.CheckBox
    Friend WithEvents chk17 As System.Windows.Forms.CheckBox
End Class
