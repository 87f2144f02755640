Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnimation
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnimation))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lstAnimationImage = New System.Windows.Forms.ListBox
        Me.lstImage = New System.Windows.Forms.ListBox
        Me.lstAnimationID = New System.Windows.Forms.ListBox
        Me.mnuList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.AnimeToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnAllDown = New System.Windows.Forms.Button
        Me.btnAllUp = New System.Windows.Forms.Button
        Me.btnAllRight = New System.Windows.Forms.Button
        Me.btnAllLeft = New System.Windows.Forms.Button
        Me.txtY = New System.Windows.Forms.TextBox
        Me.txtX = New System.Windows.Forms.TextBox
        Me.btnAddLayer = New System.Windows.Forms.Button
        Me.btnDeleteLayer = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.mnuList.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 437)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(152, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK_Button.Location = New System.Drawing.Point(4, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.AnimeToolTip.SetToolTip(Me.OK_Button, "設定し終わったらこのボタンを押してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "押さないと設定は保存されません。")
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(79, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(70, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        Me.AnimeToolTip.SetToolTip(Me.Cancel_Button, "設定せずにこのウィンドウを閉じる場合は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このボタンを押してください。")
        '
        'lstAnimationImage
        '
        Me.lstAnimationImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAnimationImage.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstAnimationImage.FormattingEnabled = True
        Me.lstAnimationImage.ItemHeight = 20
        Me.lstAnimationImage.Location = New System.Drawing.Point(12, 167)
        Me.lstAnimationImage.Name = "lstAnimationImage"
        Me.lstAnimationImage.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstAnimationImage.Size = New System.Drawing.Size(250, 204)
        Me.lstAnimationImage.TabIndex = 11
        Me.AnimeToolTip.SetToolTip(Me.lstAnimationImage, resources.GetString("lstAnimationImage.ToolTip"))
        '
        'lstImage
        '
        Me.lstImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstImage.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstImage.FormattingEnabled = True
        Me.lstImage.ItemHeight = 20
        Me.lstImage.Location = New System.Drawing.Point(302, 24)
        Me.lstImage.Name = "lstImage"
        Me.lstImage.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstImage.Size = New System.Drawing.Size(250, 304)
        Me.lstImage.Sorted = True
        Me.lstImage.TabIndex = 12
        Me.AnimeToolTip.SetToolTip(Me.lstImage, "アニメーションに用いるコマのパーツ画像を、ここから選択し" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "追加ボタン" & _
                "'(<<)を押して、右のリストに追加してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "各パーツを選択しダブルクリック" & _
                "して追加することもできます。")
        '
        'lstAnimationID
        '
        Me.lstAnimationID.ContextMenuStrip = Me.mnuList
        Me.lstAnimationID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAnimationID.FormattingEnabled = True
        Me.lstAnimationID.ItemHeight = 12
        Me.lstAnimationID.Location = New System.Drawing.Point(12, 24)
        Me.lstAnimationID.Name = "lstAnimationID"
        Me.lstAnimationID.Size = New System.Drawing.Size(250, 124)
        Me.lstAnimationID.TabIndex = 15
        Me.AnimeToolTip.SetToolTip(Me.lstAnimationID, "設定したアニメ定義がここに表示されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１つのアニメに対し、１つの定義ファイルが" & _
                "必要です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "定義ファイルは、ここで右クリックをし追加を選ぶこと" & _
                "で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "いくつでも追加できます。また不要な定義ファイルの削除、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "定義ファイル名の変更なども行えます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除は" & _
                "キーボードの Del キーを押しても行えます。")
        '
        'mnuList
        '
        Me.mnuList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuChn, Me.mnuDel})
        Me.mnuList.Name = "mnuList"
        Me.mnuList.Size = New System.Drawing.Size(99, 70)
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(98, 22)
        Me.mnuAdd.Text = "追加"
        '
        'mnuChn
        '
        Me.mnuChn.Name = "mnuChn"
        Me.mnuChn.Size = New System.Drawing.Size(98, 22)
        Me.mnuChn.Text = "変更"
        '
        'mnuDel
        '
        Me.mnuDel.Name = "mnuDel"
        Me.mnuDel.Size = New System.Drawing.Size(98, 22)
        Me.mnuDel.Text = "削除"
        '
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(302, 334)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(250, 200)
        Me.picImage.TabIndex = 16
        Me.picImage.TabStop = False
        Me.AnimeToolTip.SetToolTip(Me.picImage, "選択したパーツ画像のプレビュー画面です。")
        '
        'AnimeToolTip
        '
        Me.AnimeToolTip.AutoPopDelay = 20000
        Me.AnimeToolTip.InitialDelay = 500
        Me.AnimeToolTip.IsBalloon = True
        Me.AnimeToolTip.ReshowDelay = 100
        Me.AnimeToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'btnDel
        '
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Location = New System.Drawing.Point(266, 240)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(30, 20)
        Me.btnDel.TabIndex = 45
        Me.btnDel.Text = ">>"
        Me.AnimeToolTip.SetToolTip(Me.btnDel, "選択したアニメーションパーツを、アニメ定義から削除します。")
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Location = New System.Drawing.Point(266, 214)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(30, 20)
        Me.btnAdd.TabIndex = 44
        Me.btnAdd.Text = "<<"
        Me.AnimeToolTip.SetToolTip(Me.btnAdd, "アニメーションパーツを、アニメ定義に追加します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "複数のアニメパーツを選択して、" & _
                "一気に追加することもできますよ。")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnAllDown
        '
        Me.btnAllDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAllDown.Location = New System.Drawing.Point(99, 18)
        Me.btnAllDown.Name = "btnAllDown"
        Me.btnAllDown.Size = New System.Drawing.Size(25, 25)
        Me.btnAllDown.TabIndex = 26
        Me.btnAllDown.Text = "↓"
        Me.AnimeToolTip.SetToolTip(Me.btnAllDown, "選択したパーツを下に動かします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリックすると下に1ピクセル動きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl ボタンを押しながらクリックすると、下に10ピクセル動きます。" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "またリストの中から複数のパーツを選択してからクリックすると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択されたパーツ全てに対して値を増減させられます。")
        Me.btnAllDown.UseVisualStyleBackColor = True
        '
        'btnAllUp
        '
        Me.btnAllUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAllUp.Location = New System.Drawing.Point(68, 18)
        Me.btnAllUp.Name = "btnAllUp"
        Me.btnAllUp.Size = New System.Drawing.Size(25, 25)
        Me.btnAllUp.TabIndex = 25
        Me.btnAllUp.Text = "↑"
        Me.AnimeToolTip.SetToolTip(Me.btnAllUp, "選択したパーツを上に動かします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリックすると上に1ピクセル動きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl ボタンを押しながらクリックすると、上に10ピクセル動きます。" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "またリストの中から複数のパーツを選択してからクリックすると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択されたパーツ全てに対して値を増減させられます。")
        Me.btnAllUp.UseVisualStyleBackColor = True
        '
        'btnAllRight
        '
        Me.btnAllRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAllRight.Location = New System.Drawing.Point(37, 18)
        Me.btnAllRight.Name = "btnAllRight"
        Me.btnAllRight.Size = New System.Drawing.Size(25, 25)
        Me.btnAllRight.TabIndex = 28
        Me.btnAllRight.Text = "→"
        Me.AnimeToolTip.SetToolTip(Me.btnAllRight, "選択したパーツを右に動かします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリックすると右に1ピクセル動きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl ボタンを押しながらクリックすると、右に10ピクセル動きます。" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "またリストの中から複数のパーツを選択してからクリックすると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択されたパーツ全てに対して値を増減させられます。")
        Me.btnAllRight.UseVisualStyleBackColor = True
        '
        'btnAllLeft
        '
        Me.btnAllLeft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAllLeft.Location = New System.Drawing.Point(6, 18)
        Me.btnAllLeft.Name = "btnAllLeft"
        Me.btnAllLeft.Size = New System.Drawing.Size(25, 25)
        Me.btnAllLeft.TabIndex = 27
        Me.btnAllLeft.Text = "←"
        Me.AnimeToolTip.SetToolTip(Me.btnAllLeft, "選択したパーツを左に動かします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリックすると左に1ピクセル動きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl ボタンを押しながらクリックすると、左に10ピクセル動きます。" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "またリストの中から複数のパーツを選択してからクリックすると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択されたパーツ全てに対して値を増減させられます。")
        Me.btnAllLeft.UseVisualStyleBackColor = True
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(207, 21)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(34, 19)
        Me.txtY.TabIndex = 146
        Me.AnimeToolTip.SetToolTip(Me.txtY, "選択したパーツに位置情報を付与する場合、その値を入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+数値を入力すると、その数値のピクセル分上" & _
                "に移動し、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-数値を入力すると、その数値のピクセル分下に移動します。")
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(150, 21)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(34, 19)
        Me.txtX.TabIndex = 145
        Me.AnimeToolTip.SetToolTip(Me.txtX, "選択したパーツに位置情報を付与する場合、その値を入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "+数値を入力すると、その数値のピクセル分右" & _
                "に移動し、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-数値を入力すると、その数値のピクセル分左に移動します。")
        '
        'btnAddLayer
        '
        Me.btnAddLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddLayer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAddLayer.ForeColor = System.Drawing.SystemColors.Control
        Me.btnAddLayer.Image = Global.My.Resources.Resources.layer_new
        Me.btnAddLayer.Location = New System.Drawing.Point(232, 5)
        Me.btnAddLayer.Name = "btnAddLayer"
        Me.btnAddLayer.Size = New System.Drawing.Size(12, 12)
        Me.btnAddLayer.TabIndex = 46
        Me.AnimeToolTip.SetToolTip(Me.btnAddLayer, "アニメーション定義を新規作成します。")
        Me.btnAddLayer.UseVisualStyleBackColor = True
        '
        'btnDeleteLayer
        '
        Me.btnDeleteLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteLayer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDeleteLayer.ForeColor = System.Drawing.SystemColors.Control
        Me.btnDeleteLayer.Image = Global.My.Resources.Resources.layer_delete
        Me.btnDeleteLayer.Location = New System.Drawing.Point(250, 5)
        Me.btnDeleteLayer.Name = "btnDeleteLayer"
        Me.btnDeleteLayer.Size = New System.Drawing.Size(12, 12)
        Me.btnDeleteLayer.TabIndex = 47
        Me.AnimeToolTip.SetToolTip(Me.btnDeleteLayer, "選択したアニメーション定義を削除します。")
        Me.btnDeleteLayer.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 473)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 60)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "アニメーションさせるために必要なアニメ定義を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "設定するためのウィンドウです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "各パ" & _
            "ーツに位置情報を付与して表現力の高い" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "アニメーション効果を実現させることができます。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 12)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "動作定義リスト"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(233, 12)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "アニメ定義のパーツ画像一覧とパーツの移動"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(300, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "全画像一覧"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnAllLeft)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btnAllRight)
        Me.GroupBox1.Controls.Add(Me.txtY)
        Me.GroupBox1.Controls.Add(Me.btnAllUp)
        Me.GroupBox1.Controls.Add(Me.txtX)
        Me.GroupBox1.Controls.Add(Me.btnAllDown)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 377)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 54)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "各パーツを動かす"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(190, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 12)
        Me.Label5.TabIndex = 148
        Me.Label5.Text = "Y"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(132, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 147
        Me.Label6.Text = "X"
        '
        'frmAnimation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 542)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstImage)
        Me.Controls.Add(Me.btnDeleteLayer)
        Me.Controls.Add(Me.btnAddLayer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lstAnimationID)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstAnimationImage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.GroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnimation"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "アニメーション定義"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.mnuList.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lstAnimationImage As System.Windows.Forms.ListBox
    Friend WithEvents lstImage As System.Windows.Forms.ListBox
    Friend WithEvents lstAnimationID As System.Windows.Forms.ListBox
    Friend WithEvents mnuList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents AnimeToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnAllDown As System.Windows.Forms.Button
    Friend WithEvents btnAllUp As System.Windows.Forms.Button
    Friend WithEvents btnAllRight As System.Windows.Forms.Button
    Friend WithEvents btnAllLeft As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddLayer As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLayer As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents txtX As System.Windows.Forms.TextBox
End Class
End Namespace
