<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ROM読込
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ROM読込))
        Me.CheckBox_CL = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox_FL_CNT2 = New System.Windows.Forms.TextBox()
        Me.Label_FL_CRC = New System.Windows.Forms.Label()
        Me.Button_BANK = New System.Windows.Forms.Button()
        Me.TextBox_FL_CNT1 = New System.Windows.Forms.TextBox()
        Me.Button_FLASH読込 = New System.Windows.Forms.Button()
        Me.TextBox_BANK_NO = New System.Windows.Forms.TextBox()
        Me.TextBox_FL_SIZE = New System.Windows.Forms.TextBox()
        Me.TextBox_FL_ADDR = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox_W_RAM_CNT2 = New System.Windows.Forms.TextBox()
        Me.Button_RAM書込 = New System.Windows.Forms.Button()
        Me.TextBox_W_RAM_CNT1 = New System.Windows.Forms.TextBox()
        Me.TextBox_RAM_W_SIZE = New System.Windows.Forms.TextBox()
        Me.TextBox_RAM_W_ADDR = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label_RAM_W_CRC = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_R_RAM_CNT2 = New System.Windows.Forms.TextBox()
        Me.TextBox_R_RAM_CNT1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_RAM_CRC = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_SRAM_SIZE = New System.Windows.Forms.TextBox()
        Me.Button_SRAM読込 = New System.Windows.Forms.Button()
        Me.TextBox_SRAM_ADDR = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_ROM読込 = New System.Windows.Forms.Button()
        Me.TextBox_ROM_ADDR = New System.Windows.Forms.TextBox()
        Me.Label_ROM_CRC = New System.Windows.Forms.Label()
        Me.TextBox_ROM_SIZE = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox_ダンプ表示 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox_CL
        '
        Me.CheckBox_CL.AutoSize = True
        Me.CheckBox_CL.Checked = True
        Me.CheckBox_CL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CL.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox_CL.Name = "CheckBox_CL"
        Me.CheckBox_CL.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox_CL.TabIndex = 16
        Me.CheckBox_CL.Text = "リストクリア"
        Me.CheckBox_CL.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox_FL_CNT2)
        Me.GroupBox4.Controls.Add(Me.Label_FL_CRC)
        Me.GroupBox4.Controls.Add(Me.Button_BANK)
        Me.GroupBox4.Controls.Add(Me.TextBox_FL_CNT1)
        Me.GroupBox4.Controls.Add(Me.Button_FLASH読込)
        Me.GroupBox4.Controls.Add(Me.TextBox_BANK_NO)
        Me.GroupBox4.Controls.Add(Me.TextBox_FL_SIZE)
        Me.GroupBox4.Controls.Add(Me.TextBox_FL_ADDR)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 291)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(272, 109)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "FLASH読込"
        '
        'TextBox_FL_CNT2
        '
        Me.TextBox_FL_CNT2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_FL_CNT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_FL_CNT2.Location = New System.Drawing.Point(97, 15)
        Me.TextBox_FL_CNT2.Name = "TextBox_FL_CNT2"
        Me.TextBox_FL_CNT2.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_FL_CNT2.TabIndex = 12
        Me.TextBox_FL_CNT2.Text = "0F"
        '
        'Label_FL_CRC
        '
        Me.Label_FL_CRC.AutoSize = True
        Me.Label_FL_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FL_CRC.Location = New System.Drawing.Point(212, 57)
        Me.Label_FL_CRC.Name = "Label_FL_CRC"
        Me.Label_FL_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_FL_CRC.TabIndex = 4
        Me.Label_FL_CRC.Text = "--------"
        '
        'Button_BANK
        '
        Me.Button_BANK.Location = New System.Drawing.Point(130, 79)
        Me.Button_BANK.Name = "Button_BANK"
        Me.Button_BANK.Size = New System.Drawing.Size(75, 23)
        Me.Button_BANK.TabIndex = 3
        Me.Button_BANK.Text = "バンク"
        Me.Button_BANK.UseVisualStyleBackColor = True
        '
        'TextBox_FL_CNT1
        '
        Me.TextBox_FL_CNT1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_FL_CNT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_FL_CNT1.Location = New System.Drawing.Point(71, 15)
        Me.TextBox_FL_CNT1.MaxLength = 2
        Me.TextBox_FL_CNT1.Name = "TextBox_FL_CNT1"
        Me.TextBox_FL_CNT1.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_FL_CNT1.TabIndex = 9
        Me.TextBox_FL_CNT1.Text = "02"
        '
        'Button_FLASH読込
        '
        Me.Button_FLASH読込.Location = New System.Drawing.Point(131, 52)
        Me.Button_FLASH読込.Name = "Button_FLASH読込"
        Me.Button_FLASH読込.Size = New System.Drawing.Size(75, 23)
        Me.Button_FLASH読込.TabIndex = 3
        Me.Button_FLASH読込.Text = "読込"
        Me.Button_FLASH読込.UseVisualStyleBackColor = True
        '
        'TextBox_BANK_NO
        '
        Me.TextBox_BANK_NO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_BANK_NO.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_BANK_NO.Location = New System.Drawing.Point(68, 81)
        Me.TextBox_BANK_NO.MaxLength = 1
        Me.TextBox_BANK_NO.Name = "TextBox_BANK_NO"
        Me.TextBox_BANK_NO.Size = New System.Drawing.Size(56, 19)
        Me.TextBox_BANK_NO.TabIndex = 0
        Me.TextBox_BANK_NO.Text = "0"
        '
        'TextBox_FL_SIZE
        '
        Me.TextBox_FL_SIZE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_FL_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_FL_SIZE.Location = New System.Drawing.Point(68, 56)
        Me.TextBox_FL_SIZE.MaxLength = 5
        Me.TextBox_FL_SIZE.Name = "TextBox_FL_SIZE"
        Me.TextBox_FL_SIZE.Size = New System.Drawing.Size(56, 19)
        Me.TextBox_FL_SIZE.TabIndex = 0
        Me.TextBox_FL_SIZE.Text = "100"
        '
        'TextBox_FL_ADDR
        '
        Me.TextBox_FL_ADDR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_FL_ADDR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_FL_ADDR.Location = New System.Drawing.Point(9, 56)
        Me.TextBox_FL_ADDR.MaxLength = 5
        Me.TextBox_FL_ADDR.Name = "TextBox_FL_ADDR"
        Me.TextBox_FL_ADDR.Size = New System.Drawing.Size(53, 19)
        Me.TextBox_FL_ADDR.TabIndex = 0
        Me.TextBox_FL_ADDR.Text = "0000"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "CNT(WOCR)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "ADDR"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(67, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "SIZE"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox_W_RAM_CNT2)
        Me.GroupBox3.Controls.Add(Me.Button_RAM書込)
        Me.GroupBox3.Controls.Add(Me.TextBox_W_RAM_CNT1)
        Me.GroupBox3.Controls.Add(Me.TextBox_RAM_W_SIZE)
        Me.GroupBox3.Controls.Add(Me.TextBox_RAM_W_ADDR)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label_RAM_W_CRC)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 197)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(272, 88)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "SRAM/FRAM書込"
        '
        'TextBox_W_RAM_CNT2
        '
        Me.TextBox_W_RAM_CNT2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_W_RAM_CNT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_W_RAM_CNT2.Location = New System.Drawing.Point(96, 18)
        Me.TextBox_W_RAM_CNT2.Name = "TextBox_W_RAM_CNT2"
        Me.TextBox_W_RAM_CNT2.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_W_RAM_CNT2.TabIndex = 12
        Me.TextBox_W_RAM_CNT2.Text = "0F"
        '
        'Button_RAM書込
        '
        Me.Button_RAM書込.Location = New System.Drawing.Point(132, 57)
        Me.Button_RAM書込.Name = "Button_RAM書込"
        Me.Button_RAM書込.Size = New System.Drawing.Size(75, 23)
        Me.Button_RAM書込.TabIndex = 8
        Me.Button_RAM書込.Text = "RAM書込"
        Me.Button_RAM書込.UseVisualStyleBackColor = True
        '
        'TextBox_W_RAM_CNT1
        '
        Me.TextBox_W_RAM_CNT1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_W_RAM_CNT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_W_RAM_CNT1.Location = New System.Drawing.Point(70, 18)
        Me.TextBox_W_RAM_CNT1.MaxLength = 2
        Me.TextBox_W_RAM_CNT1.Name = "TextBox_W_RAM_CNT1"
        Me.TextBox_W_RAM_CNT1.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_W_RAM_CNT1.TabIndex = 9
        Me.TextBox_W_RAM_CNT1.Text = "02"
        '
        'TextBox_RAM_W_SIZE
        '
        Me.TextBox_RAM_W_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_RAM_W_SIZE.Location = New System.Drawing.Point(70, 59)
        Me.TextBox_RAM_W_SIZE.MaxLength = 5
        Me.TextBox_RAM_W_SIZE.Name = "TextBox_RAM_W_SIZE"
        Me.TextBox_RAM_W_SIZE.Size = New System.Drawing.Size(56, 19)
        Me.TextBox_RAM_W_SIZE.TabIndex = 7
        Me.TextBox_RAM_W_SIZE.Text = "100"
        '
        'TextBox_RAM_W_ADDR
        '
        Me.TextBox_RAM_W_ADDR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_RAM_W_ADDR.Location = New System.Drawing.Point(10, 59)
        Me.TextBox_RAM_W_ADDR.MaxLength = 7
        Me.TextBox_RAM_W_ADDR.Name = "TextBox_RAM_W_ADDR"
        Me.TextBox_RAM_W_ADDR.Size = New System.Drawing.Size(54, 19)
        Me.TextBox_RAM_W_ADDR.TabIndex = 6
        Me.TextBox_RAM_W_ADDR.Text = "000000"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "ADDR"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "CNT(WOCR)"
        '
        'Label_RAM_W_CRC
        '
        Me.Label_RAM_W_CRC.AutoSize = True
        Me.Label_RAM_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_RAM_W_CRC.Location = New System.Drawing.Point(213, 62)
        Me.Label_RAM_W_CRC.Name = "Label_RAM_W_CRC"
        Me.Label_RAM_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_RAM_W_CRC.TabIndex = 2
        Me.Label_RAM_W_CRC.Text = "--------"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(68, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "SIZE"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_R_RAM_CNT2)
        Me.GroupBox2.Controls.Add(Me.TextBox_R_RAM_CNT1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label_RAM_CRC)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBox_SRAM_SIZE)
        Me.GroupBox2.Controls.Add(Me.Button_SRAM読込)
        Me.GroupBox2.Controls.Add(Me.TextBox_SRAM_ADDR)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 97)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 94)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "SRAM/FRAM読込"
        '
        'TextBox_R_RAM_CNT2
        '
        Me.TextBox_R_RAM_CNT2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_R_RAM_CNT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_R_RAM_CNT2.Location = New System.Drawing.Point(96, 18)
        Me.TextBox_R_RAM_CNT2.Name = "TextBox_R_RAM_CNT2"
        Me.TextBox_R_RAM_CNT2.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_R_RAM_CNT2.TabIndex = 12
        Me.TextBox_R_RAM_CNT2.Text = "0F"
        '
        'TextBox_R_RAM_CNT1
        '
        Me.TextBox_R_RAM_CNT1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_R_RAM_CNT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_R_RAM_CNT1.Location = New System.Drawing.Point(70, 18)
        Me.TextBox_R_RAM_CNT1.MaxLength = 2
        Me.TextBox_R_RAM_CNT1.Name = "TextBox_R_RAM_CNT1"
        Me.TextBox_R_RAM_CNT1.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_R_RAM_CNT1.TabIndex = 9
        Me.TextBox_R_RAM_CNT1.Text = "0A"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "ADDR"
        '
        'Label_RAM_CRC
        '
        Me.Label_RAM_CRC.AutoSize = True
        Me.Label_RAM_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_RAM_CRC.Location = New System.Drawing.Point(213, 58)
        Me.Label_RAM_CRC.Name = "Label_RAM_CRC"
        Me.Label_RAM_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_RAM_CRC.TabIndex = 10
        Me.Label_RAM_CRC.Text = "--------"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(69, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "SIZE"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "CNT(WOCR)"
        '
        'TextBox_SRAM_SIZE
        '
        Me.TextBox_SRAM_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SRAM_SIZE.Location = New System.Drawing.Point(71, 55)
        Me.TextBox_SRAM_SIZE.MaxLength = 5
        Me.TextBox_SRAM_SIZE.Name = "TextBox_SRAM_SIZE"
        Me.TextBox_SRAM_SIZE.Size = New System.Drawing.Size(56, 19)
        Me.TextBox_SRAM_SIZE.TabIndex = 7
        Me.TextBox_SRAM_SIZE.Text = "100"
        '
        'Button_SRAM読込
        '
        Me.Button_SRAM読込.Location = New System.Drawing.Point(133, 53)
        Me.Button_SRAM読込.Name = "Button_SRAM読込"
        Me.Button_SRAM読込.Size = New System.Drawing.Size(75, 23)
        Me.Button_SRAM読込.TabIndex = 4
        Me.Button_SRAM読込.Text = "RAM読込"
        Me.Button_SRAM読込.UseVisualStyleBackColor = True
        '
        'TextBox_SRAM_ADDR
        '
        Me.TextBox_SRAM_ADDR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SRAM_ADDR.Location = New System.Drawing.Point(11, 55)
        Me.TextBox_SRAM_ADDR.MaxLength = 7
        Me.TextBox_SRAM_ADDR.Name = "TextBox_SRAM_ADDR"
        Me.TextBox_SRAM_ADDR.Size = New System.Drawing.Size(54, 19)
        Me.TextBox_SRAM_ADDR.TabIndex = 6
        Me.TextBox_SRAM_ADDR.Text = "000000"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_ROM読込)
        Me.GroupBox1.Controls.Add(Me.TextBox_ROM_ADDR)
        Me.GroupBox1.Controls.Add(Me.Label_ROM_CRC)
        Me.GroupBox1.Controls.Add(Me.TextBox_ROM_SIZE)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 57)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ROM読込"
        '
        'Button_ROM読込
        '
        Me.Button_ROM読込.Location = New System.Drawing.Point(133, 28)
        Me.Button_ROM読込.Name = "Button_ROM読込"
        Me.Button_ROM読込.Size = New System.Drawing.Size(75, 23)
        Me.Button_ROM読込.TabIndex = 3
        Me.Button_ROM読込.Text = "ROM読込"
        Me.Button_ROM読込.UseVisualStyleBackColor = True
        '
        'TextBox_ROM_ADDR
        '
        Me.TextBox_ROM_ADDR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_ROM_ADDR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_ROM_ADDR.Location = New System.Drawing.Point(11, 30)
        Me.TextBox_ROM_ADDR.MaxLength = 7
        Me.TextBox_ROM_ADDR.Name = "TextBox_ROM_ADDR"
        Me.TextBox_ROM_ADDR.Size = New System.Drawing.Size(54, 19)
        Me.TextBox_ROM_ADDR.TabIndex = 0
        Me.TextBox_ROM_ADDR.Text = "000000"
        '
        'Label_ROM_CRC
        '
        Me.Label_ROM_CRC.AutoSize = True
        Me.Label_ROM_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROM_CRC.Location = New System.Drawing.Point(213, 33)
        Me.Label_ROM_CRC.Name = "Label_ROM_CRC"
        Me.Label_ROM_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_ROM_CRC.TabIndex = 10
        Me.Label_ROM_CRC.Text = "--------"
        '
        'TextBox_ROM_SIZE
        '
        Me.TextBox_ROM_SIZE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_ROM_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_ROM_SIZE.Location = New System.Drawing.Point(71, 30)
        Me.TextBox_ROM_SIZE.MaxLength = 5
        Me.TextBox_ROM_SIZE.Name = "TextBox_ROM_SIZE"
        Me.TextBox_ROM_SIZE.Size = New System.Drawing.Size(56, 19)
        Me.TextBox_ROM_SIZE.TabIndex = 1
        Me.TextBox_ROM_SIZE.Text = "100"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ADDR"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(69, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "SIZE"
        '
        'CheckBox_ダンプ表示
        '
        Me.CheckBox_ダンプ表示.AutoSize = True
        Me.CheckBox_ダンプ表示.Checked = True
        Me.CheckBox_ダンプ表示.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_ダンプ表示.Location = New System.Drawing.Point(90, 12)
        Me.CheckBox_ダンプ表示.Name = "CheckBox_ダンプ表示"
        Me.CheckBox_ダンプ表示.Size = New System.Drawing.Size(75, 16)
        Me.CheckBox_ダンプ表示.TabIndex = 15
        Me.CheckBox_ダンプ表示.Text = "ダンプ表示"
        Me.CheckBox_ダンプ表示.UseVisualStyleBackColor = True
        '
        'ROM読込
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(296, 412)
        Me.Controls.Add(Me.CheckBox_CL)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox_ダンプ表示)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ROM読込"
        Me.Text = "ROM読込"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox_CL As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_FL_CNT2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_FL_CRC As System.Windows.Forms.Label
    Friend WithEvents Button_BANK As System.Windows.Forms.Button
    Friend WithEvents TextBox_FL_CNT1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_FLASH読込 As System.Windows.Forms.Button
    Friend WithEvents TextBox_BANK_NO As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_FL_SIZE As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_FL_ADDR As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_W_RAM_CNT2 As System.Windows.Forms.TextBox
    Friend WithEvents Button_RAM書込 As System.Windows.Forms.Button
    Friend WithEvents TextBox_W_RAM_CNT1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RAM_W_SIZE As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_RAM_W_ADDR As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label_RAM_W_CRC As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_R_RAM_CNT2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_R_RAM_CNT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_RAM_CRC As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_SRAM_SIZE As System.Windows.Forms.TextBox
    Friend WithEvents Button_SRAM読込 As System.Windows.Forms.Button
    Friend WithEvents TextBox_SRAM_ADDR As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_ROM読込 As System.Windows.Forms.Button
    Friend WithEvents TextBox_ROM_ADDR As System.Windows.Forms.TextBox
    Friend WithEvents Label_ROM_CRC As System.Windows.Forms.Label
    Friend WithEvents TextBox_ROM_SIZE As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_ダンプ表示 As System.Windows.Forms.CheckBox
End Class
