' Main window of an RSS reader: it loads a list of feed addresses and watch words from config.xml,
' fetches and parses each feed, and stores the results in site-level and item-level arrays. The
' tree gets one root node per site and one child per item, and the arrays are looked up by node
' position. Moving the mouse over a node shows that entry's date, title and description. Selecting
' a node opens its link in the embedded browser, whose events keep the address box and the window
' title current. Items whose title or description contain a watch word get star text and distinct
' icons, and the lists are written back to config.xml on quit unless reading it failed.
Imports System.Xml
Imports mshtml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ' XML定義
    'サイト名、リンク、説明
    Dim gstrTitle(100, 100) As String
    ''' <summary>
    ''' Item data indexed by (site index, item index), each dimension 0 to 100; XML_Check fills it
    ''' and stops after item 100 so the bounds hold, and tree child positions map onto the second
    ''' index.
    ''' </summary>
    Dim gstrLink(100, 100) As String
    Dim gstrDescription(100, 100) As String
    Dim gstrDate(100, 100) As String

    ''' <summary>
    ''' Title of the site or item last opened by ShowBrowser; SetFormText puts it in front of the
    ''' product name in the window caption.
    ''' </summary>
    Dim gstrFormTitle As String = ""

    ''' <summary>
    ''' True once a click has selected the whole address box, so later clicks place the caret
    ''' normally until focus leaves.
    ''' </summary>
    Dim gbolTextSelected As Boolean = False

    ''' <summary>
    ''' Height kept below the tree for the description area; 0 means not yet set, and Form1_Resize
    ''' then uses 198.
    ''' </summary>
    Dim gintDescriptionHeight As Integer = 0

    ' Set when config.xml exists but can't be read, so quitting does not save over it.
    Dim gbolConfigError As Boolean = False

    ''' <summary>
    ''' A single-threaded apartment is required by Windows Forms and by the hosted COM browser
    ''' control.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '========================================
        '　Formロード時
        '
        '========================================
        gstrWord(0) = "テスト"
        ' Default watch words. ReadConfig replaces them when config.xml is read, and if reading
        ' fails before the word list they stay and are saved on exit.
        gstrWord(1) = "MS"
        gintWordMaxIndex = 1

        gstrFormTitle = ""

        ' The window is shown and pending messages are pumped so it appears with the loading
        ' caption before the feed downloads below, which run on this thread, hold it up.
        SetFormText("読み込み中...")
        Me.Show()
        Application.DoEvents()
        ' Mono scales the controls after the last Resize, so the tree height is set once more here.
        Form1_Resize(Me, EventArgs.Empty)

        txtURL.Text = ""

        ' 設定読み込み
        ReadConfig()

        'ツリービュー表示
        DispSiteTree()
        ' Loading and icons run in this order: DispSiteTree builds the nodes from the URLs
        ' ReadConfig filled, then UpdateNodeIcon marks sites and items against the word list.
        UpdateNodeIcon()

        TreeView1.Select()


    End Sub

    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        '========================================
        '　Drag&Drop Enter時
        '
        '========================================
        '----------------------
        '　ドラッグアンドドロップを受け付ける
        '----------------------
        e.Effect = DragDropEffects.All Or DragDropEffects.Link

    End Sub

    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        '========================================
        '　Drag&Drop時
        '
        '========================================

        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' The dropped text becomes a new site at the next index, and XML_Check appends its
            ' root node at the end of the tree, matching that index while the tree is in step with
            ' the URL list.
            gintSiteMaxIndex += 1
            MsgBox(e.Data.GetData(DataFormats.Text).ToString())
            gstrURL(gintSiteMaxIndex) = e.Data.GetData(DataFormats.Text).ToString()

            XML_Check(gintSiteMaxIndex)
        End If

    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        '========================================
        '　Resize時
        '
        '========================================
        If gintDescriptionHeight = 0 Then
            ' Example: with a form height of 600 and no splitter moved yet, the tree gets 600 -
            ' 198 = 402.
            gintDescriptionHeight = 198
        End If
        TreeView1.Height = Me.Height - gintDescriptionHeight

    End Sub

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        '========================================
        '　Closed時
        '
        '========================================

        'アプリケーション終了処理
        If Not gbolConfigError Then SaveConfig()
        ' A tray icon still shown at exit makes its finalizer fail.
        NotifyIcon1.Visible = False

    End Sub

    ''' <summary>
    ''' Loads the feed at gstrURL(intSiteIndex), stores the channel's title, link, description and
    ''' dc:date in the site arrays, and adds one root node with the item nodes under it. Each call
    ''' adds exactly one root node, including on load failure, so root node N stays paired with site
    ''' N. Items are added in order, so child N is item N, which ShowDescription, ShowBrowser and
    ''' UpdateNodeIcon rely on.
    ''' </summary>
    Public Sub XML_Check(ByVal intSiteIndex As Integer)
        '========================================
        '　XMLチェック
        '
        '　XMLの内容をTreeView１に表示する.
        '========================================
        Dim strDate, strTitle, strLink, strDescription As String
        Dim xdoc As XmlDocument = New XmlDocument
        Dim i As Integer
        Dim node As XmlElement
        Dim root As XmlElement
        Dim xmlItems As XmlNodeList
        Dim xmlChannels As XmlNodeList
        Dim xmlDescriptions As XmlNodeList
        Dim xmlLinks As XmlNodeList
        Dim xmlTitles As XmlNodeList
        Dim siteNode As TreeNode

        Dim settings As New XmlReaderSettings
        ' Inline DTDs are parsed; with no resolver set on the settings or the document, no
        ' external DTD or entity is fetched.
        settings.DtdProcessing = DtdProcessing.Parse
        settings.XmlResolver = Nothing

        Try
            xdoc.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(gstrURL(intSiteIndex), settings)
                xdoc.Load(reader)
            End Using
        Catch ex As Exception
            ' A placeholder root node keeps later sites at the right tree positions even though
            ' this site's arrays are not filled.
            siteNode = New TreeNode("ERROR")
            TreeView1.Nodes.Add(siteNode)
            Exit Sub
        End Try

        root = xdoc.DocumentElement

        strTitle = ""
        strLink = ""
        strDescription = ""
        xmlChannels = root.GetElementsByTagName("channel")
        If xmlChannels.Count > 0 Then
            ' Only the first channel is read, and each (0) takes the first matching descendant in
            ' document order.
            node = xmlChannels.Item(0)

            xmlTitles = node.GetElementsByTagName("title")
            strTitle = xmlTitles(0).InnerText
            xmlLinks = node.GetElementsByTagName("link")
            strLink = xmlLinks(0).InnerText
            xmlDescriptions = node.GetElementsByTagName("description")
            strDescription = xmlDescriptions(0).InnerText

            ' The tag is matched by its qualified name, so only a date written with the dc prefix
            ' is found.
            If node.GetElementsByTagName("dc:date").Count > 0 Then
                strDate = node.GetElementsByTagName("dc:date")(0).InnerText
            Else
                strDate = ""
            End If
        End If
        gstrSiteTitle(intSiteIndex) = strTitle
        gstrSiteLink(intSiteIndex) = strLink
        gstrSiteDescription(intSiteIndex) = strDescription
        gstrSiteDate(intSiteIndex) = strDate

        siteNode = New TreeNode(strTitle)
        TreeView1.Nodes.Add(siteNode)

        TreeView1.Update()

        strTitle = ""
        strLink = ""
        strDescription = ""

        'Itemの取得
        xmlItems = root.GetElementsByTagName("item")
        If xmlItems.Count > 0 Then
            For i = 0 To xmlItems.Count - 1
                ' Stops after index 100, so at most 101 items are stored, matching the array
                ' bounds.
                If i > 100 Then
                    Exit For
                End If
                node = xmlItems.Item(i)
                ' A missing child element leaves that field empty rather than keeping the previous
                ' item's value.
                If node.GetElementsByTagName("title").Count > 0 Then
                    strTitle = node.GetElementsByTagName("title")(0).InnerText
                Else
                    strTitle = ""
                End If
                If node.GetElementsByTagName("link").Count > 0 Then
                    strLink = node.GetElementsByTagName("link")(0).InnerText
                Else
                    strLink = ""
                End If

                If node.GetElementsByTagName("description").Count > 0 Then
                    strDescription = node.GetElementsByTagName("description")(0).InnerText
                Else
                    strDescription = ""
                End If

                If node.GetElementsByTagName("dc:date").Count > 0 Then
                    strDate = node.GetElementsByTagName("dc:date")(0).InnerText
                Else
                    strDate = ""
                End If
                gstrTitle(intSiteIndex, i) = strTitle
                gstrLink(intSiteIndex, i) = strLink
                gstrDescription(intSiteIndex, i) = strDescription
                gstrDate(intSiteIndex, i) = strDate

                'チェック単語の存在を調査する()

                If IsInstrCheckWord(strTitle & " " & strDescription) Then
                    If strDescription = vbNullString Then
                        siteNode.Nodes.Add("★" & strTitle)
                    Else
                        siteNode.Nodes.Add("★" & strTitle & "『" & strDescription & "』")
                    End If
                    siteNode.Nodes(i).ImageIndex = 2
                    siteNode.Nodes(i).SelectedImageIndex = 3
                Else
                    If strDescription = vbNullString Then
                        siteNode.Nodes.Add(strTitle)
                    Else
                        siteNode.Nodes.Add(strTitle & "『" & strDescription & "』")
                    End If
                    siteNode.Nodes(i).ImageIndex = 4
                    siteNode.Nodes(i).SelectedImageIndex = 5
                End If

            Next i
        End If

    End Sub
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        '========================================
        '　Goボタン押下時
        '
        '========================================

        If txtURL.Text = "" Then
            Exit Sub
        End If

        WebNavigate(txtURL.Text, True)

    End Sub

    ''' <summary>
    ''' The search box text is appended as the q parameter of a Google search and opened in the
    ''' embedded browser.
    ''' </summary>
    Private Sub btnGoogle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoogle.Click
        '========================================
        '　googleボタン押下時
        '
        '========================================
        WebNavigate("http://www.google.co.jp/search?q=" & txtGoogle.Text, False)

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        '========================================
        '　ツールバーボタンクリック時
        '
        '========================================

        Try
            With Me
                ' The button's position in the toolbar picks the action: 0 back, 1 forward, 2
                ' stop, 3 refresh, 4 home.
                Select Case ToolBar1.Buttons.IndexOf(e.Button)
                    Case 0
                        ' << Back
                        Me.AxWebBrowser1.GoBack()
                    Case 1
                        ' Forward >>
                        Me.AxWebBrowser1.GoForward()
                    Case 2
                        ' Stop
                        Me.AxWebBrowser1.Stop()
                        ' After stopping, the address is selected so a new one can be typed
                        ' straight over it.
                        txtURL.Select()
                        txtURL.SelectAll()

                    Case 3
                        ' Refresh
                        Me.AxWebBrowser1.Refresh2()
                    Case 4
                        ' Home
                        Me.AxWebBrowser1.GoHome()
                    Case Else
                End Select
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the description box for a site (intIndex -1) or one of its items from the stored
    ''' arrays. The text is three lines: date, title, description. Example: an item with date X
    ''' gives "(X更新)", then the title, then the description; an empty date gives the unknown-date
    ''' text instead.
    ''' </summary>
    Public Sub ShowDescription(ByVal intSiteIndex As Integer, Optional ByVal intIndex As Integer = -1)
        '========================================
        '　説明作成
        '
        '========================================
        Dim strDate As String
        Dim strDescription As String
        Dim strTitle As String

        If intIndex = -1 Then
            If gstrSiteDate(intSiteIndex) = "" Then
                strDate = "(更新日時 不明)"
            Else
                strDate = "(" & gstrSiteDate(intSiteIndex) & "更新)"
            End If
            strDescription = gstrSiteDescription(intSiteIndex)
            strTitle = gstrSiteTitle(intSiteIndex)

        Else
            If gstrDate(intSiteIndex, intIndex) = "" Then
                strDate = "(更新日時 不明)"
            Else
                strDate = "(" & gstrDate(intSiteIndex, intIndex) & "更新)"
            End If
            strDescription = gstrDescription(intSiteIndex, intIndex)
            strTitle = gstrTitle(intSiteIndex, intIndex)
        End If

        txtDescription.Text = strDate & vbCrLf & strTitle & vbCrLf & strDescription

    End Sub

    ''' <summary>
    ''' Builds the caption as [current title - ]product name[(status) ], with the status cut to 30
    ''' characters. Example: gstrFormTitle "Foo" and status "読み込み中..." give "Foo - " + product name
    ''' + "(読み込み中...) ". A call with no argument clears the status part. Messages are pumped so the
    ''' new caption shows during long work.
    ''' </summary>
    Public Sub SetFormText(Optional ByVal strFormText As String = "")
        '========================================
        '　Form Title 設定
        '
        '========================================
        Dim strTextHead As String
        Dim strTextTail As String

        If gstrFormTitle = "" Then
            strTextHead = ""
        Else
            strTextHead = gstrFormTitle & " - "

        End If

        If strFormText = "" Then
            strTextTail = ""
        Else
            strTextTail = "(" & Strings.Left(strFormText, 30) & ") "
        End If

        Me.Text = strTextHead & Application.ProductName & strTextTail
        Application.DoEvents()

    End Sub
    Private Sub Splitter3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Splitter3.MouseUp
        '========================================
        '　Splitter3　マウス放した時
        '
        '========================================
        gintDescriptionHeight = Me.Height - Splitter3.SplitPosition
    End Sub

    Private Sub lblAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddress.Click
        '========================================
        '　アドレスクリック時
        '
        '========================================
        txtURL.Select()
        txtURL.SelectAll()
    End Sub

    Private Sub mnuView_TopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_TopMost.Click
        '========================================
        '　一番上に表示クリック時
        '
        '========================================
        Dim bolChecked As Boolean
        ' The old check state is read once and both the menu check and the window's top-most
        ' setting are set to its opposite.
        bolChecked = mnuView_TopMost.Checked
        mnuView_TopMost.Checked = Not bolChecked

        Me.TopMost = Not bolChecked
    End Sub

    Private Sub mnuView_Transparent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_Transparent.Click
        '========================================
        '　半透明クリック時
        '
        '========================================
        mnuView_Transparent.Checked = Not mnuView_Transparent.Checked
        If mnuView_Transparent.Checked Then
            ' Checked gives 70% opacity; unchecked restores full opacity.
            Me.Opacity = 0.7
        Else
            Me.Opacity = 1
        End If

    End Sub

    Private Sub mnuFile_EditSiteList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_EditSiteList.Click
        '========================================
        'サイトの追加‐編集クリック時
        '
        '========================================
        Dim frmSiteList As New Form3
        ' After the dialog closes, the whole tree is rebuilt, which downloads every feed again,
        ' and the icons are reapplied.
        frmSiteList.ShowDialog()
        ' redraw tree
        DispSiteTree()
        UpdateNodeIcon()

    End Sub

    Private Sub mnuFile_SaveSiteList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_SaveSiteList.Click
        '========================================
        '　名前を付けて保存クリック時
        '
        '========================================
        SaveConfig()
        MsgBox("保存が終了しました", MsgBoxStyle.OKOnly Or MsgBoxStyle.Information, "メッセージ")

    End Sub

    Private Sub mnuFile_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Quit.Click, mnuNotify_Exit.Click
        '========================================
        '　終了クリック時
        '
        '========================================
        If Not gbolConfigError Then SaveConfig()
        Me.Close()

    End Sub
    Private Sub mnuContextCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextCloseAll.Click
        '========================================
        'すべて閉じるクリック時
        '
        '========================================
        TreeView1.CollapseAll()
    End Sub

    Private Sub mnuContextOpenAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextOpenAll.Click
        '========================================
        'すべて開くクリック時
        '
        '========================================
        TreeView1.ExpandAll()
    End Sub

    Private Sub mnuContextCloseThis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextCloseThis.Click
        '========================================
        '　このサイトを閉じるクリック時
        '
        '========================================
        Dim myNode As TreeNode

        myNode = TreeView1.SelectedNode

        If IsNothing(myNode) Then
            Exit Sub
        End If

        ' Collapses the site the selection belongs to, whether a site node or one of its items is
        ' selected.
        If IsNothing(myNode.Parent) Then
            myNode.Collapse()
        Else
            myNode.Parent.Collapse()
        End If

    End Sub

    Private Sub mnuHelp_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp_About.Click, mnuNotify_About.Click
        '========================================
        '　バージョンクリック時
        '
        '========================================
        Dim strInfo As String = ""
        Dim fm As FormAbout

        strInfo = Application.ProductName & " version " & Application.ProductVersion & " Beta" & vbCrLf & vbCrLf & "(c)Elvirel.N, Bradetix 2004"
        fm = New FormAbout
        fm.Label1.Text = strInfo
        fm.LinkLabel1.Links.Item(0).LinkData = "www.yahoo.co.jp"
        fm.ShowDialog()

    End Sub

    Private Sub mnuTool_Word_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTool_Word.Click, mnuNotify_Word.Click
        '========================================
        '　単語登録クリック時
        '
        '========================================
        Dim frmWord As New Form2
        ' Only the icons are recomputed against the new word list, from the stored item text; the
        ' feeds are not fetched again, and the ★ in item text stays as it was built.
        frmWord.ShowDialog()
        UpdateNodeIcon()
    End Sub

    Private Sub mnuView_CloseIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView_CloseIE.Click
        '========================================
        '　IEを閉じるクリック時
        '
        '========================================
        If AxWebBrowser1.Width = 25 Then
            AxWebBrowser1.Width = Me.Width - 300
        Else
            AxWebBrowser1.Width = 25
        End If
    End Sub

    Private Sub Splitter2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splitter2.DoubleClick
        '========================================
        '　Splitter2　ダブルクリック時
        '
        '========================================
        ' Release the press's capture, or the splitter's mouse-up puts the old width back.
        Splitter2.Capture = False
        If AxWebBrowser1.Width = 25 Then
            AxWebBrowser1.Width = Me.Width - 300
        Else
            AxWebBrowser1.Width = 25
        End If

    End Sub

    ''' <summary>
    ''' Writes config.xml next to the application as a root element holding one site element per URL
    ''' (index 0 to gintSiteMaxIndex) followed by one word element per watch word, each followed by
    ''' a line break, with a comment after the root. A maximum index of -1 writes no elements of
    ''' that kind. Example: two sites and one word write site, site, word. Any error while writing
    ''' is shown in a message box.
    ''' </summary>
    Public Sub SaveConfig()
        '========================================
        '　登録サイト保存
        '
        '========================================
        Dim fileup As New System.IO.StreamWriter(System.AppDomain.CurrentDomain.BaseDirectory & "config.xml")
        Dim writer As New XmlTextWriter(fileup)

        Try
            Dim i As Integer

            'ドキュメントスタート
            writer.WriteStartDocument()

            'ルート要素の書き込み
            writer.WriteStartElement("root")
            writer.WriteString(vbCrLf)


            If gintSiteMaxIndex <> -1 Then
                For i = 0 To gintSiteMaxIndex
                    writer.WriteElementString("site", gstrURL(i))
                    writer.WriteString(vbCrLf)
                Next i
            End If
            If gintWordMaxIndex <> -1 Then
                For i = 0 To gintWordMaxIndex
                    writer.WriteElementString("word", gstrWord(i))
                    writer.WriteString(vbCrLf)
                Next i
            End If

            writer.WriteEndElement()
            writer.WriteWhitespace(vbCrLf)

            'コメントの書き込み
            writer.WriteComment("end of document")

            'ドキュメント終了
            writer.WriteEndDocument()

            'ファイルを閉じる
            writer.Close()
            fileup.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Clears the tree and reloads every site in index order, so root node positions match site
    ''' indexes again. Each feed is fetched synchronously, so the window waits for all of them.
    ''' </summary>
    Public Sub DispSiteTree()
        '========================================
        '　サイトツリー表示
        '
        '========================================
        Dim i As Integer

        'ツリー消去
        TreeView1.CollapseAll()
        TreeView1.Nodes.Clear()


        If gintSiteMaxIndex <> -1 Then
            For i = 0 To gintSiteMaxIndex
                XML_Check(i)
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Reads site and word elements from config.xml in document order into the URL and word arrays
    ''' and sets each maximum index to count - 1. Example: three site elements fill gstrURL(0) to
    ''' (2) and set gintSiteMaxIndex to 2; none sets it to -1, which the other loops treat as empty.
    ''' </summary>
    Public Sub ReadConfig()
        '========================================
        '　保存された設定の読み込み
        '
        '========================================
        Dim i As Integer
        Dim intCount As Integer
        Dim xdoc As XmlDocument
        Dim root As XmlElement
        Dim xmlItems As XmlNodeList

        Try

            Dim settings As New XmlReaderSettings
            settings.DtdProcessing = DtdProcessing.Parse
            settings.XmlResolver = Nothing

            xdoc = New XmlDocument
            xdoc.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(System.AppDomain.CurrentDomain.BaseDirectory & "config.xml", settings)
                xdoc.Load(reader)
            End Using

            root = xdoc.DocumentElement

            'siteの取得
            xmlItems = root.GetElementsByTagName("site")
            intCount = xmlItems.Count
            If intCount > 0 Then
                For i = 0 To intCount - 1
                    gstrURL(i) = xmlItems.Item(i).InnerText
                Next i
            End If
            gintSiteMaxIndex = intCount - 1

            'word の取得
            xmlItems = root.GetElementsByTagName("word")
            intCount = xmlItems.Count
            If intCount > 0 Then
                For i = 0 To intCount - 1
                    gstrWord(i) = xmlItems.Item(i).InnerText
                Next i
            End If
            gintWordMaxIndex = intCount - 1

        Catch ex As Exception
            ' A missing config.xml is a first start. One that can't be read is reported.
            If System.IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & "config.xml") Then
                gbolConfigError = True
                MsgBox("config.xml を読み込めません。終了時に上書きしません。" & vbCrLf & ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "エラー")
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Gives every site images 0/1, then checks each item's stored title and description: a match
    ''' gives the item 2/3 and switches its site to 6/7, and other items get 4/5. Example: one
    ''' matching item out of ten is enough to mark its site. Node positions are used directly as
    ''' array indexes.
    ''' </summary>
    Public Sub UpdateNodeIcon()
        '========================================
        '　アイコン設定
        '
        '========================================
        Dim siteNode As TreeNode
        Dim newsNode As TreeNode

        For Each siteNode In TreeView1.Nodes
            siteNode.ImageIndex = 0
            siteNode.SelectedImageIndex = 1
            'ニュースが登録単語を含んでいたらアイコン変更
            For Each newsNode In siteNode.Nodes
                If IsInstrCheckWord(gstrTitle(siteNode.Index, newsNode.Index) & " " & gstrDescription(siteNode.Index, newsNode.Index)) Then
                    newsNode.ImageIndex = 2
                    newsNode.SelectedImageIndex = 3
                    siteNode.ImageIndex = 6
                    siteNode.SelectedImageIndex = 7
                Else
                    newsNode.ImageIndex = 4
                    newsNode.SelectedImageIndex = 5
                End If
            Next
        Next siteNode
    End Sub
    ''' <summary>
    ''' Returns True at the first watch word found in the text, using a binary and so case-sensitive
    ''' comparison. Example: the word "MS" matches "MS news" but not "ms news". With
    ''' gintWordMaxIndex at -1 the loop does not run and the result is False.
    ''' </summary>
    Public Function IsInstrCheckWord(ByVal strString As String) As Boolean
        '========================================
        '　登録された単語が存在するか？
        '
        '========================================
        Dim i As Integer

        For i = 0 To gintWordMaxIndex
            If InStr(strString, gstrWord(i), CompareMethod.Binary) > 0 Then
                IsInstrCheckWord = True
                Exit Function
            End If
        Next
        IsInstrCheckWord = False
    End Function

    ''' <summary>
    ''' The first click after the box gains focus selects everything; the flag then lets later
    ''' clicks place the caret until focus is lost.
    ''' </summary>
    Private Sub txtURL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.Click
        If Not gbolTextSelected Then
            txtURL.SelectAll()
            gbolTextSelected = True
        End If
    End Sub

    Private Sub txtURL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.LostFocus
        gbolTextSelected = False
    End Sub

    Private Sub TreeView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseMove
        '========================================
        '　マウス移動
        '
        '========================================
        Dim tmpNode As TreeNode
        Dim intIndex As Integer
        Dim intSiteIndex As Integer

        ' The node under the pointer, not the selected one, drives the description, so hovering
        ' previews entries without opening them.
        tmpNode = TreeView1.GetNodeAt(e.X, e.Y)
        If IsNothing(tmpNode) Then
            Exit Sub
        End If

        If IsNothing(tmpNode.Parent) Then
            intSiteIndex = tmpNode.Index
            intIndex = -1
        Else
            intSiteIndex = tmpNode.Parent.Index
            intIndex = tmpNode.Index
        End If
        ShowDescription(intSiteIndex, intIndex)

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        '========================================
        '　選択時
        '
        '========================================
        Dim tmpNode As TreeNode

        tmpNode = e.Node
        If IsNothing(tmpNode) Then
            Exit Sub
        End If
        ' Focus moves to the address box and messages are pumped before navigating.
        txtURL.Focus()
        Application.DoEvents()
        ' A root node opens the site's own link and expands to show its items; a child node opens
        ' its item link using its parent's position as the site index.
        If IsNothing(tmpNode.Parent) Then
            ShowBrowser(tmpNode.Index, -1)
            tmpNode.Expand()
        Else
            ShowBrowser(tmpNode.Parent.Index, tmpNode.Index)
        End If

    End Sub

    Private Sub TreeView1_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeCollapse
        '========================================
        '　閉じる前
        '
        '========================================
        ' Collapsing moves a selected item onto its site, and AfterSelect would then expand the
        ' site again; moving the selection first keeps the site closed.
        If Not IsNothing(TreeView1.SelectedNode) AndAlso TreeView1.SelectedNode.Parent Is e.Node Then
            TreeView1.SelectedNode = e.Node
        End If
    End Sub

    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        '========================================
        '　マウス押下
        '
        '========================================
        Dim tmpNode As TreeNode

        tmpNode = TreeView1.GetNodeAt(e.X, e.Y)
        If IsNothing(tmpNode) Then
            Exit Sub
        End If

        Select Case e.Button
            ' Middle click collapses the clicked node's site; right click selects the node and
            ' shows its text in the caption.
            Case MouseButtons.Middle
                If IsNothing(tmpNode.Parent) Then
                    tmpNode.Collapse()
                Else
                    tmpNode.Parent.Collapse()
                End If
            Case MouseButtons.Right
                TreeView1.SelectedNode = tmpNode
                Me.Text = tmpNode.Text
        End Select
        ' Pumped after the selection, so a context menu already queued by the press acts on it.
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Picks the site's title and link for intIndex -1, or the item's otherwise. It stores the
    ''' title in gstrFormTitle so the captions set during navigation include it, updates the
    ''' description box and navigates.
    ''' </summary>
    Public Sub ShowBrowser(ByVal intSiteIndex As Integer, ByVal intIndex As Integer, Optional ByVal blnNewPage As Boolean = False)
        '========================================
        '　IE表示
        '
        '========================================
        Dim strTitle As String
        Dim strLink As String
        If intIndex = -1 Then
            strTitle = gstrSiteTitle(intSiteIndex)
            strLink = gstrSiteLink(intSiteIndex)
        Else
            strTitle = gstrTitle(intSiteIndex, intIndex)
            strLink = gstrLink(intSiteIndex, intIndex)
        End If
        gstrFormTitle = strTitle
        ShowDescription(intSiteIndex, intIndex)
        WebNavigate(strLink)

    End Sub

    Public Sub WebNavigate(ByVal strURL As String, Optional ByVal blnNewPage As Boolean = False)
        '========================================
        '　IE表示
        '
        '========================================
        AxWebBrowser1.Navigate(strURL)

    End Sub

    Private Sub web_NavigateComplete2(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event)

        Dim doc As HTMLDocumentClass = e.pDisp.Document
        doc.focus()
        SetFormText()

    End Sub

    Private Sub web_NavigateError(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateErrorEvent)

        Dim strURL As String = "http://www.google.co.jp/search?q=" & txtURL.Text

    End Sub

    Private Sub web_BeforeNavigate2(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event)
    End Sub

    ''' <summary>
    ''' After each navigation the address box shows the browser's current location, and the caption
    ''' loses its loading status.
    ''' </summary>
    Private Sub AxWebBrowser1_NavigateComplete21(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles AxWebBrowser1.NavigateComplete2
        txtURL.Text = AxWebBrowser1.LocationURL
        SetFormText()
    End Sub

    Private Sub AxWebBrowser1_DocumentComplete1(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles AxWebBrowser1.DocumentComplete
        AxWebBrowser1.Document.Focus()
        SetFormText()
    End Sub

    Private Sub AxWebBrowser1_BeforeNavigate2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles AxWebBrowser1.BeforeNavigate2
        ' Shows the loading status in the caption until NavigateComplete2 or DocumentComplete
        ' clears it.
        SetFormText("読み込み中...")
        ' Before the first navigation completes the browser has no document yet.
        If Not IsNothing(AxWebBrowser1.Document) Then AxWebBrowser1.Document.Focus()
    End Sub

    Private Sub AxWebBrowser1_UpdatePageStatus(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_UpdatePageStatusEvent) Handles AxWebBrowser1.UpdatePageStatus
    End Sub

    Private Sub AxWebBrowser1_NavigateComplete2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event)
    End Sub
    Private Sub AxWebBrowser1_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent)

        SetFormText()

    End Sub

    Private Sub mnuBulknews_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBulknews.Click
        WebNavigate("http://bulknews.net/rss/")
    End Sub

End Class
