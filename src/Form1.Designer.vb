<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.CheckBox_ROM_保存 = New System.Windows.Forms.CheckBox()
        Me.Button_GBA_ROM吸い出し = New System.Windows.Forms.Button()
        Me.Button_GBA_カートリッジ交換 = New System.Windows.Forms.Button()
        Me.Label_VER = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox_ROM_SIZE = New System.Windows.Forms.ComboBox()
        Me.Button_GBA_ROM情報取得 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_ROM_R_CRC = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox_GBA_セーブ読書 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_GBA_DUMP = New System.Windows.Forms.CheckBox()
        Me.ComboBox_RAM_SIZE_TYPE = New System.Windows.Forms.ComboBox()
        Me.CheckBox_RAM_保存 = New System.Windows.Forms.CheckBox()
        Me.Button_GBA_セーブ書込 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_GBA_セーブ読込 = New System.Windows.Forms.Button()
        Me.Label_RAM_W_CRC = New System.Windows.Forms.Label()
        Me.Label_RAM_R_CRC = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox_GBA_ROM吸い出し = New System.Windows.Forms.GroupBox()
        Me.GroupBox_GBA = New System.Windows.Forms.GroupBox()
        Me.GroupBox_GBA_ROM情報 = New System.Windows.Forms.GroupBox()
        Me.Label_RAM_TYPE = New System.Windows.Forms.Label()
        Me.Label_RAM_SIZE = New System.Windows.Forms.Label()
        Me.Label_ROM_SIZE = New System.Windows.Forms.Label()
        Me.Label_DB_TITLE = New System.Windows.Forms.Label()
        Me.Label_ROM_TITLE = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプション_設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_ROM読込RAM読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_データ保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_フラッシュデバイス読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_フラッシュイレース = New System.Windows.Forms.ToolStripMenuItem()
        Me.操作手順ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カメレオン接続_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.カメレオン切断_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ログクリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox_GBA_セーブ読書.SuspendLayout()
        Me.GroupBox_GBA_ROM吸い出し.SuspendLayout()
        Me.GroupBox_GBA.SuspendLayout()
        Me.GroupBox_GBA_ROM情報.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox_ROM_保存
        '
        Me.CheckBox_ROM_保存.AutoSize = True
        Me.CheckBox_ROM_保存.Checked = True
        Me.CheckBox_ROM_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_ROM_保存.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_ROM_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_ROM_保存.Location = New System.Drawing.Point(104, 84)
        Me.CheckBox_ROM_保存.Name = "CheckBox_ROM_保存"
        Me.CheckBox_ROM_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_ROM_保存.TabIndex = 41
        Me.CheckBox_ROM_保存.Text = "保存"
        Me.CheckBox_ROM_保存.UseVisualStyleBackColor = True
        '
        'Button_GBA_ROM吸い出し
        '
        Me.Button_GBA_ROM吸い出し.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBA_ROM吸い出し.Location = New System.Drawing.Point(104, 106)
        Me.Button_GBA_ROM吸い出し.Name = "Button_GBA_ROM吸い出し"
        Me.Button_GBA_ROM吸い出し.Size = New System.Drawing.Size(126, 23)
        Me.Button_GBA_ROM吸い出し.TabIndex = 39
        Me.Button_GBA_ROM吸い出し.Text = "吸い出し"
        Me.Button_GBA_ROM吸い出し.UseVisualStyleBackColor = True
        '
        'Button_GBA_カートリッジ交換
        '
        Me.Button_GBA_カートリッジ交換.Enabled = False
        Me.Button_GBA_カートリッジ交換.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBA_カートリッジ交換.Location = New System.Drawing.Point(266, 63)
        Me.Button_GBA_カートリッジ交換.Name = "Button_GBA_カートリッジ交換"
        Me.Button_GBA_カートリッジ交換.Size = New System.Drawing.Size(100, 23)
        Me.Button_GBA_カートリッジ交換.TabIndex = 38
        Me.Button_GBA_カートリッジ交換.Text = "カートリッジ交換"
        Me.Button_GBA_カートリッジ交換.UseVisualStyleBackColor = True
        '
        'Label_VER
        '
        Me.Label_VER.AutoSize = True
        Me.Label_VER.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_VER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_VER.Location = New System.Drawing.Point(90, 39)
        Me.Label_VER.Name = "Label_VER"
        Me.Label_VER.Size = New System.Drawing.Size(11, 12)
        Me.Label_VER.TabIndex = 0
        Me.Label_VER.Text = "-"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "DB  TITLE   :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "VER         :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "DB RAM TYPE :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "DB RAM SIZE :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "DB ROM SIZE :"
        '
        'ComboBox_ROM_SIZE
        '
        Me.ComboBox_ROM_SIZE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ROM_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_ROM_SIZE.FormattingEnabled = True
        Me.ComboBox_ROM_SIZE.Location = New System.Drawing.Point(41, 32)
        Me.ComboBox_ROM_SIZE.Name = "ComboBox_ROM_SIZE"
        Me.ComboBox_ROM_SIZE.Size = New System.Drawing.Size(189, 20)
        Me.ComboBox_ROM_SIZE.TabIndex = 40
        '
        'Button_GBA_ROM情報取得
        '
        Me.Button_GBA_ROM情報取得.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBA_ROM情報取得.Location = New System.Drawing.Point(372, 63)
        Me.Button_GBA_ROM情報取得.Name = "Button_GBA_ROM情報取得"
        Me.Button_GBA_ROM情報取得.Size = New System.Drawing.Size(100, 23)
        Me.Button_GBA_ROM情報取得.TabIndex = 37
        Me.Button_GBA_ROM情報取得.Text = "ROM情報取得"
        Me.Button_GBA_ROM情報取得.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "SIZE"
        '
        'Label_ROM_R_CRC
        '
        Me.Label_ROM_R_CRC.AutoSize = True
        Me.Label_ROM_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROM_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ROM_R_CRC.Location = New System.Drawing.Point(46, 111)
        Me.Label_ROM_R_CRC.Name = "Label_ROM_R_CRC"
        Me.Label_ROM_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_ROM_R_CRC.TabIndex = 0
        Me.Label_ROM_R_CRC.Text = "--------"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "CRC32:"
        '
        'GroupBox_GBA_セーブ読書
        '
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.CheckBox_GBA_DUMP)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.ComboBox_RAM_SIZE_TYPE)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.CheckBox_RAM_保存)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Button_GBA_セーブ書込)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Label10)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Label12)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Label11)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Button_GBA_セーブ読込)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Label_RAM_W_CRC)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Label_RAM_R_CRC)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Label8)
        Me.GroupBox_GBA_セーブ読書.Controls.Add(Me.Label7)
        Me.GroupBox_GBA_セーブ読書.Enabled = False
        Me.GroupBox_GBA_セーブ読書.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_GBA_セーブ読書.Location = New System.Drawing.Point(248, 110)
        Me.GroupBox_GBA_セーブ読書.Name = "GroupBox_GBA_セーブ読書"
        Me.GroupBox_GBA_セーブ読書.Size = New System.Drawing.Size(236, 135)
        Me.GroupBox_GBA_セーブ読書.TabIndex = 41
        Me.GroupBox_GBA_セーブ読書.TabStop = False
        Me.GroupBox_GBA_セーブ読書.Text = "セーブデータ読書"
        '
        'CheckBox_GBA_DUMP
        '
        Me.CheckBox_GBA_DUMP.AutoSize = True
        Me.CheckBox_GBA_DUMP.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_GBA_DUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_GBA_DUMP.Location = New System.Drawing.Point(159, 59)
        Me.CheckBox_GBA_DUMP.Name = "CheckBox_GBA_DUMP"
        Me.CheckBox_GBA_DUMP.Size = New System.Drawing.Size(75, 16)
        Me.CheckBox_GBA_DUMP.TabIndex = 4
        Me.CheckBox_GBA_DUMP.Text = "ダンプ表示"
        Me.CheckBox_GBA_DUMP.UseVisualStyleBackColor = True
        '
        'ComboBox_RAM_SIZE_TYPE
        '
        Me.ComboBox_RAM_SIZE_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_RAM_SIZE_TYPE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_RAM_SIZE_TYPE.FormattingEnabled = True
        Me.ComboBox_RAM_SIZE_TYPE.Location = New System.Drawing.Point(41, 32)
        Me.ComboBox_RAM_SIZE_TYPE.Name = "ComboBox_RAM_SIZE_TYPE"
        Me.ComboBox_RAM_SIZE_TYPE.Size = New System.Drawing.Size(189, 20)
        Me.ComboBox_RAM_SIZE_TYPE.TabIndex = 3
        '
        'CheckBox_RAM_保存
        '
        Me.CheckBox_RAM_保存.AutoSize = True
        Me.CheckBox_RAM_保存.Checked = True
        Me.CheckBox_RAM_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_RAM_保存.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_RAM_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_RAM_保存.Location = New System.Drawing.Point(105, 59)
        Me.CheckBox_RAM_保存.Name = "CheckBox_RAM_保存"
        Me.CheckBox_RAM_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_RAM_保存.TabIndex = 2
        Me.CheckBox_RAM_保存.Text = "保存"
        Me.CheckBox_RAM_保存.UseVisualStyleBackColor = True
        '
        'Button_GBA_セーブ書込
        '
        Me.Button_GBA_セーブ書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBA_セーブ書込.Location = New System.Drawing.Point(104, 106)
        Me.Button_GBA_セーブ書込.Name = "Button_GBA_セーブ書込"
        Me.Button_GBA_セーブ書込.Size = New System.Drawing.Size(126, 23)
        Me.Button_GBA_セーブ書込.TabIndex = 1
        Me.Button_GBA_セーブ書込.Text = "書込"
        Me.Button_GBA_セーブ書込.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(109, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "SIZE"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 12)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "RAM"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(43, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "TYPE"
        '
        'Button_GBA_セーブ読込
        '
        Me.Button_GBA_セーブ読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBA_セーブ読込.Location = New System.Drawing.Point(104, 77)
        Me.Button_GBA_セーブ読込.Name = "Button_GBA_セーブ読込"
        Me.Button_GBA_セーブ読込.Size = New System.Drawing.Size(126, 23)
        Me.Button_GBA_セーブ読込.TabIndex = 1
        Me.Button_GBA_セーブ読込.Text = "読込"
        Me.Button_GBA_セーブ読込.UseVisualStyleBackColor = True
        '
        'Label_RAM_W_CRC
        '
        Me.Label_RAM_W_CRC.AutoSize = True
        Me.Label_RAM_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_RAM_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_RAM_W_CRC.Location = New System.Drawing.Point(49, 111)
        Me.Label_RAM_W_CRC.Name = "Label_RAM_W_CRC"
        Me.Label_RAM_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_RAM_W_CRC.TabIndex = 0
        Me.Label_RAM_W_CRC.Text = "--------"
        '
        'Label_RAM_R_CRC
        '
        Me.Label_RAM_R_CRC.AutoSize = True
        Me.Label_RAM_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_RAM_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_RAM_R_CRC.Location = New System.Drawing.Point(49, 82)
        Me.Label_RAM_R_CRC.Name = "Label_RAM_R_CRC"
        Me.Label_RAM_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_RAM_R_CRC.TabIndex = 0
        Me.Label_RAM_R_CRC.Text = "--------"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "CRC32:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "CRC32:"
        '
        'GroupBox_GBA_ROM吸い出し
        '
        Me.GroupBox_GBA_ROM吸い出し.Controls.Add(Me.CheckBox_ROM_保存)
        Me.GroupBox_GBA_ROM吸い出し.Controls.Add(Me.ComboBox_ROM_SIZE)
        Me.GroupBox_GBA_ROM吸い出し.Controls.Add(Me.Button_GBA_ROM吸い出し)
        Me.GroupBox_GBA_ROM吸い出し.Controls.Add(Me.Label6)
        Me.GroupBox_GBA_ROM吸い出し.Controls.Add(Me.Label_ROM_R_CRC)
        Me.GroupBox_GBA_ROM吸い出し.Controls.Add(Me.Label9)
        Me.GroupBox_GBA_ROM吸い出し.Enabled = False
        Me.GroupBox_GBA_ROM吸い出し.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_GBA_ROM吸い出し.Location = New System.Drawing.Point(6, 110)
        Me.GroupBox_GBA_ROM吸い出し.Name = "GroupBox_GBA_ROM吸い出し"
        Me.GroupBox_GBA_ROM吸い出し.Size = New System.Drawing.Size(236, 135)
        Me.GroupBox_GBA_ROM吸い出し.TabIndex = 40
        Me.GroupBox_GBA_ROM吸い出し.TabStop = False
        Me.GroupBox_GBA_ROM吸い出し.Text = "ROM吸い出し"
        '
        'GroupBox_GBA
        '
        Me.GroupBox_GBA.Controls.Add(Me.GroupBox_GBA_ROM情報)
        Me.GroupBox_GBA.Controls.Add(Me.GroupBox_GBA_セーブ読書)
        Me.GroupBox_GBA.Controls.Add(Me.GroupBox_GBA_ROM吸い出し)
        Me.GroupBox_GBA.Enabled = False
        Me.GroupBox_GBA.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox_GBA.Name = "GroupBox_GBA"
        Me.GroupBox_GBA.Size = New System.Drawing.Size(490, 251)
        Me.GroupBox_GBA.TabIndex = 46
        Me.GroupBox_GBA.TabStop = False
        '
        'GroupBox_GBA_ROM情報
        '
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Button_GBA_カートリッジ交換)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label_VER)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Button_GBA_ROM情報取得)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label14)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label5)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label4)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label3)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label2)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label_RAM_TYPE)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label_RAM_SIZE)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label_ROM_SIZE)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label_DB_TITLE)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label_ROM_TITLE)
        Me.GroupBox_GBA_ROM情報.Controls.Add(Me.Label1)
        Me.GroupBox_GBA_ROM情報.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_GBA_ROM情報.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox_GBA_ROM情報.Name = "GroupBox_GBA_ROM情報"
        Me.GroupBox_GBA_ROM情報.Size = New System.Drawing.Size(478, 92)
        Me.GroupBox_GBA_ROM情報.TabIndex = 38
        Me.GroupBox_GBA_ROM情報.TabStop = False
        Me.GroupBox_GBA_ROM情報.Text = "ROM情報"
        '
        'Label_RAM_TYPE
        '
        Me.Label_RAM_TYPE.AutoSize = True
        Me.Label_RAM_TYPE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_RAM_TYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_RAM_TYPE.Location = New System.Drawing.Point(90, 63)
        Me.Label_RAM_TYPE.Name = "Label_RAM_TYPE"
        Me.Label_RAM_TYPE.Size = New System.Drawing.Size(11, 12)
        Me.Label_RAM_TYPE.TabIndex = 0
        Me.Label_RAM_TYPE.Text = "-"
        '
        'Label_RAM_SIZE
        '
        Me.Label_RAM_SIZE.AutoSize = True
        Me.Label_RAM_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_RAM_SIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_RAM_SIZE.Location = New System.Drawing.Point(90, 75)
        Me.Label_RAM_SIZE.Name = "Label_RAM_SIZE"
        Me.Label_RAM_SIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_RAM_SIZE.TabIndex = 0
        Me.Label_RAM_SIZE.Text = "-"
        '
        'Label_ROM_SIZE
        '
        Me.Label_ROM_SIZE.AutoSize = True
        Me.Label_ROM_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROM_SIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ROM_SIZE.Location = New System.Drawing.Point(90, 51)
        Me.Label_ROM_SIZE.Name = "Label_ROM_SIZE"
        Me.Label_ROM_SIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROM_SIZE.TabIndex = 0
        Me.Label_ROM_SIZE.Text = "-"
        '
        'Label_DB_TITLE
        '
        Me.Label_DB_TITLE.AutoSize = True
        Me.Label_DB_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_DB_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_DB_TITLE.Location = New System.Drawing.Point(90, 27)
        Me.Label_DB_TITLE.Name = "Label_DB_TITLE"
        Me.Label_DB_TITLE.Size = New System.Drawing.Size(11, 12)
        Me.Label_DB_TITLE.TabIndex = 0
        Me.Label_DB_TITLE.Text = "-"
        '
        'Label_ROM_TITLE
        '
        Me.Label_ROM_TITLE.AutoSize = True
        Me.Label_ROM_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROM_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_ROM_TITLE.Location = New System.Drawing.Point(90, 15)
        Me.Label_ROM_TITLE.Name = "Label_ROM_TITLE"
        Me.Label_ROM_TITLE.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROM_TITLE.TabIndex = 0
        Me.Label_ROM_TITLE.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ROM TITLE   :"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オプションToolStripMenuItem, Me.操作手順ToolStripMenuItem, Me.カメレオン接続_Menu, Me.カメレオン切断_Menu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(514, 24)
        Me.MenuStrip1.TabIndex = 45
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'オプションToolStripMenuItem
        '
        Me.オプションToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オプション_設定, Me.ToolStripSeparator3, Me.デバッグToolStripMenuItem})
        Me.オプションToolStripMenuItem.Enabled = False
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.オプションToolStripMenuItem.Text = "オプション"
        '
        'オプション_設定
        '
        Me.オプション_設定.Name = "オプション_設定"
        Me.オプション_設定.Size = New System.Drawing.Size(110, 22)
        Me.オプション_設定.Text = "設定"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(107, 6)
        '
        'デバッグToolStripMenuItem
        '
        Me.デバッグToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デバッグ_ROM読込RAM読込, Me.デバッグ_データ保存, Me.デバッグ_フラッシュデバイス読込, Me.デバッグ_フラッシュイレース})
        Me.デバッグToolStripMenuItem.Enabled = False
        Me.デバッグToolStripMenuItem.Name = "デバッグToolStripMenuItem"
        Me.デバッグToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.デバッグToolStripMenuItem.Text = "デバッグ"
        '
        'デバッグ_ROM読込RAM読込
        '
        Me.デバッグ_ROM読込RAM読込.Name = "デバッグ_ROM読込RAM読込"
        Me.デバッグ_ROM読込RAM読込.Size = New System.Drawing.Size(186, 22)
        Me.デバッグ_ROM読込RAM読込.Text = "ROM読込 / RAM読込"
        '
        'デバッグ_データ保存
        '
        Me.デバッグ_データ保存.Name = "デバッグ_データ保存"
        Me.デバッグ_データ保存.Size = New System.Drawing.Size(186, 22)
        Me.デバッグ_データ保存.Text = "データ保存"
        '
        'デバッグ_フラッシュデバイス読込
        '
        Me.デバッグ_フラッシュデバイス読込.Name = "デバッグ_フラッシュデバイス読込"
        Me.デバッグ_フラッシュデバイス読込.Size = New System.Drawing.Size(186, 22)
        Me.デバッグ_フラッシュデバイス読込.Text = "フラッシュデバイス読込"
        '
        'デバッグ_フラッシュイレース
        '
        Me.デバッグ_フラッシュイレース.Name = "デバッグ_フラッシュイレース"
        Me.デバッグ_フラッシュイレース.Size = New System.Drawing.Size(186, 22)
        Me.デバッグ_フラッシュイレース.Text = "フラッシュイレース"
        '
        '操作手順ToolStripMenuItem
        '
        Me.操作手順ToolStripMenuItem.Name = "操作手順ToolStripMenuItem"
        Me.操作手順ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.操作手順ToolStripMenuItem.Text = "操作手順"
        '
        'カメレオン接続_Menu
        '
        Me.カメレオン接続_Menu.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.カメレオン接続_Menu.Name = "カメレオン接続_Menu"
        Me.カメレオン接続_Menu.Size = New System.Drawing.Size(108, 20)
        Me.カメレオン接続_Menu.Text = "カメレオンUSB接続"
        '
        'カメレオン切断_Menu
        '
        Me.カメレオン切断_Menu.Enabled = False
        Me.カメレオン切断_Menu.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.カメレオン切断_Menu.Name = "カメレオン切断_Menu"
        Me.カメレオン切断_Menu.Size = New System.Drawing.Size(108, 20)
        Me.カメレオン切断_Menu.Text = "カメレオンUSB切断"
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView1.Location = New System.Drawing.Point(12, 284)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(490, 174)
        Me.ListView1.TabIndex = 43
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ログ (クリア：右クリック)"
        Me.ColumnHeader1.Width = 465
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ログクリアToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(119, 26)
        '
        'ログクリアToolStripMenuItem
        '
        Me.ログクリアToolStripMenuItem.Name = "ログクリアToolStripMenuItem"
        Me.ログクリアToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.ログクリアToolStripMenuItem.Text = "ログクリア"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 464)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(490, 15)
        Me.ProgressBar1.TabIndex = 44
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 491)
        Me.Controls.Add(Me.GroupBox_GBA)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "GBA吸い出し2 for カメレオンUSB [V0.3]"
        Me.GroupBox_GBA_セーブ読書.ResumeLayout(False)
        Me.GroupBox_GBA_セーブ読書.PerformLayout()
        Me.GroupBox_GBA_ROM吸い出し.ResumeLayout(False)
        Me.GroupBox_GBA_ROM吸い出し.PerformLayout()
        Me.GroupBox_GBA.ResumeLayout(False)
        Me.GroupBox_GBA_ROM情報.ResumeLayout(False)
        Me.GroupBox_GBA_ROM情報.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CheckBox_ROM_保存 As System.Windows.Forms.CheckBox
    Friend WithEvents Button_GBA_ROM吸い出し As System.Windows.Forms.Button
    Friend WithEvents Button_GBA_カートリッジ交換 As System.Windows.Forms.Button
    Friend WithEvents Label_VER As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_ROM_SIZE As System.Windows.Forms.ComboBox
    Friend WithEvents Button_GBA_ROM情報取得 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_ROM_R_CRC As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_GBA_セーブ読書 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_GBA_DUMP As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_RAM_SIZE_TYPE As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_RAM_保存 As System.Windows.Forms.CheckBox
    Friend WithEvents Button_GBA_セーブ書込 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button_GBA_セーブ読込 As System.Windows.Forms.Button
    Friend WithEvents Label_RAM_W_CRC As System.Windows.Forms.Label
    Friend WithEvents Label_RAM_R_CRC As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_GBA_ROM吸い出し As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_GBA As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_GBA_ROM情報 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_RAM_TYPE As System.Windows.Forms.Label
    Friend WithEvents Label_RAM_SIZE As System.Windows.Forms.Label
    Friend WithEvents Label_ROM_SIZE As System.Windows.Forms.Label
    Friend WithEvents Label_DB_TITLE As System.Windows.Forms.Label
    Friend WithEvents Label_ROM_TITLE As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents カメレオン接続_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents カメレオン切断_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents 操作手順ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプション_設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_ROM読込RAM読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_データ保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_フラッシュデバイス読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_フラッシュイレース As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ログクリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
