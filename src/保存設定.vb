''' <summary>
''' Shows two saved choices as radio button pairs: on load the stored flags pick the checked button
''' in each pair, and on closing the checked buttons are written back to My.Settings.
''' </summary>
Public Class 保存設定

    Private Sub 保存設定_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'RadioButton設定読込 ファイル保存名
        If My.Settings.ROM_TITLE_TF Then
            RadioButton_ROM_TITLE.Checked = True
        Else
            ' Only ROM_TITLE_TF decides the choice here, so a False value selects the DB title
            ' button.
            RadioButton_DB_TITLE.Checked = True
        End If


        'RadioButton設定読込 ON/OFF MSG
        If My.Settings.MSG_ON_TF Then
            RadioButton_MSG_ON.Checked = True
        Else
            RadioButton_MSG_OFF.Checked = True
        End If


    End Sub

    Private Sub 保存設定_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'ファイル保存名 ROM TITLE or DB TITLE
        If RadioButton_ROM_TITLE.Checked Then
            My.Settings.ROM_TITLE_TF = True
            ' Each flag is set to the opposite of its partner, so exactly one of the pair is True.
            My.Settings.DB_TITLE_TF = False
        Else
            My.Settings.ROM_TITLE_TF = False
            My.Settings.DB_TITLE_TF = True
        End If


        'ON/OFF MSG
        If RadioButton_MSG_ON.Checked Then
            My.Settings.MSG_ON_TF = True
            ' The message flags follow the same rule, with exactly one of them True.
            My.Settings.MSG_OFF_TF = False
        Else
            My.Settings.MSG_ON_TF = False
            My.Settings.MSG_OFF_TF = True
        End If
    End Sub

End Class
