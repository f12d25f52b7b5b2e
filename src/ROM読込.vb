''' <summary>
''' Windows form handlers that read ROM, SRAM and FLASH contents, write a loaded file to RAM, and
''' select a FLASH bank, using values typed in hexadecimal. Each read clears the log list if
''' requested, calls a device routine that fills the shared ReadData buffer, shows a CRC of that
''' buffer, and logs a message. The RAM write instead loads a file into the shared WriteData buffer
''' before sending it. READ_1BYTE builds a small command packet and reads 256 bytes back into
''' ReadData.
''' </summary>
Public Class ROM読込
    Private Sub Button_ROM読込_Click(sender As Object, e As EventArgs) Handles Button_ROM読込.Click
        Dim ADDR As Integer
        Dim SIZE As Integer


        ' The "&H" prefix makes CInt parse the text as hexadecimal, so "8000" becomes 32768; text
        ' that is not valid hex makes CInt throw.
        ADDR = CInt("&H" + TextBox_ROM_ADDR.Text)
        SIZE = CInt("&H" + TextBox_ROM_SIZE.Text)
        If (CheckBox_CL.Checked = True) Then
            Form1.ListView1.Items.Clear()
        End If
        GBA_ROM_READ8000(ADDR, SIZE)
        ' The CRC covers all of ReadData as the read routine left it, which can differ from SIZE.
        Label_ROM_CRC.Text = CRC計算(ReadData, 0, ReadData.Length - 1)

        If (CheckBox_ダンプ表示.Checked = True) Then
            ダンプ表示2(0, SIZE)
        End If

        LIST_MSG("ROM読込完了")
        LIST_MSG("")

    End Sub

    Private Sub Button_SRAM読込_Click(sender As Object, e As EventArgs) Handles Button_SRAM読込.Click
        Dim ADDR As Integer
        Dim SIZE As Integer
        Dim CNT1 As Integer
        Dim CNT2 As Integer


        ADDR = CInt("&H" + TextBox_SRAM_ADDR.Text)
        SIZE = CInt("&H" + TextBox_SRAM_SIZE.Text)

        CNT1 = CInt("&H" + TextBox_R_RAM_CNT1.Text)
        CNT2 = CInt("&H" + TextBox_R_RAM_CNT2.Text)


        If (CheckBox_CL.Checked = True) Then
            Form1.ListView1.Items.Clear()
        End If

        READ_1BYTE(ADDR, CNT1, CNT2)
        Label_RAM_CRC.Text = CRC計算(ReadData, 0, ReadData.Length - 1)
        LIST_MSG("RAM読込完了")
        LIST_MSG("")


    End Sub

    Private Sub Button_RAM書込_Click(sender As Object, e As EventArgs) Handles Button_RAM書込.Click


        Dim ADDR As Integer
        Dim SIZE As Integer
        Dim CNT1 As Integer
        Dim CNT2 As Integer


        ADDR = CInt("&H" + TextBox_RAM_W_ADDR.Text)
        SIZE = CInt("&H" + TextBox_RAM_W_SIZE.Text)
        CNT1 = CInt("&H" + TextBox_W_RAM_CNT1.Text)
        CNT2 = CInt("&H" + TextBox_W_RAM_CNT2.Text)

        If (ファイルを開く("") = True) Then
            ' Trims or zero-pads the loaded data to exactly SIZE bytes, so the CRC and the write
            ' both see SIZE bytes.
            ReDim Preserve WriteData(SIZE - 1)
            Label_RAM_W_CRC.Text = CRC計算(WriteData, 0, WriteData.Length - 1)
            LIST_MSG("セーブデータ：書込開始")

            GBA_SRAM書込み256(ADDR, SIZE, CNT1, CNT2)
            LIST_MSG("RAM読込完了")
            LIST_MSG("")

        End If

    End Sub

    Private Sub Button_FLASH読込_Click(sender As Object, e As EventArgs) Handles Button_FLASH読込.Click
        Dim ADDR As Integer
        Dim SIZE As Integer
        Dim CNT1 As Integer
        Dim CNT2 As Integer

        ADDR = CInt("&H" + TextBox_FL_ADDR.Text)
        SIZE = CInt("&H" + TextBox_FL_SIZE.Text)
        CNT1 = CInt("&H" + TextBox_FL_CNT1.Text)
        CNT2 = CInt("&H" + TextBox_FL_CNT2.Text)

        If (CheckBox_CL.Checked = True) Then
            Form1.ListView1.Items.Clear()
        End If
        GBA_FLASH512_READ8000(ADDR, SIZE)
        Label_FL_CRC.Text = CRC計算(ReadData, 0, ReadData.Length - 1)

        LIST_MSG("FL読込完了")
        LIST_MSG("")

        If (CheckBox_ダンプ表示.Checked = True) Then
            ダンプ表示2(0, SIZE)
        End If

    End Sub

    Private Sub Button_BANK_Click(sender As Object, e As EventArgs) Handles Button_BANK.Click
        Dim BANK As Integer
        ' The bank is entered in hex but logged in decimal, so input "A" logs "BANK No 10".
        BANK = CInt("&H" + TextBox_BANK_NO.Text)
        GBA_FLASH_BANK(BANK)
        LIST_MSG("BANK No " + CStr(BANK))
        LIST_MSG("")

    End Sub

    Public Sub READ_1BYTE(ByVal ADDR As Integer, ByVal CNT1 As Integer, ByVal CNT2 As Integer)
        Dim CMDBuf(64) As Byte

        ' Replaces the shared ReadData with a fresh, zero-filled 256-byte array.
        ReDim ReadData(255)

        カメレオン入出力ポート設定(&HFE)
        カメレオン制御ポート設定(CNT1)

        ' The packet is a sequence of tag byte and value byte pairs. The address is sent low byte
        ' first, and only its low 16 bits are sent: &H1234 goes out as &H34, then &H12.
        CMDBuf(0) = &H31
        CMDBuf(1) = ADDR And &HFF
        CMDBuf(2) = &H32
        CMDBuf(3) = (ADDR >> 8) And &HFF

        CMDBuf(4) = &H34
        CMDBuf(5) = &H0

        CMDBuf(6) = &H87
        CMDBuf(7) = &H33
        CMDBuf(8) = CNT1
        CMDBuf(9) = &H40
        CMDBuf(10) = &H33
        CMDBuf(11) = CNT2

        カメレオンコマンド書込(CMDBuf, 12)
        カメレオンデータ読取(ReadData, 256)

        ' Only the first of the 256 bytes read is logged.
        LIST_MSG("ADDR:" + Hex(ADDR) + " " + Hex(ReadData(0)))


        LIST_MSG("")


    End Sub

End Class
