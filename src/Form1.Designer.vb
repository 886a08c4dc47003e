Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents textBox As System.Windows.Forms.RichTextBox
    Friend WithEvents GoogleButton As System.Windows.Forms.Button
    Friend WithEvents WikiButton As System.Windows.Forms.Button
    Friend WithEvents EijirouButton As System.Windows.Forms.Button
    Friend WithEvents HatenaButton As System.Windows.Forms.Button
    Friend WithEvents YahooButton As System.Windows.Forms.Button
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MenuTasukete As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ModoruButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents SusumuButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents ChushiButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents KoshinButton As System.Windows.Forms.ToolBarButton
    Friend WithEvents myBrowser As AxSHDocVw.AxWebBrowser
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents urlBox As System.Windows.Forms.RichTextBox
    Friend WithEvents StatusProgress As System.Windows.Forms.StatusBarPanel
    Friend WithEvents URLGoButton As System.Windows.Forms.Button
    Friend WithEvents StatusMessage As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuPreview As System.Windows.Forms.MenuItem
    Friend WithEvents MenuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSave As System.Windows.Forms.MenuItem
    Friend WithEvents MenuQuit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuFile As System.Windows.Forms.MenuItem
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.GoogleButton = New System.Windows.Forms.Button()
        Me.textBox = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.WikiButton = New System.Windows.Forms.Button()
        Me.EijirouButton = New System.Windows.Forms.Button()
        Me.HatenaButton = New System.Windows.Forms.Button()
        Me.YahooButton = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuFile = New System.Windows.Forms.MenuItem()
        Me.MenuSave = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuPrint = New System.Windows.Forms.MenuItem()
        Me.MenuPreview = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuQuit = New System.Windows.Forms.MenuItem()
        Me.MenuHelp = New System.Windows.Forms.MenuItem()
        Me.MenuTasukete = New System.Windows.Forms.MenuItem()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ModoruButton = New System.Windows.Forms.ToolBarButton()
        Me.SusumuButton = New System.Windows.Forms.ToolBarButton()
        Me.ChushiButton = New System.Windows.Forms.ToolBarButton()
        Me.KoshinButton = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.myBrowser = New AxSHDocVw.AxWebBrowser()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.urlBox = New System.Windows.Forms.RichTextBox()
        Me.URLGoButton = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusMessage = New System.Windows.Forms.StatusBarPanel()
        Me.StatusProgress = New System.Windows.Forms.StatusBarPanel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        CType(Me.myBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GoogleButton
        '
        Me.GoogleButton.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GoogleButton.Location = New System.Drawing.Point(8, 80)
        Me.GoogleButton.Name = "GoogleButton"
        Me.GoogleButton.Size = New System.Drawing.Size(96, 24)
        Me.GoogleButton.TabIndex = 2
        Me.GoogleButton.Text = "Google(&G)"
        '
        'textBox
        '
        Me.textBox.AutoSize = True
        Me.textBox.DetectUrls = False
        Me.textBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.textBox.Location = New System.Drawing.Point(112, 48)
        Me.textBox.Multiline = False
        Me.textBox.Name = "textBox"
        Me.textBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.textBox.Size = New System.Drawing.Size(312, 22)
        Me.textBox.TabIndex = 1
        Me.textBox.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "きーわーど(&K)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WikiButton
        '
        Me.WikiButton.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WikiButton.Location = New System.Drawing.Point(112, 80)
        Me.WikiButton.Name = "WikiButton"
        Me.WikiButton.Size = New System.Drawing.Size(96, 24)
        Me.WikiButton.TabIndex = 3
        Me.WikiButton.Text = "Wikipedia(&W)"
        '
        'EijirouButton
        '
        Me.EijirouButton.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EijirouButton.Location = New System.Drawing.Point(320, 80)
        Me.EijirouButton.Name = "EijirouButton"
        Me.EijirouButton.Size = New System.Drawing.Size(104, 24)
        Me.EijirouButton.TabIndex = 5
        Me.EijirouButton.Text = "英辞郎(&E)"
        '
        'HatenaButton
        '
        Me.HatenaButton.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HatenaButton.Location = New System.Drawing.Point(216, 80)
        Me.HatenaButton.Name = "HatenaButton"
        Me.HatenaButton.Size = New System.Drawing.Size(96, 24)
        Me.HatenaButton.TabIndex = 4
        Me.HatenaButton.Text = "はてな(&H)"
        '
        'YahooButton
        '
        Me.YahooButton.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.YahooButton.Location = New System.Drawing.Point(432, 80)
        Me.YahooButton.Name = "YahooButton"
        Me.YahooButton.Size = New System.Drawing.Size(128, 24)
        Me.YahooButton.TabIndex = 6
        Me.YahooButton.Text = "Yahoo!ニュース(&Y)"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFile, Me.MenuHelp})
        '
        'MenuFile
        '
        Me.MenuFile.Index = 0
        Me.MenuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuSave, Me.MenuItem1, Me.MenuPrint, Me.MenuPreview, Me.MenuItem2, Me.MenuQuit})
        Me.MenuFile.Text = "ふぁいる(&F)"
        '
        'MenuSave
        '
        Me.MenuSave.Index = 0
        Me.MenuSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuSave.Text = "保存(&S)"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'MenuPrint
        '
        Me.MenuPrint.Index = 2
        Me.MenuPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.MenuPrint.Text = "印刷(&P)"
        '
        'MenuPreview
        '
        Me.MenuPreview.Index = 3
        Me.MenuPreview.Text = "印刷プレビュー(&V)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'MenuQuit
        '
        Me.MenuQuit.Index = 5
        Me.MenuQuit.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.MenuQuit.Text = "終了(&Q)"
        '
        'MenuHelp
        '
        Me.MenuHelp.Index = 1
        Me.MenuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuTasukete})
        Me.MenuHelp.Text = "へるぷ(&T)"
        '
        'MenuTasukete
        '
        Me.MenuTasukete.Index = 0
        Me.MenuTasukete.Text = "どうか助けてくだせえ！"
        '
        'ToolBar1
        '
        Me.ToolBar1.AutoSize = False
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ModoruButton, Me.SusumuButton, Me.ChushiButton, Me.KoshinButton})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(24, 24)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(900, 40)
        Me.ToolBar1.TabIndex = 10
        '
        'ModoruButton
        '
        Me.ModoruButton.Enabled = False
        Me.ModoruButton.ImageIndex = 2
        Me.ModoruButton.Text = "戻る"
        Me.ModoruButton.ToolTipText = "戻る"
        '
        'SusumuButton
        '
        Me.SusumuButton.Enabled = False
        Me.SusumuButton.ImageIndex = 3
        Me.SusumuButton.Text = "進む"
        Me.SusumuButton.ToolTipText = "進む"
        '
        'ChushiButton
        '
        Me.ChushiButton.ImageIndex = 0
        Me.ChushiButton.Text = "中止"
        Me.ChushiButton.ToolTipText = "中止"
        '
        'KoshinButton
        '
        Me.KoshinButton.ImageIndex = 1
        Me.KoshinButton.Text = "更新"
        Me.KoshinButton.ToolTipText = "更新"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'myBrowser
        '
        Me.myBrowser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.myBrowser.Enabled = True
        Me.myBrowser.Location = New System.Drawing.Point(8, 112)
        Me.myBrowser.OcxState = CType(resources.GetObject("myBrowser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.myBrowser.Size = New System.Drawing.Size(886, 488)
        Me.myBrowser.TabIndex = 12
        Me.myBrowser.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(440, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 24)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "→URL(&U)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'urlBox
        '
        Me.urlBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.urlBox.AutoSize = True
        Me.urlBox.DetectUrls = False
        Me.urlBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.urlBox.Location = New System.Drawing.Point(512, 48)
        Me.urlBox.Multiline = False
        Me.urlBox.Name = "urlBox"
        Me.urlBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.urlBox.Size = New System.Drawing.Size(384, 22)
        Me.urlBox.TabIndex = 9
        Me.urlBox.Text = ""
        '
        'URLGoButton
        '
        Me.URLGoButton.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.URLGoButton.Location = New System.Drawing.Point(568, 80)
        Me.URLGoButton.Name = "URLGoButton"
        Me.URLGoButton.Size = New System.Drawing.Size(128, 24)
        Me.URLGoButton.TabIndex = 7
        Me.URLGoButton.Text = "上記URLへ(&J)"
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 601)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusMessage, Me.StatusProgress})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(900, 24)
        Me.StatusBar1.TabIndex = 13
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusMessage
        '
        Me.StatusMessage.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusMessage.Text = "キーワードを入力してね"
        Me.StatusMessage.Width = 684
        '
        'StatusProgress
        '
        Me.StatusProgress.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.StatusProgress.Width = 200
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressBar1.Location = New System.Drawing.Point(688, 576)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 16)
        Me.ProgressBar1.TabIndex = 14
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(900, 625)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.URLGoButton)
        Me.Controls.Add(Me.urlBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.myBrowser)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.YahooButton)
        Me.Controls.Add(Me.HatenaButton)
        Me.Controls.Add(Me.EijirouButton)
        Me.Controls.Add(Me.WikiButton)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.textBox)
        Me.Controls.Add(Me.GoogleButton)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "しらべもん 試作3号"
        CType(Me.myBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
