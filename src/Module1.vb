''' <summary>
''' Drives a USB cartridge reader for Game Boy Advance carts. Each routine builds a stream of bus
''' commands, sends it with DLL_USB_WRITE over CUSB_HANDLE and, for reads, collects one reply byte
''' per sample command with DLL_USB_READ. Pairs &amp;H31, &amp;H32 and &amp;H34 set the address low,
''' address high and top byte, and the top byte also carries RAM write data. &amp;H33 sets the
''' active-low control lines and &amp;H30 sets pin direction. Reads land in the shared ReadData and
''' writes take bytes from WriteData, with transfers chunked so Form1's progress bar and log keep
''' updating.
''' </summary>
Module Module1
#Region "グローバル変数"
    ''' <summary>
    ''' Every read routine replaces this through ReDim or reassignment, so anything needed from one
    ''' read must be copied before the next; ダンプ表示2 and ROGO_SUM read it directly.
    ''' </summary>
    Public ReadData() As Byte
    ''' <summary>
    ''' The SRAM, FLASH and EEPROM write routines index this from 0 (or START) up to their SIZE, so
    ''' it must be at least that long; ファイルを開く replaces it.
    ''' </summary>
    Public WriteData() As Byte
    Public オープンＳＷ As Integer
    Public CUSB_HANDLE As Integer
    Dim 表示１６進文字列(255) As String
    Dim 表示文字列(255) As String
#End Region

#Region "ログ表示"
    ''' <summary>
    ''' LIST_COLOR and 最終行削除 act on whatever item is last, so they touch this line only if nothing
    ''' else was added in between; on an empty list both index -1 and throw.
    ''' </summary>
    Public Sub LIST_MSG(ByVal MSG As String)
        Form1.ListView1.Items.Add(MSG)
        Form1.ListView1.EnsureVisible(Form1.ListView1.Items.Count - 1)
    End Sub

    '最終行の色
    Public Sub LIST_COLOR(ByVal COLOR As Color)
        Form1.ListView1.Items(Form1.ListView1.Items.Count - 1).ForeColor = COLOR
    End Sub

    Public Sub 最終行削除()
        Form1.ListView1.Items.RemoveAt(Form1.ListView1.Items.Count - 1)
    End Sub
#End Region

#Region "ダンプ表示"
    Public Sub 表示１６進文字列テーブル初期設定()
        ' Gives two-digit uppercase hex for each byte value, so 10 gives "0A".
        For i = 0 To 255
            表示１６進文字列(i) = Hex(i).PadLeft(2, "0"c)
        Next
    End Sub

    Public Sub 表示文字列テーブル初期設定()
        For i = 0 To 255
            If i >= &H20 AndAlso i <= &H7E Then
                表示文字列(i) = ChrW(i)
            Else
                表示文字列(i) = "."
            End If
        Next
    End Sub

    '１６バイト１行 : アドレス １６進 文字
    Public Sub ダンプ表示2(ByVal ADDR As Integer, ByVal SIZE As Integer)
        Form1.ListView1.BeginUpdate()
        ' ADDR is both the printed address and the index into ReadData. With ADDR 0 and SIZE &H14
        ' there are rows at 0 and &H10, and the second row stops at Math.Min(&H1F, &H13), so it
        ' holds 4 bytes.
        For 行 = ADDR To ADDR + SIZE - 1 Step 16
            Dim 行HEX As String = ""
            Dim 文字 As String = ""
            For i = 行 To Math.Min(行 + 15, ADDR + SIZE - 1)
                行HEX &= 表示１６進文字列(ReadData(i)) & " "
                文字 &= 表示文字列(ReadData(i))
            Next
            ' A full row has 16 "XX " cells, 48 characters, so padding shorter rows to 48 keeps
            ' the character column aligned.
            LIST_MSG(Hex(行).PadLeft(6, "0"c) & " : " & 行HEX.PadRight(48) & ": " & 文字)
        Next
        Form1.ListView1.EndUpdate()
    End Sub
#End Region

#Region "CRC32"
    ''' <summary>
    ''' Computes reflected CRC-32 (polynomial &amp;HEDB88320, start and final XOR all ones) over
    ''' DATA(START) through DATA(LAST) inclusive and returns eight uppercase hex digits. The table
    ''' is rebuilt on each call. If START is greater than LAST, the result is "00000000".
    ''' </summary>
    Public Function CRC計算(ByVal DATA As Byte(), ByVal START As Integer, ByVal LAST As Integer) As String
        Dim テーブル(255) As UInteger
        For i = 0 To 255
            Dim C As UInteger = CUInt(i)
            For j = 1 To 8
                If (C And 1UI) = 1UI Then C = (C >> 1) Xor &HEDB88320UI Else C = C >> 1
            Next
            テーブル(i) = C
        Next
        Dim CRC As UInteger = &HFFFFFFFFUI
        For i = START To LAST
            CRC = テーブル((CRC Xor DATA(i)) And &HFFUI) Xor (CRC >> 8)
        Next
        Return Hex(CRC Xor &HFFFFFFFFUI).PadLeft(8, "0"c)
    End Function
#End Region

#Region "ヘッダー"
    '0 までの文字・右側の空白削除
    Public Function GBA_TITLE(ByVal DATA As Byte(), ByVal ADDR As Integer, ByVal LEN As Integer) As String
        Dim TITLE As String = ""
        ' Stops at the first zero byte, then RTrim cuts trailing spaces. ChrW maps bytes above
        ' &H7F to the code point of the same number.
        For i = ADDR To ADDR + LEN - 1
            If DATA(i) = 0 Then Exit For
            TITLE &= ChrW(DATA(i))
        Next
        Return RTrim(TITLE)
    End Function

    'ロゴ &H04～&H9F の合計
    Public Function ROGO_SUM() As Integer
        Dim SUM As Integer = 0
        ' Sums the 156 bytes at &H04 through &H9F, so ReadData must hold at least &HA0 bytes; the
        ' largest sum, 156 × 255 = 39780, fits in Integer.
        For i = &H4 To &H9F
            SUM += ReadData(i)
        Next
        Return SUM
    End Function
#End Region

#Region "ファイル"
    Public Sub ファイル保存(ByVal DATA As Byte(), ByVal NAME As String, ByVal FILTER As String)
        Form1.SaveFileDialog1.FileName = NAME
        Form1.SaveFileDialog1.Filter = FILTER
        If Form1.SaveFileDialog1.ShowDialog(Form1) = DialogResult.OK Then
            IO.File.WriteAllBytes(Form1.SaveFileDialog1.FileName, DATA)
        End If
    End Sub

    Public Function ファイルを開く(ByVal FILTER As String) As Boolean
        Using ofd As New OpenFileDialog
            ofd.Filter = FILTER
            ' On cancel WriteData keeps its old contents and False is returned; a read error from
            ' ReadAllBytes propagates.
            If ofd.ShowDialog(Form1) <> DialogResult.OK Then Return False
            WriteData = IO.File.ReadAllBytes(ofd.FileName)
        End Using
        Return True
    End Function
#End Region

#Region "カメレオンＵＳＢ"
    Public Sub カメレオンコマンド書込(ByVal BUF As Byte(), ByVal LEN As Integer)
        DLL_USB_WRITE(CUSB_HANDLE, BUF, LEN)
    End Sub

    Public Sub カメレオンデータ読取(ByVal BUF As Byte(), ByVal LEN As Integer)
        DLL_USB_READ(CUSB_HANDLE, BUF, LEN)
    End Sub

    '1 = 出力
    Public Sub カメレオン入出力ポート設定(ByVal PIO As Integer)
        カメレオンコマンド書込({&H30, CByte(PIO)}, 2)
    End Sub

    'bit3 /WR bit2 /RD bit1 /CS bit0 /CS2
    Public Sub カメレオン制御ポート設定(ByVal CNT As Integer)
        カメレオンコマンド書込({&H33, CByte(CNT)}, 2)
    End Sub

    'RAMバス １バイト書込
    Public Sub One_Command(ByVal ADDR As Integer, ByVal DATA As Integer, ByVal CNT1 As Integer, ByVal CNT2 As Integer)
        カメレオンコマンド書込(書込コマンド(ADDR, DATA, CNT1, CNT2), 10)
    End Sub

    Function 書込コマンド(ByVal ADDR As Integer, ByVal DATA As Integer, ByVal CNT1 As Integer, ByVal CNT2 As Integer) As Byte()
        ' Builds one RAM bus write: address low, address high (only 16 bits), DATA on the top
        ' byte, then CNT1 and CNT2. Callers pass 6 (0110, /WR and /CS2 low) then 14 (1110, /WR
        ' raised), which ends the pulse. ADDR &H5555 with DATA &HAA gives &H31 &H55 &H32 &H55 &H34
        ' &HAA &H33 &H6 &H33 &HE. CByte throws OverflowException when DATA is outside 0 to 255.
        Return {&H31, CByte(ADDR And &HFF), &H32, CByte((ADDR >> 8) And &HFF), &H34, CByte(DATA), &H33, CByte(CNT1), &H33, CByte(CNT2)}
    End Function

    ''' <summary>
    ''' &amp;HFF sets every data pin to output and &amp;HF leaves all four control lines high, so
    ''' none is active.
    ''' </summary>
    Public Sub カメレオン初期設定()
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HF)
    End Sub

    'カートリッジ交換中はバス開放
    Public Sub カセット交換ポート設定()
        カメレオン入出力ポート設定(0)
        カメレオン制御ポート設定(&HF)
    End Sub

    Sub 進行表示(ByVal VALUE As Integer, ByVal SIZE As Integer)
        ' Maximum is set before Value because a Value above the current Maximum throws. DoEvents
        ' also lets queued UI events run in the middle of a transfer.
        Form1.ProgressBar1.Maximum = SIZE
        Form1.ProgressBar1.Value = VALUE
        Application.DoEvents()
    End Sub
#End Region

#Region "ROM"
    'ワードアドレスを /CS で取込、/RD 毎に次のワード
    Public Sub GBA_ROM_READ8000(ByVal ADDR As Integer, ByVal SIZE As Integer)
        ReDim ReadData(SIZE - 1)
        ' Each &H8000-byte chunk is one write plus one read. The word address (byte address \ 2)
        ' goes out on three bytes and &HD (1101) lowers /CS to latch it. Per word, &H9 (1001)
        ' lowers /RD, &H41 and &H42 sample two bytes, and &HD raises /RD to step on; &HF releases
        ' the lines. A full chunk is 8 + 16384 × 6 + 2 = 98314 command bytes.
        For 位置 = 0 To SIZE - 1 Step &H8000
            Dim 長さ As Integer = Math.Min(&H8000, SIZE - 位置)
            ' Odd lengths round up to whole words: 長さ 5 gives 3 words and a 6-byte BUF, of which 5
            ' bytes are copied. An odd ADDR is rounded down to its word, so reading starts at ADDR
            ' - 1.
            Dim ワード数 As Integer = (長さ + 1) \ 2
            Dim WORD As Integer = (ADDR + 位置) \ 2
            Dim CMD As New List(Of Byte) From {&H31, CByte(WORD And &HFF), &H32, CByte((WORD >> 8) And &HFF), &H34, CByte((WORD >> 16) And &HFF), &H33, &HD}
            For i = 1 To ワード数
                CMD.AddRange({&H33, &H9, &H41, &H42, &H33, &HD})
            Next
            CMD.AddRange({&H33, &HF})
            Dim BUF(ワード数 * 2 - 1) As Byte
            カメレオンコマンド書込(CMD.ToArray, CMD.Count)
            カメレオンデータ読取(BUF, BUF.Length)
            Array.Copy(BUF, 0, ReadData, 位置, 長さ)
            進行表示(位置 + 長さ, SIZE)
        Next
    End Sub
#End Region

#Region "SRAM/FRAM"
    Public Sub GBA_SRAM_READ8000(ByVal ADDR As Integer, ByVal SIZE As Integer, ByVal CNT1 As Integer, ByVal CNT2 As Integer)
        ReDim ReadData(SIZE - 1)
        カメレオン入出力ポート設定(0)
        For 位置 = 0 To SIZE - 1 Step &H8000
            Dim 長さ As Integer = Math.Min(&H8000, SIZE - 位置)
            Dim CMD As New List(Of Byte)
            For i = ADDR + 位置 To ADDR + 位置 + 長さ - 1
                ' Each byte costs 9 command bytes: the 16-bit address, CNT1, an &H40 sample and
                ' CNT2; callers pass &HA (1010, /RD and /CS2 low) then &HF. Addresses wrap at
                ' &H10000, and a full chunk sends 294912 command bytes for 32768 replies.
                CMD.AddRange({&H31, CByte(i And &HFF), &H32, CByte((i >> 8) And &HFF), &H33, CByte(CNT1), &H40, &H33, CByte(CNT2)})
            Next
            Dim BUF(長さ - 1) As Byte
            カメレオンコマンド書込(CMD.ToArray, CMD.Count)
            カメレオンデータ読取(BUF, 長さ)
            Array.Copy(BUF, 0, ReadData, 位置, 長さ)
            進行表示(位置 + 長さ, SIZE)
        Next
    End Sub

    Public Sub GBA_SRAM書込み256(ByVal ADDR As Integer, ByVal SIZE As Integer, ByVal CNT1 As Integer, ByVal CNT2 As Integer)
        カメレオン入出力ポート設定(&HFF)
        ' Sends 256 bytes per transfer at 10 command bytes each, with no read-back.
        For 位置 = 0 To SIZE - 1 Step 256
            Dim CMD As New List(Of Byte)
            For i = 位置 To Math.Min(位置 + 255, SIZE - 1)
                CMD.AddRange(書込コマンド(ADDR + i, WriteData(i), CNT1, CNT2))
            Next
            カメレオンコマンド書込(CMD.ToArray, CMD.Count)
            進行表示(Math.Min(位置 + 256, SIZE), SIZE)
        Next
    End Sub
#End Region

#Region "FLASH"
    'AA@5555 55@2AAA cmd@5555
    Function FLASHコマンド(ByVal CMD As Integer) As Byte()
        Return 書込コマンド(&H5555, &HAA, 6, 14).Concat(書込コマンド(&H2AAA, &H55, 6, 14)).Concat(書込コマンド(&H5555, CMD, 6, 14)).ToArray
    End Function

    Sub FLASH命令(ByVal CMD As Integer)
        カメレオン入出力ポート設定(&HFF)
        カメレオンコマンド書込(FLASHコマンド(CMD), 30)
    End Sub

    'メーカーID デバイスID デバイス名
    Public Function GBA_FLASH_DEVICE() As String()
        ' &H90 enters ID mode, addresses 0 and 1 give the maker and device IDs, and &HF0 returns
        ' to read mode, leaving those 2 bytes in ReadData. IDs 32 and 1B form "32/1B"; an unlisted
        ' pair keeps "不明".
        FLASH命令(&H90)
        GBA_SRAM_READ8000(0, 2, &HA, &HF)
        FLASH命令(&HF0)
        Dim フラッシュメモリ As String() = {Hex(ReadData(0)).PadLeft(2, "0"c), Hex(ReadData(1)).PadLeft(2, "0"c), "不明"}
        Select Case フラッシュメモリ(0) & "/" & フラッシュメモリ(1)
            Case "32/1B" : フラッシュメモリ(2) = "Panasonic MN63F805MNP"
            Case "BF/D4" : フラッシュメモリ(2) = "SST 39VF512"
            Case "1F/3D" : フラッシュメモリ(2) = "Atmel AT29LV512"
            Case "C2/1C" : フラッシュメモリ(2) = "Macronix MX29L512"
            Case "62/13" : フラッシュメモリ(2) = "Sanyo LE26FV10N1TS"
            Case "C2/09" : フラッシュメモリ(2) = "Macronix MX29L010"
        End Select
        Return フラッシュメモリ
    End Function

    '1Mbit 64KByte バンク切替
    Public Sub GBA_FLASH_BANK(ByVal BANK As Integer)
        FLASH命令(&HB0)
        One_Command(0, BANK, 6, 14)
    End Sub

    Public Sub GBA_FLASH512_READ8000(ByVal ADDR As Integer, ByVal SIZE As Integer)
        GBA_SRAM_READ8000(ADDR, SIZE, &HA, &HF)
    End Sub

    Public Sub GBA_FLASH1M_READ8000(ByVal ADDR As Integer, ByVal SIZE As Integer)
        Dim DATA(SIZE - 1) As Byte
        ' Each bank read replaces ReadData, so that half is copied out first. With SIZE &H20000,
        ' bank 0 fills DATA(0..&HFFFF) and bank 1 fills DATA(&H10000..&H1FFFF), both from the same
        ' addresses. Bank 0 is reselected afterwards.
        For BANK = 0 To 1
            GBA_FLASH_BANK(BANK)
            GBA_FLASH512_READ8000(ADDR, SIZE \ 2)
            Array.Copy(ReadData, 0, DATA, BANK * (SIZE \ 2), SIZE \ 2)
        Next
        GBA_FLASH_BANK(0)
        ReadData = DATA
    End Sub

    'チップイレース
    Sub FLASH消去()
        ' Sends &H80 then &H10, each after its own unlock, then waits a fixed second with no
        ' status check.
        FLASH命令(&H80)
        FLASH命令(&H10)
        System.Threading.Thread.Sleep(1000)
    End Sub

    'WriteData(START～) を１バイトずつプログラム
    Sub FLASH書込み(ByVal ADDR As Integer, ByVal START As Integer, ByVal SIZE As Integer, ByVal 全体 As Integer)
        For 位置 = 0 To SIZE - 1 Step 128
            ' Each byte takes 41 command bytes (30-byte &HA0 unlock, 10-byte write, one &H87), so
            ' a full group of 128 is 5248. Pins are not set to output here, so a prior FLASH命令
            ' (from FLASH消去 or GBA_FLASH_BANK) must have done it.
            Dim CMD As New List(Of Byte)
            For i = 位置 To Math.Min(位置 + 127, SIZE - 1)
                CMD.AddRange(FLASHコマンド(&HA0))
                CMD.AddRange(書込コマンド(ADDR + i, WriteData(START + i), 6, 14))
                CMD.Add(&H87)
            Next
            カメレオンコマンド書込(CMD.ToArray, CMD.Count)
            進行表示(START + Math.Min(位置 + 128, SIZE), 全体)
        Next
    End Sub

    Public Sub GBA_FLASH512書込み128(ByVal ADDR As Integer, ByVal SIZE As Integer)
        ' Programming can only clear bits, so the chip is erased to &HFF first.
        FLASH消去()
        FLASH書込み(ADDR, 0, SIZE, SIZE)
    End Sub

    Public Sub GBA_FLASH1M書込み128(ByVal ADDR As Integer, ByVal SIZE As Integer)
        FLASH消去()
        For BANK = 0 To 1
            GBA_FLASH_BANK(BANK)
            ' Erases once for both banks, then bank 1 takes the second half of WriteData (START =
            ' SIZE \ 2) at the same addresses.
            FLASH書込み(ADDR, BANK * (SIZE \ 2), SIZE \ 2, SIZE)
        Next
        GBA_FLASH_BANK(0)
    End Sub
#End Region

#Region "EEPROM"
    'ROM ワードアドレス &HFFFF80 で /CS を下げる
    Function EEPコマンド() As List(Of Byte)
        Return New List(Of Byte) From {&H31, &H80, &H32, &HFF, &H34, &HFF, &H33, &HD}
    End Function

    '１ビット１回の /CS+/WR、上位ビットから
    Sub EEPビット(ByVal CMD As List(Of Byte), ByVal VALUE As Integer, ByVal ビット数 As Integer)
        ' Bits go out most significant first; each is put on AD0 by &H31 and clocked by &H5 (0101,
        ' /WR and /CS low) then &HD. Block 5 with 6 bits gives 000101.
        For i = ビット数 - 1 To 0 Step -1
            CMD.AddRange({&H31, CByte((VALUE >> i) And 1), &H33, &H5, &H33, &HD})
        Next
    End Sub

    Public Sub GBA_EEP_READ2(ByVal SIZE As Integer, ByVal MSG1 As String, ByVal MSG2 As String)
        LIST_MSG(MSG1) : Application.DoEvents()
        ' A 512-byte EEPROM has 64 blocks of 8 bytes and a 6-bit address; any other size uses 14
        ' bits, so &H2000 gives 1024 blocks.
        Dim アドレス長 As Integer = If(SIZE = &H200, 6, 14)
        Dim 転送 As New List(Of Byte())
        ' All transfers are built before any is sent, 8 blocks (64 bytes) each, so &H200 makes 8
        ' transfers and &H2000 makes 128.
        For 位置 = 0 To SIZE \ 8 - 1 Step 8
            Dim CMD As New List(Of Byte)
            For BLOCK = 位置 To Math.Min(位置 + 7, SIZE \ 8 - 1)
                '読込要求 1 1 addr 0
                CMD.AddRange(EEPコマンド)
                EEPビット(CMD, &H3, 2) : EEPビット(CMD, BLOCK, アドレス長) : EEPビット(CMD, 0, 1)
                CMD.AddRange({&H33, &HF})
                'ダミー4ビット + データ64ビット
                CMD.AddRange(EEPコマンド)
                For i = 1 To 68
                    ' Each bit is one /RD pulse (&H9 then &HD) with &H41 sampling AD0, giving one
                    ' reply byte per bit.
                    CMD.AddRange({&H33, &H9, &H41, &H33, &HD})
                Next
                CMD.AddRange({&H33, &HF})
            Next
            転送.Add(CMD.ToArray)
        Next
        If MSG2 <> "" Then LIST_MSG(MSG2) : Application.DoEvents()

        ReDim ReadData(SIZE - 1)
        For n = 0 To 転送.Count - 1
            Dim BUF(68 * 8 - 1) As Byte
            カメレオンコマンド書込(転送(n), 転送(n).Length)
            カメレオンデータ読取(BUF, BUF.Length)
            For i = 0 To 63
                If n * 64 + i >= SIZE Then Exit For
                ' Byte i comes from block i \ 8, after its 4 dummy bits, at bit (i Mod 8) × 8. For
                ' i = 10 that is 68 + 4 + 16 = 88. Only bit 0 of each reply is used.
                Dim 先頭 As Integer = (i \ 8) * 68 + 4 + (i Mod 8) * 8
                Dim DATA As Integer = 0
                For j = 0 To 7
                    DATA = (DATA << 1) Or (BUF(先頭 + j) And 1)
                Next
                ReadData(n * 64 + i) = CByte(DATA)
            Next
            進行表示(Math.Min((n + 1) * 64, SIZE), SIZE)
        Next
    End Sub

    Public Sub GBA_EEP_WRITE2(ByVal SIZE As Integer)
        Dim アドレス長 As Integer = If(SIZE = &H200, 6, 14)
        ' One transfer per block: prefix, bits 1 0, address, 64 data bits, a closing 0, /CS
        ' raised, then 500 &H87. A 6-bit block sends 8 + 73 × 6 + 2 + 500 = 948 bytes.
        For BLOCK = 0 To SIZE \ 8 - 1
            '書込要求 1 0 addr data64 0
            Dim CMD As List(Of Byte) = EEPコマンド()
            EEPビット(CMD, &H2, 2) : EEPビット(CMD, BLOCK, アドレス長)
            For i = 0 To 7
                EEPビット(CMD, WriteData(BLOCK * 8 + i), 8)
            Next
            EEPビット(CMD, 0, 1)
            CMD.AddRange({&H33, &HF})
            '10ms 待ち
            CMD.AddRange(Enumerable.Repeat(CByte(&H87), 500))
            カメレオンコマンド書込(CMD.ToArray, CMD.Count)
            進行表示((BLOCK + 1) * 8, SIZE)
        Next
    End Sub
#End Region

End Module
