' 試験の共通: カートリッジのファイル、プログラムの起動、モーダルダイアログへの応答
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module 試験
#Region "カートリッジ"
    Function 一時フォルダ() As String
        ' A fresh GUID-named folder under the temp path gives each cartridge its own files, so one
        ' test's files are never mixed with another's.
        Dim DIR As String = Path.Combine(Path.GetTempPath(), "GBA2試験_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(DIR)
        Return DIR
    End Function

    '一様でない中身
    Function データ(ByVal SIZE As Integer, ByVal 種 As Integer) As Byte()
        Dim DATA(SIZE - 1) As Byte
        For i = 0 To SIZE - 1
            ' The i >> 9 term grows by one every 512 bytes, so the 512-byte blocks differ; for
            ' example i = 512 gives (3584 + 1) And &HFF = 1 instead of 0.
            DATA(i) = CByte((i * 7 + (i >> 9) + 種) And &HFF)
        Next
        Return DATA
    End Function

    'ロゴ合計 &H4B1B (124 が 39 個、123 が 117 個)、タイトル、版 0
    Function ROMイメージ(ByVal TITLE As String) As Byte()
        ' A 4 MiB (&H400000) image filled with seed 0, after which the logo, title and version
        ' bytes are overwritten.
        Dim ROM As Byte() = データ(&H400000, 0)
        For i = &H4 To &H9F
            ROM(i) = If(i < &H4 + 39, 124, 123)
        Next
        ' Zeroing all 12 title bytes first means a shorter title is followed by zero bytes, which
        ' GBA_TITLE stops at.
        Array.Clear(ROM, &HA0, 12)
        Text.Encoding.ASCII.GetBytes(TITLE).CopyTo(ROM, &HA0)
        ROM(&HBC) = 0
        Return ROM
    End Function

    'スロットに差す: CUSB_CART のファイルと横の .sav
    Function カートリッジ(ByVal ROM As Byte(), Optional ByVal SAV As Byte() = Nothing) As String
        Dim CART As String = Path.Combine(一時フォルダ(), "cartridge.gba")
        If ROM IsNot Nothing Then File.WriteAllBytes(CART, ROM)
        If SAV IsNot Nothing Then File.WriteAllBytes(Path.ChangeExtension(CART, ".sav"), SAV)
        ' The path goes into a process-wide environment variable that SAVファイル reads back, so each
        ' call replaces the slot's cartridge for every later step in the run.
        Environment.SetEnvironmentVariable("CUSB_CART", CART)
        Return CART
    End Function

    'スロットのカートリッジのセーブメモリ
    Function SAVファイル() As String
        Return Path.ChangeExtension(Environment.GetEnvironmentVariable("CUSB_CART"), ".sav")
    End Function
#End Region

#Region "起動"
    'プログラムの開始と同じ既定のインスタンス
    Function 起動() As Form1
        Dim F As Form1 = GBA吸い出し2_カメレオン.My.MyProject.Forms.Form1
        F.Show()
        ' Pending messages are processed once, so the events raised by Show have run before the
        ' caller inspects the form.
        Application.DoEvents()
        Return F
    End Function

    Function 接続(ByVal ROM As Byte(), Optional ByVal SAV As Byte() = Nothing) As Form1
        カートリッジ(ROM, SAV)
        Dim F As Form1 = 起動()
        ' カートリッジ runs first, so CUSB_CART already names the new files when the connect menu is
        ' clicked.
        F.カメレオン接続_Menu.PerformClick()
        Return F
    End Function

    Function ログ(ByVal F As Form1) As List(Of String)
        Return F.ListView1.Items.Cast(Of ListViewItem).Select(Function(L) L.Text).ToList
    End Function
#End Region

#Region "ダイアログ"
    'モーダルのダイアログが開くたびに、その題と最初の文字を記録して 応答 を呼ぶ
    Class ダイアログ応答
        Implements IDisposable
        ''' <summary>
        ''' A WinForms timer ticks through the UI thread's message loop, which keeps running inside
        ''' a modal dialog, so the handler reaches the dialog while ShowDialog blocks the test.
        ''' </summary>
        ReadOnly タイマー As New Timer With {.Interval = 50}
        Public ReadOnly 表示 As New List(Of String)

        Sub New(ByVal 応答 As Action(Of Form))
            AddHandler タイマー.Tick,
                Sub()
                    ' The open-forms list is copied first because 応答 may close a dialog and change
                    ' the collection during the loop.
                    For Each D As Form In Application.OpenForms.Cast(Of Form).ToList
                        If D.Modal AndAlso D.Visible Then
                            表示.Add(D.Text & If(D.ActiveControl Is Nothing, "", ":" & D.ActiveControl.Text))
                            応答(D)
                        End If
                    Next
                End Sub
            タイマー.Start()
        End Sub

        'ファイルダイアログにはパスを入れて開く・保存、メッセージには はい
        Sub New(Optional ByVal パス As String = "")
            Me.New(Sub(D)
                       ' A form with an accept Button is treated as a file dialog: the path is
                       ' typed into its focused control and accepted. Any other modal form gets
                       ' Yes as its result, which closes it.
                       If TypeOf D.AcceptButton Is Button Then
                           D.ActiveControl.Text = パス
                           CType(D.AcceptButton, Button).PerformClick()
                       Else
                           D.DialogResult = DialogResult.Yes
                       End If
                   End Sub)
        End Sub

        Sub Dispose() Implements IDisposable.Dispose
            タイマー.Dispose()
        End Sub
    End Class
#End Region
End Module
