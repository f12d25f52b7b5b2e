' カメレオンUSB の代わり: デバイスDLL・ファームウェア・スロットに挿したカートリッジを真似る。
' カートリッジは環境変数 CUSB_CART のファイル（無ければ作業フォルダの cartridge.gba）、
' セーブメモリはその横の .sav ファイル。自分ではデータを持たない。
Public Module CUSB

#Region "状態"
    ' セーブメモリの種類（.sav の長さで決まる）
    Private Const RAM_なし As Integer = 0
    Private Const RAM_EEPROM As Integer = 1
    Private Const RAM_SRAM As Integer = 2
    Private Const RAM_FLASH As Integer = 3

    Private オープン As Boolean

    ' ファイル（情報 = パス・有無・更新時刻・長さ）
    Private SAV_PATH, CART_情報, SAV_情報 As String
    Private ROM, SAV As Byte()
    Private RAM種類 As Integer
    Private 変更 As Boolean

    ' バス
    Private AD_LO, AD_HI, HI, CNT, ROM_ADDR As Integer
    Private EEP_SEL As Boolean
    Private 応答 As New List(Of Byte)

    ' FLASH（段階 0: AA@5555 待ち 1: 55@2AAA 待ち 2: コマンド待ち、次: A0 / B0 の後、消去: 80 の後）
    Private FL_MAKER, FL_DEVICE As Byte
    Private FL_段階, FL_次, FL_BANK As Integer
    Private FL_ID, FL_消去 As Boolean

    ' EEPROM
    Private EEP_ABIT, EEP_PTR As Integer
    Private EEP_IN As New List(Of Byte)
    Private EEP_OUT As Byte()
#End Region

#Region "DLL"
    Public Function DLL_USB_INIT(ByRef HANDLE As Integer, ByVal FW As Byte(), ByVal INFO As Byte()) As Integer
        If オープン Then Return 1
        オープン = True
        HANDLE = 1
        ファイル読込()
        AD_LO = 0 : AD_HI = 0 : HI = 0 : CNT = &HF : ROM_ADDR = 0
        応答.Clear()
        Return 0
    End Function

    Public Function DLL_USB_CLOSE(ByVal HANDLE As Integer) As Integer
        If Not オープン Then Return 1
        オープン = False
        Return 0
    End Function

    Public Function DLL_USB_WRITE(ByVal HANDLE As Integer, ByVal BUF As Byte(), ByVal LEN As Integer) As Integer
        If Not オープン Then Return 1

        ' ファイルが替わっていたら読み直す
        Dim CART As String = カート名()
        If ファイル情報(CART) <> CART_情報 OrElse ファイル情報(Path.ChangeExtension(CART, ".sav")) <> SAV_情報 Then
            ファイル読込()
        End If

        変更 = False
        Dim I As Integer = 0
        Do While I < LEN
            Dim CMD As Byte = BUF(I)
            Dim V As Integer = 0
            If CMD >= &H30 AndAlso CMD <= &H34 Then V = BUF(I + 1) : I += 1
            I += 1
            Select Case CMD
                Case &H31 : AD_LO = V
                Case &H32 : AD_HI = V
                Case &H34 : HI = V
                Case &H33 : 制御(V)
                Case &H40 : 応答.Add(D_READ())
                Case &H41 : 応答.Add(AD_LO_READ())
                Case &H42 : 応答.Add(ROM_READ(ROM_ADDR * 2 + 1))
            End Select
            ' &H30（方向）と &H87（待ち）は何もしない
        Loop

        ' セーブメモリを書き戻す
        If 変更 Then
            File.WriteAllBytes(SAV_PATH, SAV)
            SAV_情報 = ファイル情報(SAV_PATH)
        End If
        Return 0
    End Function

    Public Function DLL_USB_READ(ByVal HANDLE As Integer, ByVal BUF As Byte(), ByVal LEN As Integer) As Integer
        If Not オープン Then Return 1
        For I As Integer = 0 To LEN - 1
            If I < 応答.Count Then BUF(I) = 応答(I) Else BUF(I) = 0
        Next
        応答.Clear()
        Return 0
    End Function
#End Region

#Region "ファイル"
    Private Function カート名() As String
        Dim S As String = Environment.GetEnvironmentVariable("CUSB_CART")
        If String.IsNullOrEmpty(S) Then S = "cartridge.gba"
        Return S
    End Function

    Private Function ファイル情報(ByVal PATH As String) As String
        Dim FI As New FileInfo(PATH)
        If Not FI.Exists Then Return PATH & "|なし"
        Return PATH & "|" & FI.LastWriteTimeUtc.Ticks & "|" & FI.Length
    End Function

    Private Sub ファイル読込()
        Dim CART As String = カート名()
        SAV_PATH = Path.ChangeExtension(CART, ".sav")
        CART_情報 = ファイル情報(CART)
        SAV_情報 = ファイル情報(SAV_PATH)
        If File.Exists(CART) Then ROM = File.ReadAllBytes(CART) Else ROM = New Byte() {}
        If File.Exists(SAV_PATH) Then SAV = File.ReadAllBytes(SAV_PATH) Else SAV = New Byte() {}

        Select Case SAV.Length
            Case 512 : RAM種類 = RAM_EEPROM : EEP_ABIT = 6
            Case 8192 : RAM種類 = RAM_EEPROM : EEP_ABIT = 14
            Case 32768 : RAM種類 = RAM_SRAM
            Case 65536 : RAM種類 = RAM_FLASH : FL_MAKER = &H32 : FL_DEVICE = &H1B
            Case 131072 : RAM種類 = RAM_FLASH : FL_MAKER = &H62 : FL_DEVICE = &H13
            Case Else : RAM種類 = RAM_なし
        End Select

        ' チップの状態を初期化
        FL_段階 = 0 : FL_ID = False : FL_消去 = False : FL_次 = 0 : FL_BANK = 0
        EEP_SEL = False : EEP_IN.Clear() : EEP_OUT = New Byte() {} : EEP_PTR = 0
    End Sub
#End Region

#Region "バス"
    ' 制御線 bit3 /WR  bit2 /RD  bit1 /CS  bit0 /CS2（どれも 0 で有効）
    Private Sub 制御(ByVal NEW_CNT As Integer)
        Dim 下 As Integer = CNT And Not NEW_CNT    ' 1→0 になった線
        Dim 上 As Integer = NEW_CNT And Not CNT    ' 0→1 になった線
        CNT = NEW_CNT

        ' /CS 立下り: ROM アドレスをラッチ
        If (下 And 2) <> 0 Then
            ROM_ADDR = (HI << 16) Or (AD_HI << 8) Or AD_LO
            EEP_SEL = (RAM種類 = RAM_EEPROM AndAlso ROM_ADDR >= &HFFFF00)
            EEP_IN.Clear()
        End If

        ' /WR 立下り: RAM へ書込み、EEPROM へ 1 ビット
        If (下 And 8) <> 0 Then
            If (NEW_CNT And 1) = 0 Then RAM書込((AD_HI << 8) Or AD_LO, HI)
            If (NEW_CNT And 2) = 0 AndAlso EEP_SEL Then EEP_IN.Add(AD_LO And 1)
        End If

        ' /RD 立上り: 次のワード
        If (上 And 4) <> 0 AndAlso (NEW_CNT And 2) = 0 Then
            ROM_ADDR += 1
            If EEP_SEL Then EEP_PTR += 1
        End If

        ' /CS 立上り: EEPROM の要求を実行
        If (上 And 2) <> 0 Then
            If EEP_SEL Then EEPROM実行()
            EEP_SEL = False
        End If
    End Sub

    ' D0-D7: /CS2 と /RD が低いときの RAM 読出し
    Private Function D_READ() As Byte
        If (CNT And 5) = 0 Then Return RAM読込((AD_HI << 8) Or AD_LO)
        Return &HFF
    End Function

    ' AD0-AD7: EEPROM の出力ビット、または ROM ワードの下位バイト
    Private Function AD_LO_READ() As Byte
        If EEP_SEL Then
            If EEP_PTR < EEP_OUT.Length Then Return EEP_OUT(EEP_PTR)
            Return 0
        End If
        Return ROM_READ(ROM_ADDR * 2)
    End Function

    ' /CS と /RD が低いときの ROM バイト（イメージの外は &HFF）
    Private Function ROM_READ(ByVal I As Integer) As Byte
        If (CNT And 6) <> 0 OrElse I >= ROM.Length Then Return &HFF
        Return ROM(I)
    End Function
#End Region

#Region "SRAM / FLASH"
    Private Function RAM読込(ByVal ADDR As Integer) As Byte
        Select Case RAM種類
            Case RAM_SRAM
                Return SAV(ADDR And &H7FFF)
            Case RAM_FLASH
                If FL_ID AndAlso ADDR = 0 Then Return FL_MAKER
                If FL_ID AndAlso ADDR = 1 Then Return FL_DEVICE
                Return SAV(FL_BANK * &H10000 + ADDR)
        End Select
        Return &HFF
    End Function

    Private Sub RAM書込(ByVal ADDR As Integer, ByVal DATA As Byte)
        Select Case RAM種類
            Case RAM_SRAM
                SAV(ADDR And &H7FFF) = DATA
                変更 = True
            Case RAM_FLASH
                FLASH書込(ADDR, DATA)
        End Select
    End Sub

    ' FLASH のコマンド手順: AA@5555, 55@2AAA, cmd@5555
    Private Sub FLASH書込(ByVal ADDR As Integer, ByVal DATA As Byte)
        Dim BASE As Integer = FL_BANK * &H10000
        Dim 次 As Integer = FL_次
        FL_次 = 0
        If 次 = &HA0 Then
            ' A0 の次: 1 バイト書込み（ビットを落とすだけ）
            SAV(BASE + ADDR) = SAV(BASE + ADDR) And DATA
            変更 = True
            Return
        ElseIf 次 = &HB0 AndAlso ADDR = 0 Then
            ' B0 の次: bank@0000 でバンク切替
            FL_BANK = DATA And 1
            Return
        End If

        Select Case FL_段階
            Case 0
                If ADDR = &H5555 AndAlso DATA = &HAA Then FL_段階 = 1 : Return
            Case 1
                If ADDR = &H2AAA AndAlso DATA = &H55 Then FL_段階 = 2 : Return
            Case 2
                FL_段階 = 0
                If FL_消去 Then
                    FL_消去 = False
                    ' 10@5555 チップ消去、30@sector 4KB セクタ消去
                    If ADDR = &H5555 AndAlso DATA = &H10 Then 消去(0, SAV.Length) : Return
                    If DATA = &H30 Then 消去(BASE + (ADDR And &HF000), &H1000) : Return
                ElseIf ADDR = &H5555 Then
                    Select Case DATA
                        Case &H90 : FL_ID = True : Return
                        Case &HF0 : FL_ID = False : Return
                        Case &H80 : FL_消去 = True : Return
                        Case &HA0 : FL_次 = &HA0 : Return
                        Case &HB0
                            If SAV.Length = &H20000 Then FL_次 = &HB0 : Return
                    End Select
                End If
        End Select

        ' 手順に合わない書込み: 手順をやり直す（単独の F0 は読出しモードへ）
        FL_段階 = 0
        FL_消去 = False
        If DATA = &HF0 Then FL_ID = False
    End Sub

    Private Sub 消去(ByVal START As Integer, ByVal SIZE As Integer)
        For I As Integer = START To START + SIZE - 1
            SAV(I) = &HFF
        Next
        変更 = True
    End Sub
#End Region

#Region "EEPROM"
    ' 集めたビット START から N ビットを値にする（上位ビットが先）
    Private Function ビット値(ByVal START As Integer, ByVal N As Integer) As Integer
        Dim V As Integer = 0
        For I As Integer = START To START + N - 1
            V = (V << 1) Or EEP_IN(I)
        Next
        Return V
    End Function

    ' /CS 立上り: 1 1 addr = 読出し要求、1 0 addr data64 = 書込み要求
    Private Sub EEPROM実行()
        Dim A As Integer = EEP_ABIT
        Dim N As Integer = EEP_IN.Count
        If N < 2 + A OrElse EEP_IN(0) <> 1 Then Return
        Dim BLK As Integer = ビット値(2, A) And &H3FF

        If EEP_IN(1) = 1 Then
            ' ダミー 4 ビットの後に 8 バイト分 64 ビット
            EEP_OUT = New Byte(67) {}
            For I As Integer = 0 To 63
                EEP_OUT(4 + I) = (SAV(BLK * 8 + I \ 8) >> (7 - I Mod 8)) And 1
            Next
            EEP_PTR = 0
        ElseIf N >= 2 + A + 64 Then
            For I As Integer = 0 To 7
                SAV(BLK * 8 + I) = ビット値(2 + A + I * 8, 8)
            Next
            変更 = True
        End If
    End Sub
#End Region

End Module
