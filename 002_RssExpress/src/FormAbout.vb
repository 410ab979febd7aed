Public Class FormAbout

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' LinkData は呼び出し元が設定するアドレス
        Try
            System.Diagnostics.Process.Start(CStr(e.Link.LinkData))
        Catch ex As Exception
            ' No program to open the address with: say so and keep running.
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
