''' <summary>
''' Site and watch-word lists shared by the forms, kept as fixed arrays of 101 slots, each paired
''' with a last-used index.
''' </summary>
Module Module1

    ' 登録サイト
    'アドレス、サイト名、リンク、説明、更新日時 (添字は gstrTitle の第1次元と同じ 0..100)
    Public gstrURL(100) As String
    Public gstrSiteTitle(100) As String
    Public gstrSiteLink(100) As String
    Public gstrSiteDescription(100) As String
    Public gstrSiteDate(100) As String
    ' -1 は空のリスト
    Public gintSiteMaxIndex As Integer = -1

    ' 登録単語
    Public gstrWord(100) As String
    Public gintWordMaxIndex As Integer = -1

End Module
