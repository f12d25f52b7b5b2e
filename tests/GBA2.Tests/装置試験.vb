''' <summary>
''' Checks connection handling, cartridge info lookup, ROM dumping, cartridge swapping and the debug
''' ROM window by clicking Form1 controls against the stub device through shared helpers. Dispose
''' closes Form1 and resets settings after every test.
''' </summary>
Public Class 装置試験
    Implements IDisposable

    Sub Dispose() Implements IDisposable.Dispose
        GBA吸い出し2_カメレオン.My.MyProject.Forms.Form1.Close()
        GBA吸い出し2_カメレオン.My.Settings.Reset()
    End Sub

    <Fact>
    Sub 接続と切断_閉じると装置も閉じる()
        Dim F As Form1 = 接続(Nothing)
        Assert.True(F.GroupBox_GBA.Enabled)
        Assert.True(F.オプションToolStripMenuItem.Enabled)
        ' The first four log lines are skipped and the rest must match exactly.
        Assert.Equal({"カメレオンＵＳＢ吸い出し機を使用出来ます。", "", "■スイッチ設定 [初期2 カメレオンUSB接続後]", "電源／ダイオードスイッチ：①ダイオードON", ""}, ログ(F).Skip(4))
        F.カメレオン切断_Menu.PerformClick()
        Assert.False(F.GroupBox_GBA.Enabled)
        Assert.Contains("カメレオンＵＳＢ吸い出し機を終了しました。", ログ(F))
        F.カメレオン接続_Menu.PerformClick()
        ' The stub's DLL_USB_INIT returns 1 while still open, so the success message after
        ' reconnecting shows that closing the form also closed the device.
        F.Close()
        F = 接続(Nothing)
        Assert.Contains("カメレオンＵＳＢ吸い出し機を使用出来ます。", ログ(F))
    End Sub

    <Fact>
    Sub ROM情報取得はデータベースの記録を表示しコンボを選ぶ()
        Dim F As Form1 = 接続(ROMイメージ("SAMPLE SRAM"))
        F.Button_GBA_ROM情報取得.PerformClick()
        Assert.Equal({"SAMPLE SRAM", "サンプル SRAM", "32Mbit", "SRAM/FRAM", "256Kbit", "V1.0"},
                     {F.Label_ROM_TITLE.Text, F.Label_DB_TITLE.Text, F.Label_ROM_SIZE.Text, F.Label_RAM_TYPE.Text, F.Label_RAM_SIZE.Text, F.Label_VER.Text})
        ' The combos must follow the record: index 1 for ROM size and index 3 for RAM type and
        ' size.
        Assert.Equal(1, F.ComboBox_ROM_SIZE.SelectedIndex)
        Assert.Equal(3, F.ComboBox_RAM_SIZE_TYPE.SelectedIndex)
        Assert.Contains("ROM情報取得OK", ログ(F))
        Assert.False(F.Button_GBA_ROM情報取得.Enabled)
        Assert.True(F.GroupBox_GBA_ROM吸い出し.Enabled)
    End Sub

    <Fact>
    Sub データベースに無いタイトルは手動選択()
        Dim F As Form1 = 接続(ROMイメージ("SAMPLE SRAM"))
        F.Button_GBA_ROM情報取得.PerformClick()
        F.Button_GBA_カートリッジ交換.PerformClick()
        ' Replaces the cartridge file behind CUSB_CART; the stub reloads on its next write once
        ' the file's time or length changes.
        File.WriteAllBytes(Environment.GetEnvironmentVariable("CUSB_CART"), ROMイメージ("UNKNOWN"))
        F.Button_GBA_ROM情報取得.PerformClick()
        Assert.Equal({"UNKNOWN", "(データベース未登録)"}, {F.Label_ROM_TITLE.Text, F.Label_DB_TITLE.Text})
        ' An unknown title leaves both combos at index 0, so dumping then asks for a ROM size.
        Assert.Equal(0, F.ComboBox_ROM_SIZE.SelectedIndex)
        Assert.Equal(0, F.ComboBox_RAM_SIZE_TYPE.SelectedIndex)
        Assert.Contains("データベース未登録です。", ログ(F))
        F.Button_GBA_ROM吸い出し.PerformClick()
        Assert.Equal("ROMサイズを選択してください。", ログ(F).Last(Function(L) L <> ""))
    End Sub

    <Fact>
    Sub カートリッジが無いとロゴが合わず認識エラー()
        Dim F As Form1 = 接続(Nothing)
        F.Button_GBA_ROM情報取得.PerformClick()
        ' Without a cartridge image the header cannot be recognised, so the title stays "-" and
        ' the info button stays enabled for a retry.
        Assert.Contains("カートリッジ認識エラー", ログ(F))
        Assert.True(F.Button_GBA_ROM情報取得.Enabled)
        Assert.Equal("-", F.Label_ROM_TITLE.Text)
    End Sub

    <Fact>
    Sub 吸い出しはCRC32不一致を聞いてから保存する()
        Dim ROM As Byte() = ROMイメージ("SAMPLE SRAM")
        Dim F As Form1 = 接続(ROM)
        F.Button_GBA_ROM情報取得.PerformClick()
        Dim 保存先 As String = Path.Combine(一時フォルダ(), "rom.gba")
        Using 応答 As New ダイアログ応答(保存先)
            F.Button_GBA_ROM吸い出し.PerformClick()
            ' The mismatch prompt comes first and the save dialog second, its text ending with the
            ' ROM header title.
            Assert.Equal("CRC32不一致", 応答.表示(0).Split(":"c)(0))
            Assert.EndsWith(":SAMPLE SRAM", 応答.表示(1))
        End Using
        Assert.Equal(ROM, File.ReadAllBytes(保存先))
        Assert.Equal(CRC計算(ROM, 0, ROM.Length - 1), F.Label_ROM_R_CRC.Text)
        Assert.Contains("ROM：吸い出し状況 [データベースCRC32と不一致 CL:" & F.Label_ROM_R_CRC.Text & " DB:00000000]", ログ(F))

        ' With ROM_TITLE_TF off, the suggested name ends with the database title instead.
        GBA吸い出し2_カメレオン.My.Settings.ROM_TITLE_TF = False
        Using 応答 As New ダイアログ応答(保存先 & "2")
            F.Button_GBA_ROM吸い出し.PerformClick()
            Assert.EndsWith(":サンプル SRAM", 応答.表示(1))
        End Using
    End Sub

    <Fact>
    Sub カートリッジ交換は手順を表示し表示を戻す()
        Dim F As Form1 = 接続(ROMイメージ("SAMPLE SRAM"))
        F.Button_GBA_ROM情報取得.PerformClick()
        F.CheckBox_GBA_DUMP.Checked = True
        F.Button_GBA_カートリッジ交換.PerformClick()
        Assert.Contains("６.「ROM情報取得」をクリックします。", ログ(F))
        ' The swap resets both titles to "-" and both combos to 0 and clears the dump checkbox.
        Assert.Equal({"-", "-", 0, 0}, {F.Label_ROM_TITLE.Text, F.Label_DB_TITLE.Text, F.ComboBox_ROM_SIZE.SelectedIndex, F.ComboBox_RAM_SIZE_TYPE.SelectedIndex})
        Assert.False(F.CheckBox_GBA_DUMP.Checked)
        Assert.True(F.Button_GBA_ROM情報取得.Enabled)
        Assert.False(F.GroupBox_GBA_ROM吸い出し.Enabled)
    End Sub

    <Fact>
    Sub デバッグ窓のROM読込はダンプを表示しデータ保存する()
        Dim ROM As Byte() = ROMイメージ("SAMPLE SRAM")
        Dim F As Form1 = 接続(ROM)
        Dim 窓 As ROM読込 = GBA吸い出し2_カメレオン.My.MyProject.Forms.ROM読込
        窓.Show()
        窓.TextBox_ROM_ADDR.Text = "A0"
        窓.TextBox_ROM_SIZE.Text = "20"
        窓.CheckBox_ダンプ表示.Checked = True
        窓.Button_ROM読込.PerformClick()
        窓.Close()
        Assert.Equal(ROM.Skip(&HA0).Take(&H20), ReadData)
        ' The first row is labelled 000000 although the read began at &HA0. Its first 45
        ' characters are the 9-character prefix plus 12 three-character hex cells.
        Assert.Equal("000000 : 53 41 4D 50 4C 45 20 53 52 41 4D 00 ", ログ(F)(ログ(F).Count - 4).Substring(0, 45))
        Assert.Equal("ROM読込完了", ログ(F)(ログ(F).Count - 2))
        'データ保存は最後に読んだデータ
        Dim 保存先 As String = Path.Combine(一時フォルダ(), "data.bin")
        Using New ダイアログ応答(保存先)
            ' データ保存 writes the last ReadData, here the 32 bytes read from &HA0.
            F.デバッグ_データ保存.PerformClick()
        End Using
        Assert.Equal(ROM.Skip(&HA0).Take(&H20), File.ReadAllBytes(保存先))
    End Sub
End Class
