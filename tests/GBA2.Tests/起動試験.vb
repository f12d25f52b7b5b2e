''' <summary>
''' Starts the program's default Form1 and checks its startup log and combo boxes, its refusal to
''' start beside a process with the same name, that settings persist through the settings dialog,
''' the instructions window, and log clearing. xUnit disposes each test's instance, and Dispose
''' closes the shared default form, so the next test's 起動 gets a new one.
''' </summary>
Public Class 起動試験
    Implements IDisposable

    Sub Dispose() Implements IDisposable.Dispose
        GBA吸い出し2_カメレオン.My.MyProject.Forms.Form1.Close()
    End Sub

    <Fact>
    Sub 起動すると初期1のスイッチ設定とコンボ()
        Dim F As Form1 = 起動()
        Assert.Equal({"■スイッチ設定 [初期1 カメレオンUSB接続前]", "切り替えスイッチ　　　　：GBA側", "電源／ダイオードスイッチ：②電源OFF", ""}, ログ(F))
        Assert.Equal(Color.Blue, F.ListView1.Items(0).ForeColor)
        Assert.NotEqual(Color.Blue, F.ListView1.Items(1).ForeColor)
        Assert.Equal("選択してください", F.ComboBox_ROM_SIZE.Text)
        Assert.Equal(5, F.ComboBox_ROM_SIZE.Items.Count)
        Assert.Equal("選択してください", F.ComboBox_RAM_SIZE_TYPE.Text)
        Assert.Equal(6, F.ComboBox_RAM_SIZE_TYPE.Items.Count)
    End Sub

    <Fact>
    Sub 同じ名前のプロセスがあると起動しない()
        Dim 複製 As String = Path.Combine(一時フォルダ(), Process.GetCurrentProcess.ProcessName)
        ' Copying /bin/sleep under the current process name and running it for 60 seconds makes a
        ' second process with that name exist while Form1 starts.
        File.Copy("/bin/sleep", 複製)
        Using P As Process = Process.Start(複製, "60"), 応答 As New ダイアログ応答(Sub(D) D.DialogResult = DialogResult.OK)
            Try
                Dim F As Form1 = 起動()
                ' Only the title before ':' is compared. After that dialog is answered with OK,
                ' the form stays hidden and its ROM size list stays empty.
                Assert.Equal({"SFメモリ書換"}, 応答.表示.Select(Function(S) S.Split(":"c)(0)))
                Assert.False(F.Visible)
                Assert.Empty(F.ComboBox_ROM_SIZE.Items)
            Finally
                P.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub 設定は保存され再起動後も残る()
        Dim F As Form1 = 接続(ROMイメージ("SAMPLE SRAM"))
        ' The stored value read here is compared with the ROM title option the dialog showed when
        ' it opened.
        Dim 既定 As Boolean = GBA吸い出し2_カメレオン.My.Settings.ROM_TITLE_TF
        Dim 表示 As Boolean
        Using New ダイアログ応答(Sub(D)
                                 Dim 設定 As 保存設定 = CType(D, 保存設定)
                                 表示 = 設定.RadioButton_ROM_TITLE.Checked
                                 設定.RadioButton_DB_TITLE.Checked = True
                                 設定.RadioButton_MSG_OFF.Checked = True
                                 設定.Close()
                             End Sub)
            F.オプション_設定.PerformClick()
        End Using
        Assert.Equal(既定, 表示)
        ' Save and then Reload show that the choices were stored and not only held in memory; the
        ' Reset afterwards restores the defaults for the other tests.
        GBA吸い出し2_カメレオン.My.Settings.Save()
        GBA吸い出し2_カメレオン.My.Settings.Reload()
        Assert.False(GBA吸い出し2_カメレオン.My.Settings.ROM_TITLE_TF)
        Assert.True(GBA吸い出し2_カメレオン.My.Settings.DB_TITLE_TF)
        Assert.False(GBA吸い出し2_カメレオン.My.Settings.MSG_ON_TF)
        Assert.True(GBA吸い出し2_カメレオン.My.Settings.MSG_OFF_TF)
        GBA吸い出し2_カメレオン.My.Settings.Reset()
    End Sub

    <Fact>
    Sub 操作手順の窓が開く()
        Dim F As Form1 = 起動()
        F.操作手順ToolStripMenuItem.PerformClick()
        Dim 窓 As 操作手順 = GBA吸い出し2_カメレオン.My.MyProject.Forms.操作手順
        Assert.True(窓.Visible)
        Assert.True(窓.TextBox1.ReadOnly)
        Assert.Contains("６.「ROM情報取得」をクリックします。", 窓.TextBox1.Text)
        窓.Close()
    End Sub

    <Fact>
    Sub ログクリアでログが空()
        Dim F As Form1 = 起動()
        F.ログクリアToolStripMenuItem.PerformClick()
        Assert.Empty(F.ListView1.Items)
    End Sub
End Class
