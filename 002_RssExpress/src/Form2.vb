Public Class Form2

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加
    End Sub

    ''' <summary>
    ''' Copies the shared words into the list. Only the close handler writes them back; closing the
    ''' window any other way leaves them as they were.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        If gintWordMaxIndex = -1 Then
            Exit Sub
        End If

        For i = 0 To gintWordMaxIndex
            lstWords.Items.Add(gstrWord(i))
        Next i
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim i As Integer
        Dim strWord As String

        strWord = txtWord.Text

        ' Enter also reaches here through AcceptButton; empty text adds nothing.
        If strWord = "" Then
            Exit Sub
        End If

        If lstWords.Items.Count > 0 Then

            ' An exact duplicate is dropped without any message.
            For i = 0 To lstWords.Items.Count - 1
                If lstWords.Items(i) = strWord Then
                    Exit Sub
                End If
            Next i

        End If

        lstWords.Items.Add(strWord)

        txtWord.Text = ""
        txtWord.Select()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnDelete.Click

        If lstWords.SelectedIndex = -1 Then
            Exit Sub
        End If

        lstWords.Items.RemoveAt(lstWords.SelectedIndex)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnClose.Click

        Dim i As Integer

        ' Escape also runs this handler via CancelButton. An empty list is stored as max index -1.
        ' Each slot is blanked first, so slots freed by deletions stay empty.
        For i = 0 To gintWordMaxIndex
            gstrWord(i) = ""
        Next i
        If lstWords.Items.Count > 0 Then
            gintWordMaxIndex = lstWords.Items.Count - 1
            For i = 0 To lstWords.Items.Count - 1
                gstrWord(i) = CStr(lstWords.Items(i))
            Next i
        Else
            gintWordMaxIndex = -1
        End If


        Me.Close()

    End Sub

End Class
