Partial Class Form2
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナにお いて必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lstWords As System.Windows.Forms.ListBox
    Friend WithEvents txtWord As System.Windows.Forms.TextBox
    'メモ : 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナ を使用して変更できます。  
    'コード エディタ を使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button
        Me.lstWords = New System.Windows.Forms.ListBox
        Me.txtWord = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(368, 160)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "閉じる"
        '
        'lstWords
        '
        Me.lstWords.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstWords.ItemHeight = 21
        Me.lstWords.Location = New System.Drawing.Point(8, 48)
        Me.lstWords.Name = "lstWords"
        Me.lstWords.Size = New System.Drawing.Size(344, 382)
        Me.lstWords.TabIndex = 4
        '
        'txtWord
        '
        Me.txtWord.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWord.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txtWord.Location = New System.Drawing.Point(8, 16)
        Me.txtWord.Name = "txtWord"
        Me.txtWord.Size = New System.Drawing.Size(344, 29)
        Me.txtWord.TabIndex = 0
        Me.txtWord.Text = ""
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(368, 32)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 40)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "追加"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(368, 88)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 40)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "削除"
        '
        'Form2
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(458, 440)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtWord)
        Me.Controls.Add(Me.lstWords)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "単語登録"
        Me.ResumeLayout(False)

    End Sub

End Class
