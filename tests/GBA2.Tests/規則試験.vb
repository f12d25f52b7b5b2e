''' <summary>
''' Checks helper routines against fixed inputs: CRC32 over a byte range (the first case is the
''' standard check string "123456789"), title extraction that stops at a zero byte and trims
''' trailing spaces, the logo sum, and the hex dump written into Form1's log.
''' </summary>
Public Class 規則試験

    <Fact>
    Sub CRC計算は範囲のCRC32を8桁の大文字で()
        Assert.Equal("CBF43926", CRC計算(Text.Encoding.ASCII.GetBytes("x123456789y"), 1, 9))
        Assert.Equal("022BF964", CRC計算(Text.Encoding.ASCII.GetBytes("GBA3"), 0, 3))
    End Sub

    <Fact>
    Sub GBA_TITLEは0まで右の空白を除く()
        Dim DATA As Byte() = Text.Encoding.ASCII.GetBytes("..SAMPLE  " & ChrW(0) & "XY..")
        Assert.Equal("SAMPLE", GBA_TITLE(DATA, 2, 12))
        Assert.Equal("MPLE", GBA_TITLE(Text.Encoding.ASCII.GetBytes("SAMPLE   XY"), 2, 7))
    End Sub

    <Fact>
    Sub ROGO_SUMはロゴの範囲だけ()
        ReadData = ROMイメージ("SAMPLE SRAM")
        ' The logo bytes run from &H4 to &H9F, 156 in all: 39 × 124 + 117 × 123 = 19227 = &H4B1B,
        ' so bytes &H3 and &HA0 lie outside the sum and leave it unchanged.
        Assert.Equal(&H4B1B, ROGO_SUM())
        ReadData(&H3) = 1 : ReadData(&HA0) = 1
        Assert.Equal(&H4B1B, ROGO_SUM())
        ReadData(&H9F) += CByte(1)
        Assert.Equal(&H4B1C, ROGO_SUM())
    End Sub

    <Fact>
    Sub ダンプ表示2は16バイト1行()
        Dim F As Form1 = 起動()
        Try
            F.ログクリアToolStripMenuItem.PerformClick()
            ReadData = New Byte() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, &HFF, &H41, &H7E, &H7F}
            ダンプ表示2(0, 19)
            ' The dump puts 16 bytes on each line, and the short last line is padded so its ':'
            ' column lines up; &H7F and bytes below the printable range show as '.'.
            Assert.Equal({"000000 : 00 01 02 03 04 05 06 07 08 09 0A 0B 0C 0D 0E FF : ................",
                          "000010 : 41 7E 7F                                        : A~."}, ログ(F))
        Finally
            F.Close()
        End Try
    End Sub
End Class
