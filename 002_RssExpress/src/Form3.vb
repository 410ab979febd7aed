''' <summary>
''' Edits the shared site list by keeping the list box and the shared gstrSiteTitle and gstrURL
''' arrays in step, with gintSiteMaxIndex as the last used slot and -1 meaning empty. Loading fills
''' one row per slot, shown as the title with the URL in brackets. Add, delete, up and down each
''' change the list row and the matching array slots in the same handler. Row i therefore always
''' matches slot i, and the arrays are already current whenever the window closes.
''' </summary>
Public Class Form3

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        If gintSiteMaxIndex = -1 Then
            Exit Sub
        End If

        For i = 0 To gintSiteMaxIndex
            lstSite.Items.Add(gstrSiteTitle(i) & "  (" & gstrURL(i) & ")")
        Next i

        ' Selecting the first row gives up, down and delete a target. The -1 guard above ensures
        ' at least one row exists here.
        lstSite.SelectedIndex = 0

    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnUp.Click

        Dim intIndex As Integer = lstSite.SelectedIndex

        If intIndex = -1 Then
            Exit Sub
        End If

        If intIndex = 0 Then
            Exit Sub
        End If

        ' Inserting at intIndex - 1 pushes the selected row to intIndex + 1, which is then
        ' removed. E.g. row 2: copy at 1, original shifts to 3, 3 removed.
        lstSite.Items.Insert(intIndex - 1, lstSite.Items(intIndex))
        lstSite.Items.RemoveAt(intIndex + 1)
        lstSite.SelectedIndex = intIndex - 1
        
        ' The arrays are swapped in step with the rows so that row i keeps matching slot i.
        ' SwapString works on the elements in place.
        SwapString(gstrSiteTitle(intIndex - 1), gstrSiteTitle(intIndex))
        SwapString(gstrURL(intIndex - 1), gstrURL(intIndex))
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click

        Dim intIndex As Integer = lstSite.SelectedIndex
        Dim intMaxIndex As Integer = lstSite.Items.Count - 1

        If intIndex = -1 Then
            Exit Sub
        End If

        ' The last row has nowhere to move down to.
        If intIndex = intMaxIndex Then
            Exit Sub
        End If

        ' Inserting after the next row and then removing the original leaves the copy at intIndex
        ' + 1. E.g. row 1: copy at 3, removing 1 shifts it to 2.
        lstSite.Items.Insert(intIndex + 2, lstSite.Items(intIndex))
        lstSite.Items.RemoveAt(intIndex)
        lstSite.SelectedIndex = intIndex + 1
        
        SwapString(gstrSiteTitle(intIndex + 1), gstrSiteTitle(intIndex))
        SwapString(gstrURL(intIndex + 1), gstrURL(intIndex))
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim i As Integer
        Dim strSiteTitle As String


        If lstSite.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' This is the row text as displayed, so for rows filled at load the prompt also shows the
        ' URL.
        strSiteTitle = lstSite.Text

        If MsgBox(strSiteTitle + " を削除します。よろしいですか？", _
                MsgBoxStyle.OKCancel + MsgBoxStyle.Question) = MsgBoxResult.Ok Then

            ' Later slots shift down by one. For example, with max 3 and row 1 deleted, slot 2
            ' copies to 1 and slot 3 to 2. A deleted last row has its slot blanked instead.
            If lstSite.SelectedIndex <> gintSiteMaxIndex Then
                For i = lstSite.SelectedIndex To gintSiteMaxIndex - 1
                    gstrSiteTitle(i) = gstrSiteTitle(i + 1)
                    gstrURL(i) = gstrURL(i + 1)
                Next i
            Else
                gstrSiteTitle(gintSiteMaxIndex) = ""
                gstrURL(gintSiteMaxIndex) = ""
            End If

            gintSiteMaxIndex -= 1

            ' The row is removed after the arrays change, so SelectedIndex still points at the
            ' deleted row up to this line.
            lstSite.Items.RemoveAt(lstSite.SelectedIndex())
        End If


    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim strSiteTitle As String
        Dim strURL As String

        strSiteTitle = txtSiteName.Text
        If strSiteTitle = "" Then
            txtSiteName.Select()
            MsgBox("サイト名を入力して下さい。", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        strURL = txtAddress.Text
        If strURL = "" Then
            txtAddress.Select()
            MsgBox("アドレスを入力して下さい。", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If

        ' Incrementing first puts the new site in the slot after the last. When the list is empty,
        ' -1 becomes 0.
        gintSiteMaxIndex += 1
        gstrSiteTitle(gintSiteMaxIndex) = strSiteTitle
        gstrURL(gintSiteMaxIndex) = strURL

        ' A row added here shows only the title, while rows filled at load also show the URL.
        lstSite.Items.Add(strSiteTitle)

        txtSiteName.Text = ""
        txtSiteName.Select()
        txtAddress.Text = ""

        lstSite.SelectedIndex = lstSite.Items.Count - 1
    End Sub


    ''' <summary>
    ''' ByRef lets callers pass array elements and have those elements exchanged in place.
    ''' </summary>
    Public Sub SwapString(ByRef str1 As String, ByRef str2 As String)
        Dim strTemp As String

        strTemp = str1
        str1 = str2
        str2 = strTemp

    End Sub

    ''' <summary>
    ''' Every edit above writes the shared arrays at once, so nothing is copied back here, unlike
    ''' the word list editor.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

    End Sub

End Class
