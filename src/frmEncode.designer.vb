<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncode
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
        Me.lblToByte = New System.Windows.Forms.Label()
        Me.lblToInt16 = New System.Windows.Forms.Label()
        Me.lblToInt32 = New System.Windows.Forms.Label()
        Me.lblToInt64 = New System.Windows.Forms.Label()
        Me.nudByteChannelOffset = New System.Windows.Forms.NumericUpDown()
        Me.txt1ByteDec = New System.Windows.Forms.TextBox()
        Me.txt1ByteDecUS = New System.Windows.Forms.TextBox()
        Me.txt2ByteDecUS = New System.Windows.Forms.TextBox()
        Me.txt2ByteDec = New System.Windows.Forms.TextBox()
        Me.txt8ByteDecUS = New System.Windows.Forms.TextBox()
        Me.txt8ByteDec = New System.Windows.Forms.TextBox()
        Me.txt4ByteDecUS = New System.Windows.Forms.TextBox()
        Me.txt4ByteDec = New System.Windows.Forms.TextBox()
        Me.lblToChar = New System.Windows.Forms.Label()
        Me.txt1ByteChar = New System.Windows.Forms.TextBox()
        Me.gpChannel = New System.Windows.Forms.GroupBox()
        Me.txt1ByteBinary = New System.Windows.Forms.TextBox()
        Me.lblToBinary = New System.Windows.Forms.Label()
        Me.gpTransponder = New System.Windows.Forms.GroupBox()
        Me.txt1ByteBinary_Transp = New System.Windows.Forms.TextBox()
        Me.lblToBinary_Transp = New System.Windows.Forms.Label()
        Me.nudByteTransponderOffset = New System.Windows.Forms.NumericUpDown()
        Me.txt1ByteDec_Transp = New System.Windows.Forms.TextBox()
        Me.txt2ByteDec_Transp = New System.Windows.Forms.TextBox()
        Me.txt4ByteDec_Transp = New System.Windows.Forms.TextBox()
        Me.lblToChar_Transp = New System.Windows.Forms.Label()
        Me.txt8ByteDec_Transp = New System.Windows.Forms.TextBox()
        Me.lblToInt64_Transp = New System.Windows.Forms.Label()
        Me.txt1ByteDecUS_Transp = New System.Windows.Forms.TextBox()
        Me.lblToInt32_Transp = New System.Windows.Forms.Label()
        Me.txt2ByteDecUS_Transp = New System.Windows.Forms.TextBox()
        Me.lblToInt16_Transp = New System.Windows.Forms.Label()
        Me.txt4ByteDecUS_Transp = New System.Windows.Forms.TextBox()
        Me.lblToByte_Transp = New System.Windows.Forms.Label()
        Me.txt8ByteDecUS_Transp = New System.Windows.Forms.TextBox()
        Me.txt1ByteChar_Transp = New System.Windows.Forms.TextBox()
        Me.gbSat = New System.Windows.Forms.GroupBox()
        Me.txt1ByteBinary_Sat = New System.Windows.Forms.TextBox()
        Me.lblToBinary_Sat = New System.Windows.Forms.Label()
        Me.nudByteSatOffset = New System.Windows.Forms.NumericUpDown()
        Me.txt1ByteDec_Sat = New System.Windows.Forms.TextBox()
        Me.txt2ByteDec_Sat = New System.Windows.Forms.TextBox()
        Me.txt4ByteDec_Sat = New System.Windows.Forms.TextBox()
        Me.lblToChar_Sat = New System.Windows.Forms.Label()
        Me.txt8ByteDec_Sat = New System.Windows.Forms.TextBox()
        Me.lblToInt64_Sat = New System.Windows.Forms.Label()
        Me.txt1ByteDecUS_Sat = New System.Windows.Forms.TextBox()
        Me.lblToInt32_Sat = New System.Windows.Forms.Label()
        Me.txt2ByteDecUS_Sat = New System.Windows.Forms.TextBox()
        Me.lblToInt16_Sat = New System.Windows.Forms.Label()
        Me.txt4ByteDecUS_Sat = New System.Windows.Forms.TextBox()
        Me.lblToByte_Sat = New System.Windows.Forms.Label()
        Me.txt8ByteDecUS_Sat = New System.Windows.Forms.TextBox()
        Me.txt1ByteChar_Sat = New System.Windows.Forms.TextBox()
        Me.gbLNB = New System.Windows.Forms.GroupBox()
        Me.txt1ByteBinary_LNB = New System.Windows.Forms.TextBox()
        Me.lblToBinary_LNB = New System.Windows.Forms.Label()
        Me.nudByteLNBOffset = New System.Windows.Forms.NumericUpDown()
        Me.txt1ByteDec_LNB = New System.Windows.Forms.TextBox()
        Me.txt2ByteDec_LNB = New System.Windows.Forms.TextBox()
        Me.txt4ByteDec_LNB = New System.Windows.Forms.TextBox()
        Me.lblToChar_LNB = New System.Windows.Forms.Label()
        Me.txt8ByteDec_LNB = New System.Windows.Forms.TextBox()
        Me.lblToInt64_LNB = New System.Windows.Forms.Label()
        Me.txt1ByteDecUS_LNB = New System.Windows.Forms.TextBox()
        Me.lblToInt32_LNB = New System.Windows.Forms.Label()
        Me.txt2ByteDecUS_LNB = New System.Windows.Forms.TextBox()
        Me.lblToInt16_LNB = New System.Windows.Forms.Label()
        Me.txt4ByteDecUS_LNB = New System.Windows.Forms.TextBox()
        Me.lblToByte_LNB = New System.Windows.Forms.Label()
        Me.txt8ByteDecUS_LNB = New System.Windows.Forms.TextBox()
        Me.txt1ByteChar_LNB = New System.Windows.Forms.TextBox()
        Dim Label1 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label3 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label4 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label2 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label5 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label6 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label7 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label8 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label9 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label11 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label12 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        Dim Label13 As System.Windows.Forms.Label = New System.Windows.Forms.Label()
        CType(Me.nudByteChannelOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpChannel.SuspendLayout()
        Me.gpTransponder.SuspendLayout()
        CType(Me.nudByteTransponderOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSat.SuspendLayout()
        CType(Me.nudByteSatOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLNB.SuspendLayout()
        CType(Me.nudByteLNBOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(6, 16)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(28, 13)
        Label1.TabIndex = 1
        Label1.Text = "Byte"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(131, 21)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(40, 13)
        Label3.TabIndex = 5
        Label3.Text = "Signed"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(258, 21)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(54, 13)
        Label4.TabIndex = 6
        Label4.Text = "UnSigned"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(6, 16)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(28, 13)
        Label2.TabIndex = 1
        Label2.Text = "Byte"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(131, 21)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(40, 13)
        Label5.TabIndex = 5
        Label5.Text = "Signed"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(258, 21)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(54, 13)
        Label6.TabIndex = 6
        Label6.Text = "UnSigned"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(6, 16)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(28, 13)
        Label7.TabIndex = 1
        Label7.Text = "Byte"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(131, 21)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(40, 13)
        Label8.TabIndex = 5
        Label8.Text = "Signed"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(258, 21)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(54, 13)
        Label9.TabIndex = 6
        Label9.Text = "UnSigned"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(6, 16)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(28, 13)
        Label11.TabIndex = 1
        Label11.Text = "Byte"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(131, 21)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(40, 13)
        Label12.TabIndex = 5
        Label12.Text = "Signed"
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(258, 21)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(54, 13)
        Label13.TabIndex = 6
        Label13.Text = "UnSigned"
        '
        'lblToByte
        '
        Me.lblToByte.AutoSize = True
        Me.lblToByte.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToByte.Location = New System.Drawing.Point(6, 41)
        Me.lblToByte.Name = "lblToByte"
        Me.lblToByte.Size = New System.Drawing.Size(49, 13)
        Me.lblToByte.TabIndex = 3
        Me.lblToByte.Text = "To Byte"
        '
        'lblToInt16
        '
        Me.lblToInt16.AutoSize = True
        Me.lblToInt16.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt16.Location = New System.Drawing.Point(6, 61)
        Me.lblToInt16.Name = "lblToInt16"
        Me.lblToInt16.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt16.TabIndex = 7
        Me.lblToInt16.Text = "To Int16"
        '
        'lblToInt32
        '
        Me.lblToInt32.AutoSize = True
        Me.lblToInt32.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt32.Location = New System.Drawing.Point(6, 81)
        Me.lblToInt32.Name = "lblToInt32"
        Me.lblToInt32.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt32.TabIndex = 8
        Me.lblToInt32.Text = "To Int32"
        '
        'lblToInt64
        '
        Me.lblToInt64.AutoSize = True
        Me.lblToInt64.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt64.Location = New System.Drawing.Point(6, 101)
        Me.lblToInt64.Name = "lblToInt64"
        Me.lblToInt64.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt64.TabIndex = 9
        Me.lblToInt64.Text = "To Int64"
        '
        'nudByteChannelOffset
        '
        Me.nudByteChannelOffset.Hexadecimal = True
        Me.nudByteChannelOffset.Location = New System.Drawing.Point(40, 14)
        Me.nudByteChannelOffset.Maximum = New Decimal(New Integer() {184, 0, 0, 0})
        Me.nudByteChannelOffset.Name = "nudByteChannelOffset"
        Me.nudByteChannelOffset.Size = New System.Drawing.Size(48, 20)
        Me.nudByteChannelOffset.TabIndex = 0
        '
        'txt1ByteDec
        '
        Me.txt1ByteDec.Location = New System.Drawing.Point(134, 37)
        Me.txt1ByteDec.Name = "txt1ByteDec"
        Me.txt1ByteDec.ReadOnly = True
        Me.txt1ByteDec.Size = New System.Drawing.Size(122, 20)
        Me.txt1ByteDec.TabIndex = 2
        '
        'txt1ByteDecUS
        '
        Me.txt1ByteDecUS.Location = New System.Drawing.Point(261, 37)
        Me.txt1ByteDecUS.Name = "txt1ByteDecUS"
        Me.txt1ByteDecUS.ReadOnly = True
        Me.txt1ByteDecUS.Size = New System.Drawing.Size(122, 20)
        Me.txt1ByteDecUS.TabIndex = 4
        '
        'txt2ByteDecUS
        '
        Me.txt2ByteDecUS.Location = New System.Drawing.Point(261, 57)
        Me.txt2ByteDecUS.Name = "txt2ByteDecUS"
        Me.txt2ByteDecUS.ReadOnly = True
        Me.txt2ByteDecUS.Size = New System.Drawing.Size(122, 20)
        Me.txt2ByteDecUS.TabIndex = 11
        '
        'txt2ByteDec
        '
        Me.txt2ByteDec.Location = New System.Drawing.Point(134, 57)
        Me.txt2ByteDec.Name = "txt2ByteDec"
        Me.txt2ByteDec.ReadOnly = True
        Me.txt2ByteDec.Size = New System.Drawing.Size(122, 20)
        Me.txt2ByteDec.TabIndex = 10
        '
        'txt8ByteDecUS
        '
        Me.txt8ByteDecUS.Location = New System.Drawing.Point(261, 97)
        Me.txt8ByteDecUS.Name = "txt8ByteDecUS"
        Me.txt8ByteDecUS.ReadOnly = True
        Me.txt8ByteDecUS.Size = New System.Drawing.Size(122, 20)
        Me.txt8ByteDecUS.TabIndex = 15
        '
        'txt8ByteDec
        '
        Me.txt8ByteDec.Location = New System.Drawing.Point(134, 97)
        Me.txt8ByteDec.Name = "txt8ByteDec"
        Me.txt8ByteDec.ReadOnly = True
        Me.txt8ByteDec.Size = New System.Drawing.Size(122, 20)
        Me.txt8ByteDec.TabIndex = 14
        '
        'txt4ByteDecUS
        '
        Me.txt4ByteDecUS.Location = New System.Drawing.Point(261, 77)
        Me.txt4ByteDecUS.Name = "txt4ByteDecUS"
        Me.txt4ByteDecUS.ReadOnly = True
        Me.txt4ByteDecUS.Size = New System.Drawing.Size(122, 20)
        Me.txt4ByteDecUS.TabIndex = 13
        '
        'txt4ByteDec
        '
        Me.txt4ByteDec.Location = New System.Drawing.Point(134, 77)
        Me.txt4ByteDec.Name = "txt4ByteDec"
        Me.txt4ByteDec.ReadOnly = True
        Me.txt4ByteDec.Size = New System.Drawing.Size(122, 20)
        Me.txt4ByteDec.TabIndex = 12
        '
        'lblToChar
        '
        Me.lblToChar.AutoSize = True
        Me.lblToChar.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToChar.Location = New System.Drawing.Point(6, 121)
        Me.lblToChar.Name = "lblToChar"
        Me.lblToChar.Size = New System.Drawing.Size(49, 13)
        Me.lblToChar.TabIndex = 17
        Me.lblToChar.Text = "To Char"
        '
        'txt1ByteChar
        '
        Me.txt1ByteChar.Location = New System.Drawing.Point(134, 117)
        Me.txt1ByteChar.Name = "txt1ByteChar"
        Me.txt1ByteChar.ReadOnly = True
        Me.txt1ByteChar.Size = New System.Drawing.Size(57, 20)
        Me.txt1ByteChar.TabIndex = 18
        '
        'gpChannel
        '
        Me.gpChannel.Controls.Add(Me.txt1ByteBinary)
        Me.gpChannel.Controls.Add(Me.lblToBinary)
        Me.gpChannel.Controls.Add(Me.nudByteChannelOffset)
        Me.gpChannel.Controls.Add(Label1)
        Me.gpChannel.Controls.Add(Me.txt1ByteDec)
        Me.gpChannel.Controls.Add(Label3)
        Me.gpChannel.Controls.Add(Me.txt2ByteDec)
        Me.gpChannel.Controls.Add(Label4)
        Me.gpChannel.Controls.Add(Me.txt4ByteDec)
        Me.gpChannel.Controls.Add(Me.lblToChar)
        Me.gpChannel.Controls.Add(Me.txt8ByteDec)
        Me.gpChannel.Controls.Add(Me.lblToInt64)
        Me.gpChannel.Controls.Add(Me.txt1ByteDecUS)
        Me.gpChannel.Controls.Add(Me.lblToInt32)
        Me.gpChannel.Controls.Add(Me.txt2ByteDecUS)
        Me.gpChannel.Controls.Add(Me.lblToInt16)
        Me.gpChannel.Controls.Add(Me.txt4ByteDecUS)
        Me.gpChannel.Controls.Add(Me.lblToByte)
        Me.gpChannel.Controls.Add(Me.txt8ByteDecUS)
        Me.gpChannel.Controls.Add(Me.txt1ByteChar)
        Me.gpChannel.Location = New System.Drawing.Point(12, 12)
        Me.gpChannel.Name = "gpChannel"
        Me.gpChannel.Size = New System.Drawing.Size(391, 166)
        Me.gpChannel.TabIndex = 20
        Me.gpChannel.TabStop = False
        Me.gpChannel.Text = "Channel"
        '
        'txt1ByteBinary
        '
        Me.txt1ByteBinary.Location = New System.Drawing.Point(134, 137)
        Me.txt1ByteBinary.Name = "txt1ByteBinary"
        Me.txt1ByteBinary.ReadOnly = True
        Me.txt1ByteBinary.Size = New System.Drawing.Size(249, 20)
        Me.txt1ByteBinary.TabIndex = 20
        '
        'lblToBinary
        '
        Me.lblToBinary.AutoSize = True
        Me.lblToBinary.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToBinary.Location = New System.Drawing.Point(6, 141)
        Me.lblToBinary.Name = "lblToBinary"
        Me.lblToBinary.Size = New System.Drawing.Size(61, 13)
        Me.lblToBinary.TabIndex = 19
        Me.lblToBinary.Text = "To Binary"
        '
        'gpTransponder
        '
        Me.gpTransponder.Controls.Add(Me.txt1ByteBinary_Transp)
        Me.gpTransponder.Controls.Add(Me.lblToBinary_Transp)
        Me.gpTransponder.Controls.Add(Me.nudByteTransponderOffset)
        Me.gpTransponder.Controls.Add(Label2)
        Me.gpTransponder.Controls.Add(Me.txt1ByteDec_Transp)
        Me.gpTransponder.Controls.Add(Label5)
        Me.gpTransponder.Controls.Add(Me.txt2ByteDec_Transp)
        Me.gpTransponder.Controls.Add(Label6)
        Me.gpTransponder.Controls.Add(Me.txt4ByteDec_Transp)
        Me.gpTransponder.Controls.Add(Me.lblToChar_Transp)
        Me.gpTransponder.Controls.Add(Me.txt8ByteDec_Transp)
        Me.gpTransponder.Controls.Add(Me.lblToInt64_Transp)
        Me.gpTransponder.Controls.Add(Me.txt1ByteDecUS_Transp)
        Me.gpTransponder.Controls.Add(Me.lblToInt32_Transp)
        Me.gpTransponder.Controls.Add(Me.txt2ByteDecUS_Transp)
        Me.gpTransponder.Controls.Add(Me.lblToInt16_Transp)
        Me.gpTransponder.Controls.Add(Me.txt4ByteDecUS_Transp)
        Me.gpTransponder.Controls.Add(Me.lblToByte_Transp)
        Me.gpTransponder.Controls.Add(Me.txt8ByteDecUS_Transp)
        Me.gpTransponder.Controls.Add(Me.txt1ByteChar_Transp)
        Me.gpTransponder.Location = New System.Drawing.Point(12, 184)
        Me.gpTransponder.Name = "gpTransponder"
        Me.gpTransponder.Size = New System.Drawing.Size(391, 166)
        Me.gpTransponder.TabIndex = 21
        Me.gpTransponder.TabStop = False
        Me.gpTransponder.Text = "Transponder"
        '
        'txt1ByteBinary_Transp
        '
        Me.txt1ByteBinary_Transp.Location = New System.Drawing.Point(134, 137)
        Me.txt1ByteBinary_Transp.Name = "txt1ByteBinary_Transp"
        Me.txt1ByteBinary_Transp.ReadOnly = True
        Me.txt1ByteBinary_Transp.Size = New System.Drawing.Size(249, 20)
        Me.txt1ByteBinary_Transp.TabIndex = 21
        '
        'lblToBinary_Transp
        '
        Me.lblToBinary_Transp.AutoSize = True
        Me.lblToBinary_Transp.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToBinary_Transp.Location = New System.Drawing.Point(6, 141)
        Me.lblToBinary_Transp.Name = "lblToBinary_Transp"
        Me.lblToBinary_Transp.Size = New System.Drawing.Size(61, 13)
        Me.lblToBinary_Transp.TabIndex = 20
        Me.lblToBinary_Transp.Text = "To Binary"
        '
        'nudByteTransponderOffset
        '
        Me.nudByteTransponderOffset.Hexadecimal = True
        Me.nudByteTransponderOffset.Location = New System.Drawing.Point(40, 14)
        Me.nudByteTransponderOffset.Maximum = New Decimal(New Integer() {184, 0, 0, 0})
        Me.nudByteTransponderOffset.Name = "nudByteTransponderOffset"
        Me.nudByteTransponderOffset.Size = New System.Drawing.Size(48, 20)
        Me.nudByteTransponderOffset.TabIndex = 0
        '
        'txt1ByteDec_Transp
        '
        Me.txt1ByteDec_Transp.Location = New System.Drawing.Point(134, 37)
        Me.txt1ByteDec_Transp.Name = "txt1ByteDec_Transp"
        Me.txt1ByteDec_Transp.ReadOnly = True
        Me.txt1ByteDec_Transp.Size = New System.Drawing.Size(122, 20)
        Me.txt1ByteDec_Transp.TabIndex = 2
        '
        'txt2ByteDec_Transp
        '
        Me.txt2ByteDec_Transp.Location = New System.Drawing.Point(134, 57)
        Me.txt2ByteDec_Transp.Name = "txt2ByteDec_Transp"
        Me.txt2ByteDec_Transp.ReadOnly = True
        Me.txt2ByteDec_Transp.Size = New System.Drawing.Size(122, 20)
        Me.txt2ByteDec_Transp.TabIndex = 10
        '
        'txt4ByteDec_Transp
        '
        Me.txt4ByteDec_Transp.Location = New System.Drawing.Point(134, 77)
        Me.txt4ByteDec_Transp.Name = "txt4ByteDec_Transp"
        Me.txt4ByteDec_Transp.ReadOnly = True
        Me.txt4ByteDec_Transp.Size = New System.Drawing.Size(122, 20)
        Me.txt4ByteDec_Transp.TabIndex = 12
        '
        'lblToChar_Transp
        '
        Me.lblToChar_Transp.AutoSize = True
        Me.lblToChar_Transp.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToChar_Transp.Location = New System.Drawing.Point(6, 121)
        Me.lblToChar_Transp.Name = "lblToChar_Transp"
        Me.lblToChar_Transp.Size = New System.Drawing.Size(49, 13)
        Me.lblToChar_Transp.TabIndex = 17
        Me.lblToChar_Transp.Text = "To Char"
        '
        'txt8ByteDec_Transp
        '
        Me.txt8ByteDec_Transp.Location = New System.Drawing.Point(134, 97)
        Me.txt8ByteDec_Transp.Name = "txt8ByteDec_Transp"
        Me.txt8ByteDec_Transp.ReadOnly = True
        Me.txt8ByteDec_Transp.Size = New System.Drawing.Size(122, 20)
        Me.txt8ByteDec_Transp.TabIndex = 14
        '
        'lblToInt64_Transp
        '
        Me.lblToInt64_Transp.AutoSize = True
        Me.lblToInt64_Transp.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt64_Transp.Location = New System.Drawing.Point(6, 101)
        Me.lblToInt64_Transp.Name = "lblToInt64_Transp"
        Me.lblToInt64_Transp.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt64_Transp.TabIndex = 9
        Me.lblToInt64_Transp.Text = "To Int64"
        '
        'txt1ByteDecUS_Transp
        '
        Me.txt1ByteDecUS_Transp.Location = New System.Drawing.Point(261, 37)
        Me.txt1ByteDecUS_Transp.Name = "txt1ByteDecUS_Transp"
        Me.txt1ByteDecUS_Transp.ReadOnly = True
        Me.txt1ByteDecUS_Transp.Size = New System.Drawing.Size(122, 20)
        Me.txt1ByteDecUS_Transp.TabIndex = 4
        '
        'lblToInt32_Transp
        '
        Me.lblToInt32_Transp.AutoSize = True
        Me.lblToInt32_Transp.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt32_Transp.Location = New System.Drawing.Point(6, 81)
        Me.lblToInt32_Transp.Name = "lblToInt32_Transp"
        Me.lblToInt32_Transp.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt32_Transp.TabIndex = 8
        Me.lblToInt32_Transp.Text = "To Int32"
        '
        'txt2ByteDecUS_Transp
        '
        Me.txt2ByteDecUS_Transp.Location = New System.Drawing.Point(261, 57)
        Me.txt2ByteDecUS_Transp.Name = "txt2ByteDecUS_Transp"
        Me.txt2ByteDecUS_Transp.ReadOnly = True
        Me.txt2ByteDecUS_Transp.Size = New System.Drawing.Size(122, 20)
        Me.txt2ByteDecUS_Transp.TabIndex = 11
        '
        'lblToInt16_Transp
        '
        Me.lblToInt16_Transp.AutoSize = True
        Me.lblToInt16_Transp.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt16_Transp.Location = New System.Drawing.Point(6, 61)
        Me.lblToInt16_Transp.Name = "lblToInt16_Transp"
        Me.lblToInt16_Transp.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt16_Transp.TabIndex = 7
        Me.lblToInt16_Transp.Text = "To Int16"
        '
        'txt4ByteDecUS_Transp
        '
        Me.txt4ByteDecUS_Transp.Location = New System.Drawing.Point(261, 77)
        Me.txt4ByteDecUS_Transp.Name = "txt4ByteDecUS_Transp"
        Me.txt4ByteDecUS_Transp.ReadOnly = True
        Me.txt4ByteDecUS_Transp.Size = New System.Drawing.Size(122, 20)
        Me.txt4ByteDecUS_Transp.TabIndex = 13
        '
        'lblToByte_Transp
        '
        Me.lblToByte_Transp.AutoSize = True
        Me.lblToByte_Transp.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToByte_Transp.Location = New System.Drawing.Point(6, 41)
        Me.lblToByte_Transp.Name = "lblToByte_Transp"
        Me.lblToByte_Transp.Size = New System.Drawing.Size(49, 13)
        Me.lblToByte_Transp.TabIndex = 3
        Me.lblToByte_Transp.Text = "To Byte"
        '
        'txt8ByteDecUS_Transp
        '
        Me.txt8ByteDecUS_Transp.Location = New System.Drawing.Point(261, 97)
        Me.txt8ByteDecUS_Transp.Name = "txt8ByteDecUS_Transp"
        Me.txt8ByteDecUS_Transp.ReadOnly = True
        Me.txt8ByteDecUS_Transp.Size = New System.Drawing.Size(122, 20)
        Me.txt8ByteDecUS_Transp.TabIndex = 15
        '
        'txt1ByteChar_Transp
        '
        Me.txt1ByteChar_Transp.Location = New System.Drawing.Point(134, 117)
        Me.txt1ByteChar_Transp.Name = "txt1ByteChar_Transp"
        Me.txt1ByteChar_Transp.ReadOnly = True
        Me.txt1ByteChar_Transp.Size = New System.Drawing.Size(57, 20)
        Me.txt1ByteChar_Transp.TabIndex = 18
        '
        'gbSat
        '
        Me.gbSat.Controls.Add(Me.txt1ByteBinary_Sat)
        Me.gbSat.Controls.Add(Me.lblToBinary_Sat)
        Me.gbSat.Controls.Add(Me.nudByteSatOffset)
        Me.gbSat.Controls.Add(Label7)
        Me.gbSat.Controls.Add(Me.txt1ByteDec_Sat)
        Me.gbSat.Controls.Add(Label8)
        Me.gbSat.Controls.Add(Me.txt2ByteDec_Sat)
        Me.gbSat.Controls.Add(Label9)
        Me.gbSat.Controls.Add(Me.txt4ByteDec_Sat)
        Me.gbSat.Controls.Add(Me.lblToChar_Sat)
        Me.gbSat.Controls.Add(Me.txt8ByteDec_Sat)
        Me.gbSat.Controls.Add(Me.lblToInt64_Sat)
        Me.gbSat.Controls.Add(Me.txt1ByteDecUS_Sat)
        Me.gbSat.Controls.Add(Me.lblToInt32_Sat)
        Me.gbSat.Controls.Add(Me.txt2ByteDecUS_Sat)
        Me.gbSat.Controls.Add(Me.lblToInt16_Sat)
        Me.gbSat.Controls.Add(Me.txt4ByteDecUS_Sat)
        Me.gbSat.Controls.Add(Me.lblToByte_Sat)
        Me.gbSat.Controls.Add(Me.txt8ByteDecUS_Sat)
        Me.gbSat.Controls.Add(Me.txt1ByteChar_Sat)
        Me.gbSat.Location = New System.Drawing.Point(12, 356)
        Me.gbSat.Name = "gbSat"
        Me.gbSat.Size = New System.Drawing.Size(391, 166)
        Me.gbSat.TabIndex = 22
        Me.gbSat.TabStop = False
        Me.gbSat.Text = "Satelitte"
        '
        'txt1ByteBinary_Sat
        '
        Me.txt1ByteBinary_Sat.Location = New System.Drawing.Point(134, 137)
        Me.txt1ByteBinary_Sat.Name = "txt1ByteBinary_Sat"
        Me.txt1ByteBinary_Sat.ReadOnly = True
        Me.txt1ByteBinary_Sat.Size = New System.Drawing.Size(249, 20)
        Me.txt1ByteBinary_Sat.TabIndex = 22
        '
        'lblToBinary_Sat
        '
        Me.lblToBinary_Sat.AutoSize = True
        Me.lblToBinary_Sat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToBinary_Sat.Location = New System.Drawing.Point(6, 141)
        Me.lblToBinary_Sat.Name = "lblToBinary_Sat"
        Me.lblToBinary_Sat.Size = New System.Drawing.Size(61, 13)
        Me.lblToBinary_Sat.TabIndex = 21
        Me.lblToBinary_Sat.Text = "To Binary"
        '
        'nudByteSatOffset
        '
        Me.nudByteSatOffset.Hexadecimal = True
        Me.nudByteSatOffset.Location = New System.Drawing.Point(40, 14)
        Me.nudByteSatOffset.Maximum = New Decimal(New Integer() {184, 0, 0, 0})
        Me.nudByteSatOffset.Name = "nudByteSatOffset"
        Me.nudByteSatOffset.Size = New System.Drawing.Size(48, 20)
        Me.nudByteSatOffset.TabIndex = 0
        '
        'txt1ByteDec_Sat
        '
        Me.txt1ByteDec_Sat.Location = New System.Drawing.Point(134, 37)
        Me.txt1ByteDec_Sat.Name = "txt1ByteDec_Sat"
        Me.txt1ByteDec_Sat.ReadOnly = True
        Me.txt1ByteDec_Sat.Size = New System.Drawing.Size(122, 20)
        Me.txt1ByteDec_Sat.TabIndex = 2
        '
        'txt2ByteDec_Sat
        '
        Me.txt2ByteDec_Sat.Location = New System.Drawing.Point(134, 57)
        Me.txt2ByteDec_Sat.Name = "txt2ByteDec_Sat"
        Me.txt2ByteDec_Sat.ReadOnly = True
        Me.txt2ByteDec_Sat.Size = New System.Drawing.Size(122, 20)
        Me.txt2ByteDec_Sat.TabIndex = 10
        '
        'txt4ByteDec_Sat
        '
        Me.txt4ByteDec_Sat.Location = New System.Drawing.Point(134, 77)
        Me.txt4ByteDec_Sat.Name = "txt4ByteDec_Sat"
        Me.txt4ByteDec_Sat.ReadOnly = True
        Me.txt4ByteDec_Sat.Size = New System.Drawing.Size(122, 20)
        Me.txt4ByteDec_Sat.TabIndex = 12
        '
        'lblToChar_Sat
        '
        Me.lblToChar_Sat.AutoSize = True
        Me.lblToChar_Sat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToChar_Sat.Location = New System.Drawing.Point(6, 121)
        Me.lblToChar_Sat.Name = "lblToChar_Sat"
        Me.lblToChar_Sat.Size = New System.Drawing.Size(49, 13)
        Me.lblToChar_Sat.TabIndex = 17
        Me.lblToChar_Sat.Text = "To Char"
        '
        'txt8ByteDec_Sat
        '
        Me.txt8ByteDec_Sat.Location = New System.Drawing.Point(134, 97)
        Me.txt8ByteDec_Sat.Name = "txt8ByteDec_Sat"
        Me.txt8ByteDec_Sat.ReadOnly = True
        Me.txt8ByteDec_Sat.Size = New System.Drawing.Size(122, 20)
        Me.txt8ByteDec_Sat.TabIndex = 14
        '
        'lblToInt64_Sat
        '
        Me.lblToInt64_Sat.AutoSize = True
        Me.lblToInt64_Sat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt64_Sat.Location = New System.Drawing.Point(6, 101)
        Me.lblToInt64_Sat.Name = "lblToInt64_Sat"
        Me.lblToInt64_Sat.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt64_Sat.TabIndex = 9
        Me.lblToInt64_Sat.Text = "To Int64"
        '
        'txt1ByteDecUS_Sat
        '
        Me.txt1ByteDecUS_Sat.Location = New System.Drawing.Point(261, 37)
        Me.txt1ByteDecUS_Sat.Name = "txt1ByteDecUS_Sat"
        Me.txt1ByteDecUS_Sat.ReadOnly = True
        Me.txt1ByteDecUS_Sat.Size = New System.Drawing.Size(122, 20)
        Me.txt1ByteDecUS_Sat.TabIndex = 4
        '
        'lblToInt32_Sat
        '
        Me.lblToInt32_Sat.AutoSize = True
        Me.lblToInt32_Sat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt32_Sat.Location = New System.Drawing.Point(6, 81)
        Me.lblToInt32_Sat.Name = "lblToInt32_Sat"
        Me.lblToInt32_Sat.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt32_Sat.TabIndex = 8
        Me.lblToInt32_Sat.Text = "To Int32"
        '
        'txt2ByteDecUS_Sat
        '
        Me.txt2ByteDecUS_Sat.Location = New System.Drawing.Point(261, 57)
        Me.txt2ByteDecUS_Sat.Name = "txt2ByteDecUS_Sat"
        Me.txt2ByteDecUS_Sat.ReadOnly = True
        Me.txt2ByteDecUS_Sat.Size = New System.Drawing.Size(122, 20)
        Me.txt2ByteDecUS_Sat.TabIndex = 11
        '
        'lblToInt16_Sat
        '
        Me.lblToInt16_Sat.AutoSize = True
        Me.lblToInt16_Sat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt16_Sat.Location = New System.Drawing.Point(6, 61)
        Me.lblToInt16_Sat.Name = "lblToInt16_Sat"
        Me.lblToInt16_Sat.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt16_Sat.TabIndex = 7
        Me.lblToInt16_Sat.Text = "To Int16"
        '
        'txt4ByteDecUS_Sat
        '
        Me.txt4ByteDecUS_Sat.Location = New System.Drawing.Point(261, 77)
        Me.txt4ByteDecUS_Sat.Name = "txt4ByteDecUS_Sat"
        Me.txt4ByteDecUS_Sat.ReadOnly = True
        Me.txt4ByteDecUS_Sat.Size = New System.Drawing.Size(122, 20)
        Me.txt4ByteDecUS_Sat.TabIndex = 13
        '
        'lblToByte_Sat
        '
        Me.lblToByte_Sat.AutoSize = True
        Me.lblToByte_Sat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToByte_Sat.Location = New System.Drawing.Point(6, 41)
        Me.lblToByte_Sat.Name = "lblToByte_Sat"
        Me.lblToByte_Sat.Size = New System.Drawing.Size(49, 13)
        Me.lblToByte_Sat.TabIndex = 3
        Me.lblToByte_Sat.Text = "To Byte"
        '
        'txt8ByteDecUS_Sat
        '
        Me.txt8ByteDecUS_Sat.Location = New System.Drawing.Point(261, 97)
        Me.txt8ByteDecUS_Sat.Name = "txt8ByteDecUS_Sat"
        Me.txt8ByteDecUS_Sat.ReadOnly = True
        Me.txt8ByteDecUS_Sat.Size = New System.Drawing.Size(122, 20)
        Me.txt8ByteDecUS_Sat.TabIndex = 15
        '
        'txt1ByteChar_Sat
        '
        Me.txt1ByteChar_Sat.Location = New System.Drawing.Point(134, 117)
        Me.txt1ByteChar_Sat.Name = "txt1ByteChar_Sat"
        Me.txt1ByteChar_Sat.ReadOnly = True
        Me.txt1ByteChar_Sat.Size = New System.Drawing.Size(57, 20)
        Me.txt1ByteChar_Sat.TabIndex = 18
        '
        'gbLNB
        '
        Me.gbLNB.Controls.Add(Me.txt1ByteBinary_LNB)
        Me.gbLNB.Controls.Add(Me.lblToBinary_LNB)
        Me.gbLNB.Controls.Add(Me.nudByteLNBOffset)
        Me.gbLNB.Controls.Add(Label11)
        Me.gbLNB.Controls.Add(Me.txt1ByteDec_LNB)
        Me.gbLNB.Controls.Add(Label12)
        Me.gbLNB.Controls.Add(Me.txt2ByteDec_LNB)
        Me.gbLNB.Controls.Add(Label13)
        Me.gbLNB.Controls.Add(Me.txt4ByteDec_LNB)
        Me.gbLNB.Controls.Add(Me.lblToChar_LNB)
        Me.gbLNB.Controls.Add(Me.txt8ByteDec_LNB)
        Me.gbLNB.Controls.Add(Me.lblToInt64_LNB)
        Me.gbLNB.Controls.Add(Me.txt1ByteDecUS_LNB)
        Me.gbLNB.Controls.Add(Me.lblToInt32_LNB)
        Me.gbLNB.Controls.Add(Me.txt2ByteDecUS_LNB)
        Me.gbLNB.Controls.Add(Me.lblToInt16_LNB)
        Me.gbLNB.Controls.Add(Me.txt4ByteDecUS_LNB)
        Me.gbLNB.Controls.Add(Me.lblToByte_LNB)
        Me.gbLNB.Controls.Add(Me.txt8ByteDecUS_LNB)
        Me.gbLNB.Controls.Add(Me.txt1ByteChar_LNB)
        Me.gbLNB.Location = New System.Drawing.Point(12, 528)
        Me.gbLNB.Name = "gbLNB"
        Me.gbLNB.Size = New System.Drawing.Size(391, 166)
        Me.gbLNB.TabIndex = 23
        Me.gbLNB.TabStop = False
        Me.gbLNB.Text = "LNB"
        '
        'txt1ByteBinary_LNB
        '
        Me.txt1ByteBinary_LNB.Location = New System.Drawing.Point(134, 137)
        Me.txt1ByteBinary_LNB.Name = "txt1ByteBinary_LNB"
        Me.txt1ByteBinary_LNB.ReadOnly = True
        Me.txt1ByteBinary_LNB.Size = New System.Drawing.Size(249, 20)
        Me.txt1ByteBinary_LNB.TabIndex = 22
        '
        'lblToBinary_LNB
        '
        Me.lblToBinary_LNB.AutoSize = True
        Me.lblToBinary_LNB.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToBinary_LNB.Location = New System.Drawing.Point(6, 141)
        Me.lblToBinary_LNB.Name = "lblToBinary_LNB"
        Me.lblToBinary_LNB.Size = New System.Drawing.Size(61, 13)
        Me.lblToBinary_LNB.TabIndex = 21
        Me.lblToBinary_LNB.Text = "To Binary"
        '
        'nudByteLNBOffset
        '
        Me.nudByteLNBOffset.Hexadecimal = True
        Me.nudByteLNBOffset.Location = New System.Drawing.Point(40, 14)
        Me.nudByteLNBOffset.Maximum = New Decimal(New Integer() {184, 0, 0, 0})
        Me.nudByteLNBOffset.Name = "nudByteLNBOffset"
        Me.nudByteLNBOffset.Size = New System.Drawing.Size(48, 20)
        Me.nudByteLNBOffset.TabIndex = 0
        '
        'txt1ByteDec_LNB
        '
        Me.txt1ByteDec_LNB.Location = New System.Drawing.Point(134, 37)
        Me.txt1ByteDec_LNB.Name = "txt1ByteDec_LNB"
        Me.txt1ByteDec_LNB.ReadOnly = True
        Me.txt1ByteDec_LNB.Size = New System.Drawing.Size(122, 20)
        Me.txt1ByteDec_LNB.TabIndex = 2
        '
        'txt2ByteDec_LNB
        '
        Me.txt2ByteDec_LNB.Location = New System.Drawing.Point(134, 57)
        Me.txt2ByteDec_LNB.Name = "txt2ByteDec_LNB"
        Me.txt2ByteDec_LNB.ReadOnly = True
        Me.txt2ByteDec_LNB.Size = New System.Drawing.Size(122, 20)
        Me.txt2ByteDec_LNB.TabIndex = 10
        '
        'txt4ByteDec_LNB
        '
        Me.txt4ByteDec_LNB.Location = New System.Drawing.Point(134, 77)
        Me.txt4ByteDec_LNB.Name = "txt4ByteDec_LNB"
        Me.txt4ByteDec_LNB.ReadOnly = True
        Me.txt4ByteDec_LNB.Size = New System.Drawing.Size(122, 20)
        Me.txt4ByteDec_LNB.TabIndex = 12
        '
        'lblToChar_LNB
        '
        Me.lblToChar_LNB.AutoSize = True
        Me.lblToChar_LNB.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToChar_LNB.Location = New System.Drawing.Point(6, 121)
        Me.lblToChar_LNB.Name = "lblToChar_LNB"
        Me.lblToChar_LNB.Size = New System.Drawing.Size(49, 13)
        Me.lblToChar_LNB.TabIndex = 17
        Me.lblToChar_LNB.Text = "To Char"
        '
        'txt8ByteDec_LNB
        '
        Me.txt8ByteDec_LNB.Location = New System.Drawing.Point(134, 97)
        Me.txt8ByteDec_LNB.Name = "txt8ByteDec_LNB"
        Me.txt8ByteDec_LNB.ReadOnly = True
        Me.txt8ByteDec_LNB.Size = New System.Drawing.Size(122, 20)
        Me.txt8ByteDec_LNB.TabIndex = 14
        '
        'lblToInt64_LNB
        '
        Me.lblToInt64_LNB.AutoSize = True
        Me.lblToInt64_LNB.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt64_LNB.Location = New System.Drawing.Point(6, 101)
        Me.lblToInt64_LNB.Name = "lblToInt64_LNB"
        Me.lblToInt64_LNB.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt64_LNB.TabIndex = 9
        Me.lblToInt64_LNB.Text = "To Int64"
        '
        'txt1ByteDecUS_LNB
        '
        Me.txt1ByteDecUS_LNB.Location = New System.Drawing.Point(261, 37)
        Me.txt1ByteDecUS_LNB.Name = "txt1ByteDecUS_LNB"
        Me.txt1ByteDecUS_LNB.ReadOnly = True
        Me.txt1ByteDecUS_LNB.Size = New System.Drawing.Size(122, 20)
        Me.txt1ByteDecUS_LNB.TabIndex = 4
        '
        'lblToInt32_LNB
        '
        Me.lblToInt32_LNB.AutoSize = True
        Me.lblToInt32_LNB.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt32_LNB.Location = New System.Drawing.Point(6, 81)
        Me.lblToInt32_LNB.Name = "lblToInt32_LNB"
        Me.lblToInt32_LNB.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt32_LNB.TabIndex = 8
        Me.lblToInt32_LNB.Text = "To Int32"
        '
        'txt2ByteDecUS_LNB
        '
        Me.txt2ByteDecUS_LNB.Location = New System.Drawing.Point(261, 57)
        Me.txt2ByteDecUS_LNB.Name = "txt2ByteDecUS_LNB"
        Me.txt2ByteDecUS_LNB.ReadOnly = True
        Me.txt2ByteDecUS_LNB.Size = New System.Drawing.Size(122, 20)
        Me.txt2ByteDecUS_LNB.TabIndex = 11
        '
        'lblToInt16_LNB
        '
        Me.lblToInt16_LNB.AutoSize = True
        Me.lblToInt16_LNB.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToInt16_LNB.Location = New System.Drawing.Point(6, 61)
        Me.lblToInt16_LNB.Name = "lblToInt16_LNB"
        Me.lblToInt16_LNB.Size = New System.Drawing.Size(55, 13)
        Me.lblToInt16_LNB.TabIndex = 7
        Me.lblToInt16_LNB.Text = "To Int16"
        '
        'txt4ByteDecUS_LNB
        '
        Me.txt4ByteDecUS_LNB.Location = New System.Drawing.Point(261, 77)
        Me.txt4ByteDecUS_LNB.Name = "txt4ByteDecUS_LNB"
        Me.txt4ByteDecUS_LNB.ReadOnly = True
        Me.txt4ByteDecUS_LNB.Size = New System.Drawing.Size(122, 20)
        Me.txt4ByteDecUS_LNB.TabIndex = 13
        '
        'lblToByte_LNB
        '
        Me.lblToByte_LNB.AutoSize = True
        Me.lblToByte_LNB.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToByte_LNB.Location = New System.Drawing.Point(6, 41)
        Me.lblToByte_LNB.Name = "lblToByte_LNB"
        Me.lblToByte_LNB.Size = New System.Drawing.Size(49, 13)
        Me.lblToByte_LNB.TabIndex = 3
        Me.lblToByte_LNB.Text = "To Byte"
        '
        'txt8ByteDecUS_LNB
        '
        Me.txt8ByteDecUS_LNB.Location = New System.Drawing.Point(261, 97)
        Me.txt8ByteDecUS_LNB.Name = "txt8ByteDecUS_LNB"
        Me.txt8ByteDecUS_LNB.ReadOnly = True
        Me.txt8ByteDecUS_LNB.Size = New System.Drawing.Size(122, 20)
        Me.txt8ByteDecUS_LNB.TabIndex = 15
        '
        'txt1ByteChar_LNB
        '
        Me.txt1ByteChar_LNB.Location = New System.Drawing.Point(134, 117)
        Me.txt1ByteChar_LNB.Name = "txt1ByteChar_LNB"
        Me.txt1ByteChar_LNB.ReadOnly = True
        Me.txt1ByteChar_LNB.Size = New System.Drawing.Size(57, 20)
        Me.txt1ByteChar_LNB.TabIndex = 18
        '
        'frmEncode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 704)
        Me.Controls.Add(Me.gbLNB)
        Me.Controls.Add(Me.gbSat)
        Me.Controls.Add(Me.gpTransponder)
        Me.Controls.Add(Me.gpChannel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEncode"
        Me.Text = "frmEncode"
        Me.TopMost = True
        CType(Me.nudByteChannelOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpChannel.ResumeLayout(False)
        Me.gpChannel.PerformLayout()
        Me.gpTransponder.ResumeLayout(False)
        Me.gpTransponder.PerformLayout()
        CType(Me.nudByteTransponderOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSat.ResumeLayout(False)
        Me.gbSat.PerformLayout()
        CType(Me.nudByteSatOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLNB.ResumeLayout(False)
        Me.gbLNB.PerformLayout()
        CType(Me.nudByteLNBOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nudByteChannelOffset As NumericUpDown
    Friend WithEvents txt1ByteDec As TextBox
    Friend WithEvents txt1ByteDecUS As TextBox
    Friend WithEvents txt2ByteDecUS As TextBox
    Friend WithEvents txt2ByteDec As TextBox
    Friend WithEvents txt8ByteDecUS As TextBox
    Friend WithEvents txt8ByteDec As TextBox
    Friend WithEvents txt4ByteDecUS As TextBox
    Friend WithEvents txt4ByteDec As TextBox
    Friend WithEvents lblToByte As Label
    Friend WithEvents lblToInt16 As Label
    Friend WithEvents lblToInt32 As Label
    Friend WithEvents lblToInt64 As Label
    Friend WithEvents lblToChar As Label
    Friend WithEvents txt1ByteChar As TextBox
    Friend WithEvents gpChannel As GroupBox
    Friend WithEvents gpTransponder As GroupBox
    Friend WithEvents nudByteTransponderOffset As NumericUpDown
    Friend WithEvents txt1ByteDec_Transp As TextBox
    Friend WithEvents txt2ByteDec_Transp As TextBox
    Friend WithEvents txt4ByteDec_Transp As TextBox
    Friend WithEvents lblToChar_Transp As Label
    Friend WithEvents txt8ByteDec_Transp As TextBox
    Friend WithEvents lblToInt64_Transp As Label
    Friend WithEvents txt1ByteDecUS_Transp As TextBox
    Friend WithEvents lblToInt32_Transp As Label
    Friend WithEvents txt2ByteDecUS_Transp As TextBox
    Friend WithEvents lblToInt16_Transp As Label
    Friend WithEvents txt4ByteDecUS_Transp As TextBox
    Friend WithEvents lblToByte_Transp As Label
    Friend WithEvents txt8ByteDecUS_Transp As TextBox
    Friend WithEvents txt1ByteChar_Transp As TextBox
    Friend WithEvents gbSat As GroupBox
    Friend WithEvents nudByteSatOffset As NumericUpDown
    Friend WithEvents txt1ByteDec_Sat As TextBox
    Friend WithEvents txt2ByteDec_Sat As TextBox
    Friend WithEvents txt4ByteDec_Sat As TextBox
    Friend WithEvents lblToChar_Sat As Label
    Friend WithEvents txt8ByteDec_Sat As TextBox
    Friend WithEvents lblToInt64_Sat As Label
    Friend WithEvents txt1ByteDecUS_Sat As TextBox
    Friend WithEvents lblToInt32_Sat As Label
    Friend WithEvents txt2ByteDecUS_Sat As TextBox
    Friend WithEvents lblToInt16_Sat As Label
    Friend WithEvents txt4ByteDecUS_Sat As TextBox
    Friend WithEvents lblToByte_Sat As Label
    Friend WithEvents txt8ByteDecUS_Sat As TextBox
    Friend WithEvents txt1ByteChar_Sat As TextBox
    Friend WithEvents lblToBinary As Label
    Friend WithEvents txt1ByteBinary As TextBox
    Friend WithEvents lblToBinary_Transp As Label
    Friend WithEvents lblToBinary_Sat As Label
    Friend WithEvents txt1ByteBinary_Transp As TextBox
    Friend WithEvents txt1ByteBinary_Sat As TextBox
    Friend WithEvents gbLNB As GroupBox
    Friend WithEvents txt1ByteBinary_LNB As TextBox
    Friend WithEvents lblToBinary_LNB As Label
    Friend WithEvents nudByteLNBOffset As NumericUpDown
    Friend WithEvents txt1ByteDec_LNB As TextBox
    Friend WithEvents txt2ByteDec_LNB As TextBox
    Friend WithEvents txt4ByteDec_LNB As TextBox
    Friend WithEvents lblToChar_LNB As Label
    Friend WithEvents txt8ByteDec_LNB As TextBox
    Friend WithEvents lblToInt64_LNB As Label
    Friend WithEvents txt1ByteDecUS_LNB As TextBox
    Friend WithEvents lblToInt32_LNB As Label
    Friend WithEvents txt2ByteDecUS_LNB As TextBox
    Friend WithEvents lblToInt16_LNB As Label
    Friend WithEvents txt4ByteDecUS_LNB As TextBox
    Friend WithEvents lblToByte_LNB As Label
    Friend WithEvents txt8ByteDecUS_LNB As TextBox
    Friend WithEvents txt1ByteChar_LNB As TextBox
End Class
