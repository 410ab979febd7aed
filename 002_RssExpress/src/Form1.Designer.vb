<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuFile_Quit As System.Windows.Forms.MenuItem
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents mnuHelp_About As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_TopMost As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_SaveSiteList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_Transparent As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_OpenSiteList As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContextCloseAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContextOpenAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTool_Word As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContextCloseThis As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_NewSite As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile_EditSiteList As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView_CloseIE As System.Windows.Forms.MenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuNotify As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuNotify_About As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotify_Exit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotify_Word As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents txtGoogle As System.Windows.Forms.TextBox
    Friend WithEvents btnGoogle As System.Windows.Forms.Button
    Friend WithEvents mnuBulknews As System.Windows.Forms.MenuItem

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuContextCloseAll = New System.Windows.Forms.MenuItem
        Me.mnuContextOpenAll = New System.Windows.Forms.MenuItem
        Me.mnuContextCloseThis = New System.Windows.Forms.MenuItem
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.btnGo = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnGoogle = New System.Windows.Forms.Button
        Me.txtGoogle = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFile_OpenSiteList = New System.Windows.Forms.MenuItem
        Me.mnuFile_NewSite = New System.Windows.Forms.MenuItem
        Me.mnuFile_EditSiteList = New System.Windows.Forms.MenuItem
        Me.mnuFile_SaveSiteList = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuFile_Quit = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuView_TopMost = New System.Windows.Forms.MenuItem
        Me.mnuView_Transparent = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuView_CloseIE = New System.Windows.Forms.MenuItem
        Me.mnuTool = New System.Windows.Forms.MenuItem
        Me.mnuTool_Word = New System.Windows.Forms.MenuItem
        Me.mnuBulknews = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelp_About = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuNotify = New System.Windows.Forms.ContextMenu
        Me.mnuNotify_Word = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuNotify_About = New System.Windows.Forms.MenuItem
        Me.mnuNotify_Exit = New System.Windows.Forms.MenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.Panel1.SuspendLayout()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.ContextMenu = Me.ContextMenu1
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HideSelection = False
        Me.TreeView1.ImageList = Me.ImageList2
        Me.TreeView1.Location = New System.Drawing.Point(0, 72)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 1
        Me.TreeView1.Size = New System.Drawing.Size(174, 232)
        Me.TreeView1.TabIndex = 8
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuContextCloseAll, Me.mnuContextOpenAll, Me.mnuContextCloseThis})
        '
        'mnuContextCloseAll
        '
        Me.mnuContextCloseAll.Index = 0
        Me.mnuContextCloseAll.Text = "すべて閉じる"
        '
        'mnuContextOpenAll
        '
        Me.mnuContextOpenAll.Index = 1
        Me.mnuContextOpenAll.Text = "すべて開く"
        '
        'mnuContextCloseThis
        '
        Me.mnuContextCloseThis.Index = 2
        Me.mnuContextCloseThis.Text = "このサイトを閉じる"
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(40, 40)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Yellow
        '
        'txtDescription
        '
        Me.txtDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDescription.Location = New System.Drawing.Point(0, 312)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(174, 220)
        Me.txtDescription.TabIndex = 4
        Me.txtDescription.Text = ""
        '
        'Splitter2
        '
        Me.Splitter2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Location = New System.Drawing.Point(174, 72)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(8, 460)
        Me.Splitter2.TabIndex = 10
        Me.Splitter2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Splitter2, "ドラッグして移動できます")
        '
        'Splitter3
        '
        Me.Splitter3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Location = New System.Drawing.Point(0, 304)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(174, 8)
        Me.Splitter3.TabIndex = 3
        Me.Splitter3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Splitter3, "ドラッグして移動できます")
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.BackColor = System.Drawing.SystemColors.GrayText
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
        Me.ToolBar1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(-1, -1)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(240, 52)
        Me.ToolBar1.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 5
        Me.ToolBarButton1.ToolTipText = "戻る"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 6
        Me.ToolBarButton2.ToolTipText = "進む"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 7
        Me.ToolBarButton3.ToolTipText = "中止"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 8
        Me.ToolBarButton4.ToolTipText = "更新"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 9
        Me.ToolBarButton5.ToolTipText = "ホーム"
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtURL.Location = New System.Drawing.Point(48, 46)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(828, 23)
        Me.txtURL.TabIndex = 0
        Me.txtURL.Text = ""
        '
        'btnGo
        '
        Me.btnGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGo.BackColor = System.Drawing.SystemColors.Control
        Me.btnGo.Location = New System.Drawing.Point(876, 46)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(56, 24)
        Me.btnGo.TabIndex = 2
        Me.btnGo.Text = "移動"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnGoogle)
        Me.Panel1.Controls.Add(Me.txtGoogle)
        Me.Panel1.Controls.Add(Me.txtURL)
        Me.Panel1.Controls.Add(Me.lblAddress)
        Me.Panel1.Controls.Add(Me.ToolBar1)
        Me.Panel1.Controls.Add(Me.btnGo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(934, 72)
        Me.Panel1.TabIndex = 5
        '
        'btnGoogle
        '
        Me.btnGoogle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGoogle.BackColor = System.Drawing.SystemColors.Control
        Me.btnGoogle.Location = New System.Drawing.Point(876, 20)
        Me.btnGoogle.Name = "btnGoogle"
        Me.btnGoogle.Size = New System.Drawing.Size(56, 24)
        Me.btnGoogle.TabIndex = 5
        Me.btnGoogle.Text = "google"
        '
        'txtGoogle
        '
        Me.txtGoogle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoogle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGoogle.Location = New System.Drawing.Point(388, 20)
        Me.txtGoogle.Name = "txtGoogle"
        Me.txtGoogle.Size = New System.Drawing.Size(488, 23)
        Me.txtGoogle.TabIndex = 4
        Me.txtGoogle.Text = ""
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(0, 49)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(48, 16)
        Me.lblAddress.TabIndex = 3
        Me.lblAddress.Text = "アドレス"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuView, Me.mnuTool, Me.mnuBulknews, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile_OpenSiteList, Me.mnuFile_NewSite, Me.mnuFile_EditSiteList, Me.mnuFile_SaveSiteList, Me.MenuItem1, Me.mnuFile_Quit})
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuFile_OpenSiteList
        '
        Me.mnuFile_OpenSiteList.Index = 0
        Me.mnuFile_OpenSiteList.Text = "サイトリストを開く(&O)"
        Me.mnuFile_OpenSiteList.Visible = False
        '
        'mnuFile_NewSite
        '
        Me.mnuFile_NewSite.Index = 1
        Me.mnuFile_NewSite.Text = "サイトを登録する(&N)"
        Me.mnuFile_NewSite.Visible = False
        '
        'mnuFile_EditSiteList
        '
        Me.mnuFile_EditSiteList.Index = 2
        Me.mnuFile_EditSiteList.Text = "サイトの追加・編集(&E)"
        '
        'mnuFile_SaveSiteList
        '
        Me.mnuFile_SaveSiteList.Index = 3
        Me.mnuFile_SaveSiteList.MergeType = System.Windows.Forms.MenuMerge.MergeItems
        Me.mnuFile_SaveSiteList.Text = "サイトリストの保存(&S)"
        Me.mnuFile_SaveSiteList.Visible = False
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "-"
        '
        'mnuFile_Quit
        '
        Me.mnuFile_Quit.Index = 5
        Me.mnuFile_Quit.Text = "終了(&Q)"
        '
        'mnuView
        '
        Me.mnuView.Index = 1
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuView_TopMost, Me.mnuView_Transparent, Me.MenuItem2, Me.mnuView_CloseIE})
        Me.mnuView.Text = "表示(&V)"
        '
        'mnuView_TopMost
        '
        Me.mnuView_TopMost.Index = 0
        Me.mnuView_TopMost.Text = "常に手前に表示する(&T)"
        '
        'mnuView_Transparent
        '
        Me.mnuView_Transparent.Index = 1
        Me.mnuView_Transparent.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        Me.mnuView_Transparent.Text = "半透明(&H)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'mnuView_CloseIE
        '
        Me.mnuView_CloseIE.Index = 3
        Me.mnuView_CloseIE.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.mnuView_CloseIE.Text = "ブラウザペインを閉じる(&B)"
        '
        'mnuTool
        '
        Me.mnuTool.Index = 2
        Me.mnuTool.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTool_Word})
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuTool_Word
        '
        Me.mnuTool_Word.Index = 0
        Me.mnuTool_Word.Shortcut = System.Windows.Forms.Shortcut.F8
        Me.mnuTool_Word.Text = "単語登録(&W)"
        '
        'mnuBulknews
        '
        Me.mnuBulknews.Index = 3
        Me.mnuBulknews.Text = "Bulknews"
        Me.mnuBulknews.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 4
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelp_About})
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuHelp_About
        '
        Me.mnuHelp_About.Index = 0
        Me.mnuHelp_About.Text = "バージョン情報(&A)"
        '
        'ContextMenuNotify
        '
        Me.ContextMenuNotify.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNotify_Word, Me.MenuItem3, Me.mnuNotify_About, Me.mnuNotify_Exit})
        '
        'mnuNotify_Word
        '
        Me.mnuNotify_Word.Index = 0
        Me.mnuNotify_Word.Text = "単語登録"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'mnuNotify_About
        '
        Me.mnuNotify_About.Index = 2
        Me.mnuNotify_About.Text = "バージョン情報"
        '
        'mnuNotify_Exit
        '
        Me.mnuNotify_Exit.Index = 3
        Me.mnuNotify_Exit.Text = "終了"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.ContextMenuNotify
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "RSS Express"
        Me.NotifyIcon1.Visible = True
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.Dock = System.Windows.Forms.DockStyle.Right
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(182, 72)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(752, 460)
        Me.AxWebBrowser1.TabIndex = 11
        '
        'Form1
        '
        Me.AcceptButton = Me.btnGo
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(934, 532)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Splitter3)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.AxWebBrowser1)
        Me.Controls.Add(Me.Panel1)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
