Namespace SkinMaker
Partial Class SkinSetting
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SkinSetting))
        Me.mnuList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLayerCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLayerPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.grpMain = New System.Windows.Forms.GroupBox
        Me.cboSoundType = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboSoundID = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboRandomID = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblPoint = New System.Windows.Forms.Label
        Me.cboTextID = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnTimeEnd = New System.Windows.Forms.Button
        Me.btnTimeStart = New System.Windows.Forms.Button
        Me.lblLayerTimeEnd = New System.Windows.Forms.Label
        Me.lblLayerTimeStart = New System.Windows.Forms.Label
        Me.cboDigitalID = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboAnimationType = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboAnimationID = New System.Windows.Forms.ComboBox
        Me.lblAnime = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboImageID = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblImage = New System.Windows.Forms.Label
        Me.txtY = New System.Windows.Forms.TextBox
        Me.txtX = New System.Windows.Forms.TextBox
        Me.chkDigitalConstraint = New System.Windows.Forms.CheckBox
        Me.chkEndRefresh = New System.Windows.Forms.CheckBox
        Me.grpNeedle = New System.Windows.Forms.GroupBox
        Me.chkSynchronize = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtSlideY = New System.Windows.Forms.TextBox
        Me.txtSlideX = New System.Windows.Forms.TextBox
        Me.chkReverse = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboTimeType = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTimeRoll = New System.Windows.Forms.TextBox
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.tmrAutoSave = New System.Windows.Forms.Timer(Me.components)
        Me.setToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SDLink = New System.Windows.Forms.LinkLabel
        Me.btnDown = New System.Windows.Forms.Button
        Me.lstLayer = New System.Windows.Forms.ListBox
        Me.btnUp = New System.Windows.Forms.Button
        Me.chkInvisible = New System.Windows.Forms.CheckBox
        Me.chkAllLock = New System.Windows.Forms.CheckBox
        Me.chkMoveLock = New System.Windows.Forms.CheckBox
        Me.btnAddLayer = New System.Windows.Forms.Button
        Me.btnDeleteLayer = New System.Windows.Forms.Button
        Me.logoPix = New System.Windows.Forms.PictureBox
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.grpLayerOption = New System.Windows.Forms.GroupBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuMainFileSave = New System.Windows.Forms.MenuItem
        Me.mnuMainFileExport = New System.Windows.Forms.MenuItem
        Me.mnuGadgetFileExport = New System.Windows.Forms.MenuItem
        Me.mnuMenuSepa1 = New System.Windows.Forms.MenuItem
        Me.mnuMenuEnd = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuMainLayerAdd = New System.Windows.Forms.MenuItem
        Me.mnuMainLayerChange = New System.Windows.Forms.MenuItem
        Me.mnuMainLayerDelete = New System.Windows.Forms.MenuItem
        Me.mnuMainLayerCopy = New System.Windows.Forms.MenuItem
        Me.mnuMainLayerPaste = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuMainDefineBase = New System.Windows.Forms.MenuItem
        Me.mnuMainDefineImage = New System.Windows.Forms.MenuItem
        Me.mnuMainDefineAnime = New System.Windows.Forms.MenuItem
        Me.mnuMainDefineDigital = New System.Windows.Forms.MenuItem
        Me.mnuMainDefineText = New System.Windows.Forms.MenuItem
        Me.mnuMainDefineRandom = New System.Windows.Forms.MenuItem
        Me.mnuSound = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuPreview = New System.Windows.Forms.MenuItem
        Me.mnuToolTip = New System.Windows.Forms.MenuItem
        Me.mnuLayerListOpen = New System.Windows.Forms.MenuItem
        Me.mnuTopmost = New System.Windows.Forms.MenuItem
        Me.mnuMenuSepa2 = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.MnuNewcheck = New System.Windows.Forms.MenuItem
        Me.mnuChangeHistory = New System.Windows.Forms.MenuItem
        Me.grpLayer = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.mnuList.SuspendLayout()
        Me.grpMain.SuspendLayout()
        Me.grpNeedle.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logoPix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLayerOption.SuspendLayout()
        Me.grpLayer.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuList
        '
        Me.mnuList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuChn, Me.mnuDel, Me.mnuLayerCopy, Me.mnuLayerPaste})
        Me.mnuList.Name = "mnuList"
        Me.mnuList.Size = New System.Drawing.Size(112, 114)
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(111, 22)
        Me.mnuAdd.Text = "追加"
        '
        'mnuChn
        '
        Me.mnuChn.Name = "mnuChn"
        Me.mnuChn.Size = New System.Drawing.Size(111, 22)
        Me.mnuChn.Text = "変更"
        '
        'mnuDel
        '
        Me.mnuDel.Name = "mnuDel"
        Me.mnuDel.Size = New System.Drawing.Size(111, 22)
        Me.mnuDel.Text = "削除"
        '
        'mnuLayerCopy
        '
        Me.mnuLayerCopy.Name = "mnuLayerCopy"
        Me.mnuLayerCopy.Size = New System.Drawing.Size(111, 22)
        Me.mnuLayerCopy.Text = "コピー"
        '
        'mnuLayerPaste
        '
        Me.mnuLayerPaste.Name = "mnuLayerPaste"
        Me.mnuLayerPaste.Size = New System.Drawing.Size(111, 22)
        Me.mnuLayerPaste.Text = "ペースト"
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.cboSoundType)
        Me.grpMain.Controls.Add(Me.Label6)
        Me.grpMain.Controls.Add(Me.cboSoundID)
        Me.grpMain.Controls.Add(Me.Label15)
        Me.grpMain.Controls.Add(Me.cboRandomID)
        Me.grpMain.Controls.Add(Me.Label1)
        Me.grpMain.Controls.Add(Me.LblPoint)
        Me.grpMain.Controls.Add(Me.cboTextID)
        Me.grpMain.Controls.Add(Me.Label14)
        Me.grpMain.Controls.Add(Me.btnTimeEnd)
        Me.grpMain.Controls.Add(Me.btnTimeStart)
        Me.grpMain.Controls.Add(Me.lblLayerTimeEnd)
        Me.grpMain.Controls.Add(Me.lblLayerTimeStart)
        Me.grpMain.Controls.Add(Me.cboDigitalID)
        Me.grpMain.Controls.Add(Me.Label11)
        Me.grpMain.Controls.Add(Me.cboAnimationType)
        Me.grpMain.Controls.Add(Me.Label22)
        Me.grpMain.Controls.Add(Me.Label7)
        Me.grpMain.Controls.Add(Me.cboAnimationID)
        Me.grpMain.Controls.Add(Me.lblAnime)
        Me.grpMain.Controls.Add(Me.Label5)
        Me.grpMain.Controls.Add(Me.cboImageID)
        Me.grpMain.Controls.Add(Me.Label3)
        Me.grpMain.Controls.Add(Me.Label2)
        Me.grpMain.Controls.Add(Me.lblImage)
        Me.grpMain.Controls.Add(Me.txtY)
        Me.grpMain.Controls.Add(Me.txtX)
        Me.grpMain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.grpMain.Location = New System.Drawing.Point(179, 3)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(230, 343)
        Me.grpMain.TabIndex = 1
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "基本"
        '
        'cboSoundType
        '
        Me.cboSoundType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSoundType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoundType.FormattingEnabled = True
        Me.cboSoundType.Items.AddRange(New Object() {"", "３０秒に一回", "ループ"})
        Me.cboSoundType.Location = New System.Drawing.Point(69, 206)
        Me.cboSoundType.Name = "cboSoundType"
        Me.cboSoundType.Size = New System.Drawing.Size(155, 20)
        Me.cboSoundType.TabIndex = 174
        Me.setToolTip.SetToolTip(Me.cboSoundType, "音声を再生するタイミングを選択します。")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 176
        Me.Label6.Text = "音声種別"
        '
        'cboSoundID
        '
        Me.cboSoundID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSoundID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSoundID.FormattingEnabled = True
        Me.cboSoundID.Location = New System.Drawing.Point(54, 180)
        Me.cboSoundID.Name = "cboSoundID"
        Me.cboSoundID.Size = New System.Drawing.Size(170, 20)
        Me.cboSoundID.Sorted = True
        Me.cboSoundID.TabIndex = 173
        Me.setToolTip.SetToolTip(Me.cboSoundID, "音声定義で登録した音声を指定します")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 183)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 175
        Me.Label15.Text = "音声"
        '
        'cboRandomID
        '
        Me.cboRandomID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboRandomID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRandomID.FormattingEnabled = True
        Me.cboRandomID.Location = New System.Drawing.Point(54, 128)
        Me.cboRandomID.Name = "cboRandomID"
        Me.cboRandomID.Size = New System.Drawing.Size(170, 20)
        Me.cboRandomID.Sorted = True
        Me.cboRandomID.TabIndex = 171
        Me.setToolTip.SetToolTip(Me.cboRandomID, "ランダム定義で設定した設定を選択します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ランダム定義が複数ある場合、ここから選" & _
                "択してください。")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 12)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "ランダム"
        '
        'LblPoint
        '
        Me.LblPoint.AutoSize = True
        Me.LblPoint.Location = New System.Drawing.Point(9, 235)
        Me.LblPoint.Name = "LblPoint"
        Me.LblPoint.Size = New System.Drawing.Size(53, 12)
        Me.LblPoint.TabIndex = 170
        Me.LblPoint.Text = "描画座標"
        '
        'cboTextID
        '
        Me.cboTextID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTextID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTextID.FormattingEnabled = True
        Me.cboTextID.Location = New System.Drawing.Point(54, 154)
        Me.cboTextID.Name = "cboTextID"
        Me.cboTextID.Size = New System.Drawing.Size(170, 20)
        Me.cboTextID.Sorted = True
        Me.cboTextID.TabIndex = 168
        Me.setToolTip.SetToolTip(Me.cboTextID, "テキスト定義で設定した設定を選択します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テキスト定義が複数ある場合、ここから選択し" & _
                "てください。")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 157)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 12)
        Me.Label14.TabIndex = 169
        Me.Label14.Text = "テキスト"
        '
        'btnTimeEnd
        '
        Me.btnTimeEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTimeEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTimeEnd.Location = New System.Drawing.Point(174, 314)
        Me.btnTimeEnd.Name = "btnTimeEnd"
        Me.btnTimeEnd.Size = New System.Drawing.Size(50, 20)
        Me.btnTimeEnd.TabIndex = 167
        Me.btnTimeEnd.Text = "入力"
        Me.setToolTip.SetToolTip(Me.btnTimeEnd, "レイヤーを表示する期間の終了　月・日・曜・時・分　を入力してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "24時間表示させたい場合は、ここで何も" & _
                "設定しないでください。")
        Me.btnTimeEnd.UseVisualStyleBackColor = True
        '
        'btnTimeStart
        '
        Me.btnTimeStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTimeStart.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTimeStart.Location = New System.Drawing.Point(174, 262)
        Me.btnTimeStart.Name = "btnTimeStart"
        Me.btnTimeStart.Size = New System.Drawing.Size(50, 20)
        Me.btnTimeStart.TabIndex = 13
        Me.btnTimeStart.Text = "入力"
        Me.setToolTip.SetToolTip(Me.btnTimeStart, "レイヤーを表示する期間の開始　月・日・曜・時・分　を入力してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "24時間表示させたい場合は、ここで何も" & _
                "設定しないでください。")
        Me.btnTimeStart.UseVisualStyleBackColor = True
        '
        'lblLayerTimeEnd
        '
        Me.lblLayerTimeEnd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLayerTimeEnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblLayerTimeEnd.Location = New System.Drawing.Point(43, 317)
        Me.lblLayerTimeEnd.Name = "lblLayerTimeEnd"
        Me.lblLayerTimeEnd.Size = New System.Drawing.Size(125, 15)
        Me.lblLayerTimeEnd.TabIndex = 166
        '
        'lblLayerTimeStart
        '
        Me.lblLayerTimeStart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLayerTimeStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblLayerTimeStart.Location = New System.Drawing.Point(43, 262)
        Me.lblLayerTimeStart.Name = "lblLayerTimeStart"
        Me.lblLayerTimeStart.Size = New System.Drawing.Size(125, 15)
        Me.lblLayerTimeStart.TabIndex = 165
        '
        'cboDigitalID
        '
        Me.cboDigitalID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboDigitalID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDigitalID.FormattingEnabled = True
        Me.cboDigitalID.Location = New System.Drawing.Point(54, 102)
        Me.cboDigitalID.Name = "cboDigitalID"
        Me.cboDigitalID.Size = New System.Drawing.Size(170, 20)
        Me.cboDigitalID.Sorted = True
        Me.cboDigitalID.TabIndex = 3
        Me.setToolTip.SetToolTip(Me.cboDigitalID, "デジタル定義で設定した定義を選択します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "時間によって数字などのフォントも切り替え" & _
                "る場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "デジタル定義で定義付けした後、ここで選択します。")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 12)
        Me.Label11.TabIndex = 147
        Me.Label11.Text = "デジタル"
        '
        'cboAnimationType
        '
        Me.cboAnimationType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboAnimationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnimationType.FormattingEnabled = True
        Me.cboAnimationType.Items.AddRange(New Object() {"", "３０秒に一回", "ループ"})
        Me.cboAnimationType.Location = New System.Drawing.Point(69, 76)
        Me.cboAnimationType.Name = "cboAnimationType"
        Me.cboAnimationType.Size = New System.Drawing.Size(155, 20)
        Me.cboAnimationType.TabIndex = 2
        Me.setToolTip.SetToolTip(Me.cboAnimationType, "アニメーションさせるタイミングを選択します。")
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(41, 290)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(155, 18)
        Me.Label22.TabIndex = 150
        Me.Label22.Text = "↑から　～　↓までの間表示"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 12)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "アニメ種別"
        '
        'cboAnimationID
        '
        Me.cboAnimationID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboAnimationID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAnimationID.FormattingEnabled = True
        Me.cboAnimationID.Location = New System.Drawing.Point(54, 50)
        Me.cboAnimationID.Name = "cboAnimationID"
        Me.cboAnimationID.Size = New System.Drawing.Size(170, 20)
        Me.cboAnimationID.Sorted = True
        Me.cboAnimationID.TabIndex = 1
        Me.setToolTip.SetToolTip(Me.cboAnimationID, "アニメーション定義で設定した定義を選択します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "アニメ定義が複数ある場合、ここから選択し" & _
                "てください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "アニメ定義を選択すると、画像設定でどの画像" & _
                "を選んでいても、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "アニメ定義で定義された画像が優先されます。")
        '
        'lblAnime
        '
        Me.lblAnime.AutoSize = True
        Me.lblAnime.Location = New System.Drawing.Point(8, 53)
        Me.lblAnime.Name = "lblAnime"
        Me.lblAnime.Size = New System.Drawing.Size(36, 12)
        Me.lblAnime.TabIndex = 161
        Me.lblAnime.Text = "アニメ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 279)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 36)
        Me.Label5.TabIndex = 160
        Me.Label5.Text = "有効" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "期間"
        '
        'cboImageID
        '
        Me.cboImageID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboImageID.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboImageID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImageID.FormattingEnabled = True
        Me.cboImageID.ItemHeight = 20
        Me.cboImageID.Location = New System.Drawing.Point(54, 18)
        Me.cboImageID.Name = "cboImageID"
        Me.cboImageID.Size = New System.Drawing.Size(170, 26)
        Me.cboImageID.Sorted = True
        Me.cboImageID.TabIndex = 0
        Me.setToolTip.SetToolTip(Me.cboImageID, "画像ファイル定義で登録した全画像が表示されます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "その中から、レイヤーで使う画像を選択し" & _
                "てください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "デジタル時刻・デジタル日付・デジタル曜日・テキス" & _
                "トは、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "まずは、ここからデジタル時刻などであることを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択設定してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "その後、個別に設定した各" & _
                "定義情報を利用します。")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(126, 235)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 12)
        Me.Label3.TabIndex = 144
        Me.Label3.Text = "Y"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 235)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 12)
        Me.Label2.TabIndex = 143
        Me.Label2.Text = "X"
        '
        'lblImage
        '
        Me.lblImage.AutoSize = True
        Me.lblImage.Location = New System.Drawing.Point(8, 21)
        Me.lblImage.Name = "lblImage"
        Me.lblImage.Size = New System.Drawing.Size(29, 12)
        Me.lblImage.TabIndex = 142
        Me.lblImage.Text = "画像"
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(143, 232)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(34, 19)
        Me.txtY.TabIndex = 5
        Me.setToolTip.SetToolTip(Me.txtY, "レイヤー画像の描画位置の調整をします。")
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(86, 232)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(34, 19)
        Me.txtX.TabIndex = 4
        Me.setToolTip.SetToolTip(Me.txtX, "レイヤー画像の描画位置の調整をします。")
        '
        'chkDigitalConstraint
        '
        Me.chkDigitalConstraint.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkDigitalConstraint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkDigitalConstraint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDigitalConstraint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDigitalConstraint.Image = My.Resources.Resources.digital_compel
        Me.chkDigitalConstraint.Location = New System.Drawing.Point(37, 18)
        Me.chkDigitalConstraint.Name = "chkDigitalConstraint"
        Me.chkDigitalConstraint.Size = New System.Drawing.Size(25, 25)
        Me.chkDigitalConstraint.TabIndex = 171
        Me.chkDigitalConstraint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.setToolTip.SetToolTip(Me.chkDigitalConstraint, "チェックを入れると、すっきんやねん！本体で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "デジタル表示のON・OFFがメニューから出来なくな" & _
                "り、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "強制的にデジタル表示をさせ続けます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "デ" & _
                "ザイン上デジタル表示があることが前提となっている" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "デザインの場合、チェックを入れておいてください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "デ" & _
                "ジタル時刻・日付・曜日表示を設定した" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "レイヤーでのみ有効です。")
        Me.chkDigitalConstraint.UseVisualStyleBackColor = True
        '
        'chkEndRefresh
        '
        Me.chkEndRefresh.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkEndRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkEndRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkEndRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEndRefresh.Image = My.Resources.Resources.reflesh
        Me.chkEndRefresh.Location = New System.Drawing.Point(6, 18)
        Me.chkEndRefresh.Name = "chkEndRefresh"
        Me.chkEndRefresh.Size = New System.Drawing.Size(25, 25)
        Me.chkEndRefresh.TabIndex = 164
        Me.chkEndRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.setToolTip.SetToolTip(Me.chkEndRefresh, "チェックを入れると、レイヤーの開始時に画像全体を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "再生成（再描画）します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "レ" & _
                "イヤーを切り替える時に、前のレイヤー画像の一部が" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ゴミのように残ってしまう場合に有効です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "多用する" & _
                "と、画面がちらついて実用に耐えれなくなります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ご注意ください。")
        Me.chkEndRefresh.UseVisualStyleBackColor = True
        '
        'grpNeedle
        '
        Me.grpNeedle.Controls.Add(Me.chkSynchronize)
        Me.grpNeedle.Controls.Add(Me.Label8)
        Me.grpNeedle.Controls.Add(Me.Label12)
        Me.grpNeedle.Controls.Add(Me.txtSlideY)
        Me.grpNeedle.Controls.Add(Me.txtSlideX)
        Me.grpNeedle.Controls.Add(Me.chkReverse)
        Me.grpNeedle.Controls.Add(Me.Label4)
        Me.grpNeedle.Controls.Add(Me.Label10)
        Me.grpNeedle.Controls.Add(Me.cboTimeType)
        Me.grpNeedle.Controls.Add(Me.Label13)
        Me.grpNeedle.Controls.Add(Me.txtTimeRoll)
        Me.grpNeedle.Location = New System.Drawing.Point(179, 352)
        Me.grpNeedle.Name = "grpNeedle"
        Me.grpNeedle.Size = New System.Drawing.Size(230, 121)
        Me.grpNeedle.TabIndex = 8
        Me.grpNeedle.TabStop = False
        Me.grpNeedle.Text = "回転"
        '
        'chkSynchronize
        '
        Me.chkSynchronize.AutoSize = True
        Me.chkSynchronize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSynchronize.Location = New System.Drawing.Point(45, 69)
        Me.chkSynchronize.Name = "chkSynchronize"
        Me.chkSynchronize.Size = New System.Drawing.Size(151, 16)
        Me.chkSynchronize.TabIndex = 154
        Me.chkSynchronize.Text = "時間経過による角度調整"
        Me.setToolTip.SetToolTip(Me.chkSynchronize, "チェックを入れると、針の動きを時間経過によって" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "なめらかに描画させることができるようになり" & _
                "ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "回転する画像にのみ有効です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "また秒針は本体の方でスム" & _
                "ーズ秒針機能があるので、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "スキン側では設定できないようにしています。")
        Me.chkSynchronize.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(117, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 12)
        Me.Label8.TabIndex = 153
        Me.Label8.Text = "Y"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(51, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 12)
        Me.Label12.TabIndex = 152
        Me.Label12.Text = "X"
        '
        'txtSlideY
        '
        Me.txtSlideY.Location = New System.Drawing.Point(135, 91)
        Me.txtSlideY.Name = "txtSlideY"
        Me.txtSlideY.Size = New System.Drawing.Size(34, 19)
        Me.txtSlideY.TabIndex = 151
        Me.setToolTip.SetToolTip(Me.txtSlideY, "レイヤー画像の回転軸のY軸を調整します")
        '
        'txtSlideX
        '
        Me.txtSlideX.Location = New System.Drawing.Point(69, 91)
        Me.txtSlideX.Name = "txtSlideX"
        Me.txtSlideX.Size = New System.Drawing.Size(34, 19)
        Me.txtSlideX.TabIndex = 150
        Me.setToolTip.SetToolTip(Me.txtSlideX, "レイヤー画像の回転軸のX軸を調整します")
        '
        'chkReverse
        '
        Me.chkReverse.AutoSize = True
        Me.chkReverse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkReverse.Location = New System.Drawing.Point(142, 46)
        Me.chkReverse.Name = "chkReverse"
        Me.chkReverse.Size = New System.Drawing.Size(60, 16)
        Me.chkReverse.TabIndex = 1
        Me.chkReverse.Text = "逆方向"
        Me.setToolTip.SetToolTip(Me.chkReverse, "チェックを入れると、レイヤーの回転を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "逆方向に動かせるようになります。")
        Me.chkReverse.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 12)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "Slide"
        Me.setToolTip.SetToolTip(Me.Label4, "画像回転の基準点を変更させます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "回転の基準点は、通常画像" & _
                "の底辺の中央になりますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "スライドを+値入力で上側にずらし、-値入力で下" & _
                "側にずらせられます。")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 147
        Me.Label10.Text = "角度"
        Me.setToolTip.SetToolTip(Me.Label10, "パーツ画像の表示位置を角度調整します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "30と入力すると、30度傾けて表示します。")
        '
        'cboTimeType
        '
        Me.cboTimeType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboTimeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeType.FormattingEnabled = True
        Me.cboTimeType.Items.AddRange(New Object() {"回転しない", "月と同期", "日と同期", "曜日と同期", "時と同期（12h）", "分と同期", "秒と同期", "時と同期（24h）"})
        Me.cboTimeType.Location = New System.Drawing.Point(56, 18)
        Me.cboTimeType.Name = "cboTimeType"
        Me.cboTimeType.Size = New System.Drawing.Size(146, 20)
        Me.cboTimeType.TabIndex = 0
        Me.setToolTip.SetToolTip(Me.cboTimeType, "針レイヤーなどを、どんなインターバルで" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "同期させて回転させるかを決めます。" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クロノグラフのような時計デザインも実現できます。")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 12)
        Me.Label13.TabIndex = 142
        Me.Label13.Text = "回転"
        Me.setToolTip.SetToolTip(Me.Label13, "針レイヤーなどを、どんなインターバルで" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "同期させて回転させるかを決めます。" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クロノグラフのような時計デザインも実現できます。")
        '
        'txtTimeRoll
        '
        Me.txtTimeRoll.Location = New System.Drawing.Point(45, 44)
        Me.txtTimeRoll.Name = "txtTimeRoll"
        Me.txtTimeRoll.Size = New System.Drawing.Size(34, 19)
        Me.txtTimeRoll.TabIndex = 2
        Me.setToolTip.SetToolTip(Me.txtTimeRoll, "パーツ画像の表示位置を角度調整します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "30と入力すると、30度傾けて表示します。")
        '
        'picImage
        '
        Me.picImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picImage.Location = New System.Drawing.Point(415, 8)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(200, 200)
        Me.picImage.TabIndex = 9
        Me.picImage.TabStop = False
        Me.setToolTip.SetToolTip(Me.picImage, "選択したパーツ画像です。")
        '
        'tmrAutoSave
        '
        Me.tmrAutoSave.Interval = 30000
        '
        'setToolTip
        '
        Me.setToolTip.Active = False
        Me.setToolTip.AutoPopDelay = 20000
        Me.setToolTip.InitialDelay = 500
        Me.setToolTip.IsBalloon = True
        Me.setToolTip.ReshowDelay = 100
        Me.setToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'SDLink
        '
        Me.SDLink.AutoSize = True
        Me.SDLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SDLink.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SDLink.Location = New System.Drawing.Point(445, 461)
        Me.SDLink.Name = "SDLink"
        Me.SDLink.Size = New System.Drawing.Size(172, 12)
        Me.SDLink.TabIndex = 12
        Me.SDLink.TabStop = True
        Me.SDLink.Text = "(c) 2007 SolmeTix Development"
        Me.setToolTip.SetToolTip(Me.SDLink, "新バージョンは、ここでチェック！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリックするとブラウザが開きますよ。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ご意" & _
                "見やご要望もぜひお寄せください！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "スキン制作者が快適にスキンを作れるように、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SkinMakerPROの制作にできるだけ反映いたしま" & _
                "す。")
        '
        'btnDown
        '
        Me.btnDown.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDown.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDown.Location = New System.Drawing.Point(132, 400)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(25, 25)
        Me.btnDown.TabIndex = 7
        Me.btnDown.Text = "↓"
        Me.setToolTip.SetToolTip(Me.btnDown, "選択したレイヤーを一段下げます。")
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'lstLayer
        '
        Me.lstLayer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLayer.ContextMenuStrip = Me.mnuList
        Me.lstLayer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstLayer.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lstLayer.FormattingEnabled = True
        Me.lstLayer.ItemHeight = 20
        Me.lstLayer.Location = New System.Drawing.Point(6, 18)
        Me.lstLayer.Name = "lstLayer"
        Me.lstLayer.Size = New System.Drawing.Size(158, 344)
        Me.lstLayer.TabIndex = 0
        Me.setToolTip.SetToolTip(Me.lstLayer, "この部分はレイヤーリストです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "レイヤーを新規作成で追加し、各レイヤーに表示" & _
                "させたいパーツ画像、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示させたい位置、回転設定など各種設定を行って" & _
                "ください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "レイヤーの順序は表示順序に影響します。上にあるレイヤーは" & _
                "下のレイヤーの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "パーツを上書きして表示します。")
        '
        'btnUp
        '
        Me.btnUp.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUp.Location = New System.Drawing.Point(101, 400)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(25, 25)
        Me.btnUp.TabIndex = 6
        Me.btnUp.Text = "↑"
        Me.setToolTip.SetToolTip(Me.btnUp, "選択したレイヤーを一段上げます。")
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'chkInvisible
        '
        Me.chkInvisible.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.chkInvisible.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkInvisible.BackColor = System.Drawing.SystemColors.Control
        Me.chkInvisible.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkInvisible.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkInvisible.Image = My.Resources.Resources.layer_visible
        Me.chkInvisible.Location = New System.Drawing.Point(70, 400)
        Me.chkInvisible.Name = "chkInvisible"
        Me.chkInvisible.Size = New System.Drawing.Size(25, 25)
        Me.chkInvisible.TabIndex = 1
        Me.setToolTip.SetToolTip(Me.chkInvisible, "レイヤーに登録された画像を表示/非表示にしま" & _
                "す。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "レイヤーを非表示にした状態でスキンを生成した" & _
                "場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "そのレイヤーのパーツ画像は非表示になりませんの" & _
                "でご注意ください。")
        Me.chkInvisible.UseVisualStyleBackColor = False
        '
        'chkAllLock
        '
        Me.chkAllLock.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.chkAllLock.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkAllLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAllLock.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkAllLock.Image = My.Resources.Resources.layer_all_lock
        Me.chkAllLock.Location = New System.Drawing.Point(101, 431)
        Me.chkAllLock.Name = "chkAllLock"
        Me.chkAllLock.Size = New System.Drawing.Size(25, 25)
        Me.chkAllLock.TabIndex = 9
        Me.setToolTip.SetToolTip(Me.chkAllLock, "レイヤーの編集をすべてロックします。")
        Me.chkAllLock.UseVisualStyleBackColor = True
        '
        'chkMoveLock
        '
        Me.chkMoveLock.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.chkMoveLock.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkMoveLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkMoveLock.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkMoveLock.Image = My.Resources.Resources.layer_move_lock
        Me.chkMoveLock.Location = New System.Drawing.Point(70, 432)
        Me.chkMoveLock.Name = "chkMoveLock"
        Me.chkMoveLock.Size = New System.Drawing.Size(25, 25)
        Me.chkMoveLock.TabIndex = 8
        Me.setToolTip.SetToolTip(Me.chkMoveLock, "レイヤーの描画座標をロックします。画像の位置合わせをした後、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択しておけば、うっか" & _
                "りミスで位置をずらすことがなくなります。")
        Me.chkMoveLock.UseVisualStyleBackColor = True
        '
        'btnAddLayer
        '
        Me.btnAddLayer.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAddLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddLayer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAddLayer.ForeColor = System.Drawing.SystemColors.Control
        Me.btnAddLayer.Image = My.Resources.Resources.layer_new
        Me.btnAddLayer.Location = New System.Drawing.Point(70, 369)
        Me.btnAddLayer.Name = "btnAddLayer"
        Me.btnAddLayer.Size = New System.Drawing.Size(25, 25)
        Me.btnAddLayer.TabIndex = 10
        Me.setToolTip.SetToolTip(Me.btnAddLayer, "レイヤーの新規作成をします。")
        Me.btnAddLayer.UseVisualStyleBackColor = True
        '
        'btnDeleteLayer
        '
        Me.btnDeleteLayer.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDeleteLayer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteLayer.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDeleteLayer.ForeColor = System.Drawing.SystemColors.Control
        Me.btnDeleteLayer.Image = My.Resources.Resources.layer_delete
        Me.btnDeleteLayer.Location = New System.Drawing.Point(101, 369)
        Me.btnDeleteLayer.Name = "btnDeleteLayer"
        Me.btnDeleteLayer.Size = New System.Drawing.Size(25, 25)
        Me.btnDeleteLayer.TabIndex = 11
        Me.setToolTip.SetToolTip(Me.btnDeleteLayer, "レイヤーの削除をします。")
        Me.btnDeleteLayer.UseVisualStyleBackColor = True
        '
        'logoPix
        '
        Me.logoPix.BackColor = System.Drawing.Color.Transparent
        Me.logoPix.Image = My.Resources.Resources.logo
        Me.logoPix.Location = New System.Drawing.Point(454, 373)
        Me.logoPix.Margin = New System.Windows.Forms.Padding(0)
        Me.logoPix.Name = "logoPix"
        Me.logoPix.Size = New System.Drawing.Size(150, 74)
        Me.logoPix.TabIndex = 10
        Me.logoPix.TabStop = False
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelVersion.Location = New System.Drawing.Point(549, 449)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(25, 12)
        Me.LabelVersion.TabIndex = 11
        Me.LabelVersion.Text = "Ver."
        '
        'grpLayerOption
        '
        Me.grpLayerOption.Controls.Add(Me.chkDigitalConstraint)
        Me.grpLayerOption.Controls.Add(Me.chkEndRefresh)
        Me.grpLayerOption.Location = New System.Drawing.Point(416, 214)
        Me.grpLayerOption.Name = "grpLayerOption"
        Me.grpLayerOption.Size = New System.Drawing.Size(201, 50)
        Me.grpLayerOption.TabIndex = 13
        Me.grpLayerOption.TabStop = False
        Me.grpLayerOption.Text = "レイヤー操作"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.mnuChangeHistory})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMainFileSave, Me.mnuMainFileExport, Me.mnuGadgetFileExport, Me.mnuMenuSepa1, Me.mnuMenuEnd})
        Me.MenuItem1.Text = "ファイル"
        '
        'mnuMainFileSave
        '
        Me.mnuMainFileSave.Index = 0
        Me.mnuMainFileSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuMainFileSave.Text = "設定保存"
        '
        'mnuMainFileExport
        '
        Me.mnuMainFileExport.Index = 1
        Me.mnuMainFileExport.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftS
        Me.mnuMainFileExport.Text = "Windows用スキン書き出し"
        '
        'mnuGadgetFileExport
        '
        Me.mnuGadgetFileExport.Index = 2
        Me.mnuGadgetFileExport.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftG
        Me.mnuGadgetFileExport.Text = "ガジェット用スキン書き出し"
        '
        'mnuMenuSepa1
        '
        Me.mnuMenuSepa1.Index = 3
        Me.mnuMenuSepa1.Text = "-"
        '
        'mnuMenuEnd
        '
        Me.mnuMenuEnd.Index = 4
        Me.mnuMenuEnd.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuMenuEnd.Text = "終了"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMainLayerAdd, Me.mnuMainLayerChange, Me.mnuMainLayerDelete, Me.mnuMainLayerCopy, Me.mnuMainLayerPaste})
        Me.MenuItem2.Text = "レイヤー"
        '
        'mnuMainLayerAdd
        '
        Me.mnuMainLayerAdd.Index = 0
        Me.mnuMainLayerAdd.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuMainLayerAdd.Text = "追加"
        '
        'mnuMainLayerChange
        '
        Me.mnuMainLayerChange.Index = 1
        Me.mnuMainLayerChange.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.mnuMainLayerChange.Text = "変更"
        '
        'mnuMainLayerDelete
        '
        Me.mnuMainLayerDelete.Index = 2
        Me.mnuMainLayerDelete.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.mnuMainLayerDelete.Text = "削除"
        '
        'mnuMainLayerCopy
        '
        Me.mnuMainLayerCopy.Index = 3
        Me.mnuMainLayerCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuMainLayerCopy.Text = "コピー"
        '
        'mnuMainLayerPaste
        '
        Me.mnuMainLayerPaste.Index = 4
        Me.mnuMainLayerPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.mnuMainLayerPaste.Text = "ペースト"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMainDefineBase, Me.mnuMainDefineImage, Me.mnuMainDefineAnime, Me.mnuMainDefineDigital, Me.mnuMainDefineText, Me.mnuMainDefineRandom, Me.mnuSound})
        Me.MenuItem3.Text = "定義"
        '
        'mnuMainDefineBase
        '
        Me.mnuMainDefineBase.Index = 0
        Me.mnuMainDefineBase.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftB
        Me.mnuMainDefineBase.Text = "基本情報定義"
        '
        'mnuMainDefineImage
        '
        Me.mnuMainDefineImage.Index = 1
        Me.mnuMainDefineImage.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftP
        Me.mnuMainDefineImage.Text = "画像ファイル定義"
        '
        'mnuMainDefineAnime
        '
        Me.mnuMainDefineAnime.Index = 2
        Me.mnuMainDefineAnime.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftA
        Me.mnuMainDefineAnime.Text = "アニメーション定義"
        '
        'mnuMainDefineDigital
        '
        Me.mnuMainDefineDigital.Index = 3
        Me.mnuMainDefineDigital.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftD
        Me.mnuMainDefineDigital.Text = "デジタル定義"
        '
        'mnuMainDefineText
        '
        Me.mnuMainDefineText.Index = 4
        Me.mnuMainDefineText.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftT
        Me.mnuMainDefineText.Text = "テキスト定義"
        '
        'mnuMainDefineRandom
        '
        Me.mnuMainDefineRandom.Index = 5
        Me.mnuMainDefineRandom.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftR
        Me.mnuMainDefineRandom.Text = "ランダム画像定義"
        '
        'mnuSound
        '
        Me.mnuSound.Index = 6
        Me.mnuSound.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftO
        Me.mnuSound.Text = "音声定義"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPreview, Me.mnuToolTip, Me.mnuLayerListOpen, Me.mnuTopmost, Me.mnuMenuSepa2, Me.mnuHelp, Me.MnuNewcheck})
        Me.MenuItem4.Text = "表示"
        '
        'mnuPreview
        '
        Me.mnuPreview.Checked = True
        Me.mnuPreview.Index = 0
        Me.mnuPreview.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuPreview.Text = "プレビューの表示"
        '
        'mnuToolTip
        '
        Me.mnuToolTip.Index = 1
        Me.mnuToolTip.Shortcut = System.Windows.Forms.Shortcut.CtrlQ
        Me.mnuToolTip.Text = "ツールチップを表示"
        '
        'mnuLayerListOpen
        '
        Me.mnuLayerListOpen.Index = 2
        Me.mnuLayerListOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlL
        Me.mnuLayerListOpen.Text = "レイヤーリストを広げる"
        '
        'mnuTopmost
        '
        Me.mnuTopmost.Index = 3
        Me.mnuTopmost.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuTopmost.Text = "最前面表示"
        '
        'mnuMenuSepa2
        '
        Me.mnuMenuSepa2.Index = 4
        Me.mnuMenuSepa2.Text = "-"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 5
        Me.mnuHelp.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.mnuHelp.Text = "HELPを表示する"
        '
        'MnuNewcheck
        '
        Me.MnuNewcheck.Index = 6
        Me.MnuNewcheck.Text = "最新版をチェック"
        '
        'mnuChangeHistory
        '
        Me.mnuChangeHistory.Index = 4
        Me.mnuChangeHistory.Text = "ヒストリー"
        Me.mnuChangeHistory.Visible = False
        '
        'grpLayer
        '
        Me.grpLayer.Controls.Add(Me.Label16)
        Me.grpLayer.Controls.Add(Me.Label9)
        Me.grpLayer.Controls.Add(Me.btnAddLayer)
        Me.grpLayer.Controls.Add(Me.btnDeleteLayer)
        Me.grpLayer.Controls.Add(Me.chkAllLock)
        Me.grpLayer.Controls.Add(Me.chkMoveLock)
        Me.grpLayer.Controls.Add(Me.chkInvisible)
        Me.grpLayer.Controls.Add(Me.lstLayer)
        Me.grpLayer.Controls.Add(Me.btnUp)
        Me.grpLayer.Controls.Add(Me.btnDown)
        Me.grpLayer.Location = New System.Drawing.Point(3, 3)
        Me.grpLayer.Name = "grpLayer"
        Me.grpLayer.Size = New System.Drawing.Size(170, 470)
        Me.grpLayer.TabIndex = 15
        Me.grpLayer.TabStop = False
        Me.grpLayer.Text = "レイヤー一覧"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label16.Location = New System.Drawing.Point(9, 438)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 12)
        Me.Label16.TabIndex = 178
        Me.Label16.Text = "ロック："
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label9.Location = New System.Drawing.Point(9, 375)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 12)
        Me.Label9.TabIndex = 177
        Me.Label9.Text = "レイヤー："
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SkinSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(623, 481)
        Me.Controls.Add(Me.grpLayer)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.grpLayerOption)
        Me.Controls.Add(Me.picImage)
        Me.Controls.Add(Me.grpNeedle)
        Me.Controls.Add(Me.SDLink)
        Me.Controls.Add(Me.logoPix)
        Me.Controls.Add(Me.LabelVersion)
        Me.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "SkinSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "スキン設定"
        Me.setToolTip.SetToolTip(Me, "スキン情報の詳細を調節します。")
        Me.mnuList.ResumeLayout(False)
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        Me.grpNeedle.ResumeLayout(False)
        Me.grpNeedle.PerformLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logoPix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLayerOption.ResumeLayout(False)
        Me.grpLayer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
