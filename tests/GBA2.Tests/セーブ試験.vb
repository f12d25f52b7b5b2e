''' <summary>
''' Runs the save-memory features end to end. Each test prepares a cartridge image and save data
''' through shared helpers, clicks buttons on Form1 or the ROM読込 window, and checks the written
''' files, CRC labels and log lines. The constructor turns MSG_ON_TF off and Dispose closes Form1
''' and resets settings. xUnit builds a new instance for every test, so each starts from defaults.
''' </summary>
Public Class セーブ試験
    Implements IDisposable

    Sub New()
        GBA吸い出し2_カメレオン.My.Settings.MSG_ON_TF = False
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        GBA吸い出し2_カメレオン.My.MyProject.Forms.Form1.Close()
        GBA吸い出し2_カメレオン.My.Settings.Reset()
    End Sub

    'データベースのタイトルで ROM情報取得 まで
    Function 取得(ByVal TITLE As String, ByVal SAV As Byte()) As Form1
        ' Runs cartridge info first, so the save type and size are chosen before any save button
        ' is pressed.
        Dim F As Form1 = 接続(ROMイメージ(TITLE), SAV)
        F.Button_GBA_ROM情報取得.PerformClick()
        Return F
    End Function

    ''' <summary>
    ''' SAMPLE EEP appears with both 512 and 8192 bytes, so the EEPROM size must come from the
    ''' cartridge rather than the title.
    ''' </summary>
    <Theory>
    <InlineData("SAMPLE SRAM", &H8000, "SRAM/FRAM 256Kbit ($8000)")>
    <InlineData("SAMPLE FL512", &H10000, "FLASH Panasonic MN63F805MNP 512Kbit ($10000)")>
    <InlineData("SAMPLE FL1M", &H20000, "FLASH Sanyo LE26FV10N1TS 1Mbit ($20000)")>
    <InlineData("SAMPLE EEP", &H200, "EEPROM 4Kbit ($200)")>
    <InlineData("SAMPLE EEP", &H2000, "EEPROM 64Kbit ($2000)")>
    Sub セーブ読込はカートリッジと同じファイルを保存する(ByVal TITLE As String, ByVal SIZE As Integer, ByVal 種類 As String)
        Dim SAV As Byte() = データ(SIZE, 3)
        Dim F As Form1 = 取得(TITLE, SAV)
        ' Only the 32 KB SRAM row turns on the dump, and the last assertion expects the &H7FF0
        ' dump row exactly when it is on.
        F.CheckBox_GBA_DUMP.Checked = (SIZE = &H8000)
        Dim 保存先 As String = Path.Combine(一時フォルダ(), "save.sav")
        Using New ダイアログ応答(保存先)
            F.Button_GBA_セーブ読込.PerformClick()
        End Using
        Assert.Equal(SAV, File.ReadAllBytes(保存先))
        Assert.Equal(CRC計算(SAV, 0, SIZE - 1), F.Label_RAM_R_CRC.Text)
        Assert.Contains("セーブデータ：" & 種類, ログ(F))
        Assert.Contains("セーブデータ：読込中(2回目)", ログ(F))
        Assert.Contains("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]", ログ(F))
        ' The expected row repeats ダンプ表示2's layout: "007FF0 : ", 16 hex bytes joined by spaces, "
        ' : ", then printable ASCII with other bytes as dots. The last hex cell's trailing space
        ' plus ": " yields the same " : ".
        Assert.Equal(SIZE = &H8000, ログ(F).Contains("007FF0 : " & String.Join(" ", SAV.Skip(&H7FF0).Select(Function(B) B.ToString("X2"))) & " : " & String.Concat(SAV.Skip(&H7FF0).Select(Function(B) If(B >= &H20 AndAlso B <= &H7E, ChrW(B), "."c)))))
    End Sub

    <Theory>
    <InlineData("SAMPLE SRAM", &H8000, 100)>
    <InlineData("SAMPLE FL512", &H10000, 70000)>
    <InlineData("SAMPLE FL1M", &H20000, &H20000)>
    <InlineData("SAMPLE EEP", &H200, &H200)>
    <InlineData("SAMPLE EEP", &H2000, 8000)>
    Sub セーブ書込は大きさを合わせて書き込む(ByVal TITLE As String, ByVal SIZE As Integer, ByVal 長さ As Integer)
        Dim F As Form1 = 取得(TITLE, データ(SIZE, 3))
        Dim 書込 As Byte() = データ(長さ, 5)
        Dim ファイル As String = Path.Combine(一時フォルダ(), "in.sav")
        File.WriteAllBytes(ファイル, 書込)
        Using New ダイアログ応答(ファイル)
            F.Button_GBA_セーブ書込.PerformClick()
        End Using
        ' Input shorter than the save is padded with &HFF and longer input is cut. 100 bytes into
        ' &H8000 gets 32668 bytes of &HFF, 70000 into &H10000 keeps the first 65536, and 8000 into
        ' &H2000 gets 192.
        Dim 期待 As Byte() = 書込.Concat(Enumerable.Repeat(CByte(&HFF), Math.Max(0, SIZE - 長さ))).Take(SIZE).ToArray
        Assert.Equal(期待, File.ReadAllBytes(SAVファイル()))
        Assert.Equal(CRC計算(期待, 0, SIZE - 1), F.Label_RAM_W_CRC.Text)
        Assert.Contains("セーブデータ：書込状況 [書込OK CRC32一致]", ログ(F))
    End Sub

    <Theory>
    <InlineData(&H200, "4Kbit", 1)>
    <InlineData(&H2000, "64Kbit", 2)>
    Sub ROM情報取得はEEPROMの大きさを読んで決める(ByVal SIZE As Integer, ByVal 表示 As String, ByVal 選択 As Integer)
        Dim F As Form1 = 取得("SAMPLE EEP", データ(SIZE, 3))
        Assert.Equal({"PJ RAM SIZE :", 表示, "EEPROM"}, {F.Label3.Text, F.Label_RAM_SIZE.Text, F.Label_RAM_TYPE.Text})
        Assert.Equal(選択, F.ComboBox_RAM_SIZE_TYPE.SelectedIndex)
        Assert.DoesNotContain(ログ(F), Function(L) L.Contains("判定中"))
    End Sub

    <Fact>
    Sub SRAMの読書はスイッチのメッセージを前後に出す()
        ' Switch prompts are on for this test only; the dialogs before and after the read are
        ' matched on the text before the first colon.
        GBA吸い出し2_カメレオン.My.Settings.MSG_ON_TF = True
        Dim F As Form1 = 取得("SAMPLE SRAM", データ(&H8000, 3))
        F.CheckBox_RAM_保存.Checked = False
        Using 応答 As New ダイアログ応答()
            F.Button_GBA_セーブ読込.PerformClick()
            Assert.Equal({"電源/ダイオードスイッチ", "電源/ダイオードスイッチ"}, 応答.表示.Select(Function(S) S.Split(":"c)(0)))
        End Using
    End Sub

    <Fact>
    Sub RAMの種類が無いと読み書きしない()
        Dim F As Form1 = 接続(ROMイメージ("UNKNOWN"), データ(&H8000, 3))
        F.Button_GBA_ROM情報取得.PerformClick()
        F.Button_GBA_セーブ読込.PerformClick()
        F.Button_GBA_セーブ書込.PerformClick()
        ' Both the read and the write button must refuse with the same message, and no read may
        ' start.
        Assert.Equal(2, ログ(F).Where(Function(L) L = "RAMのTYPE/SIZEを選択してください。").Count)
        Assert.DoesNotContain("セーブデータ：読込開始", ログ(F))
    End Sub

    <Fact>
    Sub 二回の読込が違うと読込NG()
        Dim F As Form1 = 取得("SAMPLE SRAM", データ(&H8000, 3))
        F.CheckBox_RAM_保存.Checked = False
        '１回目の読込の後で中身が変わる
        Dim 変更 As Boolean = False
        ' Swaps the save file once, at the first repaint after the first read pass reaches &H8000,
        ' so the second pass reads different bytes and the CRCs differ. The flag stops a repeat,
        ' and the assertion after the click proves the swap happened.
        AddHandler F.ProgressBar1.Invalidated, Sub()
                                                   If Not 変更 AndAlso ログ(F).Last = "セーブデータ：読込中(1回目)" AndAlso F.ProgressBar1.Value = &H8000 Then
                                                       File.WriteAllBytes(SAVファイル(), データ(&H8000, 4))
                                                       変更 = True
                                                   End If
                                               End Sub
        ' Clears earlier progress so the handler's &H8000 check can only match this read.
        F.ProgressBar1.Value = 0
        F.Button_GBA_セーブ読込.PerformClick()
        Assert.True(変更)
        Assert.Contains("セーブデータ：読込状況 [読込NG 1回目と2回目のCRC32不一致]", ログ(F))
    End Sub

    <Fact>
    Sub フラッシュデバイス読込は名前を引く()
        Dim F As Form1 = 接続(ROMイメージ("SAMPLE FL512"), データ(&H10000, 3))
        F.デバッグ_フラッシュデバイス読込.PerformClick()
        ' The last four log lines are maker, device, name and a blank line.
        Assert.Equal({"メーカーID : 32", "デバイスID : 1B", "デバイス名 : Panasonic MN63F805MNP", ""}, ログ(F).Skip(ログ(F).Count - 4))
        ' With a 32 KB save the stub treats the chip as SRAM, so the ID reads return plain save
        ' bytes and the name stays 不明.
        File.WriteAllBytes(SAVファイル(), データ(&H8000, 3))
        F.デバッグ_フラッシュデバイス読込.PerformClick()
        Assert.Equal({"メーカーID : 03", "デバイスID : 0A", "デバイス名 : 不明", ""}, ログ(F).Skip(ログ(F).Count - 4))
    End Sub

    <Fact>
    Sub デバッグ窓のFLASH読込とバンクとイレース()
        Dim SAV As Byte() = データ(&H20000, 3)
        Dim F As Form1 = 接続(ROMイメージ("SAMPLE FL1M"), SAV)
        Dim 窓 As ROM読込 = GBA吸い出し2_カメレオン.My.MyProject.Forms.ROM読込
        窓.Show()
        窓.TextBox_BANK_NO.Text = "1"
        窓.Button_BANK.PerformClick()
        窓.Button_FLASH読込.PerformClick()
        ' Bank 1 was selected, so the read from address 0 must equal save bytes &H10000 through
        ' &H100FF.
        Assert.Equal(SAV.Skip(&H10000).Take(&H100), ReadData)
        Assert.Equal(CRC計算(ReadData, 0, &HFF), 窓.Label_FL_CRC.Text)
        窓.Close()
        F.デバッグ_フラッシュイレース.PerformClick()
        Assert.All(File.ReadAllBytes(SAVファイル()), Sub(B) Assert.Equal(&HFF, B))
    End Sub

    <Fact>
    Sub デバッグ窓のRAM書込とRAM読込()
        Dim F As Form1 = 接続(ROMイメージ("SAMPLE SRAM"), データ(&H8000, 3))
        Dim 書込 As Byte() = データ(&H100, 9)
        Dim ファイル As String = Path.Combine(一時フォルダ(), "in.bin")
        File.WriteAllBytes(ファイル, 書込)
        Dim 窓 As ROM読込 = GBA吸い出し2_カメレオン.My.MyProject.Forms.ROM読込
        窓.Show()
        窓.TextBox_RAM_W_ADDR.Text = "100"
        Using New ダイアログ応答(ファイル)
            窓.Button_RAM書込.PerformClick()
        End Using
        窓.TextBox_SRAM_ADDR.Text = "1FF"
        窓.Button_SRAM読込.PerformClick()
        窓.Close()
        Assert.Equal(書込, File.ReadAllBytes(SAVファイル()).Skip(&H100).Take(&H100))
        ' &H1FF is the last of the 256 bytes written at &H100, so the logged value is 書込(&HFF).
        Assert.Contains("ADDR:1FF " & Hex(書込(&HFF)), ログ(F))
    End Sub
End Class
