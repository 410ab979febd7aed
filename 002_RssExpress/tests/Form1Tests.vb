<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of the main window, run through Form1 and the dialogs it opens, on small feeds
''' written to the temporary folder.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Feed with three items: the first has a date and description, the second's description holds
    ''' the watch word "sunny", and the third has only a title and link, so marking, hover text and
    ''' a missing date can each be checked against one site.
    ''' </summary>
    Private Shared ReadOnly FeedPath As String = WriteFeed("site-a.xml", "<rss xmlns:dc=""http://purl.org/dc/elements/1.1/""><channel>" & _
        "<title>Site A</title><link>http://127.0.0.1/a</link><description>About A</description><dc:date>2026-12-01</dc:date>" & _
        "<item><title>Mono news</title><link>http://127.0.0.1/a/1</link><description>new build</description><dc:date>2026-12-02</dc:date></item>" & _
        "<item><title>Weather</title><link>http://127.0.0.1/a/2</link><description>sunny day</description></item>" & _
        "<item><title>Plain</title><link>http://127.0.0.1/a/3</link></item></channel></rss>")
    ''' <summary>
    ''' One-item feed whose channel title "Tech Feed" becomes the tree text once the site is added,
    ''' whether through the site dialog or a drop.
    ''' </summary>
    Private Shared ReadOnly TechPath As String = WriteFeed("tech.xml", "<rss><channel><title>Tech Feed</title><link>http://127.0.0.1/t</link>" & _
        "<description>Tech</description><item><title>Compilers</title><link>http://127.0.0.1/t/1</link></item></channel></rss>")
    ''' <summary>
    ''' The first item has neither title nor link, so tests can check that such an item is still
    ''' shown and that reading goes on to the next item.
    ''' </summary>
    Private Shared ReadOnly UntitledPath As String = WriteFeed("untitled.xml", "<rss><channel><title>Notes</title><link>http://127.0.0.1/n</link>" & _
        "<description>N</description><item><description>no title or link</description></item><item><title>Titled</title><link>l</link></item></channel></rss>")
    ''' <summary>
    ''' config.xml beside the test assembly, shared by every test and rewritten before each start;
    ''' tests run one at a time (see the assembly attribute) because this file and the Module1
    ''' globals are shared.
    ''' </summary>
    Private Shared ReadOnly ConfigPath As String = AppDomain.CurrentDomain.BaseDirectory & "config.xml"

    ''' <summary>
    ''' The form under test; xUnit builds a new Form1Tests per test and calls Dispose afterwards,
    ''' which releases whichever form this holds last.
    ''' </summary>
    Private mfrm As Form1

    ''' <summary>
    ''' Files go to the temp folder under a fixed prefix, and a file of the same name is
    ''' overwritten; the returned full path is what tests put in config.xml as a site address.
    ''' </summary>
    Friend Shared Function WriteFeed(ByVal strName As String, ByVal strXml As String) As String
        Dim strPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "rssexpress-" & strName)
        IO.File.WriteAllText(strPath, strXml)
        Return strPath
    End Function

    ' Starts Form1 as Sub Main does, with config.xml next to the program holding strConfig.
    Private Function StartForm(ByVal strConfig As String) As Form1
        ' The config is written before the form is created and shown, so the new form starts from
        ' exactly this site and word list.
        IO.File.WriteAllText(ConfigPath, strConfig)
        ' Releases a form left by an earlier start in the same test, so only one main window is
        ' open at a time.
        Dispose()
        mfrm = New Form1
        ' Show returns at once, so the test goes on with the form open on the same thread and its
        ' Load handling already done.
        mfrm.Show()
        Return mfrm
    End Function

    Private Function StartWithSiteA() As Form1
        ' One site plus the watch word "sunny", which only the "Weather" item's description
        ' contains; ExpandAll makes the item nodes visible so their Bounds are usable by MouseAt.
        StartForm("<root><site>" & FeedPath & "</site><word>sunny</word></root>")
        mfrm.TreeView1.ExpandAll()
        Return mfrm
    End Function

    ' Runs action on the newest open form once the next modal loop is running.
    Private Shared Sub OnDialog(ByVal action As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread only while messages are pumped, so action
        ' runs inside the modal loop the caller opens next; stopping first makes each call fire
        ' once.
        Dim tmr As New Timer
        tmr.Interval = 50
        AddHandler tmr.Tick, Sub()
                                 tmr.Stop()
                                 ' The last entry of Application.OpenForms is taken to be the
                                 ' window that loop just opened.
                                 action(Application.OpenForms(Application.OpenForms.Count - 1))
                             End Sub
        tmr.Start()
    End Sub

    ' Raises an event of a control the way Windows Forms does, through its protected On method.
    Private Shared Sub Raise(ByVal ctl As Control, ByVal strMethod As String, ByVal e As EventArgs)
        ' Finds the non-public instance method by name that takes e's runtime type and invokes it
        ' on ctl, so the control's own event handlers run; a name that is not found leaves
        ' GetMethod returning Nothing and the call throws.
        ctl.GetType().GetMethod(strMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Type() {e.GetType()}, Nothing).Invoke(ctl, New Object() {e})
    End Sub

    Private Shared Sub MouseAt(ByVal node As TreeNode, ByVal strMethod As String, ByVal button As MouseButtons)
        ' Puts the mouse 2 pixels inside the node's top-left corner in tree coordinates, so a
        ' handler that looks up the node under the mouse finds this one; a collapsed node has
        ' empty Bounds and would be missed.
        Raise(node.TreeView, strMethod, New MouseEventArgs(button, 1, node.Bounds.X + 2, node.Bounds.Y + 2, 0))
    End Sub

    ''' <summary>
    ''' Called by xUnit after each test and by StartForm before each new form.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mfrm Is Nothing Then
            mfrm.Dispose()
        End If
    End Sub

    <Fact>
    Public Sub StartShowsEachSiteItsItemsAnErrorNodeAndWatchWordIcons()
        ' Three sites: the second address does not exist, which is expected to give an "ERROR"
        ' node, and the sites after it must still load.
        StartForm("<root><site>" & FeedPath & "</site><site>" & FeedPath & ".missing</site><site>" & UntitledPath & "</site><word>sunny</word></root>")
        Dim site As TreeNode = mfrm.TreeView1.Nodes(0)

        Assert.Equal(3, mfrm.TreeView1.Nodes.Count)
        Assert.Equal("Site A", site.Text)
        ' The ★ marks the items holding a watch word.
        Assert.Equal("Mono news『new build』", site.Nodes(0).Text)
        Assert.Equal("★Weather『sunny day』", site.Nodes(1).Text)
        Assert.Equal("Plain", site.Nodes(2).Text)
        Assert.Equal("ERROR", mfrm.TreeView1.Nodes(1).Text)
        ' An item with no title or link is kept, and so are the items after it.
        Assert.Equal("『no title or link』", mfrm.TreeView1.Nodes(2).Nodes(0).Text)
        Assert.Equal("Titled", mfrm.TreeView1.Nodes(2).Nodes(1).Text)
        ' Only the item holding the watch word gets the marked icon, and its site with it.
        Assert.Equal(4, site.Nodes(0).ImageIndex)
        Assert.Equal(2, site.Nodes(1).ImageIndex)
        Assert.Equal(6, site.ImageIndex)
        Assert.Equal(0, mfrm.TreeView1.Nodes(1).ImageIndex)
        Assert.Contains("RssExpress", mfrm.Text)
    End Sub

    <Fact>
    Public Sub HoveringANodeShowsItsDateTitleAndDescription()
        StartWithSiteA()
        Dim site As TreeNode = mfrm.TreeView1.Nodes(0)

        ' The hover text is a date line, the title and the description joined by CrLf; the
        ' dateless "Plain" gets the unknown-date line and, lacking a description, ends in a bare
        ' CrLf.
        MouseAt(site.Nodes(0), "OnMouseMove", MouseButtons.None)
        Assert.Equal("(2026-12-02更新)" & vbCrLf & "Mono news" & vbCrLf & "new build", mfrm.txtDescription.Text)
        MouseAt(site.Nodes(2), "OnMouseMove", MouseButtons.None)
        Assert.Equal("(更新日時 不明)" & vbCrLf & "Plain" & vbCrLf, mfrm.txtDescription.Text)
        MouseAt(site, "OnMouseMove", MouseButtons.None)
        Assert.Equal("(2026-12-01更新)" & vbCrLf & "Site A" & vbCrLf & "About A", mfrm.txtDescription.Text)
    End Sub

    <Fact>
    Public Sub SelectingANodeSendsTheBrowserToItsLink()
        StartWithSiteA()

        ' Setting SelectedNode raises AfterSelect, which is expected to navigate the browser, fill
        ' the address box and retitle the window; the stub browser only records the address.
        mfrm.TreeView1.SelectedNode = mfrm.TreeView1.Nodes(0).Nodes(1)

        Assert.Equal("http://127.0.0.1/a/2", mfrm.AxWebBrowser1.LocationURL)
        Assert.Equal("http://127.0.0.1/a/2", mfrm.txtURL.Text)
        Assert.Equal("Weather - RssExpress", mfrm.Text)
    End Sub

    <Fact>
    Public Sub AddressBoxGoesToItsAddressAndSelectsItOnFirstClick()
        StartWithSiteA()

        mfrm.txtURL.Text = "http://127.0.0.1/page"
        mfrm.btnGo.PerformClick()
        Assert.Equal("http://127.0.0.1/page", mfrm.AxWebBrowser1.LocationURL)
        ' Go with an empty box must leave the browser where it was.
        mfrm.txtURL.Text = ""
        mfrm.btnGo.PerformClick()
        Assert.Equal("http://127.0.0.1/page", mfrm.AxWebBrowser1.LocationURL)

        mfrm.txtURL.Text = "http://127.0.0.1/typed"
        ' Clicking the address label is expected to select the whole address.
        Raise(mfrm.lblAddress, "OnClick", EventArgs.Empty)
        Assert.Equal(mfrm.txtURL.Text.Length, mfrm.txtURL.SelectionLength)
        ' Only the first click in the box selects the address; a later one leaves the caret.
        Raise(mfrm.txtURL, "OnLostFocus", EventArgs.Empty)
        mfrm.txtURL.SelectionLength = 0
        Raise(mfrm.txtURL, "OnClick", EventArgs.Empty)
        Assert.Equal(mfrm.txtURL.Text.Length, mfrm.txtURL.SelectionLength)
        mfrm.txtURL.SelectionLength = 0
        Raise(mfrm.txtURL, "OnClick", EventArgs.Empty)
        Assert.Equal(0, mfrm.txtURL.SelectionLength)
    End Sub

    <Fact>
    Public Sub GoogleButtonSearchesForItsText()
        StartWithSiteA()

        mfrm.txtGoogle.Text = "vb"
        mfrm.btnGoogle.PerformClick()

        Assert.Equal("http://www.google.co.jp/search?q=vb", mfrm.AxWebBrowser1.LocationURL)
    End Sub

    <Fact>
    Public Sub ToolbarGoesBackForwardHomeAndIgnoresBrowserErrors()
        StartWithSiteA()
        ' Clicks toolbar button i through OnButtonClick; by the asserts below, 0 goes back, 1
        ' forward, 2 selects the address text and 4 goes home.
        Dim clickButton As Action(Of Integer) = Sub(i) Raise(mfrm.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(mfrm.ToolBar1.Buttons(i)))
        ' Two navigations give the stub a two-entry history, so back and forward have somewhere to
        ' go.
        mfrm.WebNavigate("http://127.0.0.1/1")
        mfrm.WebNavigate("http://127.0.0.1/2")

        clickButton(0)
        Assert.Equal("http://127.0.0.1/1", mfrm.txtURL.Text)
        clickButton(1)
        Assert.Equal("http://127.0.0.1/2", mfrm.txtURL.Text)
        ' Forward at the newest page fails in the browser; the toolbar swallows it.
        clickButton(1)
        Assert.Equal("http://127.0.0.1/2", mfrm.AxWebBrowser1.LocationURL)
        clickButton(3)
        Assert.Equal("http://127.0.0.1/2", mfrm.AxWebBrowser1.LocationURL)
        clickButton(2)
        Assert.Equal(mfrm.txtURL.Text.Length, mfrm.txtURL.SelectionLength)
        clickButton(4)
        Assert.Equal("about:blank", mfrm.AxWebBrowser1.LocationURL)
    End Sub

    <Fact>
    Public Sub ViewMenuTogglesTopMostTranslucentAndTheBrowserPane()
        StartWithSiteA()

        mfrm.mnuView_TopMost.PerformClick()
        Assert.True(mfrm.TopMost And mfrm.mnuView_TopMost.Checked)
        mfrm.mnuView_TopMost.PerformClick()
        Assert.False(mfrm.TopMost Or mfrm.mnuView_TopMost.Checked)

        mfrm.mnuView_Transparent.PerformClick()
        ' Compared to two decimal places, as the asserts on Opacity use.
        Assert.Equal(0.7, mfrm.Opacity, 2)
        mfrm.mnuView_Transparent.PerformClick()
        Assert.Equal(1.0, mfrm.Opacity, 2)

        mfrm.mnuView_CloseIE.PerformClick()
        ' Closing the pane narrows the browser to 25 pixels; the double-click below is expected to
        ' widen it to the form width minus 300.
        Assert.Equal(25, mfrm.AxWebBrowser1.Width)
        ' A double-click presses the splitter twice; its release must not drag the pane back.
        Dim press As New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)
        Raise(mfrm.Splitter2, "OnMouseDown", press)
        Raise(mfrm.Splitter2, "OnDoubleClick", EventArgs.Empty)
        Raise(mfrm.Splitter2, "OnMouseUp", press)
        Assert.Equal(mfrm.Width - 300, mfrm.AxWebBrowser1.Width)
    End Sub

    <Fact>
    Public Sub SiteDialogAddsMovesDeletesAndTheTreeFollows()
        StartWithSiteA()
        Dim strMessage As String = ""

        ' The whole session runs in the timer callback while the site dialog's modal loop is open:
        ' the empty address is refused, Tech is added at index 1, moved up and back down, then
        ' Site A at index 0 is deleted, and btnClose ends the loop so the asserts after the menu
        ' click run.
        OnDialog(Sub(dlg)
                     Dim frm3 As Form3 = DirectCast(dlg, Form3)
                     ' An empty address is refused with a message.
                     frm3.txtSiteName.Text = "Tech"
                     ' Registered before the click so the message the refused Add shows is caught
                     ' and its caption kept for the assert after the dialog.
                     OnDialog(Sub(box)
                                  strMessage = box.Text
                                  box.DialogResult = DialogResult.OK
                              End Sub)
                     frm3.btnAdd.PerformClick()
                     Assert.Equal(0, gintSiteMaxIndex)

                     frm3.txtAddress.Text = TechPath
                     frm3.btnAdd.PerformClick()
                     Assert.Equal(1, gintSiteMaxIndex)
                     frm3.btnUp.PerformClick()
                     Assert.Equal(TechPath, gstrURL(0))
                     frm3.btnDown.PerformClick()
                     Assert.Equal(TechPath, gstrURL(1))

                     frm3.lstSite.SelectedIndex = 0
                     ' Answers the confirmation the delete is expected to ask for.
                     OnDialog(Sub(box) box.DialogResult = DialogResult.OK)
                     frm3.btnDelete.PerformClick()
                     Assert.Equal(1, frm3.lstSite.Items.Count)
                     frm3.btnClose.PerformClick()
                 End Sub)
        mfrm.mnuFile_EditSiteList.PerformClick()

        ' After the dialog closes, the tree is rebuilt from the list, leaving only Tech Feed.
        Assert.Equal("エラー", strMessage)
        Assert.Equal(0, gintSiteMaxIndex)
        Assert.Equal(1, mfrm.TreeView1.Nodes.Count)
        Assert.Equal("Tech Feed", mfrm.TreeView1.Nodes(0).Text)
    End Sub

    <Fact>
    Public Sub WordDialogAddsAndDeletesWordsAndTheIconsFollow()
        StartWithSiteA()

        OnDialog(Sub(dlg)
                     Dim frm2 As Form2 = DirectCast(dlg, Form2)
                     ' The empty word and the repeated "Mono" are refused, leaving "sunny" and
                     ' "Mono"; deleting index 0 removes "sunny", so "Mono news" becomes marked and
                     ' "Weather" unmarked.
                     For Each strWord As String In New String() {"Mono", "", "Mono"}
                         frm2.txtWord.Text = strWord
                         frm2.btnAdd.PerformClick()
                     Next
                     Assert.Equal(2, frm2.lstWords.Items.Count)
                     frm2.lstWords.SelectedIndex = 0
                     frm2.btnDelete.PerformClick()
                     frm2.btnClose.PerformClick()
                 End Sub)
        mfrm.mnuTool_Word.PerformClick()

        Assert.Equal(0, gintWordMaxIndex)
        Assert.Equal("Mono", gstrWord(0))
        Assert.Equal(2, mfrm.TreeView1.Nodes(0).Nodes(0).ImageIndex)
        Assert.Equal(4, mfrm.TreeView1.Nodes(0).Nodes(1).ImageIndex)

        ' Closing the window without the button keeps the words as they were.
        OnDialog(Sub(dlg) dlg.Close())
        mfrm.mnuTool_Word.PerformClick()
        Assert.Equal(0, gintWordMaxIndex)
        Assert.Equal("Mono", gstrWord(0))
    End Sub

    <Fact>
    Public Sub TrayAboutShowsNameVersionAndLink()
        StartWithSiteA()
        Dim frmAbout As FormAbout = Nothing

        OnDialog(Sub(dlg)
                     frmAbout = DirectCast(dlg, FormAbout)
                     dlg.Close()
                 End Sub)
        mfrm.mnuNotify_About.PerformClick()

        ' The caption and the link data come from the About form as the tray menu opens it.
        Assert.StartsWith("RssExpress version 1.0.0 Beta", frmAbout.Label1.Text)
        Assert.Equal("www.yahoo.co.jp", frmAbout.LinkLabel1.Links(0).LinkData)
    End Sub

    <Fact>
    Public Sub TreeMenuAndMouseButtonsOpenCloseAndSelect()
        StartWithSiteA()
        Dim site As TreeNode = mfrm.TreeView1.Nodes(0)

        ' The tree's context menu collapses and expands every site.
        mfrm.mnuContextCloseAll.PerformClick()
        Assert.False(site.IsExpanded)
        mfrm.mnuContextOpenAll.PerformClick()
        Assert.True(site.IsExpanded)

        ' A right press selects the item under the mouse and puts its text in the caption, so the
        ' menu's close-this acts on that item's site.
        MouseAt(site.Nodes(1), "OnMouseDown", MouseButtons.Right)
        Assert.Same(site.Nodes(1), mfrm.TreeView1.SelectedNode)
        Assert.Equal(site.Nodes(1).Text, mfrm.Text)
        mfrm.mnuContextCloseThis.PerformClick()
        Assert.False(site.IsExpanded)

        site.Expand()
        ' A middle press on an item collapses the site above it.
        MouseAt(site.Nodes(2), "OnMouseDown", MouseButtons.Middle)
        Assert.False(site.IsExpanded)
    End Sub

    <Fact>
    Public Sub DroppingAFeedAddressAddsTheSite()
        StartWithSiteA()
        Dim strCaption As String = Nothing

        OnDialog(Sub(box)
                     strCaption = box.Text
                     box.DialogResult = DialogResult.OK
                 End Sub)
        ' A drop with no text adds no site.
        Raise(mfrm, "OnDragDrop", New DragEventArgs(New DataObject(), 0, 0, 0, DragDropEffects.All, DragDropEffects.Link))
        Assert.Equal(0, gintSiteMaxIndex)
        ' A text drop of a feed address is expected to show a message (caption kept), append the
        ' site at index 1 and add its tree node.
        Raise(mfrm, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.Text, TechPath), 0, 0, 0, DragDropEffects.All, DragDropEffects.Link))

        Assert.NotNull(strCaption)
        Assert.Equal(TechPath, gstrURL(1))
        Assert.Equal("Tech Feed", mfrm.TreeView1.Nodes(1).Text)
    End Sub

    <Fact>
    Public Sub QuitWritesConfigAndTheNextStartReadsItBack()
        StartWithSiteA()
        ' A second word is put straight into the globals, so the config written at quit must hold
        ' two words.
        gstrWord(1) = "Mono"
        gintWordMaxIndex = 1

        mfrm.mnuFile_Quit.PerformClick()
        Assert.False(mfrm.NotifyIcon1.Visible)
        ' Module1's arrays outlive the form, so the site count is cleared before the next form
        ' reads config.xml back.
        gintSiteMaxIndex = -1
        mfrm = New Form1
        mfrm.Show()

        Dim config As New Xml.XmlDocument
        config.Load(ConfigPath)
        Assert.Equal(FeedPath, config.SelectSingleNode("/root/site").InnerText)
        Assert.Equal(2, config.SelectNodes("/root/word").Count)
        Assert.Equal("Site A", mfrm.TreeView1.Nodes(0).Text)
        ' The restored word "Mono" marks "Mono news" after the restart.
        Assert.Equal(2, mfrm.TreeView1.Nodes(0).Nodes(0).ImageIndex)
    End Sub

    <Fact>
    Public Sub ResizeAndSplitterShareTheHeightBetweenTreeAndDescription()
        StartWithSiteA()
        ' The tree takes the form height minus 198; the rest goes to the description area.
        Assert.Equal(mfrm.Height - 198, mfrm.TreeView1.Height)

        mfrm.Height = 600
        Assert.Equal(600 - 198, mfrm.TreeView1.Height)

        ' The splitter release records the new split: at 600 the tree had 402, dragged to 200 the
        ' fixed part is 400, so growing the form to 700 gives the tree 300.
        mfrm.TreeView1.Height = 200
        Raise(mfrm.Splitter3, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        mfrm.Height = 700
        Assert.Equal(300, mfrm.TreeView1.Height)
    End Sub

    ' The rules the jobs rest on.

    <Fact>
    Public Sub FeedKeepsAtMost101Items()
        Dim strItems As String = ""
        ' Writes 102 items, t0 to t101; only the first 101 are kept, so the last node is t100.
        For i As Integer = 0 To 101
            strItems &= "<item><title>t" & i & "</title><link>l</link></item>"
        Next
        StartForm("<root><site>" & WriteFeed("long.xml", "<rss><channel><title>Long</title><link>l</link><description>d</description>" & strItems & "</channel></rss>") & "</site></root>")

        Assert.Equal(101, mfrm.TreeView1.Nodes(0).Nodes.Count)
        Assert.Equal("t100", mfrm.TreeView1.Nodes(0).Nodes(100).Text)
    End Sub

    <Fact>
    Public Sub ConfigWithoutWordsEmptiesTheDefaultsAMissingOneKeepsThemAndABrokenOneIsKept()
        ' A config with no word elements leaves the word list empty.
        StartForm("<root><site>" & FeedPath & "</site></root>")
        Assert.Equal(-1, gintWordMaxIndex)
        Dispose()

        ' With no config.xml the form is expected to fall back to two default words and no sites.
        IO.File.Delete(ConfigPath)
        gintSiteMaxIndex = -1
        mfrm = New Form1
        mfrm.Show()
        Assert.Equal(1, gintWordMaxIndex)
        Assert.Equal("テスト", gstrWord(0))
        Assert.Equal(0, mfrm.TreeView1.Nodes.Count)

        ' A config.xml that can't be read is reported and not saved over at quit.
        Dim strMessage As String = Nothing
        OnDialog(Sub(box)
                     strMessage = box.Text
                     box.DialogResult = DialogResult.OK
                 End Sub)
        ' Unclosed root: the read fails with a message, and quitting must leave the file exactly
        ' as written.
        StartForm("<root><site>" & FeedPath & "</site>")
        Assert.Equal("エラー", strMessage)
        mfrm.mnuFile_Quit.PerformClick()
        Assert.Equal("<root><site>" & FeedPath & "</site>", IO.File.ReadAllText(ConfigPath))
    End Sub

    <Fact>
    Public Sub WatchWordsMatchCaseSensitivelyAndNotAcrossTitleAndDescription()
        mfrm = New Form1
        ' With no words nothing matches; the match is case-sensitive, so "mono" misses "Mono".
        gintWordMaxIndex = -1
        Assert.False(mfrm.IsInstrCheckWord("anything"))

        gstrWord(0) = "Mono"
        gintWordMaxIndex = 0
        Assert.True(mfrm.IsInstrCheckWord("new Mono build"))
        Assert.False(mfrm.IsInstrCheckWord("mono"))

        ' "Mo" in the title and "no" in the description each lack "Mono", so the item stays
        ' unmarked (4) even though the two joined would hold it.
        StartForm("<root><site>" & WriteFeed("split.xml", "<rss><channel><title>S</title><link>l</link><description>d</description>" & _
            "<item><title>Mo</title><link>l</link><description>no</description></item></channel></rss>") & "</site><word>Mono</word></root>")
        Assert.Equal(4, mfrm.TreeView1.Nodes(0).Nodes(0).ImageIndex)
    End Sub

    <Fact>
    Public Sub CaptionShowsTheFirst30CharactersOfItsText()
        mfrm = New Form1

        ' 40 characters in; the caption keeps the first 30 and ends in ") " with a trailing space.
        mfrm.SetFormText(New String("x"c, 40))

        Assert.Equal("RssExpress(" & New String("x"c, 30) & ") ", mfrm.Text)
    End Sub

End Class
