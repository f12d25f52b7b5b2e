''' <summary>
''' Runs a desktop window that drives a USB cartridge reader through DLL calls: it loads a firmware
''' image, opens the device, and then reads a cartridge header, dumps the ROM, and reads or writes
''' save memory. The header title and version byte are looked up in a tab-separated table resource,
''' which fills the DB_* fields, sets ROM_INFO and preselects the size combo boxes. Dump and save
''' handlers check their data by CRC: the ROM against the database, save reads by reading twice, and
''' save writes by reading back. Reads land in the shared ReadData buffer and writes come from
''' WriteData. The required order is connect, then ROM information, then dumps or save operations,
''' and a cartridge change resets that chain.
''' </summary>
Public Class Form1
#Region ""
    ''' <summary>
    ''' Declaring with upper bound 4096 gives 4097 elements; the firmware loader resizes to the same
    ''' bound.
    ''' </summary>
    Dim fw_bin(4096) As Byte
    Dim メッセージ As String
    Dim 初期設定完了 As Integer
#End Region

#Region "RAMデータベース関連"
    Dim DB_TITLE As String
    Dim ROM_TITLE As String
    Dim DB_ROM_SIZE_MBIT As Integer
    Dim DB_RAM_SIZE_KBIT As Integer
    Dim DB_RAM_TYPE As String
    Dim DB_ROM_CRC As String
    ''' <summary>
    ''' Set True only when the title database finds a matching row; DB_TITLE and DB_ROM_CRC are
    ''' meaningful only while it is True.
    ''' </summary>
    Dim ROM_INFO As Boolean = False
#End Region

#Region "初期設定"
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '--------------------------------------------
        '多重起動チェック
        '--------------------------------------------
        Dim es As Process() = System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)
        ' The running instance is itself in the list, so a count above 1 means another copy with
        ' the same process name is already running.
        If 1 < es.Length Then
            MessageBox.Show(Me, "多重起動はできません。", "SFメモリ書換", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Close is requested from inside Load, so Exit Sub is still needed to stop the rest of
            ' the setup from running.
            Me.Close() '終了処理
            Exit Sub
        End If
        '--------------------------------------------
        'コンボボックス初期設定
        '--------------------------------------------
        ComboBox_ROM_SIZE.Items.Add("選択してください")
        ComboBox_ROM_SIZE.Items.Add("32 Mbit[4 MByte]")
        ComboBox_ROM_SIZE.Items.Add("64 Mbit[8 MByte]")
        ComboBox_ROM_SIZE.Items.Add("128Mbit[16MByte]")
        ComboBox_ROM_SIZE.Items.Add("256Mbit[32MByte]")
        ' Index 0 is a placeholder that the ROM dump handler rejects, so after load no size is
        ' selected.
        ComboBox_ROM_SIZE.SelectedIndex = 0

        ComboBox_RAM_SIZE_TYPE.Items.Add("選択してください")
        ComboBox_RAM_SIZE_TYPE.Items.Add("EEPROM     4  Kbit[512 Byte]")
        ComboBox_RAM_SIZE_TYPE.Items.Add("EEPROM     64 Kbit[8  KByte]")
        ComboBox_RAM_SIZE_TYPE.Items.Add("SRAM/FRAM  256Kbit[32 KByte]")
        ComboBox_RAM_SIZE_TYPE.Items.Add("FLASH      512Kbit[64 KByte]")
        ComboBox_RAM_SIZE_TYPE.Items.Add("FLASH      1  Mbit[128KByte]")
        ComboBox_RAM_SIZE_TYPE.SelectedIndex = 0
        '--------------------------------------------
        'プライマリディスプレーのサイズを取得。タスクバーを除いた領域のサイズを取得したい場合はWorkingAreaを使用する
        '--------------------------------------------
        Dim topRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        '--------------------------------------------
        'フォーム設定
        '--------------------------------------------
        Me.Size = New Size(530, 530)
        ' The width is fixed at 530 by matching minimum and maximum widths, and the height may
        ' grow only up to the working area.
        Me.MinimumSize = New Size(530, 390)
        Me.MaximumSize = New Size(530, topRectangle.Height)
        '--------------------------------------------
        '１６進文字列テーブル読込
        '--------------------------------------------
        Call 表示１６進文字列テーブル初期設定()
        Call 表示文字列テーブル初期設定()

        ' The firmware must be in fw_bin before the reconnect below, because the connect handler
        ' passes it to DLL_USB_INIT.
        Call カメレオンＵＳＢファームウエア読込()

        LIST_MSG("■スイッチ設定 [初期1 カメレオンUSB接続前]")
        LIST_COLOR(Drawing.Color.Blue) : LIST_MSG("切り替えスイッチ　　　　：GBA側")
        LIST_MSG("電源／ダイオードスイッチ：②電源OFF") : LIST_MSG("")

        ' When the shared open flag is already 1, the device is closed and opened again so the
        ' menus and log start from a known state.
        If オープンＳＷ = 1 Then
            Call カメレオン切断_Click(sender, e)
            Call カメレオン接続_Click(sender, e)
        End If
    End Sub
#End Region

#Region "終了処理"
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If オープンＳＷ = 1 Then
            ' The handle is released on any form close while open, and the flag is cleared so
            ' nothing else treats the handle as live.
            Call DLL_USB_CLOSE(CUSB_HANDLE)
            オープンＳＷ = 0
        End If
    End Sub
#End Region

#Region "カメレオンＵＳＢファームウエア読込"
    ''' <summary>
    ''' Copies the embedded firmware resource and forces it to 4097 bytes: a shorter resource is
    ''' zero-padded and a longer one is cut.
    ''' </summary>
    Private Sub カメレオンＵＳＢファームウエア読込()
        '--------------------------------------------
        'カメレオンＵＳＢ用ファームウエア読込
        '--------------------------------------------
        fw_bin = My.Resources.GPFWF_GBA 'byte配列
        ReDim Preserve fw_bin(4096)
    End Sub
#End Region

#Region "カメレオンＵＳＢ接続"
    Private Sub カメレオン接続_Click(sender As Object, e As EventArgs) Handles カメレオン接続_Menu.Click
        Dim TEMP2(16) As Byte
        ' The minutes and seconds digits of the current time become the four data bytes sent with
        ' init; at 07:42 the string "0742" gives bytes 0, 7, 4, 2, and byte 4 is set to 0.
        Dim S00 As String = Format(Now, "mmss")
        '日付情報取得－ＣＤＣ用
        LIST_MSG("カメレオンＵＳＢ接続中・・・少々お待ちください。")
        ' The progress message is painted before DLL_USB_INIT blocks the UI thread.
        Application.DoEvents()
        TEMP2(0) = CByte(Mid(S00, 1, 1))
        TEMP2(1) = CByte(Mid(S00, 2, 1))
        TEMP2(2) = CByte(Mid(S00, 3, 1))
        TEMP2(3) = CByte(Mid(S00, 4, 1))
        TEMP2(4) = 0

        ' The handle is cleared before init, and a return of 0 from init is treated as success.
        CUSB_HANDLE = 0

        If DLL_USB_INIT(CUSB_HANDLE, fw_bin, TEMP2) = 0 Then
            オープンＳＷ = 1
            オプションToolStripMenuItem.Enabled = True
            カメレオン接続_Menu.Enabled = False
            カメレオン切断_Menu.Enabled = True
            ' Cartridge operations become available only after a successful open.
            GroupBox_GBA.Enabled = True
            最終行削除()
            LIST_MSG("カメレオンＵＳＢ吸い出し機を使用出来ます。") : LIST_MSG("")
            LIST_MSG("■スイッチ設定 [初期2 カメレオンUSB接続後]")
            LIST_COLOR(Drawing.Color.Blue) : LIST_MSG("電源／ダイオードスイッチ：①ダイオードON") : LIST_MSG("")
        Else
            最終行削除()
            LIST_MSG("カメレオンＵＳＢ吸い出し機を使用出来ません。") : LIST_MSG("")
        End If

        ' This runs whether or not the open succeeded.
        Call カメレオン初期設定()

    End Sub
#End Region

#Region "カメレオンＵＳＢ切断"
    ''' <summary>
    ''' Refuses to act unless the open flag is set; on a 0 return from DLL_USB_CLOSE it clears the
    ''' flag and swaps the menu state back.
    ''' </summary>
    Private Sub カメレオン切断_Click(sender As Object, e As EventArgs) Handles カメレオン切断_Menu.Click
        '--------------------------------------------
        'ＵＳＢ切断
        '--------------------------------------------
        If オープンＳＷ = 0 Then
            LIST_MSG("カメレオンＵＳＢ吸い出し機を終了出来ません。") : LIST_MSG("")
            Exit Sub
        End If

        If DLL_USB_CLOSE(CUSB_HANDLE) = 0 Then
            オープンＳＷ = 0
            オプションToolStripMenuItem.Enabled = False
            カメレオン接続_Menu.Enabled = True
            カメレオン切断_Menu.Enabled = False
            GroupBox_GBA.Enabled = False
            LIST_MSG("カメレオンＵＳＢ吸い出し機を終了しました。") : LIST_MSG("")
            LIST_MSG("■スイッチ設定 [終了]")
            LIST_COLOR(Drawing.Color.Blue) : LIST_MSG("電源／ダイオードスイッチ：②電源OFF") : LIST_MSG("")
        Else
            LIST_MSG("カメレオンＵＳＢ吸い出し機を終了出来ません。") : LIST_MSG("")
        End If
    End Sub
#End Region

#Region "操作手順ウインドウよびだし"
    Private Sub 操作手順ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 操作手順ToolStripMenuItem.Click
        操作手順.Show()
    End Sub
#End Region

#Region "ログクリア"
    Private Sub ログクリアToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ログクリアToolStripMenuItem.Click
        ListView1.Items.Clear()
    End Sub
#End Region

#Region "保存設定提示"
    Private Sub オプション_設定_Click(sender As Object, e As EventArgs) Handles オプション_設定.Click
        Dim NextWindow As New 保存設定
        NextWindow.ShowDialog(Me)
    End Sub
#End Region

#Region "デバッグメニュー"
    Private Sub デバッグ_ROM読込RAM読込_Click(sender As Object, e As EventArgs) Handles デバッグ_ROM読込RAM読込.Click
        ROM読込.Show()
    End Sub

    Private Sub デバッグ_データ保存_Click(sender As Object, e As EventArgs) Handles デバッグ_データ保存.Click
        ファイル保存(ReadData, ROM_TITLE, "BINファイル|*.bin")
    End Sub

    Private Sub デバッグ_フラッシュデバイス読込_Click(sender As Object, e As EventArgs) Handles デバッグ_フラッシュデバイス読込.Click
        ' Elements 0 to 2 of the returned array are logged as maker ID, device ID and device name.
        Dim フラッシュメモリ As String() = GBA_FLASH_DEVICE()

        LIST_MSG("メーカーID : " & フラッシュメモリ(0))
        LIST_MSG("デバイスID : " & フラッシュメモリ(1))
        LIST_MSG("デバイス名 : " & フラッシュメモリ(2))
        LIST_MSG("")

    End Sub

    Private Sub デバッグ_フラッシュイレース_Click(sender As Object, e As EventArgs) Handles デバッグ_フラッシュイレース.Click
        ' Sets the data port to &HFF and the control port, then issues six fixed command writes in
        ' order; changing the order or the values changes what the chip receives.
        Call カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(14)
        Call One_Command(21845, 170, 6, 14)
        Call One_Command(10922, 85, 6, 14)
        Call One_Command(21845, 128, 6, 14)
        Call One_Command(21845, 170, 6, 14)
        Call One_Command(10922, 85, 6, 14)
        Call One_Command(21845, 16, 6, 14)
        ' A one-second pause blocks the UI thread before completion is reported.
        System.Threading.Thread.Sleep(1000) 'ポーズ (ミリ秒)  
        LIST_MSG("セーブデータ：イレース完了")
    End Sub
#End Region

#Region "ＲＯＭ情報取得"
    Private Sub Button_ROM情報_Click(sender As Object, e As EventArgs) Handles Button_GBA_ROM情報取得.Click
        ' Reads the first 32768 bytes of the cartridge into ReadData, which supply both the
        ' checksum and the header fields.
        Call GBA_ROM_READ8000(0, 32768)
        ' Any checksum other than the fixed expected value counts as no readable cartridge, so the
        ' later groups stay disabled.
        If ROGO_SUM() <> &H4B1B Then
            LIST_MSG("カートリッジ認識エラー")
            LIST_COLOR(Drawing.Color.Red) : LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてください。")
            LIST_COLOR(Drawing.Color.Red) : LIST_MSG("")
            Exit Sub
        End If

        ' The title is taken as 12 characters from offset &HA0 and the version from the byte at
        ' &HBC, and both are the database lookup keys.
        ROM_TITLE = GBA_TITLE(ReadData, &HA0, 12)
        Dim VER As Integer = ReadData(&HBC) '凄い規則性
        GBA_データベース(ROM_TITLE, VER)
        Button_GBA_ROM情報取得.Enabled = False
        Button_GBA_カートリッジ交換.Enabled = True
        GroupBox_GBA_ROM吸い出し.Enabled = True
        GroupBox_GBA_セーブ読書.Enabled = True
    End Sub
#End Region

#Region "データベースよりＲＯＭ・ＲＡＭ情報取得"
    ''' <summary>
    ''' Scans the table resource line by line and stops at the first row whose trimmed fourth column
    ''' equals the title and whose sixth column equals the version; if rows repeat, the earliest
    ''' wins.
    ''' </summary>
    Sub GBA_データベース(ByVal ROM_TITLE As String, ByVal VER As Integer)
        Dim sr As IO.StringReader = New IO.StringReader(My.Resources.GBA_TITLE)
        Dim s As String = sr.ReadLine '１行目読み飛ばし
        ' This second line is not skipped: it overwrites s and is the first row compared in the
        ' loop, so only the first line is passed over.
        s = sr.ReadLine 'サンプル

        ROM_INFO = False

        'Nothingがくるまで
        While Not IsNothing(s)
            Dim m As String()
            ' Each row needs at least ten tab-separated fields, and the version field must be
            ' numeric, or the indexing and Convert.ToInt32 below throw.
            m = s.Split(vbTab) 'タブを区切り文字とする

            Dim db_ROM_CRC As String = m(1) '２列目の記録を表示
            Dim db_GBA_TITLE As String = m(2) '３列目の記録を表示
            Dim db_ROM_TITLE As String = RTrim(m(3)) '４列目の記録を表示
            Dim db_VER As String = m(5) '６列目の記録を表示
            Dim db_ROM_SIZE As String = m(6) '７列目の記録を表示
            Dim db_RAM_SIZE_type_K As String = m(7) '８列目の記録を表示
            Dim db_RAM_SIZE_type As String = m(8) '９列目の記録を表示
            Dim db_RAM_SIZE_K As String = m(9) '１０列目の記録を表示
            Dim db_VER_int As Integer = Convert.ToInt32(db_VER)

            'RTrim() = 文字列右側の半角スペースを削除

            If ROM_TITLE = db_ROM_TITLE AndAlso VER = db_VER_int Then
                Label_ROM_TITLE.Text = ROM_TITLE
                Label_DB_TITLE.Text = db_GBA_TITLE
                Label_ROM_SIZE.Text = db_ROM_SIZE & "Mbit"
                Label_RAM_TYPE.Text = db_RAM_SIZE_type
                Label_RAM_SIZE.Text = db_RAM_SIZE_K & "Kbit"
                Label_VER.Text = "V1." & db_VER_int
                Label3.Text = "DB RAM SIZE :"

                DB_TITLE = db_GBA_TITLE
                ' Size columns are strings assigned to Integer fields through implicit conversion.
                DB_ROM_SIZE_MBIT = db_ROM_SIZE
                DB_RAM_SIZE_KBIT = db_RAM_SIZE_K
                DB_RAM_TYPE = db_RAM_SIZE_type
                Me.DB_ROM_CRC = db_ROM_CRC

                ' For EEPROM entries the size is probed instead of trusting the table: 32 bytes
                ' are read, and the size becomes 4 Kbit if bytes 0–15 equal bytes 16–31 and 64
                ' Kbit if any pair differs.
                If DB_RAM_TYPE = "EEPROM" Then
                    Label3.Text = "PJ RAM SIZE :"
                    Label_RAM_SIZE.Text = "サイズ判定中"
                    GBA_EEP_READ2(&H20, "EEPROM デバイスサイズ判定中", "")
                    Dim Result As Boolean = True
                    Dim index As Integer
                    For index = 0 To 15
                        If ReadData(index) = ReadData(index + 16) Then
                        Else
                            Result = False
                            Exit For
                        End If
                    Next
                    If Result = True Then
                        DB_RAM_SIZE_KBIT = 4
                        Label_RAM_SIZE.Text = "4Kbit"
                    Else
                        DB_RAM_SIZE_KBIT = 64
                        Label_RAM_SIZE.Text = "64Kbit"
                    End If
                    最終行削除()
                End If

                コンボボックス設定()
                ' From here on ROM_INFO lets the dump and save handlers use the database CRC and
                ' title.
                ROM_INFO = True

                LIST_MSG("ROM情報取得OK") : LIST_MSG("")
                sr.Close()

                Exit Sub
            End If
            'StringReaderクラスの新しい行を読み込む
            s = sr.ReadLine
        End While

        ' With no matching row the labels are cleared and both combos return to the placeholder,
        ' so the user must choose sizes by hand; ROM_INFO stays False.
        Label_ROM_TITLE.Text = ROM_TITLE
        Label_DB_TITLE.Text = "(データベース未登録)"
        Label_ROM_SIZE.Text = "-"
        Label_RAM_SIZE.Text = "-"
        Label_RAM_TYPE.Text = "-"
        Label_VER.Text = "-"
        ComboBox_ROM_SIZE.SelectedIndex = 0
        ComboBox_RAM_SIZE_TYPE.SelectedIndex = 0

        LIST_MSG("データベース未登録です。") : LIST_COLOR(Drawing.Color.Red) : LIST_MSG("手動でサイズを選択してください。") : LIST_COLOR(Drawing.Color.Red) : LIST_MSG("")
        sr.Close()

    End Sub
#End Region

#Region "コンボボックス設定"
    ''' <summary>
    ''' Maps database sizes to combo indexes: ROM 32/64/128/256 Mbit to 1–4, and RAM types to 1–5.
    ''' </summary>
    Sub コンボボックス設定()
        'ROM
        If DB_ROM_SIZE_MBIT = 32 Then
            ComboBox_ROM_SIZE.SelectedIndex = 1
        ElseIf DB_ROM_SIZE_MBIT = 64 Then
            ComboBox_ROM_SIZE.SelectedIndex = 2
        ElseIf DB_ROM_SIZE_MBIT = 128 Then
            ComboBox_ROM_SIZE.SelectedIndex = 3
        ElseIf DB_ROM_SIZE_MBIT = 256 Then
            ComboBox_ROM_SIZE.SelectedIndex = 4
        Else
            ComboBox_ROM_SIZE.SelectedIndex = 0
        End If
        'RAM
        If DB_RAM_TYPE = "EEPROM" Then
            ' An EEPROM or FLASH size outside the listed values leaves the RAM combo unchanged,
            ' because those inner branches have no Else.
            If DB_RAM_SIZE_KBIT = 4 Then
                ComboBox_RAM_SIZE_TYPE.SelectedIndex = 1
            ElseIf DB_RAM_SIZE_KBIT = 64 Then
                ComboBox_RAM_SIZE_TYPE.SelectedIndex = 2
            End If
        ElseIf DB_RAM_TYPE = "SRAM/FRAM" Then
            ComboBox_RAM_SIZE_TYPE.SelectedIndex = 3
        ElseIf DB_RAM_TYPE = "FLASH" Then
            If DB_RAM_SIZE_KBIT = 512 Then
                ComboBox_RAM_SIZE_TYPE.SelectedIndex = 4
            ElseIf DB_RAM_SIZE_KBIT = 1024 Then
                ComboBox_RAM_SIZE_TYPE.SelectedIndex = 5
            End If
        Else
            ComboBox_RAM_SIZE_TYPE.SelectedIndex = 0
        End If
    End Sub

#End Region

#Region "カートリッジ交換"
    ''' <summary>
    ''' Undoes the enabling done by the ROM information handler, so ROM information must be fetched
    ''' again before any dump or save operation.
    ''' </summary>
    Private Sub Button_GBA_カートリッジ交換_Click(sender As Object, e As EventArgs) Handles Button_GBA_カートリッジ交換.Click
        Button_GBA_ROM情報取得.Enabled = True
        Button_GBA_カートリッジ交換.Enabled = False
        GroupBox_GBA_ROM吸い出し.Enabled = False
        GroupBox_GBA_セーブ読書.Enabled = False

        LIST_MSG("■カートリッジ交換") : LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("１.電源／ダイオードスイッチを「②電源OFF」にします。") : LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("２.カートリッジを抜き取ります。") : LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("３.接点復活剤で交換するカートリッジの端子を綺麗にします。") : LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("４.交換するカートリッジをセットします。") : LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("５.電源／ダイオードスイッチを「①ダイオードON」にします。") : LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("６.「ROM情報取得」をクリックします。") : LIST_COLOR(Drawing.Color.Blue) : LIST_MSG("")

        Call リセット()
        Call カセット交換ポート設定()
    End Sub

    ''' <summary>
    ''' Clearing ROM_INFO stops the next cartridge from being checked or named with the previous
    ''' database entry.
    ''' </summary>
    Sub リセット()
        Label_ROM_TITLE.Text = "-"
        Label_DB_TITLE.Text = "-"
        Label_ROM_SIZE.Text = "-"
        Label_RAM_SIZE.Text = "-"
        Label_RAM_TYPE.Text = "-"
        Label_VER.Text = "-"
        ComboBox_ROM_SIZE.SelectedIndex = 0
        ComboBox_RAM_SIZE_TYPE.SelectedIndex = 0
        CheckBox_ROM_保存.Checked = True
        CheckBox_RAM_保存.Checked = True
        CheckBox_GBA_DUMP.Checked = False
        ROM_INFO = False
    End Sub
#End Region

#Region "ROM吸出し"
    Private Sub Button_ROM吸い出し_Click(sender As Object, e As EventArgs) Handles Button_GBA_ROM吸い出し.Click

        Dim ROM_SIZE As Integer
        ' Index 0 is the placeholder; indexes 1–4 give 4, 8, 16 or 32 MiB in bytes.
        If ComboBox_ROM_SIZE.SelectedIndex = 0 Then
            LIST_MSG("ROMサイズを選択してください。") : LIST_COLOR(Drawing.Color.Red) : LIST_MSG("")
            Exit Sub
        End If

        If ComboBox_ROM_SIZE.SelectedIndex = 1 Then
            ROM_SIZE = 4 * (1024 * 1024)
        ElseIf ComboBox_ROM_SIZE.SelectedIndex = 2 Then
            ROM_SIZE = 8 * (1024 * 1024)
        ElseIf ComboBox_ROM_SIZE.SelectedIndex = 3 Then
            ROM_SIZE = 16 * (1024 * 1024)
        ElseIf ComboBox_ROM_SIZE.SelectedIndex = 4 Then
            ROM_SIZE = 32 * (1024 * 1024)
        End If

        イネーブル(False)

        '本番処理
        LIST_MSG("ROM：吸い出し開始") : LIST_COLOR(Drawing.Color.Blue)
        If ROM_INFO = True Then LIST_MSG("ROM：" & ROM_TITLE)
        ' Bytes divided by 131072 gives Mbit; for example 8388608 / 131072 = 64.
        LIST_MSG("ROM：" & ROM_SIZE / (1024 * 1024 / 8) & "Mbit ($" & Hex(ROM_SIZE) & ")")
        LIST_MSG("ROM：吸い出し中")
        Application.DoEvents()

        Call GBA_ROM_READ8000(0, ROM_SIZE)

        ' The CRC covers the whole ReadData buffer, which the dump just refilled.
        Dim TEMP_CRC As String = CRC計算(ReadData, 0, ReadData.Length - 1)
        Label_ROM_R_CRC.Text = TEMP_CRC

        Dim ROM_CRC_OK As Boolean = True

        If ROM_INFO = True Then
            ' This is a plain string comparison, so the computed CRC text must match the database
            ' column character for character.
            If TEMP_CRC = DB_ROM_CRC Then
                LIST_MSG("ROM：吸い出し状況 [データベースCRC32と一致 CL:" & TEMP_CRC & " DB:" & DB_ROM_CRC & "]")
            Else
                LIST_MSG("ROM：吸い出し状況 [データベースCRC32と不一致 CL:" & TEMP_CRC & " DB:" & DB_ROM_CRC & "]") : LIST_COLOR(Drawing.Color.Red)
                ROM_CRC_OK = False
            End If
        End If

        LIST_MSG("ROM：吸い出し完了") : LIST_COLOR(Drawing.Color.Blue) : LIST_MSG("")

        If CheckBox_ROM_保存.Checked = True Then
            ' Saving proceeds without a prompt unless a database entry exists and its CRC differs.
            Dim ANSWER = vbYes 'はい
            If ROM_INFO = True AndAlso ROM_CRC_OK = False Then
                ANSWER = MsgBox("データベースCRC32と不一致です。" & vbCrLf & "保存しますか？", vbYesNo + vbCritical, "CRC32不一致")
            End If
            If ANSWER = vbYes Then
                ' With a database match, the ROM_TITLE_TF setting chooses between the header title
                ' and the database title; without a match the header title is always used.
                Dim Dファイル名 As String = ""
                If ROM_INFO = True Then
                    If My.Settings.ROM_TITLE_TF = True Then
                        Dファイル名 = ROM_TITLE
                    Else
                        Dファイル名 = DB_TITLE
                    End If
                Else
                    Dファイル名 = ROM_TITLE
                End If
                ファイル保存(ReadData, Dファイル名, "GBAファイル|*.gba")
            End If
        End If
        イネーブル(True)
    End Sub
#End Region

#Region "イネーブル設定"
    ''' <summary>
    ''' Disables the controls that start device work while a long operation runs, since the DoEvents
    ''' calls inside them let queued clicks reach other handlers.
    ''' </summary>
    Sub イネーブル(ByVal TF As Boolean)
        オプションToolStripMenuItem.Enabled = TF
        Button_GBA_カートリッジ交換.Enabled = TF
        Button_GBA_ROM吸い出し.Enabled = TF
        Button_GBA_セーブ読込.Enabled = TF
        Button_GBA_セーブ書込.Enabled = TF
    End Sub
#End Region

#Region "RAM吸い込み"
    Private Sub Button_RAM読込_Click(sender As Object, e As EventArgs) Handles Button_GBA_セーブ読込.Click
        ' Becomes False once the SRAM/FRAM start prompt has been shown, so the matching finish
        ' prompt appears at the end.
        Dim SRAM_MSG As Boolean = True

        If ComboBox_RAM_SIZE_TYPE.SelectedIndex = 0 Then
            LIST_MSG("RAMのTYPE/SIZEを選択してください。") : LIST_COLOR(Drawing.Color.Red) : LIST_MSG("")
            Exit Sub
        End If

        If My.Settings.MSG_ON_TF = True Then
            If ComboBox_RAM_SIZE_TYPE.SelectedIndex = 3 Then
                '何か作業が必要なときメッセージが表示されます。
                MsgBox("■スイッチ設定 [SRAM/FRAM読書 開始]" & vbCrLf & vbCrLf & "電源/ダイオードスイッチ：③ダイオードOFF", MsgBoxStyle.Exclamation, "電源/ダイオードスイッチ")
                SRAM_MSG = False
            End If
        End If

        イネーブル(False)

        Dim DUMP_SIZE As Integer
        Dim DUMP_TEXT As String = ""

        ' The byte counts are 512, 8192, 32768, 65536 and 131072, and the same mapping is repeated
        ' in the write handler.
        If ComboBox_RAM_SIZE_TYPE.SelectedIndex = 1 Then
            DUMP_SIZE = &H200 '吸出しサイズ
            DUMP_TEXT = "EEPROM 4Kbit ($200)"
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 2 Then
            DUMP_SIZE = &H2000 '吸出しサイズ
            DUMP_TEXT = "EEPROM 64Kbit ($2000)"
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 3 Then
            DUMP_SIZE = &H8000 '吸出しサイズ
            DUMP_TEXT = "SRAM/FRAM 256Kbit ($8000)"
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 4 Then
            DUMP_SIZE = &H10000 '吸出しサイズ
            ' For FLASH the device is queried only to put its name in the log text.
            Dim フラッシュメモリ As String() = GBA_FLASH_DEVICE()
            DUMP_TEXT = "FLASH " & フラッシュメモリ(2) & " 512Kbit ($10000)"
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 5 Then
            DUMP_SIZE = &H20000 '吸出しサイズ
            Dim フラッシュメモリ As String() = GBA_FLASH_DEVICE()
            DUMP_TEXT = "FLASH " & フラッシュメモリ(2) & " 1Mbit ($20000)"
        End If

        LIST_MSG("セーブデータ：読込開始") : LIST_COLOR(Drawing.Color.Blue)
        If ROM_INFO = True Then LIST_MSG("セーブデータ：" & ROM_TITLE)
        LIST_MSG("セーブデータ：" & DUMP_TEXT)

        Application.DoEvents()

        Dim TEMP_CRC As String = ""
        Dim TEMP_CRC2 As String = ""

        ' Each type is read twice and each pass is reduced to a CRC; ReadData keeps the second
        ' pass, which is what gets displayed, dumped and saved.
        If ComboBox_RAM_SIZE_TYPE.SelectedIndex = 1 Then
            GBA_EEP_READ2(DUMP_SIZE, "セーブデータ：読込準備中(1回目)", "セーブデータ：読込中(1回目)")
            TEMP_CRC = CRC計算(ReadData, 0, ReadData.Length - 1)
            GBA_EEP_READ2(DUMP_SIZE, "セーブデータ：読込準備中(2回目)", "セーブデータ：読込中(2回目)")
            TEMP_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 2 Then
            GBA_EEP_READ2(DUMP_SIZE, "セーブデータ：読込準備中(1回目)", "セーブデータ：読込中(1回目)")
            TEMP_CRC = CRC計算(ReadData, 0, ReadData.Length - 1)
            GBA_EEP_READ2(DUMP_SIZE, "セーブデータ：読込準備中(2回目)", "セーブデータ：読込中(2回目)")
            TEMP_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 3 Then
            LIST_MSG("セーブデータ：読込中(1回目)") : Application.DoEvents()
            Call GBA_SRAM_READ8000(0, DUMP_SIZE, 10, 15)
            TEMP_CRC = CRC計算(ReadData, 0, ReadData.Length - 1)
            LIST_MSG("セーブデータ：読込中(2回目)") : Application.DoEvents()
            Call GBA_SRAM_READ8000(0, DUMP_SIZE, 10, 15)
            TEMP_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 4 Then
            LIST_MSG("セーブデータ：読込中(1回目)") : Application.DoEvents()
            Call GBA_FLASH512_READ8000(0, DUMP_SIZE)
            TEMP_CRC = CRC計算(ReadData, 0, ReadData.Length - 1)
            LIST_MSG("セーブデータ：読込中(2回目)") : Application.DoEvents()
            Call GBA_FLASH512_READ8000(0, DUMP_SIZE)
            TEMP_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 5 Then
            LIST_MSG("セーブデータ：読込中(1回目)") : Application.DoEvents()
            Call GBA_FLASH1M_READ8000(0, DUMP_SIZE)
            TEMP_CRC = CRC計算(ReadData, 0, ReadData.Length - 1)
            LIST_MSG("セーブデータ：読込中(2回目)") : Application.DoEvents()
            Call GBA_FLASH1M_READ8000(0, DUMP_SIZE)
            TEMP_CRC2 = CRC計算(ReadData, 0, ReadData.Length - 1)
        End If

        Label_RAM_R_CRC.Text = TEMP_CRC2

        'ダンプ表示
        If CheckBox_GBA_DUMP.Checked = True Then
            ダンプ表示2(0, DUMP_SIZE)
        End If

        ' True here means the two passes disagreed.
        Dim 判定 As Boolean
        If TEMP_CRC = TEMP_CRC2 Then
            LIST_MSG("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]")
            判定 = False
        Else
            LIST_MSG("セーブデータ：読込状況 [読込NG 1回目と2回目のCRC32不一致]") : LIST_COLOR(Drawing.Color.Red)
            判定 = True
        End If

        LIST_MSG("セーブデータ：読込完了") : LIST_COLOR(Drawing.Color.Blue) : LIST_MSG("")

        If CheckBox_RAM_保存.Checked = True Then
            Dim ANSWER = vbYes 'はい
            ' The save prompt appears only when the passes disagree; otherwise the data is saved
            ' at once.
            If 判定 Then
                ANSWER = MsgBox("CRC32不一致です。" & vbCrLf & "保存しますか？", vbYesNo + vbCritical, "CRC32不一致")
            End If
            If ANSWER = vbYes Then
                Dim Dファイル名 As String = ""
                If ROM_INFO = True Then
                    If My.Settings.ROM_TITLE_TF = True Then
                        Dファイル名 = ROM_TITLE
                    Else
                        Dファイル名 = DB_TITLE
                    End If
                Else
                    Dファイル名 = ROM_TITLE
                End If
                ファイル保存(ReadData, Dファイル名, "SAVファイル|*.sav")
            End If
        End If

        イネーブル(True)

        ' Shown after the controls are enabled again, and only if the start prompt was shown.
        If My.Settings.MSG_ON_TF = True Then
            If SRAM_MSG = False Then
                MsgBox("■スイッチ設定 [SRAM/FRAM読書 完了]" & vbCrLf & vbCrLf & "電源/ダイオードスイッチ：①ダイオードON", MsgBoxStyle.Exclamation, "電源/ダイオードスイッチ")
            End If
        End If
    End Sub
#End Region

#Region "RAM書込み"
    Private Sub Button_RAM書込_Click(sender As Object, e As EventArgs) Handles Button_GBA_セーブ書込.Click
        Dim SRAM_MSG As Boolean = True
        ' This one header title is refused before any size checks or file dialog.
        If ROM_TITLE = "CARDEREADER+" Then
            LIST_MSG("「カードeリーダー+」のセーブデータ書込は未対応です。") : LIST_COLOR(Drawing.Color.Red) : LIST_MSG("")
            Exit Sub
        End If

        If ComboBox_RAM_SIZE_TYPE.SelectedIndex = 0 Then
            LIST_MSG("RAMのTYPE/SIZEを選択してください。") : LIST_COLOR(Drawing.Color.Red) : LIST_MSG("")
            Exit Sub
        End If

        Dim DUMP_SIZE As Integer
        Dim DUMP_TEXT As String = ""

        If ComboBox_RAM_SIZE_TYPE.SelectedIndex = 1 Then
            DUMP_SIZE = &H200 '書込サイズ
            DUMP_TEXT = "EEPROM 4Kbit ($200)"
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 2 Then
            DUMP_SIZE = &H2000 '書込サイズ
            DUMP_TEXT = "EEPROM 64Kbit ($2000)"
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 3 Then
            DUMP_SIZE = &H8000 '書込サイズ
            DUMP_TEXT = "SRAM/FRAM 256Kbit ($8000)"
            ' Unlike the read handler, the SRAM/FRAM prompt comes before the file dialog, so the
            ' cancel path below must also show the finish prompt.
            If My.Settings.MSG_ON_TF = True Then
                '何か作業が必要なときメッセージが表示されます。
                MsgBox("■スイッチ設定 [SRAM/FRAM読書 開始]" & vbCrLf & vbCrLf & "電源/ダイオードスイッチ：③ダイオードOFF", MsgBoxStyle.Exclamation, "電源/ダイオードスイッチ")
                SRAM_MSG = False
            End If
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 4 Then
            DUMP_SIZE = &H10000 '書込サイズ
            Dim フラッシュメモリ As String() = GBA_FLASH_DEVICE()
            DUMP_TEXT = "FLASH " & フラッシュメモリ(2) & " 512Kbit ($10000)"
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 5 Then
            DUMP_SIZE = &H20000 '書込サイズ
            Dim フラッシュメモリ As String() = GBA_FLASH_DEVICE()
            DUMP_TEXT = "FLASH " & フラッシュメモリ(2) & " 1Mbit ($20000)"
        End If

        ' When opening the file returns False, nothing is written and the switch prompts stay
        ' paired.
        If Not ファイルを開く("SAVファイル|*.sav") Then
            If My.Settings.MSG_ON_TF = True Then
                If SRAM_MSG = False Then
                    MsgBox("■スイッチ設定 [SRAM/FRAM読書 完了]" & vbCrLf & vbCrLf & "電源/ダイオードスイッチ：①ダイオードON", MsgBoxStyle.Exclamation, "電源/ダイオードスイッチ")
                End If
            End If
            Exit Sub
        End If

        イネーブル(False)

        'ライトデータ 辻褄合わせ
        If WriteData.Length >= DUMP_SIZE Then
            ReDim Preserve WriteData(DUMP_SIZE - 1)
        Else
            Dim 一時ライト(DUMP_SIZE - 1) As Byte

            For index = 0 To DUMP_SIZE - 1
                一時ライト(index) = &HFF
            Next

            For index = 0 To WriteData.Length - 1
                一時ライト(index) = WriteData(index)
            Next

            'コピー
            WriteData = 一時ライト.Clone
        End If

        ' The CRC is taken after fitting, so it describes exactly the bytes about to be written.
        Dim TEMP_CRC As String = CRC計算(WriteData, 0, WriteData.Length - 1)
        Label_RAM_W_CRC.Text = TEMP_CRC

        LIST_MSG("セーブデータ：書込開始") : LIST_COLOR(Drawing.Color.Blue)
        If ROM_INFO = True Then LIST_MSG("セーブデータ：" & ROM_TITLE)
        LIST_MSG("セーブデータ：" & DUMP_TEXT)

        Application.DoEvents()

        ' Each write is followed by a read of the same size, which refills ReadData for
        ' verification.
        If ComboBox_RAM_SIZE_TYPE.SelectedIndex = 1 OrElse ComboBox_RAM_SIZE_TYPE.SelectedIndex = 2 Then
            Call GBA_EEP_WRITE2(DUMP_SIZE)
            GBA_EEP_READ2(DUMP_SIZE, "セーブデータ：書込確認中1/2", "セーブデータ：書込確認中2/2")
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 3 Then
            Call GBA_SRAM書込み256(0, DUMP_SIZE, 4, 14)
            LIST_MSG("セーブデータ：書込確認中") : Application.DoEvents()
            Call GBA_SRAM_READ8000(0, DUMP_SIZE, 10, 15)
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 4 Then
            Call GBA_FLASH512書込み128(0, DUMP_SIZE)
            LIST_MSG("セーブデータ：書込確認中") : Application.DoEvents()
            Call GBA_FLASH512_READ8000(0, DUMP_SIZE)
        ElseIf ComboBox_RAM_SIZE_TYPE.SelectedIndex = 5 Then
            Call GBA_FLASH1M書込み128(0, DUMP_SIZE)
            LIST_MSG("セーブデータ：書込確認中") : Application.DoEvents()
            Call GBA_FLASH1M_READ8000(0, DUMP_SIZE)
        End If

        ' Compares the read-back CRC with the fitted write CRC; a mismatch is only logged, nothing
        ' is rewritten.
        Dim TEMP_CRC2 As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        If TEMP_CRC2 = TEMP_CRC Then
            LIST_MSG("セーブデータ：書込状況 [書込OK CRC32一致]")
        Else
            LIST_MSG("セーブデータ：書込状況 [書込NG CRC32不一致]") : LIST_COLOR(Drawing.Color.Red)
        End If

        LIST_MSG("セーブデータ：書込完了") : LIST_COLOR(Drawing.Color.Blue) : LIST_MSG("")

        イネーブル(True)

        If My.Settings.MSG_ON_TF = True Then
            If SRAM_MSG = False Then
                MsgBox("■スイッチ設定 [SRAM/FRAM読書 完了]" & vbCrLf & vbCrLf & "電源/ダイオードスイッチ：①ダイオードON", MsgBoxStyle.Exclamation, "電源/ダイオードスイッチ")
            End If
        End If
    End Sub
#End Region

End Class
